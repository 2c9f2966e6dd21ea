Imports System.IO
Imports Xunit

' AlneNor end to end against the stand-in server: a copy of AlneNor.exe runs in a folder of its own,
' without a display, so its message box throws instead of waiting. The local LandeLia.exe is a shell
' script that leaves started.local when run; the served one is the MsiExec stand-in, a program that
' leaves MsiExec.log beside it when run (a downloaded file has no execute bit).
<Collection("StandIn")>
Public Class UpdaterTests
    Private ReadOnly pServer As StandInFixture
    Private ReadOnly sDir As String

    Public Sub New(pFixture As StandInFixture)
        pServer = pFixture
        sDir = Path.Combine(pFixture.TempFolder, "AlneNor" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDir)
        For Each sFile As String In {"AlneNor.exe", "libkernel32.so"}
            File.Copy(Path.Combine(Path.GetDirectoryName(GetType(UpdaterTests).Assembly.Location), sFile), Path.Combine(sDir, sFile))
        Next
        File.WriteAllText(Path.Combine(sDir, "CheckVersion.txt"), "[VERSION]" & vbCrLf & "CurrentVersion=099999" & vbCrLf)
        File.WriteAllText(Path.Combine(sDir, "LandeLia.exe"), "#!/bin/sh" & vbLf & "touch started.local" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(sDir, "LandeLia.exe")).WaitForExit()
    End Sub

    ' Runs AlneNor with Update.ini's UpdatePath set to sUrl; tells whether LandeLia.exe was started,
    ' by the file sTrace that it leaves.
    Private Function RunAlneNor(sUrl As String, sTrace As String) As Boolean
        File.WriteAllText(Path.Combine(sDir, "Update.ini"), "[DB]" & vbCrLf & "UpdatePath=" & sUrl & vbCrLf)
        Dim pInfo As New ProcessStartInfo("mono", "AlneNor.exe") With {.WorkingDirectory = sDir, .UseShellExecute = False, .RedirectStandardError = True}
        pInfo.EnvironmentVariables.Remove("DISPLAY")
        Using pProc As Process = Process.Start(pInfo)
            If Not pProc.WaitForExit(60000) Then pProc.Kill()
        End Using
        For i As Integer = 1 To 50
            If File.Exists(Path.Combine(sDir, sTrace)) Then Return True
            Threading.Thread.Sleep(100)
        Next
    End Function

    <Fact>
    Public Sub NewerVersionReplacesLandeLiaAndIsRecorded()
        Dim sServed As String = Path.Combine(pServer.DataFolder, "update", "LandeLia.exe")
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(UpdaterTests).Assembly.Location), "MsiExecStandIn.exe"), sServed, True)
        ' An UpdatePath of over 255 characters: the stand-in serves its files under any folder of /update/.
        Assert.True(RunAlneNor(pServer.UpdateUrl & New String("a"c, 300) & "/", "MsiExec.log"))
        Assert.Equal(File.ReadAllBytes(sServed), File.ReadAllBytes(Path.Combine(sDir, "LandeLia.exe")))
        Assert.Contains("CurrentVersion=100000", File.ReadAllText(Path.Combine(sDir, "CheckVersion.txt")))
    End Sub

    <Fact>
    Public Sub ProgramFileNotServedKeepsLandeLiaAndVersion()
        File.Delete(Path.Combine(pServer.DataFolder, "update", "LandeLia.exe"))
        Dim sLocal As String = File.ReadAllText(Path.Combine(sDir, "LandeLia.exe"))
        Assert.True(RunAlneNor(pServer.UpdateUrl, "started.local"))
        Assert.Equal(sLocal, File.ReadAllText(Path.Combine(sDir, "LandeLia.exe")))
        Assert.Contains("CurrentVersion=099999", File.ReadAllText(Path.Combine(sDir, "CheckVersion.txt")))
    End Sub

    <Fact>
    Public Sub ServerAwayStillStartsLandeLia()
        Assert.True(RunAlneNor("http://127.0.0.1:1/", "started.local"))   ' nothing listens on port 1
    End Sub
End Class

Imports System.IO
Imports Xunit

' AlneNor end to end against the stand-in server: a copy of AlneNor.exe runs in a folder of its own,
' without a display, so its message box throws instead of waiting. Each LandeLia.exe there is a shell
' script that leaves a file started.<name> when run (the download keeps the local file's execute bit).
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

    ' Runs AlneNor with Update.ini's UpdatePath set to sUrl; returns once LandeLia.exe has been started.
    Private Sub RunAlneNor(sUrl As String)
        File.WriteAllText(Path.Combine(sDir, "Update.ini"), "[DB]" & vbCrLf & "UpdatePath=" & sUrl & vbCrLf)
        Dim pInfo As New ProcessStartInfo("mono", "AlneNor.exe") With {.WorkingDirectory = sDir, .UseShellExecute = False, .RedirectStandardError = True}
        pInfo.EnvironmentVariables.Remove("DISPLAY")
        Using pProc As Process = Process.Start(pInfo)
            If Not pProc.WaitForExit(60000) Then pProc.Kill()
        End Using
        For i As Integer = 1 To 50
            If Directory.GetFiles(sDir, "started.*").Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    <Fact>
    Public Sub NewerVersionReplacesLandeLiaAndIsRecorded()
        Dim sServed As String = Path.Combine(pServer.DataFolder, "update", "LandeLia.exe")
        File.WriteAllText(sServed, "#!/bin/sh" & vbLf & "touch started.served" & vbLf)
        RunAlneNor(pServer.UpdateUrl)
        Assert.Equal(File.ReadAllText(sServed), File.ReadAllText(Path.Combine(sDir, "LandeLia.exe")))
        Assert.Contains("CurrentVersion=100000", File.ReadAllText(Path.Combine(sDir, "CheckVersion.txt")))
        Assert.True(File.Exists(Path.Combine(sDir, "started.served")))
    End Sub

    <Fact>
    Public Sub ServerAwayStillStartsLandeLia()
        RunAlneNor("http://127.0.0.1:1/")   ' nothing listens on port 1
        Assert.True(File.Exists(Path.Combine(sDir, "started.local")))
    End Sub
End Class

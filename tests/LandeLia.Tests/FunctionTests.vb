Imports System.IO
Imports Xunit

' mod_G_Function's helpers that no window of the program reaches.
<Collection("StandIn")>
Public Class FunctionTests
    <Fact>
    Public Sub ShareRate_OfNoTotal_IsZero()
        Assert.Equal(0.0, Get_ShareRate(0, 5))
    End Sub

    ' regsvr32 is a script in a %windir% of the test's own that writes down its arguments, one a line.
    <Fact>
    Public Sub RegisterDll_PathWithSpaces_IsOneArgument()
        Dim sWinDir As String = Path.Combine(Path.GetTempPath(), "windir" & Guid.NewGuid.ToString("N"))
        Dim sScript As String = Path.Combine(sWinDir, "system32", "regsvr32")
        Dim sDll As String = Path.Combine(sWinDir, "Program Files", "a.dll")
        Directory.CreateDirectory(Path.GetDirectoryName(sScript))
        File.WriteAllText(sScript, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > """ & sWinDir & "/args.tmp""" & vbLf & "mv """ & sWinDir & "/args.tmp"" """ & sWinDir & "/args.txt""" & vbLf)
        Process.Start("chmod", "+x " & sScript).WaitForExit()
        Environment.SetEnvironmentVariable("windir", sWinDir)

        REGSVR_DLL(sDll)

        For i As Integer = 1 To 50
            If File.Exists(Path.Combine(sWinDir, "args.txt")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({"/s", sDll}, File.ReadAllLines(Path.Combine(sWinDir, "args.txt")))
        Directory.Delete(sWinDir, True)
    End Sub
End Class

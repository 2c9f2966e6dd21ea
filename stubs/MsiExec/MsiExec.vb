' Stand-in for MsiExec.exe, which frmConfig.btnUninstall_Click starts (Process.Start("MsiExec.exe", args),
' found on PATH under Mono: the script MsiExec.exe beside this file starts it, built as MsiExecStandIn.exe).
' It removes nothing: it appends the time and the arguments it was given, the product to remove,
' to MsiExec.log beside it.
Module MsiExec
    Sub Main(args As String())
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MsiExec.log"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & String.Join(" ", args) & vbLf)
    End Sub
End Module

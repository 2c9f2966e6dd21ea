' Appends one error entry to a per-day text file in an ErrorLog folder beside the executable,
' creating the folder and file when absent. Each entry holds the current time, the message, the
' stack trace and a source label, then a separator line.
Imports System.IO

<CLSCompliant(True)> _
Public Class ErrorLog

    Public Shared Sub Error_Log(ByVal vMsg As String, Optional ByVal vTrace As String = "", Optional ByVal vSource As String = "")
        If Not Directory.Exists(Application.StartupPath & "\ErrorLog\") Then
            Directory.CreateDirectory(Application.StartupPath & "\ErrorLog\")
        End If

        ' Opening with OpenOrCreate and closing at once, with nothing written, leaves an existing
        ' file's contents unchanged.
        Dim File_Stream As New FileStream(Application.StartupPath & "\ErrorLog\e" & DateTime.Now.ToString("yyyyMMdd") & ".txt", FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Dim stw As New StreamWriter(File_Stream)
        stw.Close()
        File_Stream.Close()

        ' The file name is built from the current day, so all entries from one calendar day share
        ' a file.
        Dim fstream As New FileStream(Application.StartupPath & "\ErrorLog\e" & DateTime.Now.ToString("yyyyMMdd") & ".txt", FileMode.Append, FileAccess.Write)
        Dim _stream As New StreamWriter(fstream)
        _stream.Write("[발생일시]: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbCrLf)
        _stream.Write("[메 시 지]: " & vMsg & vbCrLf)
        _stream.Write("[에러추적]: " & vTrace & vbCrLf)
        _stream.Write("[에러구문]: " & vSource & vbCrLf)
        _stream.Write("===========================================================================================" & vbCrLf)
        _stream.Close()
        fstream.Close()
    End Sub
End Class

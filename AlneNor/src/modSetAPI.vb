' Reads or writes one key in an INI file through the Windows profile-string calls: one function
' always uses Update.ini in the application folder, the other takes a path. WRCode picks the
' action: "R" reads, "W" writes, and any other code returns an empty string.
Imports System.Text

Module modSetAPI
    ''对配置文件的读写,可修改成加密写.
    ''修改Update.ini
    Friend Function frifIniWR(ByVal sSetionValue As String, ByVal KeyValue As String, ByVal Profer As String, ByVal WRCode As String) As String
        Dim liTmep As Integer, lspath As String
        Dim spTemp As New StringBuilder(1024)
        On Error GoTo TryErr
        lspath = My.Application.Info.DirectoryPath & "\Update.ini"
        If WRCode = "R" Then
            ' The call returns the number of characters copied into the 1024-character buffer, and
            ' Left trims the result to that count. A missing or empty key returns 0, so the
            ' function returns "0".
            liTmep = clsAPI.GetPrivateProfileString(sSetionValue, KeyValue, "", spTemp, 1024, lspath)
            If liTmep > 0 Then
                Return Left(spTemp.ToString, liTmep)
            Else
                Return "0"
            End If
        ElseIf WRCode = "W" Then
            liTmep = clsAPI.WritePrivateProfileString(sSetionValue, KeyValue, Profer, lspath)
            Return "OK"
        Else
            Return ""
        End If
        Exit Function
TryErr:
        ' Runtime errors are returned as message text rather than raised.
        Return ErrorToString()
    End Function
    ''修改指定的ini文件.
    Friend Function frifIniCheckWR(ByVal sSetionValue As String, ByVal KeyValue As String, ByVal Profer As String, ByVal WRCode As String, ByVal sPath As String) As String
        Dim liTmep As Integer
        Dim spTemp As New StringBuilder(1024)
        On Error GoTo TryErr
        If WRCode = "R" Then
            ' Same read path as frifIniWR, but against the caller's file.
            liTmep = clsAPI.GetPrivateProfileString(sSetionValue, KeyValue, "", spTemp, 1024, sPath)
            If liTmep > 0 Then
                Return Left(spTemp.ToString, liTmep)
            Else
                Return "0"
            End If
        ElseIf WRCode = "W" Then
            liTmep = clsAPI.WritePrivateProfileString(sSetionValue, KeyValue, Profer, sPath)
            Return "OK"
        Else
            Return ""
        End If
        Exit Function
TryErr:
        Return ErrorToString()
    End Function
End Module

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Text

''' <summary>
''' Writes one log file per day under a Log folder, and reads and writes INI-style values through
''' the Win32 profile APIs. Both INI functions default to a file named after the executing assembly
''' with its extension replaced by ".en_". gs_IniFileName is a separate path that a caller has to
''' pass explicitly. Both INI functions report exceptions through psLogFile_Write, which swallows
''' its own errors, so logging never throws back into them.
''' </summary>
Module mod_G_File
    ''' <summary>
    ''' The "A" entry points marshal strings as ANSI, so characters outside the current code page
    ''' may not round-trip.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Both paths are fixed when the module is first used; psLogFile_Write falls back to the same
    ''' Log folder if gs_LogPath is set to empty.
    ''' </summary>
    Public gs_LogPath As String = Application.StartupPath & "\Log"
    Public gs_IniFileName As String = Application.StartupPath & "\PharmMessenger.en_"

    '/*******************************************************************************
    '   기능: Exception -> 로그파일 쓰기(작성)
    ' 인풋: strLog   - Exception Message
    '   리턴: 없음
    ' *******************************************************************************/
    Sub psLogFile_Write(ByVal strLog As String)
        Dim tPath As String = String.Empty
        Dim sFilePath As String = String.Empty
        Dim fs As FileStream
        Dim sw As StreamWriter

        Try
            If String.IsNullOrEmpty(gs_LogPath) = True Then
                sFilePath = Application.StartupPath & "\Log"
            Else
                sFilePath = gs_LogPath
            End If

            ' The file name has the form Log_yyyyMMdd.log, so each day starts a new file.
            tPath = sFilePath & "\Log_" & DateTime.Now.ToString("yyyyMMdd") & ".log"

            If Not System.IO.Directory.Exists(sFilePath) Then
                System.IO.Directory.CreateDirectory(sFilePath)
            End If

            If Not System.IO.File.Exists(tPath) Then
                fs = New FileStream(tPath, FileMode.CreateNew, FileAccess.Write, FileShare.Write)
                fs.Close()
            End If

            ' Appends strLog as given with no separator added, so callers end each entry with
            ' their own vbCrLf.
            sw = New StreamWriter(tPath, True)
            sw.Write(strLog)
            sw.Close()

        Catch ex As Exception
            ' Any failure is dropped so that a logging error never interrupts the caller.
            Return
        End Try

    End Sub

    Function pfGet_IniFile(ByVal Section As String, _
                           ByVal Key As String, _
                           ByVal DefaultValue As String, _
                           Optional ByVal IniFile As String = "") As String

        ' Values longer than the 4096-character buffer are truncated by the API.
        Dim retvalue As StringBuilder = New StringBuilder(4096)
        Dim Rc As Integer
        Dim sIniFile As String
        Try
            ' An empty or Nothing IniFile has length 0, so for example App.exe maps to App.en_ in
            ' the same folder.
            If Len(IniFile) = 0 Then
                sIniFile = System.Reflection.Assembly.GetExecutingAssembly.Location
                sIniFile = Left(sIniFile, Len(sIniFile) - Len(System.IO.Path.GetExtension(sIniFile))) & ".en_"
            Else
                sIniFile = IniFile
            End If
            ' The API itself returns DefaultValue when the section or key is missing.
            Rc = GetPrivateProfileString(Section, Key, DefaultValue, retvalue, 4096, sIniFile)

            pfGet_IniFile = retvalue.ToString
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("HH:mm:ss") & " [pfGet_IniFile] " & ex.Message & vbCrLf)
            ' On an exception the result is a single space, not DefaultValue.
            pfGet_IniFile = " "
        End Try

    End Function

    Function pfSet_IniFile(ByVal Section As String, _
                           ByVal Key As String, _
                           ByVal SetValue As String, _
                           Optional ByVal IniFile As String = "") As String
        Dim sIniFile As String
        Try
            If Len(IniFile) = 0 Then
                sIniFile = System.Reflection.Assembly.GetExecutingAssembly.Location
                sIniFile = Left(sIniFile, Len(sIniFile) - Len(System.IO.Path.GetExtension(sIniFile))) & ".en_"
            Else
                sIniFile = IniFile
            End If
            ' WritePrivateProfileString returns 0 on failure; the result maps that to "-1" and
            ' success to "0".
            pfSet_IniFile = IIf(WritePrivateProfileString(Section, Key, SetValue, sIniFile) = 0, "-1", "0")
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("HH:mm:ss") & " [pfSet_IniFile] " & ex.Message & vbCrLf)
            pfSet_IniFile = "-1"
        End Try

    End Function

End Module

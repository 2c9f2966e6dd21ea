Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Web.UI
''' <summary>
''' Startup module: main runs a single-instance check, then the update check, then initialization,
''' and finally shows the login dialog.
''' </summary>
Module modStart
    '자동업데이트
    Private strLocalVersion As String
    Private _sDownUrl As String

    ''' <summary>
    ''' ANSI INI helpers from kernel32. The two INI functions below pass them full paths, so the
    ''' system does not look in the Windows directory instead.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String,
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String,
     ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer,
     ByVal lpFileName As String) As Integer

    Public Sub main()
        ' The list includes this process itself, so an upper bound above 0 means at least one
        ' other process with the same name is running.
        Dim MyProc() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)

        If UBound(MyProc) > 0 Then
            MsgBox("프로그램이 이미 실행중입니다!", MsgBoxStyle.Exclamation, "팜메신저")
            End
        End If

        ' Order matters here. Update_Check may end the process to launch the updater before
        ' anything is initialized. App_initialize sets the ini-derived globals before the config
        ' and the login form are built.
        Update_Check()
        App_initialize()
        CommonConfig_Initialize()
        My.Forms.LoginForm.ShowDialog()
    End Sub
    Public Sub Update_Check()

        Try
            prifUrlCreate_ini()
            prifGetVersion_ini()

            ' The remote version file is fetched from the UpdatePath value that prifUrlCreate_ini
            ' has just ensured. The file name is appended directly, so that value needs a trailing
            ' slash.
            Dim Http As HttpWebRequest = CType(WebRequest.Create(frifIniWR("DB", "UpdatePath", "", "R") + "CheckVersion.txt"), HttpWebRequest)
            Dim httpResponse As HttpWebResponse = CType(Http.GetResponse(), HttpWebResponse)

            Dim reader As New StreamReader(httpResponse.GetResponseStream())
            Dim source As String = reader.ReadToEnd()
            httpResponse.Close()

            ' Takes six characters starting at the second; e.g. a response of "v123456" yields
            ' "123456". Non-numeric text makes CLng throw, which lands in the Catch and exits.
            Dim tmp As String = Mid(source, 2, 6)

            ' A newer remote number starts the updater executable in the application folder and
            ' ends this process.
            If CLng(tmp) > CLng(strLocalVersion) Then
                Process.Start(My.Application.Info.DirectoryPath + "\" + "AlneNor.exe")
                End
            Else
                ' A local value of 999999 triggers a warning and resets the stored version to
                ' 100000, so the next start compares from that baseline.
                If CLng(strLocalVersion) = 999999 Then
                    MsgBox("자동 업데이트 구성에 실패하였습니다. 관리자에게 연락 바랍니다.", MsgBoxStyle.Exclamation, "팜메신저")
                    frifIniCheckWR("VERSION", "CurrentVersion", "100000", "W", My.Application.Info.DirectoryPath + "\" + "CheckVersion.txt")
                End If
            End If
        Catch ex As Exception
            ' Any failure, from the web request to the number conversion, ends the program, so
            ' startup cannot continue without a readable update file.
            MsgBox("자동 업데이트 구성 파일 오류! 관리자에게 연락 바랍니다.", MsgBoxStyle.Exclamation, "팜메신저")
            End
        End Try

    End Sub

    Private Sub prifUrlCreate_ini()
        ' frifIniWR returns "0" when the key is missing or empty, so on first run this writes the
        ' default update path.
        If frifIniWR("DB", "UpdatePath", "", "R") = "0" Then
            frifIniWR("DB", "UpdatePath", "http://updates.example/pmupdate/", "W")
            _sDownUrl = "http://updates.example/pmupdate/"
        Else
            _sDownUrl = frifIniWR("DB", "UpdatePath", "", "R")
        End If
    End Sub

    Private Sub prifGetVersion_ini()
        ' Same "0" sentinel: a missing local version is stored and used as 100000.
        If frifIniCheckWR("VERSION", "CurrentVersion", "", "R", My.Application.Info.DirectoryPath + "\" + "CheckVersion.txt") = "0" Then
            frifIniCheckWR("VERSION", "CurrentVersion", "100000", "W", My.Application.Info.DirectoryPath + "\" + "CheckVersion.txt")
            strLocalVersion = "100000"
        Else
            strLocalVersion = frifIniCheckWR("VERSION", "CurrentVersion", "", "R", My.Application.Info.DirectoryPath + "\" + "CheckVersion.txt")
        End If
    End Sub

    Public Sub App_initialize()
        Dim mss As String = String.Empty

        'on first run create ini file
        If Not File.Exists(gs_IniFileName) Then
            mss = pfSet_IniFile("COMMON", "IDSave", "NO", gs_IniFileName)
            mss = pfSet_IniFile("COMMON", "ID", "", gs_IniFileName)
            mss = pfSet_IniFile("COMMON", "AutoLogin", "NO", gs_IniFileName)
            mss = pfSet_IniFile("COMMON", "ApiKey", "", gs_IniFileName)
            mss = pfSet_IniFile("COMMON", "Screen", "", gs_IniFileName)
        End If

        pMacAddress = getMacAddress()
        pDriveSerial = GetDriveSerialNumber()
        ' A drive serial shorter than four characters is replaced by a fixed value, so later code
        ' always gets at least four characters.
        If Len(pDriveSerial) < 4 Then
            pDriveSerial = "dada5051"
        End If

        ' Server addresses come from the Server section of gs_IniFileName, with the literal passed
        ' as the third argument.
        pUrl = pfGet_IniFile("Server", "ApiUrl", "http://messenger.example", gs_IniFileName)
        sBIZ_SERVER = pfGet_IniFile("Server", "BizServer", "http://link.bizmunja.co.kr/", gs_IniFileName)
        pBCnf = New BrowserConfig
        ' Get_Homepage picks the configured or last page, falling back to the IE start page.
        pBCnf.HomePage = Get_Homepage()
    End Sub
    Private Sub CommonConfig_Initialize()
        ' Fills the shared pCnf with fixed account details and a two-entry stream playlist;
        ' nothing here is read from the ini file.
        pCnf = New clsConfigCommon
        With pCnf
            .BizName = "샘플약국"
            .ID = "demo001"
            .Password = "1"
            .Tel = "02-000-0000"

            Dim lst As New List(Of SoundSource)
            lst.Add(New SoundSource("VELSANO 방송국", "mms://203.0.113.10/magicfm_live"))
            lst.Add(New SoundSource("서울KBS FM", "rtms://203.0.113.11:1935/radiolive/myStream"))

            .PlayList = lst
        End With

    End Sub

    Public Function Get_Homepage() As String

        Dim homepage As String = String.Empty

        Try
            Dim lastpage As String = pfGet_IniFile("WebConfig", "LastPage", "", gs_IniFileName)
            ' LastPage set to "1" selects the last visited page instead of the configured home
            ' page.
            If lastpage = "1" Then
                homepage = pfGet_IniFile("WebConfig", "LastHomePage", "", gs_IniFileName)
            Else
                homepage = pfGet_IniFile("WebConfig", "HomePage", "", gs_IniFileName)
            End If

            ' An empty value, or any exception while reading, falls back to Get_IEStartPage.
            If String.IsNullOrEmpty(homepage) Then
                homepage = Get_IEStartPage()
            End If
            Return homepage
        Catch ex As Exception
            homepage = Get_IEStartPage()
            Return homepage
        End Try

    End Function
#Region "IniFile Function"
    ''' <summary>
    ''' Reads ("R") or writes ("W") one key in Update.ini beside the executable. A read returns the
    ''' value cut to the length the API reported, or "0" if nothing was found, so a stored "0" looks
    ''' like a missing key. A write returns "OK" without checking the API result. Any other code
    ''' returns an empty string, and a runtime error returns its message text.
    ''' </summary>
    Friend Function frifIniWR(ByVal sSetionValue As String, ByVal KeyValue As String, ByVal Profer As String, ByVal WRCode As String) As String
        Dim reVal As Integer
        ' Values longer than 1023 characters are cut off at this buffer size.
        Dim strTemp As New StringBuilder(1024)
        Dim spath As String
        On Error GoTo ErrorHandler

        spath = My.Application.Info.DirectoryPath + "\" + "Update.ini"

        If WRCode = "R" Then
            reVal = GetPrivateProfileString(sSetionValue, KeyValue, "", strTemp, 1024, spath)
            If reVal > 0 Then
                frifIniWR = Left$(strTemp.ToString, reVal)
            Else
                frifIniWR = "0"
            End If
        ElseIf WRCode = "W" Then
            reVal = WritePrivateProfileString(sSetionValue, KeyValue, Profer, spath)
            frifIniWR = "OK"
        Else
            frifIniWR = ""
        End If
        Exit Function
ErrorHandler:
        frifIniWR = ErrorToString()
    End Function
    ''' <summary>
    ''' Same read/write contract as frifIniWR, but against the file given in sPath; the callers here
    ''' point it at the local CheckVersion.txt.
    ''' </summary>
    Friend Function frifIniCheckWR(ByVal sSetionValue As String, ByVal KeyValue As String, ByVal Profer As String, ByVal WRCode As String, ByVal sPath As String) As String
        Dim reVal As Integer
        Dim strTemp As New StringBuilder(1024)
        On Error GoTo ErrorHandler

        If WRCode = "R" Then
            reVal = GetPrivateProfileString(sSetionValue, KeyValue, "", strTemp, 1024, sPath)
            If reVal > 0 Then
                frifIniCheckWR = Left$(strTemp.ToString, reVal)
            Else
                frifIniCheckWR = "0"
            End If
        ElseIf WRCode = "W" Then
            reVal = WritePrivateProfileString(sSetionValue, KeyValue, Profer, sPath)
            frifIniCheckWR = "OK"
        Else
            frifIniCheckWR = ""
        End If
        Exit Function
ErrorHandler:
        frifIniCheckWR = ErrorToString()
    End Function
#End Region

End Module

Imports System.Reflection
Imports Xunit

' LoginForm against the stand-in API, MainForm's placement, the settings' auto start, the input box
' and the image viewer.
' A timer answers the dialogs as a person would, so nothing waits.
<Collection("StandIn")>
Public Class FormTests
    Private sMESSAGE As String
    Private bMAIN_SHOWN As Boolean
    Private bCANCEL As Boolean
    Private pIMAGE_SIZE As Size
    Private iTICKS As Integer
    Private ReadOnly sREGISTRY As String

    Public Sub New(pFixture As StandInFixture)
        sREGISTRY = IO.Path.Combine(pFixture.TempFolder, "registry")
        pBCnf = New BrowserConfig
        pLoginResult = Nothing
        pfSet_IniFile("COMMON", "AutoLogin", "NO", gs_IniFileName)
    End Sub

    ' Runs vAction while a timer closes each message box, keeping its text, and then the login
    ' window; closes the main window once it is open; answers the input box; and after 5 seconds
    ' closes whatever is left, so a fault fails the test instead of hanging it.
    Private Sub Answered(ByVal vAction As Action)
        Using pTimer As New Timer With {.Interval = 100}
            AddHandler pTimer.Tick,
                Sub()
                    iTICKS += 1
                    For Each pFORM As Form In Application.OpenForms.Cast(Of Form).ToList
                        If pFORM.GetType.Name = "MessageBoxForm" Then
                            sMESSAGE = pFORM.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pFORM)
                            pFORM.Close()
                        ElseIf TypeOf pFORM Is MainForm AndAlso pFORM.Visible Then
                            bMAIN_SHOWN = pFORM Is fMain
                            pFORM.Close()
                        ElseIf TypeOf pFORM Is LoginForm AndAlso sMESSAGE IsNot Nothing Then
                            pFORM.Close()
                        ElseIf TypeOf pFORM Is frmInputBox Then
                            Dim pfmINPUT As frmInputBox = pFORM
                            pfmINPUT.txtINPUT_DATA.Text &= " 2"
                            If bCANCEL Then pfmINPUT.btnCANCEL.PerformClick() Else pfmINPUT.btnOK.PerformClick()
                        ElseIf TypeOf pFORM Is frmImageViewer Then
                            pIMAGE_SIZE = CType(pFORM, frmImageViewer).picImageViewer.Image.Size
                            pFORM.Close()
                        ElseIf iTICKS > 50 Then
                            pFORM.Close()
                        End If
                    Next
                End Sub
            pTimer.Start()
            vAction()
        End Using
    End Sub

    Private Sub Login(ByVal sID As String, ByVal sPW As String)
        Using pfmLOGIN As New LoginForm
            pfmLOGIN.Show()
            Application.DoEvents()
            pfmLOGIN.txtUserID.Text = sID
            pfmLOGIN.txtPassword.Text = sPW
            Answered(AddressOf pfmLOGIN.btnLogin.PerformClick)
        End Using
    End Sub

    ' As modStart.main does, with ID and password saved by the settings for auto login.
    <Fact>
    Public Sub SavedAutoLogin_LogsInAndOpensMainForm()
        pDriveSerial = "TEST0001"
        pfSet_IniFile("COMMON", "IDSave", "YES", gs_IniFileName)
        pfSet_IniFile("COMMON", "ID", String_Cipher("demo001", True), gs_IniFileName)
        pfSet_IniFile("COMMON", "AutoLogin", "YES", gs_IniFileName)
        pfSet_IniFile("COMMON", "ApiKey", String_Cipher("1111", True), gs_IniFileName)

        Answered(Sub() Call New LoginForm().ShowDialog())

        Assert.True(bMAIN_SHOWN)
        Assert.Equal("M0001", pLoginResult.Member.phmem_code)
    End Sub

    <Theory>
    <InlineData("demo001", "9999", "비밀번호가 틀립니다. 비밀번호를 확인하세요.")>
    <InlineData("nobody", "1111", "아이디가 틀립니다. 아이디를 확인하세요.")>
    Public Sub FailedLogin_ShowsApiMessage(ByVal sID As String, ByVal sPW As String, ByVal sMSG As String)
        Login(sID, sPW)
        Assert.Equal(sMSG, sMESSAGE)
        Assert.Null(pLoginResult)
        Assert.False(bMAIN_SHOWN)
    End Sub

    <Fact>
    Public Sub EmptyPassword_IsRefusedBeforeLogin()
        Login("demo001", "")
        Assert.Equal("패스워드를 입력 해 주세요.", sMESSAGE)
        Assert.Null(pLoginResult)
    End Sub

    <Fact>
    Public Sub MainForm_TakesCornerOfWorkingArea()
        Dim pAREA As Rectangle = Screen.PrimaryScreen.WorkingArea
        pBCnf.MainFormPosition = 4
        Using pfmMAIN As New MainForm
            pfmMAIN.Show()
            Assert.Equal(New Point(pAREA.Width - pfmMAIN.Width, pAREA.Height - pfmMAIN.Height), pfmMAIN.Location)
        End Using
    End Sub

    ' The saved place is where it opens, and where it was on closing is saved for BrowserConfig.
    <Fact>
    Public Sub MainForm_OpensAndClosesAtSavedPlace()
        pfSet_IniFile("Config", "MainFormPosition", "5", gs_IniFileName)
        pfSet_IniFile("MainForm", "MainLocationX", "100", gs_IniFileName)
        pfSet_IniFile("MainForm", "MainLocationY", "120", gs_IniFileName)
        pBCnf = New BrowserConfig
        Using pfmMAIN As New MainForm
            pfmMAIN.Show()
            Assert.Equal(New Point(100, 120), pfmMAIN.Location)
            pfmMAIN.Location = New Point(200, 220)
            pfmMAIN.Close()
        End Using
        pBCnf = New BrowserConfig
        Assert.Equal(New Point(200, 220), New Point(pBCnf.MainLocationX, pBCnf.MainLocationY))
    End Sub

    ' Mono's registry is moved into the temp folder with the Run key that every Windows has, as
    ' start.sh does; auto start on puts LandeLia's path there, off takes it out. The key is named as
    ' EDIT_AUTOSTART names it: Mono keeps one handle a spelling of the path.
    <Fact>
    Public Sub Settings_AutoStart_EditsRunKey()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", sREGISTRY)
        IO.Directory.CreateDirectory(IO.Path.Combine(sREGISTRY, "LocalMachine/software/microsoft/windows/currentversion/run"))
        For Each bON As Boolean In {True, False}
            Using pfmCONFIG As New frmConfig
                pfmCONFIG.Show()
                Application.DoEvents()
                pfmCONFIG.chkAutoStart.Checked = bON
                Answered(AddressOf pfmCONFIG.btnOK.PerformClick)
            End Using
            Assert.Equal(If(bON, Chr(34) & Application.ExecutablePath & Chr(34), Nothing),
                         Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run").GetValue(Application.ProductName))
        Next
    End Sub

    <Fact>
    Public Sub InputBox_GivesTitle_AndEmptyOnCancel()
        Dim sTITLE As String = Nothing
        Answered(Sub() sTITLE = GET_INPUTBOX("문자메시지 제목", "저장할 문자메시지의 제목을 입력해주세요.", "제목"))
        Assert.Equal("제목 2", sTITLE)
        bCANCEL = True
        Answered(Sub() sTITLE = GET_INPUTBOX("문자메시지 제목", "저장할 문자메시지의 제목을 입력해주세요.", "제목"))
        Assert.Equal("", sTITLE)
    End Sub

    <Fact>
    Public Sub ImageViewer_ShowsPicture()
        Dim sFILE As String = IO.Path.GetTempFileName()
        Using pBITMAP As New Bitmap(3, 2)
            pBITMAP.Save(sFILE, Imaging.ImageFormat.Png)
        End Using
        Answered(Sub() IMAGE_VIEWER(sFILE))
        Assert.Equal(New Size(3, 2), pIMAGE_SIZE)
    End Sub
End Class

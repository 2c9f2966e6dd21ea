''' <summary>
''' Login window that fills its fields from the ini file, checks them, logs in through
''' cls_WebApi.ApiLogIn and, on success, stores the account in pLoginResult before running MainForm.
''' Load runs before Shown, so a password restored by auto login is already in place when Shown
''' presses the login button. The login and close buttons swap between their Dn, Mo and Up images on
''' mouse down, hover, and leave or release.
''' </summary>
Public Class LoginForm
    ''' <summary>
    ''' The saved ID and password are deciphered as frmConfig.btnLoginSave_Click ciphers them. The
    ''' password is filled only with auto login, and Shown then logs in at once.
    ''' </summary>
    Private Sub LoginForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ToUpper lets any casing of YES match. A missing key reads as the empty default and
        ' leaves the box unchanged.
        If pfGet_IniFile("COMMON", "IDSave", "", gs_IniFileName).ToUpper = "YES" Then
            txtUserID.Text = Trim(String_Cipher(pfGet_IniFile("COMMON", "ID", "", gs_IniFileName), False))
        End If

        If pfGet_IniFile("COMMON", "AutoLogin", "", gs_IniFileName).ToUpper = "YES" Then
            ' With AutoLogin on but IDSave off, the password is filled while the ID stays empty,
            ' so the automatic click stops at the ID check.
            txtPassword.Text = Trim(String_Cipher(pfGet_IniFile("COMMON", "ApiKey", "", gs_IniFileName), False))
        End If
    End Sub

    Private Sub LoginForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txtPassword.Text <> String.Empty Then
            btnLogin.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' After a successful login this window hides and the main window runs the session as a
    ''' dialog. When the main window closes, this one closes too, and modStart.main ends.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim vAccount As New AccountVm
        Dim vFailMessage As String = String.Empty

        ' Trim is used both here and in the call below, so a value of only spaces counts as empty.
        If String.IsNullOrEmpty(Trim(txtUserID.Text)) Then
            MsgBox("아이디를 입력 해 주세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "필수입력")
            txtUserID.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(Trim(txtPassword.Text)) Then
            MsgBox("패스워드를 입력 해 주세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "필수입력")
            txtPassword.Focus()
            Exit Sub
        End If

        ' On False the form stays open with its fields, so the user can correct them and try
        ' again.
        If Not cls_WebApi.ApiLogIn(Trim(txtUserID.Text), Trim(txtPassword.Text), vAccount, vFailMessage) Then
            MsgBox(vFailMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "로그인 실패")
            Exit Sub
        End If

        ' Set before ShowDialog because MainForm_Load reads pLoginResult.Login.MainStartURL.
        pLoginResult = vAccount
        Me.Hide()
        ' ShowDialog blocks here until MainForm closes.
        MainForm.ShowDialog()
        Me.Close()
    End Sub

    Private Sub btnLogin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLogin.MouseDown
        btnLogin.BackgroundImage = My.Resources.ResMelreTra.l_btn_login_Dn
    End Sub

    Private Sub btnLogin_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.MouseHover
        btnLogin.BackgroundImage = My.Resources.ResMelreTra.l_btn_login_Mo
    End Sub

    Private Sub btnLogin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.MouseLeave, btnLogin.MouseUp
        btnLogin.BackgroundImage = My.Resources.ResMelreTra.l_btn_login_Up
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub btnClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseDown
        btnClose.BackgroundImage = My.Resources.ResMelreTra.l_btn_close_Dn
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.ResMelreTra.l_btn_close_Mo
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave, btnClose.MouseUp
        btnClose.BackgroundImage = My.Resources.ResMelreTra.l_btn_close_Up
    End Sub
End Class

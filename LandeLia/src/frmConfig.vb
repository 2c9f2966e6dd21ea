' Configuration dialog for auto-start, window maximising, the saved login and the main window's
' screen corner, backed by an INI file and the shared browser config. Form_Clear fills the
' controls from both sources on load. btnOK_Click writes the display settings back.
' btnLoginSave_Click stores credentials only after a live API login succeeds. The five location
' boxes act as a single-choice group that also moves the main window at once as a preview.
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Win32


Public Class frmConfig
    Private Sub Form_Clear()


        Dim sPass As String
        Dim sID As String
        Dim sTemp As String
        Dim pBCnf As BrowserConfig
        pBCnf = mod_G_Global.pBCnf

        chkAutoStart.Checked = pBCnf.AutoStart
        chkMaxWindow.Checked = pBCnf.MaxWindow

        ' The ID is restored only when IDSave reads "YES" in any letter case. The stored value was
        ' written by btnLoginSave_Click through String_Cipher with True and is read back here with
        ' False.
        sTemp = pfGet_IniFile("COMMON", "IDSave", "", gs_IniFileName)
        If sTemp.ToUpper = "YES" Then
            sID = String_Cipher(pfGet_IniFile("COMMON", "ID", "", gs_IniFileName), False)
            txtUserID.Text = Trim(sID)
            chkSaveID.Checked = True
        Else
            txtUserID.Text = ""
            chkSaveID.Checked = False
        End If

        sTemp = pfGet_IniFile("COMMON", "AutoLogin", "", gs_IniFileName)
        If sTemp.ToUpper = "YES" Then
            sPass = String_Cipher(pfGet_IniFile("COMMON", "ApiKey", "", gs_IniFileName), False)
            txtPassword.Text = Trim(sPass)
            chkAutoLogin.Checked = True
        Else
            txtPassword.Text = ""
            chkAutoLogin.Checked = False
        End If

        ' Positions 1 to 4 map to their own boxes. Any other value, such as 0 or 5, selects
        ' chkLocation5, which btnOK_Click saves as 5.
        Select Case pBCnf.MainFormPosition
            Case 1
                chkLocation1.Checked = True
            Case 2
                chkLocation2.Checked = True
            Case 3
                chkLocation3.Checked = True
            Case 4
                chkLocation4.Checked = True
            Case Else
                chkLocation5.Checked = True
        End Select


        pBCnf = Nothing
    End Sub

    Private Sub frmConfig_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Form_Clear()
    End Sub

    ''' <summary>
    ''' The INI AutoStart flag is written only after EDIT_AUTOSTART returns without throwing. On an
    ''' exception the error is logged with a timestamp and the flag keeps its old value.
    ''' </summary>
    Private Sub AutoStart_Save(vChecked As Boolean)
        Dim psAppName As String = System.Windows.Forms.Application.ProductName
        Dim psAppFileName As String = System.Windows.Forms.Application.ExecutablePath

        Try
            If vChecked Then
                EDIT_AUTOSTART(True, psAppName, psAppFileName)
            Else
                ' Disabling passes an empty path, because only the name is needed to remove the
                ' entry.
                EDIT_AUTOSTART(False, psAppName, "")
            End If


            pfSet_IniFile("Config", "AutoStart", If(vChecked, 1, 0), gs_IniFileName)
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " AutoStart_Save 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub


    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim pBCnf As BrowserConfig
        pBCnf = mod_G_Global.pBCnf

        With tabConfig
            ' AutoStart_Save persists its own INI key and registration, so only MaxWindow and the
            ' position are written directly here.
            AutoStart_Save(chkAutoStart.Checked)
            pfSet_IniFile("Config", "MaxWindow", If(chkMaxWindow.Checked, 1, 0), gs_IniFileName)

            pBCnf.AutoStart = chkAutoStart.Checked
            pBCnf.MaxWindow = chkMaxWindow.Checked

            ' The nested If takes the first checked box from 1 to 4 and otherwise yields 5,
            ' matching the Case Else mapping in Form_Clear.
            pfSet_IniFile("Config", "MainFormPosition", If(chkLocation1.Checked, 1, If(chkLocation2.Checked, 2, If(chkLocation3.Checked, 3, If(chkLocation4.Checked, 4, 5)))), gs_IniFileName)
            pBCnf.MainFormPosition = If(chkLocation1.Checked, 1, If(chkLocation2.Checked, 2, If(chkLocation3.Checked, 3, If(chkLocation4.Checked, 4, 5))))

            MsgBox("설정이 저장 되었습니다.", MsgBoxStyle.Information, "설정저장")
            Me.Close()

        End With
        pBCnf = Nothing
    End Sub

    Private Sub btnLoginSave_Click(sender As System.Object, e As System.EventArgs) Handles btnLoginSave.Click
        Dim vAccount As New AccountVm
        Dim vFailMessage As String = String.Empty
        Dim vEmpty As New EventArgs

        ' Both fields are checked after trimming, so input of only spaces counts as empty and
        ' focus returns to that field.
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

        '로그인 테스트 후, 아이디/패스워드 저장
        If Not cls_WebApi.ApiLogIn(Trim(txtUserID.Text), Trim(txtPassword.Text), vAccount, vFailMessage) Then
            MsgBox(vFailMessage & vbNewLine & vbNewLine & "로그인 아이디/자동로그인 설정 정보가 저장되지 않습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "로그인 실패")

        Else
            ' This branch runs only when ApiLogIn succeeded. An unchecked box writes "NO" and an
            ' empty value, which clears any ID or ApiKey saved earlier.
            pfSet_IniFile("COMMON", "IDSave", IIf(chkSaveID.Checked = True, "YES", "NO"), gs_IniFileName)
            pfSet_IniFile("COMMON", "ID", IIf(chkSaveID.Checked = True, String_Cipher(Trim(txtUserID.Text), True), ""), gs_IniFileName)
            pfSet_IniFile("COMMON", "AutoLogin", IIf(chkAutoLogin.Checked = True, "YES", "NO"), gs_IniFileName)
            pfSet_IniFile("COMMON", "ApiKey", IIf(chkAutoLogin.Checked = True, String_Cipher(Trim(txtPassword.Text), True), ""), gs_IniFileName)

            MsgBox(vFailMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "로그인 성공")
        End If


    End Sub

    ''' <summary>
    ''' This shares one handler across all five boxes and colours whichever box raised the event by
    ''' its new state, so the checked box shows dark red.
    ''' </summary>
    Private Sub chkLocation1_CheckStateChanged(sender As Object, e As System.EventArgs) Handles chkLocation1.CheckStateChanged, chkLocation2.CheckedChanged, chkLocation3.CheckedChanged, chkLocation4.CheckedChanged, chkLocation5.CheckedChanged
        Dim rdo As CheckBox = DirectCast(sender, CheckBox)
        If rdo.Checked Then
            rdo.BackColor = Color.DarkRed
        Else
            rdo.BackColor = Color.WhiteSmoke
        End If

    End Sub

    Private Sub chkLocation1_Click(sender As Object, e As System.EventArgs) Handles chkLocation1.Click, chkLocation3.Click, chkLocation2.Click, chkLocation5.Click, chkLocation4.Click
        Dim rdo As CheckBox = DirectCast(sender, CheckBox)
        Dim chkObj As CheckBox

        ' Every control in Panel1 is unchecked before the clicked one is checked, so exactly one
        ' location stays selected.
        For Each chkObj In Panel1.Controls
            chkObj.Checked = False
        Next

        rdo.Checked = True

        ' Corners are computed from the primary screen's working area. For example, with a
        ' 1920x1040 area and a 400x300 window, chkLocation4 gives (1520, 740).
        Dim bounds As Rectangle = Screen.PrimaryScreen.WorkingArea

        Select Case rdo.Name
            Case "chkLocation1"
                fMain.Location = New Point(0, 0)
            Case "chkLocation2"
                fMain.Location = New Point(bounds.Width - fMain.Width, 0)
            Case "chkLocation3"
                fMain.Location = New Point(0, bounds.Height - fMain.Height)
            Case "chkLocation4"
                fMain.Location = New Point(bounds.Width - fMain.Width, bounds.Height - fMain.Height)
            Case Else
                ' The fifth choice returns the window to the stored MainLocationX/MainLocationY.
                fMain.Location = New Point(pBCnf.MainLocationX, pBCnf.MainLocationY)
        End Select


    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnUninstall_Click(sender As System.Object, e As System.EventArgs) Handles btnUninstall.Click
        ' On Yes, the auto-start entry is removed under a fixed application name, MsiExec is
        ' started with a fixed product code, and the dialog closes without waiting for that
        ' process.
        If MsgBox("팜메신저 구버전을 삭제하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "팜메신저") = MsgBoxResult.Yes Then
            EDIT_AUTOSTART(False, "Popper", "")
            Process.Start("MsiExec.exe", "/I{DC35B7FA-4889-4306-931E-D87AB5E44A7F}")
            Me.Close()
        End If
    End Sub
End Class

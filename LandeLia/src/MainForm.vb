''' <summary>
''' Main window shown after login. Load stores this form and new clsOperation objects in shared
''' fields, places the window from pBCnf and may open the start page. FormClosed writes the position
''' to the ini file under the MainForm section. Its buttons open the SMS messenger window or the
''' config and about dialogs, or close the window, which returns control to LoginForm.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' Places the window as frmConfig's chkLocation1_Click does: 1 to 4 are the corners of the
    ''' working area, anything else the saved place.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only Width and Height are used, so the corners are measured from 0,0.
        Dim bounds As Rectangle = Screen.PrimaryScreen.WorkingArea

        Try
            ' Assigned first so they are set even if a later step throws into the Catch.
            fMain = Me
            cOp = New clsOperation
            cOp1 = New clsOperation
            ' frmBizMessenger is borderless, so its size is the ClientSize of its designer.
            pBizMessenserSize = New Size(530, 631)

            Select Case pBCnf.MainFormPosition
                Case 1
                    Me.Location = New Point(0, 0)
                Case 2
                    ' Example: a working width of 1920 and a form width of 300 give X 1620, flush
                    ' with the right edge.
                    Me.Location = New Point(bounds.Width - Me.Width, 0)
                Case 3
                    Me.Location = New Point(0, bounds.Height - Me.Height)
                Case 4
                    ' Example: a working height of 1040 and a form height of 600 give Y 440, so
                    ' the bottom edges meet.
                    Me.Location = New Point(bounds.Width - Me.Width, bounds.Height - Me.Height)
                Case Else
                    Me.Location = New Point(pBCnf.MainLocationX, pBCnf.MainLocationY)
            End Select
            Me.TopMost = pBCnf.MainTopMost

            ' Relies on LoginForm having set pLoginResult before showing this form.
            If pBCnf.MaxWindow Then
                WEBBROWSER_SHOW(pLoginResult.Login.MainStartURL)
            End If
        Catch ex As Exception
            ' Errors are only logged, so the window still opens even if a step failed.
            psLogFile_Write(Format(Date.Now, "yyyy-MM-dd HH:mm:ss") & " MainForm_Load 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Only the saved place is kept; a corner is worked out again at the next start.
    ''' </summary>
    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' True for 0, 5 or any value outside 1 to 4, which are the values Load treats as the saved
        ' place.
        If pBCnf.MainFormPosition < 1 Or pBCnf.MainFormPosition > 4 Then
            pfSet_IniFile("MainForm", "MainLocationX", Me.Location.X, gs_IniFileName)
            pfSet_IniFile("MainForm", "MainLocationY", Me.Location.Y, gs_IniFileName)
        End If
    End Sub

    Private Sub btnSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMS.Click
        Dim pfmBIZ As frmBizMessenger

        ' A new window is made only when SEARCH_FORM returns False for this name.
        If SEARCH_FORM("frmBizMessenger") = False Then
            pfmBIZ = New frmBizMessenger
            pfmBIZ.Show()
        End If
    End Sub

    Private Sub btnSMS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSMS.MouseDown
        btnSMS.BackgroundImage = My.Resources.Resources.m_menu_sms_Dn
    End Sub

    Private Sub btnSMS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMS.MouseHover
        btnSMS.BackgroundImage = My.Resources.Resources.m_menu_sms_Mo
    End Sub

    Private Sub btnSMS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMS.MouseLeave, btnSMS.MouseUp
        btnSMS.BackgroundImage = My.Resources.Resources.m_menu_sms_Up
    End Sub

    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        Dim pfmCONFIG As New frmConfig
        pfmCONFIG.ShowDialog()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim pfmABOUT As New frmAbout
        pfmABOUT.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing ends the ShowDialog in LoginForm.btnLogin_Click, which then closes the login
        ' window.
        Close()
    End Sub

    Private Sub btnClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseDown
        btnClose.BackgroundImage = My.Resources.ResMelreTra.m_btn_close_Dn
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = My.Resources.ResMelreTra.m_btn_close_Mo
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave, btnClose.MouseUp
        btnClose.BackgroundImage = My.Resources.ResMelreTra.m_btn_close_Up
    End Sub
End Class

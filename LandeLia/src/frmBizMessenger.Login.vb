Imports System.Math
Imports System.Data.OleDb
Imports AxFPSpreadADO


Imports System.Collections.Specialized
Imports LandeLia.CClient

Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Logs in to the messaging service with the member's SMS id and password. It returns 0 when
    ''' the member has no SMS account, -1 when the server returns no user name or the call throws,
    ''' and 1 on success. Only -1 makes TmrLogIn_Tick close the form, so with 0 the default message
    ''' and address groups still load.
    ''' </summary>
    Private Function BIZMESSENGER_LOGIN() As Integer

        Dim pClient As New CClient

        Dim pArgs As New StringDictionary
        Dim pReturnValues As StringDictionary

        Try
            ' The member counts as not joined only when both id and password are empty. If just
            ' one is empty, the login request is still sent.
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                lblCUSTOMER.Text = "미가입회원"

                BIZMESSENGER_LOGIN = 0
                MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")

                Exit Function
            End If

            ' The client must be initialised with the server before ExecUpdate is called on it.
            pClient.Init(sBIZ_SERVER)

            ' 함수 인수 지정
            pArgs.Add("LogInId", pLoginResult.Member.smsid)
            pArgs.Add("LogInPassword", pLoginResult.Member.smspwd)
            pArgs.Add("ShowPage", "0")
            pArgs.Add("PageGubn", "UInfoWeb")
            pArgs.Add("SType", "SMS")

            ' The returned dictionary supplies the user name and, for each message type, a use
            ' flag and a price.
            pReturnValues = pClient.ExecUpdate("GetUserInfo", pArgs)

            ' A StringDictionary returns Nothing for a missing key, and in VB Nothing equals "",
            ' so an absent UserName also counts as a failed login.
            If pReturnValues("UserName") = "" Then
                lblCUSTOMER.Text = "로그인 실패"
                MsgBox("아이디 또는 패스워드가 맞지않습니다.", MsgBoxStyle.Information, "팜메신저")
                BIZMESSENGER_LOGIN = -1
            Else
                BIZMESSENGER_LOGIN = 1
                sBIZ_USERNAME = pReturnValues("UserName")

                ' Each flag and price is assigned only when the server sends exactly "Y" for that
                ' type. Val reads the leading number from the price text, so "20" gives 20 and a
                ' non-numeric or missing value gives 0.
                If pReturnValues("useSMS") = "Y" Then
                    bBIZ_USESMS = True
                    lBIZ_SMSPRICE = Val(pReturnValues("nSMS"))
                End If

                If pReturnValues("useLMS") = "Y" Then
                    bBIZ_USELMS = True
                    lBIZ_LMSPRICE = Val(pReturnValues("nLMS"))
                End If

                If pReturnValues("useMMS") = "Y" Then
                    bBIZ_USEMMS = True
                    lBIZ_MMSPRICE = Val(pReturnValues("nMMS"))
                End If

                lblCUSTOMER.Text = sBIZ_USERNAME & " 님"

            End If
        Catch ex As Exception
            ' Any exception, including a network failure in Init or ExecUpdate, ends as -1, which
            ' closes the form.
            BIZMESSENGER_LOGIN = -1
            ' Inside Catch, Err.Description holds the caught exception's message.
            MsgBox(Err.Description & "[네트워크 오류]", MsgBoxStyle.Information, "팜메신저")

        End Try
    End Function

    ''' <summary>
    ''' Fills the grid's current last row with an unchecked box, the phone number formatted by
    ''' HP_NUMBER and the name, then adds a row and blanks it. The grid therefore always ends with
    ''' one empty row for the next call. With MaxRows 3, row 3 gets the data and row 4 is cleared.
    ''' btnSMS_SEND_Click skips that blank row because its number is empty.
    ''' </summary>
    Private Sub fpsCUST_LIST_SETLIST(ByVal sCUST_NAME As String,
                                     ByVal cPHON_NMBR As String)
        Try
            ' 문자 수신자
            sprSetChek(fpsCUST_LIST, 1, fpsCUST_LIST.MaxRows, False)
            sprSetText(fpsCUST_LIST, 2, fpsCUST_LIST.MaxRows, HP_NUMBER(cPHON_NMBR))
            sprSetText(fpsCUST_LIST, 3, fpsCUST_LIST.MaxRows, sCUST_NAME)

            fpsCUST_LIST.MaxRows += 1

            sprSetChek(fpsCUST_LIST, 1, fpsCUST_LIST.MaxRows, False)
            sprSetText(fpsCUST_LIST, 2, fpsCUST_LIST.MaxRows, "")
            sprSetText(fpsCUST_LIST, 3, fpsCUST_LIST.MaxRows, "")

        Catch ex As Exception
            ' Errors are only logged, so a failure partway can leave the row half filled.
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " fpsCUST_LIST_SETLIST 실행중 에러: [" & ex.Message & "]" & vbNewLine)

        End Try
    End Sub

    Private Sub btnCUST_NAME_Click(sender As System.Object, e As System.EventArgs) Handles btnCUST_NAME.Click
        ' The fixed "{####}" token goes into whichever box last had focus. BM_NONE, which is set
        ' when a footer box is focused while unchecked, inserts nothing.
        Select Case iTEXT_BOX
            Case et_BizTextBox.BM_BODY
                Call SCharacter_Add("{####}", txtBODY)
            Case et_BizTextBox.BM_ADVERTISEMENT
                Call SCharacter_Add("{####}", txtADVERTISEMENT)
            Case et_BizTextBox.BM_OPT_OUT
                Call SCharacter_Add("{####}", txtOPT_OUT)
        End Select
    End Sub

    ''' <summary>
    ''' Each button's four mouse handlers swap its background: the Dn image on press, Mo on hover,
    ''' and Up on leave and release.
    ''' </summary>
    Private Sub btnCUST_NAME_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_NAME.MouseDown
        btnCUST_NAME.BackgroundImage = My.Resources.ResVelneNor.sms_btn_name_Dn
    End Sub

    Private Sub btnCUST_NAME_MouseHover(sender As Object, e As System.EventArgs) Handles btnCUST_NAME.MouseHover
        btnCUST_NAME.BackgroundImage = My.Resources.ResVelneNor.sms_btn_name_Mo
    End Sub

    Private Sub btnCUST_NAME_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCUST_NAME.MouseLeave
        btnCUST_NAME.BackgroundImage = My.Resources.ResVelneNor.sms_btn_name_Up
    End Sub

    Private Sub btnCUST_NAME_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_NAME.MouseUp
        btnCUST_NAME.BackgroundImage = My.Resources.ResVelneNor.sms_btn_name_Up
    End Sub

    Private Sub btnSMS_SAVE_Click(sender As System.Object, e As System.EventArgs) Handles btnSMS_SAVE.Click
        Dim sSMS_TYPE As String = String.Empty     ' 문자 타입
        Dim sMSG As String = String.Empty       ' 전송 문자 메시지
        Try
            ' This is the same joined check as in BIZMESSENGER_LOGIN, so saving is blocked only
            ' when both fields are empty.
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If

            ' While bBODY_FOCUS is set, the body still holds the placeholder text from
            ' btnBODY_CLEAR_Click, so there is nothing to save.
            If bBODY_FOCUS = True Then
                MsgBox("문자내용이 작성되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If

            ' The body is checked again after ERRORChar_Convert, because the cleaned text can be
            ' empty even when the box is not.
            sMSG = ERRORChar_Convert(txtBODY.Text, False, "")

            If sMSG = String.Empty Then
                MsgBox("문자내용이 작성되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If

            ' LMS is tested before MMS, and SMS is the fallback when neither tab's Tag is "1".
            If btnLMS.Tag.ToString = "1" Then
                sSMS_TYPE = "LMS"
            ElseIf btnMMS.Tag.ToString = "1" Then
                sSMS_TYPE = "MMS"
            Else
                sSMS_TYPE = "SMS"
            End If

            ' Only the body is saved, without the advertisement or opt-out text. The confirmation
            ' appears only when the save reports True.
            If BIZMESSENGER_SAVE_MESSAGE(sMSG, sSMS_TYPE) = True Then
                MsgBox("문자메시지를 저장하였습니다. 저장한 문자메시지는 [내문자함]에서 확인하실 수 있습니다.", MsgBoxStyle.Information, "팜메신저")
            End If

        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnSMS_SAVE_Click 실행중 에러: [" & ex.Message & "]" & vbNewLine)

        End Try
    End Sub

    Private Sub btnSMS_SAVE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_SAVE.MouseDown
        btnSMS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l01_Dn
    End Sub

    Private Sub btnSMS_SAVE_MouseHover(sender As Object, e As System.EventArgs) Handles btnSMS_SAVE.MouseHover
        btnSMS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l01_Mo
    End Sub

    Private Sub btnSMS_SAVE_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSMS_SAVE.MouseLeave
        btnSMS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l01_Up
    End Sub

    Private Sub btnSMS_SAVE_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_SAVE.MouseUp
        btnSMS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l01_Up
    End Sub

    Private Sub btnSMS_BOX_Click(sender As System.Object, e As System.EventArgs) Handles btnSMS_BOX.Click
        Dim sURL As String

        Try
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If

            ' Toggles the stored-message panel. Hiding moves it to 532, 21, and showing loads the
            ' page first and then places it at 10, 10.
            If picSMSBOX.Visible = True Then
                picSMSBOX.Visible = False
                picSMSBOX.Location = New Point(532, 21)
            Else
                sURL = "about:blank"
                Call WEB_NAVIGATE(sURL, wbSMSBOX)

                ' The page opened depends on the selected tab, each with its own PageGubn value.
                ' The login id and password are URL-encoded into the query so characters such as &
                ' or spaces survive.
                If btnLMS.Tag.ToString = "1" Then
                    sURL = "http://link.bizmunja.co.kr/WebConnect.aspx?ShowPage=1&PageGubn=C0202&LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd)
                    Call WEB_NAVIGATE(sURL, wbSMSBOX)

                ElseIf btnMMS.Tag.ToString = "1" Then
                    sURL = "http://link.bizmunja.co.kr/WebConnect.aspx?ShowPage=1&PageGubn=C0502&LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd)
                    Call WEB_NAVIGATE(sURL, wbSMSBOX)

                Else
                    sURL = "http://link.bizmunja.co.kr/WebConnect.aspx?ShowPage=1&PageGubn=B0302&LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd)
                    Call WEB_NAVIGATE(sURL, wbSMSBOX)

                End If

                picSMSBOX.Visible = True
                picSMSBOX.Location = New Point(10, 10)

            End If
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnSMS_BOX_Click 실행중 에러: [" & ex.Message & "]" & vbNewLine)

        End Try
    End Sub

    Private Sub btnSMS_BOX_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_BOX.MouseDown
        btnSMS_BOX.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l02_Dn
    End Sub

    Private Sub btnSMS_BOX_MouseHover(sender As Object, e As System.EventArgs) Handles btnSMS_BOX.MouseHover
        btnSMS_BOX.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l02_Mo
    End Sub

    Private Sub btnSMS_BOX_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSMS_BOX.MouseLeave
        btnSMS_BOX.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l02_Up
    End Sub

    Private Sub btnSMS_BOX_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_BOX.MouseUp
        btnSMS_BOX.BackgroundImage = My.Resources.ResVelneNor.sms_btn_l02_Up
    End Sub

    ''' <summary>
    ''' Uses the same hidden position as the toggle in btnSMS_BOX_Click, so the next click there
    ''' reopens the panel.
    ''' </summary>
    Private Sub btnSMSBOXClose_Click(sender As System.Object, e As System.EventArgs) Handles btnSMSBOXClose.Click
        picSMSBOX.Visible = False
        picSMSBOX.Location = New Point(532, 21)
    End Sub

    Private Sub btnSMSBOXClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMSBOXClose.MouseDown
        btnSMSBOXClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Dn
    End Sub

    Private Sub btnSMSBOXClose_MouseHover(sender As Object, e As System.EventArgs) Handles btnSMSBOXClose.MouseHover
        btnSMSBOXClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Mo
    End Sub

    Private Sub btnSMSBOXClose_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSMSBOXClose.MouseLeave
        btnSMSBOXClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    Private Sub btnSMSBOXClose_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnSMSBOXClose.MouseUp
        btnSMSBOXClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    Private Sub btnSMS_Click(sender As System.Object, e As System.EventArgs) Handles btnSMS.Click
        ' Tag "0" means the tab is not selected. Clicking the tab that is already selected does
        ' nothing, so its layout and attached image are not reset.
        If btnSMS.Tag.ToString = "0" Then
            Call BizSMS_CHANGE(et_BizSMSType.etSMS)
        End If
    End Sub

    Private Sub btnSMS_MouseHover(sender As Object, e As System.EventArgs) Handles btnSMS.MouseHover
        ' Hover and leave change the image only for an unselected tab, so the selected tab keeps
        ' the Dn image set by BizSMS_CHANGE.
        If btnSMS.Tag.ToString = "0" Then
            btnSMS.BackgroundImage = My.Resources.ResVelneNor.tab_sms_Mo
        End If
    End Sub

    Private Sub btnSMS_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSMS.MouseLeave
        If btnSMS.Tag.ToString = "0" Then
            btnSMS.BackgroundImage = My.Resources.ResVelneNor.tab_sms_Up
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as btnSMS_Click. Switching to LMS goes through BizSMS_CHANGE, which
    ''' also discards any attached MMS picture.
    ''' </summary>
    Private Sub btnLMS_Click(sender As System.Object, e As System.EventArgs) Handles btnLMS.Click
        If btnLMS.Tag.ToString = "0" Then
            Call BizSMS_CHANGE(et_BizSMSType.etLMS)
        End If
    End Sub

    Private Sub btnLMS_MouseHover(sender As Object, e As System.EventArgs) Handles btnLMS.MouseHover
        If btnLMS.Tag.ToString = "0" Then
            btnLMS.BackgroundImage = My.Resources.ResVelneNor.tab_lms_Mo
        End If
    End Sub

    Private Sub btnLMS_MouseLeave(sender As Object, e As System.EventArgs) Handles btnLMS.MouseLeave
        If btnLMS.Tag.ToString = "0" Then
            btnLMS.BackgroundImage = My.Resources.ResVelneNor.tab_lms_Up
        End If
    End Sub

    ''' <summary>
    ''' Switching to MMS resets the picture to the empty placeholder, so an image must be attached
    ''' again before btnSMS_SEND_Click accepts the message.
    ''' </summary>
    Private Sub btnMMS_Click(sender As System.Object, e As System.EventArgs) Handles btnMMS.Click
        If btnMMS.Tag.ToString = "0" Then
            Call BizSMS_CHANGE(et_BizSMSType.etMMS)
        End If
    End Sub

    Private Sub btnMMS_MouseHover(sender As Object, e As System.EventArgs) Handles btnMMS.MouseHover
        If btnMMS.Tag.ToString = "0" Then
            btnMMS.BackgroundImage = My.Resources.ResVelneNor.tab_mms_Mo
        End If
    End Sub

    Private Sub btnMMS_MouseLeave(sender As Object, e As System.EventArgs) Handles btnMMS.MouseLeave
        If btnMMS.Tag.ToString = "0" Then
            btnMMS.BackgroundImage = My.Resources.ResVelneNor.tab_mms_Up
        End If
    End Sub

End Class

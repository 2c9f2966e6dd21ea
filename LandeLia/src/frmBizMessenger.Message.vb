' Drives the message-composition side of the messenger form. On load the form is collapsed to 2
' pixels high below fMain. On Shown it expands and starts TmrLogIn, whose single tick logs in and
' then loads the default message and address groups. Focus handlers record in the shared iTEXT_BOX
' which text box is currently the editing target, and text changes recount bytes through
' SET_BYTESCNT. BizSMS_CHANGE marks the selected SMS, LMS or MMS tab by giving its button a Tag of
' "1", which btnBODY_CLEAR_Click later reads to decide whether an MMS image must be reset.
Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

#Region " Form Initialize & ShortCut Key "
    Private Sub frmBizMessenger_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting ObjectForScripting to this form lets script running in the page loaded into
            ' wbSMSBOX call back into the form.
            Me.wbSMSBOX.ObjectForScripting = Me
            ' A height of 2 keeps the form nearly invisible until the Shown handler expands it to
            ' its working height.
            Me.Height = 2
            ' The form's top edge is placed on fMain's bottom edge, so fMain at (100, 50) with
            ' height 400 puts this form at (100, 450).
            Me.Location = New Point(fMain.Location.X, fMain.Location.Y + fMain.Size.Height)
        Catch ex As Exception
            ' Load errors are written to the log with a timestamp and not rethrown, so the form
            ' still opens.
            Call psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " frmBizMessenger_Load 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub

    Private Sub frmBizMessenger_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try
            ' The height is expanded and the timer enabled in Shown, so login starts only after
            ' the form is on screen, and it runs from a timer tick instead of blocking Load.
            Me.Height = 631
            Me.TmrLogIn.Enabled = True
        Catch ex As Exception
            Call psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " frmBizMessenger_Shown 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub

    Private Sub frmBizMessenger_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        cOp1.Get_SubFormStartPosition(pBizMessenserSize)
        If cOp1.Direction = True Then
            Me.Location = cOp1.SubForm_StartPosition
        Else
            Me.Location = New Point(cOp1.SubForm_StartPosition.X, cOp1.SubForm_StartPosition.Y - pBizMessenserSize.Height)
        End If

        Me.Location = New Point(MainForm.Location.X, MainForm.Location.Y + MainForm.Size.Height)

        cOp.Get_SubFormStartPosition(pBizMessenserSize)
        ' When Direction is False, the form is placed above the start position by subtracting its
        ' height, so a start Y of 700 and a height of 631 give Y 69. The position set by this last
        ' cOp block is the one that remains.
        If cOp.Direction = True Then
            Me.Location = cOp.SubForm_StartPosition
        Else
            Me.Location = New Point(cOp.SubForm_StartPosition.X, cOp.SubForm_StartPosition.Y - pBizMessenserSize.Height)
        End If
    End Sub

    Private Sub TmrLogIn_Tick(sender As System.Object, e As System.EventArgs) Handles TmrLogIn.Tick
        ' Disabling the timer first makes the tick run once and keeps a slow login from being
        ' entered again by a later tick.
        Me.TmrLogIn.Enabled = False

        Try
            ' A login result of -1 closes the form and skips loading the default message and the
            ' address groups.
            If BIZMESSENGER_LOGIN() = -1 Then
                Me.Close()
                Exit Sub
            End If

            Call DEFAULT_MESSAGE()
            Call BIZMESSENGER_GET_ADDRESSGROUP("")
        Catch ex As Exception
            Call psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " TmrLogIn_Tick 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub

#End Region

#Region " btnADVERTISEMENT_SAVE_Click Value Change "
    Private Sub btnADVERTISEMENT_SAVE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnADVERTISEMENT_SAVE.Click
        If chkADVERTISEMENT.Checked Then
            ' The value is saved only while its checkbox is checked. The trimmed text is passed
            ' through String_Cipher with True before it is written under BIZMESSENGER in
            ' gs_IniFileName.
            Call pfSet_IniFile("BIZMESSENGER", "ADVERTISEMENT", String_Cipher(Trim(Me.txtADVERTISEMENT.Text), True), gs_IniFileName)
        End If
    End Sub
#End Region

#Region " txtADVERTISEMENT Focus & Event "
    Private Sub txtADVERTISEMENT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtADVERTISEMENT.GotFocus
        ' When the option is unchecked, the box is recorded as BM_NONE, so it is not treated as
        ' the active editing target.
        iTEXT_BOX = IIf(chkADVERTISEMENT.Checked, et_BizTextBox.BM_ADVERTISEMENT, et_BizTextBox.BM_NONE)
    End Sub

    Private Sub txtADVERTISEMENT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtADVERTISEMENT.TextChanged
        If chkADVERTISEMENT.Checked Then
            ' The byte count is recomputed for advertisement text only while that text is enabled.
            Call SET_BYTESCNT()
        End If
    End Sub
#End Region

#Region " btnBODY_CLEAR_Click "
    Private Sub btnBODY_CLEAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBODY_CLEAR.Click
        iTEXT_BOX = et_BizTextBox.BM_NONE
        ' bBODY_FOCUS marks the body as showing placeholder text, so the next GotFocus clears it
        ' before the user types.
        Me.bBODY_FOCUS = True

        ' Setting the placeholder raises TextChanged, which recounts bytes through SET_BYTESCNT.
        Me.txtBODY.Text = "전송할 메시지를 " + vbCrLf + "작성해 주세요."

        ' BizSMS_CHANGE sets btnMMS.Tag to "1" only in MMS mode, so the attached image is reset
        ' only then.
        If Me.btnMMS.Tag.ToString() = "1" Then
            Me.picMMS_IMAGE.Tag = ""
            Me.picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
            Me.btnMMS_IMAGE.Visible = False
        End If
    End Sub
#End Region

#Region " txtBODY Focus & Event "
    Private Sub txtBODY_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBODY.GotFocus
        If Me.bBODY_FOCUS Then
            Me.bBODY_FOCUS = False
            ' The placeholder is cleared only once per reset. Clearing it fires TextChanged, so
            ' the byte count drops with it.
            Me.txtBODY.Text = ""
        End If
        iTEXT_BOX = et_BizTextBox.BM_BODY
    End Sub

    Private Sub txtBODY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBODY.TextChanged
        ' Unlike the advertisement and opt-out boxes, the body is always counted.
        Call SET_BYTESCNT()
    End Sub
#End Region

#Region " btnOPT_OUT_SAVE_Click Value Change "
    Private Sub btnOPT_OUT_SAVE_Click(sender As System.Object, e As System.EventArgs) Handles btnOPT_OUT_SAVE.Click
        If chkOPT_OUT.Checked Then
            ' This works the same way as the advertisement save, but writes to the OPT_OUT key.
            Call pfSet_IniFile("BIZMESSENGER", "OPT_OUT", String_Cipher(Trim(Me.txtOPT_OUT.Text), True), gs_IniFileName)
        End If
    End Sub
#End Region

#Region " txtOPT_OUT Focus & Event "
    Private Sub txtOPT_OUT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPT_OUT.GotFocus
        iTEXT_BOX = IIf(chkOPT_OUT.Checked, et_BizTextBox.BM_OPT_OUT, et_BizTextBox.BM_NONE)
    End Sub

    Private Sub txtOPT_OUT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPT_OUT.TextChanged
        If chkOPT_OUT.Checked Then
            Call SET_BYTESCNT()
        End If
    End Sub
#End Region

#Region " WEB_NAVIGATE "
    Private Sub WEB_NAVIGATE(ByVal sADDRESS As String, ByVal wbWEBBROWSER As WebBrowser)
        If String.IsNullOrEmpty(sADDRESS) Then Exit Sub
        If sADDRESS.Equals("about:blank") Then Exit Sub

        '"www.daum.net", "daum.net", "http://www.daum.net", "#!"
        If sADDRESS.StartsWith("http://") = False And sADDRESS.StartsWith("https://") = False Then
            sADDRESS = "http://" + sADDRESS
        End If

        Try
            ' If the Uri constructor rejects the address, the error is logged and no navigation
            ' happens.
            wbWEBBROWSER.Navigate(New Uri(sADDRESS))
        Catch ex As UriFormatException
            Call psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " WEB_NAVIGATE 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub
#End Region

#Region " BizSMS_CHANGE "
    ''' <summary>
    ''' Each case sets exactly one tab Tag to "1" and swaps the tab, board and send-button images to
    ''' match. In MMS mode the body moves down to Y 207 and shrinks to 88 high, so its bottom stays
    ''' at 295 (109 + 186 = 207 + 88), leaving room for picMMS_IMAGE above it.
    ''' </summary>
    Private Sub BizSMS_CHANGE(ByVal iSMS_TYPE As Integer)
        Try
            Select Case iSMS_TYPE
                Case et_BizSMSType.etLMS
                    Me.btnSMS.Tag = "0"
                    Me.btnLMS.Tag = "1"
                    Me.btnMMS.Tag = "0"

                    ' The image Tag and placeholder image are reset on every switch, so an
                    ' attachment never carries over into another message type.
                    Me.picMMS_IMAGE.Tag = ""
                    Me.picMMS_IMAGE.Visible = False
                    Me.picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
                    Me.btnMMS_IMAGE.Visible = False

                    Me.txtBODY.Location = New Point(11, 109)
                    Me.txtBODY.Size = New Size(189, 186)

                    Me.btnSMS.BackgroundImage = My.Resources.ResVelneNor.tab_sms_Up
                    Me.btnLMS.BackgroundImage = My.Resources.ResVelneNor.tab_lms_Dn
                    Me.btnMMS.BackgroundImage = My.Resources.ResVelneNor.tab_mms_Up
                    Me.pnlSMS_BOARD.BackgroundImage = My.Resources.ResVelneNor.lms_gbg
                    Me.btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.lms_btn_send_Up
                Case et_BizSMSType.etMMS
                    Me.btnSMS.Tag = "0"
                    Me.btnLMS.Tag = "0"
                    Me.btnMMS.Tag = "1"

                    Me.picMMS_IMAGE.Tag = ""
                    Me.picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
                    Me.picMMS_IMAGE.Visible = True
                    Me.btnMMS_IMAGE.Visible = False

                    Me.txtBODY.Location = New Point(11, 207)
                    Me.txtBODY.Size = New Size(189, 88)

                    Me.btnSMS.BackgroundImage = My.Resources.ResVelneNor.tab_sms_Up
                    Me.btnLMS.BackgroundImage = My.Resources.ResVelneNor.tab_lms_Up
                    Me.btnMMS.BackgroundImage = My.Resources.ResVelneNor.tab_mms_Dn
                    Me.pnlSMS_BOARD.BackgroundImage = My.Resources.ResVelneNor.mms_gbg
                    Me.btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.mms_btn_send_Up
                ' Any value other than LMS or MMS falls through to the SMS layout.
                Case Else
                    Me.btnSMS.Tag = "1"
                    Me.btnLMS.Tag = "0"
                    Me.btnMMS.Tag = "0"

                    Me.picMMS_IMAGE.Tag = ""
                    Me.picMMS_IMAGE.Visible = False
                    Me.picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo
                    Me.btnMMS_IMAGE.Visible = False

                    Me.txtBODY.Location = New Point(11, 109)
                    Me.txtBODY.Size = New Size(189, 186)

                    Me.btnSMS.BackgroundImage = My.Resources.ResVelneNor.tab_sms_Dn
                    Me.btnLMS.BackgroundImage = My.Resources.ResVelneNor.tab_lms_Up
                    Me.btnMMS.BackgroundImage = My.Resources.ResVelneNor.tab_mms_Up
                    Me.pnlSMS_BOARD.BackgroundImage = My.Resources.ResVelneNor.sms_gbg
                    Me.btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.sms_btn_send_Up
            End Select

        Catch ex As Exception
            ' Errors are logged with a timestamp and not rethrown, so a failed switch leaves the
            ' form open.
            Call psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " BizSMS_CHANGE 실행중 에러: [" + ex.Message + "]" & vbCrLf)
        End Try
    End Sub
#End Region

End Class

' Backs the send screen of a bulk text-message form: validates the sender number, body,
' advertising header and opt-out footer, recipient grid and optional reservation time, then picks
' SMS, LMS or MMS by message length and image mode and passes everything to
' BIZMESSENGER_SEND_MESSAGE. The MMS path depends on picMMS_IMAGE.Tag holding the image location,
' which SetMMSMessage fills and a successful send clears. SetMessage and SetMMSMessage load a
' prepared message into txtBODY and switch the form's mode. The remaining handlers swap button
' images, toggle the special-character panel, insert clicked grid characters into the active text
' box and show the reservation calendar.
Imports System.Web
Imports System.IO
Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check below exits with a message box on the first failure, so nothing is sent unless
    ''' every step passes. Any exception is only written to the log file, with no message to the
    ''' user.
    ''' </summary>
    Private Sub btnSMS_SEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMS_SEND.Click
        Dim sRESULT As String
        Dim sADVERTISEMENT As String
        Dim sBODY As String
        Dim sOPT_OUT As String
        Dim sMESSAGE_TOTAL As String
        Dim sCUSTINFO As String
        Dim sCALLER_NMBR As String
        Dim sTEMP As String
        Dim sCUST_NAME As String
        Dim sRESERVE_YN As String
        Dim sRESERVE_DATE As String
        Dim lROW As Integer
        Dim lTOTAL_LENGTH As Integer
        Dim lCUST_CNT As Integer
        Dim sSMS_TYPE As String
        Dim sIMAGE_FILE As String

        lROW = 0
        lTOTAL_LENGTH = 0
        lCUST_CNT = 0

        sRESULT = String.Empty
        sTEMP = String.Empty
        sCALLER_NMBR = String.Empty
        sCUST_NAME = String.Empty
        sCUSTINFO = String.Empty
        sADVERTISEMENT = String.Empty
        sBODY = String.Empty
        sOPT_OUT = String.Empty
        sMESSAGE_TOTAL = String.Empty
        sRESERVE_YN = String.Empty
        sRESERVE_DATE = String.Empty
        sSMS_TYPE = String.Empty
        sIMAGE_FILE = String.Empty
        Try

            'SMS 전송 가능여부 확인
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If

            '중복대상 제거
            Call Duplicate_Remove(fpsCUST_LIST, 2)

            '회신번호 확인
            If cboCALLER_NMBR.Text = String.Empty Then
                MsgBox("보내는사람 번호가 유효하지 않습니다." & vbNewLine & "발신번호를 확인해 주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            Else
                ' The sender number goes through the same ERRORChar_Convert call with True that
                ' the recipient phone numbers get in the loop below.
                sCALLER_NMBR = ERRORChar_Convert(cboCALLER_NMBR.Text, True, "")
            End If

            '전송메시지 점검
            If btnMMS.Tag.ToString = "1" Then   '멀티미디어 사용모드(이미지 포함)
                'MMS 메시지 전송전 이미지 확인
                If Trim(picMMS_IMAGE.Tag.ToString) = String.Empty Then
                    MsgBox("이미지 파일이 첨부되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
                ' When bBODY_FOCUS is True, the text box content is ignored and the body counts as
                ' empty. This lets an MMS go out with an image only.
                sBODY = IIf(bBODY_FOCUS = True, String.Empty, ERRORChar_Convert(txtBODY.Text, False, ""))
            Else            '단일 SMS/LMS 모드
                If bBODY_FOCUS = True Then
                    MsgBox("문자내용이 작성되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
                sBODY = ERRORChar_Convert(txtBODY.Text, False, "")
                If sBODY = String.Empty Then
                    MsgBox("문자내용이 작성되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
            End If
            '광고/수신거부 메시지 점검
            If chkADVERTISEMENT.Checked And chkOPT_OUT.Checked Then
                sADVERTISEMENT = ERRORChar_Convert(txtADVERTISEMENT.Text, False, "")
                sOPT_OUT = ERRORChar_Convert(txtOPT_OUT.Text, False, "")
                If sADVERTISEMENT <> String.Empty Then
                    If InStr(sADVERTISEMENT, "(광고)") = 0 Then
                        MsgBox("광고 알림 메시지가 입력되지 않았거나 올바른 표기법이 아닙니다." & vbNewLine & "'(광고)' 메시지는 필수입력 사항입니다.", MsgBoxStyle.Critical, "팜메신저")
                        Exit Sub
                    End If
                Else
                    MsgBox("광고 알림 메시지의 입력여부를 확인해주세요.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
                If sOPT_OUT <> String.Empty Then
                    ' Either of the two opt-out wordings is accepted, but the footer must also
                    ' contain the literal number checked next.
                    If InStr(sOPT_OUT, "무료수신거부") = 0 AndAlso InStr(sOPT_OUT, "무료거부") = 0 Then
                        MsgBox("무료수신거부 메시지가 입력되지 않았거나 올바른 표기법이 아닙니다." & vbNewLine & "'무료수신거부' 메시지는 필수입력 사항입니다.", MsgBoxStyle.Critical, "팜메신저")
                        Exit Sub
                    End If
                    If InStr(sOPT_OUT, "0800000000") = 0 Then
                        MsgBox("무료수신거부 번호가 입력되지 않았거나 올바른 표기법이 아닙니다." & vbNewLine & "'0800000000' 번호는 필수입력 사항입니다.", MsgBoxStyle.Critical, "팜메신저")
                        Exit Sub
                    End If
                Else
                    MsgBox("무료수신거부 메시지의 입력여부를 확인해주세요.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
                ' The pieces are joined with line breaks as header, body, footer. This combined
                ' text is what gets measured and sent, while only sBODY is saved afterwards.
                sMESSAGE_TOTAL = sADVERTISEMENT & vbNewLine & sBODY & vbNewLine & sOPT_OUT
            Else
                sADVERTISEMENT = String.Empty
                sOPT_OUT = String.Empty
                sMESSAGE_TOTAL = sBODY
            End If
            '보내는 고객확인
            For lROW = 1 To fpsCUST_LIST.MaxRows
                Call sprGetText(fpsCUST_LIST, 3, lROW, sCUST_NAME)  '이름
                Call sprGetText(fpsCUST_LIST, 2, lROW, sTEMP)       '휴대폰번호

                sCUST_NAME = ERRORChar_Convert(sCUST_NAME, False, "")
                ' HP_FILTERING runs on the already converted text. An empty result means the row
                ' is skipped.
                sTEMP = HP_FILTERING(ERRORChar_Convert(sTEMP, True, ""))   '특수문자나 공란이 있을 경우 정리

                If sTEMP <> String.Empty Then
                    lCUST_CNT = lCUST_CNT + 1
                    sCUSTINFO = sCUSTINFO & sCUST_NAME & "|" & sTEMP & "=="
                End If
            Next lROW
            '전송대상 확인
            If sCUSTINFO = String.Empty Then
                MsgBox("입력된 회원정보가 없습니다. 회원리스트를 확인해주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If
            '예약전송 확인
            If rbtRESERVE_SEND.Checked = True Then      '예약전송 일경우
                If IsDate(txtSEND_DATE.Text) = False Then
                    MsgBox("예약 전송일자가 잘못 입력 되었습니다." & vbNewLine & "예약 전송일자를 확인해주세요.", MsgBoxStyle.Critical, "팜메신저")
                    txtSEND_DATE.Text = DateTime.Now.ToString("yyyy-MM-dd")
                    Exit Sub
                Else
                    ' Compared with today's date at midnight, so today passes here, and the
                    ' 20-minute rule below decides whether the time is far enough ahead.
                    If CDate(txtSEND_DATE.Text) < DateTime.Today Then
                        MsgBox("예약 전송일자가 오늘보다 작습니다." & vbNewLine & "예약 전송일자는 오늘이거나 미래로 입력해야 합니다.", MsgBoxStyle.Critical, "팜메신저")
                        txtSEND_DATE.Text = DateTime.Now.ToString("yyyy-MM-dd")
                        Exit Sub
                    End If
                End If

                If IsDate(txtSEND_TIME.Text) = False Then
                    MsgBox("예약 전송시간이 잘못 입력 되었습니다." & vbNewLine & "예약 전송시간을 확인해주세요.", MsgBoxStyle.Critical, "팜메신저")
                    txtSEND_TIME.Text = DateTime.Now.ToString("tt HH:mm")
                    Exit Sub
                Else
                    ' Needs at least 20 whole minutes between now and the combined date and time.
                    ' For example, a time 30 minutes ahead is accepted, while 10 minutes ahead or
                    ' any past time on today's date is rejected.
                    If DateDiff(DateInterval.Minute, Now, CDate(txtSEND_DATE.Text & " " & txtSEND_TIME.Text)) >= 20 Then  '현재시간 이후인지 확인
                        sRESERVE_YN = "2"
                        sRESERVE_DATE = CDate(txtSEND_DATE.Text & " " & txtSEND_TIME.Text).ToString("yyyy-MM-dd HH:mm:ss")
                    Else
                        MsgBox("예약 전송시간이 짧게 설정되었습니다." & vbNewLine & "예약 전송시간은 20분 이상 여유가 있어야 합니다.", MsgBoxStyle.Critical, "팜메신저")
                        Exit Sub
                    End If
                End If
            Else                                        '.....즉시 전송일 경우
                sRESERVE_YN = "1"
                sRESERVE_DATE = String.Empty
            End If
            '길이점검
            lTOTAL_LENGTH = Cal_MSGLength(sMESSAGE_TOTAL)
            If lTOTAL_LENGTH = 0 Then
                If btnMMS.Tag.ToString = "1" Then
                    sSMS_TYPE = "MMS"
                Else
                    MsgBox("문자내용이 작성되지 않았습니다.", MsgBoxStyle.Information, "팜메신저")
                    Exit Sub
                End If
            ElseIf lTOTAL_LENGTH <= 90 Then
                sSMS_TYPE = IIf(btnMMS.Tag.ToString = "1", "MMS", "SMS")
            ElseIf lTOTAL_LENGTH <= 2000 Then
                sSMS_TYPE = IIf(btnMMS.Tag.ToString = "1", "MMS", "LMS")
            Else
                MsgBox("메시지 내용이 제한길이보다 큽니다. 메시지 내용을 확인하세요." & vbNewLine & "SMS : [한글 45자, 영문 90자 이내], LMS, MMS : [한글 1000자, 영문 2000자 이내]", MsgBoxStyle.Critical, "팜메신저")
                Call txtBODY.Focus()
                Exit Sub
            End If
            '점검결과 전송
            If sRESERVE_DATE = String.Empty Then
                Call TIME_STATUS(DateTime.Now)
            Else
                Call TIME_STATUS(CDate(sRESERVE_DATE))
            End If

            ' Each branch asks for confirmation with the recipient count, and "No" returns without
            ' sending. The image file is prepared only for MMS and only after the user confirms.
            Select Case sSMS_TYPE
                Case "LMS"
                    If MsgBox(lCUST_CNT.ToString & "건의 LMS를 발송하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "팜메신저") = MsgBoxResult.Yes Then
                        sRESULT = BIZMESSENGER_SEND_MESSAGE(sCUSTINFO, sCALLER_NMBR, sMESSAGE_TOTAL, sRESERVE_YN, sRESERVE_DATE, sSMS_TYPE, String.Empty)
                    Else
                        Exit Sub
                    End If
                Case "MMS"
                    If MsgBox(lCUST_CNT.ToString & "건의 MMS를 발송하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "팜메신저") = MsgBoxResult.Yes Then
                        ' SET_IMAGEFILE turns the location stored in picMMS_IMAGE.Tag into the
                        ' sIMAGE_FILE value passed to the send call. If it returns False, the send
                        ' is aborted.
                        If SET_IMAGEFILE(Trim(picMMS_IMAGE.Tag.ToString), sIMAGE_FILE) = True Then
                            sRESULT = BIZMESSENGER_SEND_MESSAGE(sCUSTINFO, sCALLER_NMBR, sMESSAGE_TOTAL, sRESERVE_YN, sRESERVE_DATE, sSMS_TYPE, sIMAGE_FILE)
                        Else
                            MsgBox("이미지 파일을 첨부하는 중 오류가 발생하였습니다. 이미지 파일을 확인해주세요.", MsgBoxStyle.Information, "팜메신저")
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Case Else
                    If MsgBox(lCUST_CNT.ToString & "건의 SMS를 발송하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "팜메신저") = MsgBoxResult.Yes Then
                        sRESULT = BIZMESSENGER_SEND_MESSAGE(sCUSTINFO, sCALLER_NMBR, sMESSAGE_TOTAL, sRESERVE_YN, sRESERVE_DATE, sSMS_TYPE, String.Empty)
                    Else
                        Exit Sub
                    End If
            End Select

            ' The send call returns "SUCC" on success. Any other string is shown to the user as
            ' the error text.
            If sRESULT = "SUCC" Then     'SMS 성공
                If MsgBox(sSMS_TYPE & " 메시지 발송이 완료 되었습니다." & vbNewLine & "발송한 메시지를 저장하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "팜메신저") = MsgBoxResult.Yes Then
                    ' Only the plain body is saved, without the advertising header or the opt-out
                    ' footer.
                    Call BIZMESSENGER_SAVE_MESSAGE(sBODY, sSMS_TYPE)
                End If

                ' After an MMS succeeds, the attached image location and preview are cleared, so
                ' the next MMS must attach a new image before the check at the top passes.
                If sSMS_TYPE = "MMS" Then picMMS_IMAGE.Tag = "" : picMMS_IMAGE.Image = My.Resources.ResVelneNor.img_photo : btnMMS_IMAGE.Visible = False
                '문자 전송후 초기화
                Call DEFAULT_MESSAGE()
                Call BIZMESSENGER_GET_ADDRESSGROUP("")
            Else
                MsgBox(sRESULT, MsgBoxStyle.Critical, "팜메신저")
            End If
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " btnSMS_SEND_Click 실행중 에러: [" + ex.Message + "]" & vbNewLine)
        End Try
    End Sub

    Private Sub btnSMS_SEND_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_SEND.MouseDown

        ' The LMS tag is tested before the MMS tag, so if both are "1", the LMS image wins. The
        ' same order is used in the hover, leave and up handlers.
        If btnLMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.lms_btn_send_Dn
        ElseIf btnMMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.mms_btn_send_Dn
        Else
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.sms_btn_send_Dn
        End If
    End Sub

    Private Sub btnSMS_SEND_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMS_SEND.MouseHover
        If btnLMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.lms_btn_send_Mo
        ElseIf btnMMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.mms_btn_send_Mo
        Else
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.sms_btn_send_Mo
        End If
    End Sub

    ''' <summary>
    ''' Leave and mouse-up both restore the "Up" image for the current mode.
    ''' </summary>
    Private Sub btnSMS_SEND_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSMS_SEND.MouseLeave
        If btnLMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.lms_btn_send_Up
        ElseIf btnMMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.mms_btn_send_Up
        Else
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.sms_btn_send_Up
        End If
    End Sub

    Private Sub btnSMS_SEND_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSMS_SEND.MouseUp
        If btnLMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.lms_btn_send_Up
        ElseIf btnMMS.Tag.ToString = "1" Then
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.mms_btn_send_Up
        Else
            btnSMS_SEND.BackgroundImage = My.Resources.ResVelneNor.sms_btn_send_Up
        End If
    End Sub

    ''' <summary>
    ''' "SMS" switches to SMS mode; any other type value switches to LMS. The switch happens only
    ''' when that mode's button tag is "0", which avoids re-running BizSMS_CHANGE when the mode is
    ''' already active.
    ''' </summary>
    Public Sub SetMessage(ByVal sSMS_TYPE As String, ByVal sMESSAGE As String)
        Try
            Select Case sSMS_TYPE
                Case "SMS"
                    If btnSMS.Tag.ToString = "0" Then BizSMS_CHANGE(et_BizSMSType.etSMS)
                Case Else
                    If btnLMS.Tag.ToString = "0" Then BizSMS_CHANGE(et_BizSMSType.etLMS)
            End Select
            ' "&abc" is replaced before URL-decoding, so it becomes an apostrophe (e.g. "It&abcs"
            ' becomes "It's"), and the rest is then decoded, with "+" and %xx sequences turned
            ' into characters.
            txtBODY.Text = HttpUtility.UrlDecode(sMESSAGE.Replace("&abc", "'"))
            ' Clearing bBODY_FOCUS makes the send handler treat the loaded text as a real body
            ' instead of an empty one.
            bBODY_FOCUS = False
            Call SET_BYTESCNT()

            ' The message box panel is hidden by making it invisible and moving it to its parking
            ' position.
            picSMSBOX.Visible = False : picSMSBOX.Location = New Point(532, 0)
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " SetMessage 실행중 에러: [" + ex.Message + "]" & vbNewLine)
        End Try
    End Sub

    ''' <summary>
    ''' "SMMS" and "PMMS" both switch to MMS mode and attach the image from the server folder; any
    ''' other type switches to LMS without an image.
    ''' </summary>
    Public Sub SetMMSMessage(ByVal sSMS_TYPE As String, ByVal sMESSAGE As String, ByVal sIMAGE_FILE As String)
        Dim sSERVER_FOLDER As String

        sSERVER_FOLDER = "http://link.pharm-sms.example/MMSData/ThemeBox_Images/"
        Try
            Select Case sSMS_TYPE
                Case "SMMS"     '시판사진
                    If btnMMS.Tag.ToString = "0" Then BizSMS_CHANGE(et_BizSMSType.etMMS)
                    ' The Tag keeps the full image location that the send handler requires for MMS
                    ' and later hands to SET_IMAGEFILE.
                    picMMS_IMAGE.Tag = sSERVER_FOLDER & sIMAGE_FILE
                    ' The image is downloaded synchronously into a Bitmap for the preview. If the
                    ' download or decoding throws, the catch skips loading the body text below.
                    picMMS_IMAGE.Image = New System.Drawing.Bitmap(New MemoryStream(New System.Net.WebClient().DownloadData(sSERVER_FOLDER & sIMAGE_FILE)))
                    btnMMS_IMAGE.Visible = True
                Case "PMMS"
                    If btnMMS.Tag.ToString = "0" Then BizSMS_CHANGE(et_BizSMSType.etMMS)
                    picMMS_IMAGE.Tag = sSERVER_FOLDER & sIMAGE_FILE
                    picMMS_IMAGE.Image = New System.Drawing.Bitmap(New MemoryStream(New System.Net.WebClient().DownloadData(sSERVER_FOLDER & sIMAGE_FILE)))
                    btnMMS_IMAGE.Visible = True
                Case Else
                    If btnLMS.Tag.ToString = "0" Then BizSMS_CHANGE(et_BizSMSType.etLMS)
            End Select
            ' Decodes the message in the same way as SetMessage: "&abc" becomes an apostrophe
            ' first, then URL-decoding is applied.
            txtBODY.Text = HttpUtility.UrlDecode(sMESSAGE.Replace("&abc", "'"))
            bBODY_FOCUS = False
            Call SET_BYTESCNT()

            picSMSBOX.Visible = False : picSMSBOX.Location = New Point(532, 0)
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " SetMMSMessage 실행중 에러: [" + ex.Message + "]" & vbNewLine)
        End Try
    End Sub

    ''' <summary>
    ''' The panel is shown at its on-screen position and hidden by moving it off to the right, as
    ''' well as by toggling Visible.
    ''' </summary>
    Private Sub btnSPECIAL_LETTERS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERS.Click
        If picSPECIAL_LETTERS.Visible = True Then
            picSPECIAL_LETTERS.Visible = False : picSPECIAL_LETTERS.Location = New Point(1069, 72)
        Else
            picSPECIAL_LETTERS.Visible = True : picSPECIAL_LETTERS.Location = New Point(222, 72)
        End If
    End Sub

    Private Sub btnSPECIAL_LETTERS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSPECIAL_LETTERS.MouseDown
        btnSPECIAL_LETTERS.BackgroundImage = My.Resources.ResVelneNor.sms_btn_character_Dn
    End Sub

    Private Sub btnSPECIAL_LETTERS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERS.MouseHover
        btnSPECIAL_LETTERS.BackgroundImage = My.Resources.ResVelneNor.sms_btn_character_mo
    End Sub

    Private Sub btnSPECIAL_LETTERS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERS.MouseLeave
        btnSPECIAL_LETTERS.BackgroundImage = My.Resources.ResVelneNor.sms_btn_character_Up
    End Sub

    Private Sub btnSPECIAL_LETTERS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSPECIAL_LETTERS.MouseUp
        btnSPECIAL_LETTERS.BackgroundImage = My.Resources.ResVelneNor.sms_btn_character_Up
    End Sub

    ''' <summary>
    ''' Hides the panel with the same Visible setting and parking position that the toggle button
    ''' uses.
    ''' </summary>
    Private Sub btnSPECIAL_LETTERSClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERSClose.Click
        picSPECIAL_LETTERS.Visible = False : picSPECIAL_LETTERS.Location = New Point(1069, 72)
    End Sub

    Private Sub btnSPECIAL_LETTERSClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSPECIAL_LETTERSClose.MouseDown
        btnSPECIAL_LETTERSClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Dn
    End Sub

    Private Sub btnSPECIAL_LETTERSClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERSClose.MouseHover
        btnSPECIAL_LETTERSClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Mo
    End Sub

    Private Sub btnSPECIAL_LETTERSClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSPECIAL_LETTERSClose.MouseLeave
        btnSPECIAL_LETTERSClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    Private Sub btnSPECIAL_LETTERSClose_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSPECIAL_LETTERSClose.MouseUp
        btnSPECIAL_LETTERSClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    ''' <summary>
    ''' Reads the clicked cell of the code grid and inserts its text into whichever text box
    ''' iTEXT_BOX names. Any other iTEXT_BOX value inserts nothing.
    ''' </summary>
    Private Sub fpsCODES_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles fpsCODES.ClickEvent
        Dim lACT_ROW As Integer
        Dim lACT_COL As Integer
        Dim VALUE As Object
        VALUE = Nothing

        lACT_COL = fpsCODES.ActiveCol
        lACT_ROW = fpsCODES.ActiveRow
        Call sprGetText(fpsCODES, lACT_COL, lACT_ROW, VALUE)
        Select Case iTEXT_BOX
            Case et_BizTextBox.BM_BODY
                Call SCharacter_Add(VALUE.ToString, txtBODY)
            Case et_BizTextBox.BM_ADVERTISEMENT
                Call SCharacter_Add(VALUE.ToString, txtADVERTISEMENT)
            Case et_BizTextBox.BM_OPT_OUT
                Call SCharacter_Add(VALUE.ToString, txtOPT_OUT)
        End Select
    End Sub

    ''' <summary>
    ''' Does the same as the code grid handler, but for the emoticon grid.
    ''' </summary>
    Private Sub fpsIMOKONTI_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) Handles fpsIMOKONTI.ClickEvent
        Dim lACT_ROW As Integer
        Dim lACT_COL As Integer
        Dim VALUE As Object
        VALUE = Nothing

        lACT_COL = fpsIMOKONTI.ActiveCol
        lACT_ROW = fpsIMOKONTI.ActiveRow
        Call sprGetText(fpsIMOKONTI, lACT_COL, lACT_ROW, VALUE)
        Select Case iTEXT_BOX
            Case et_BizTextBox.BM_BODY
                Call SCharacter_Add(VALUE.ToString, txtBODY)
            Case et_BizTextBox.BM_ADVERTISEMENT
                Call SCharacter_Add(VALUE.ToString, txtADVERTISEMENT)
            Case et_BizTextBox.BM_OPT_OUT
                Call SCharacter_Add(VALUE.ToString, txtOPT_OUT)
        End Select
    End Sub

    ''' <summary>
    ''' Fills the year, month and day boxes and positions the calendar, hour and minute grids on the
    ''' given date and time. SET_SENDDATETIME is called last, after all of them are set, and then
    ''' the panel is shown.
    ''' </summary>
    Private Sub RESERVEDATETIME_SHOW(ByVal dtSEND_DATE As Date)
        Try
            TxtSEND_YEAR.Text = dtSEND_DATE.ToString("yyyy")
            TxtSEND_MONTH.Text = dtSEND_DATE.ToString("MM")
            TxtSEND_DAY.Text = dtSEND_DATE.ToString("dd")

            Call CALENDAR_SEARCH(fpsSEND_DATE, dtSEND_DATE.ToString("yyyy"), dtSEND_DATE.ToString("MM"), dtSEND_DATE.ToString("dd"))
            Call HOUR_SEARCH(fpsSEND_HOUR, dtSEND_DATE.ToString("HH"))
            Call MINUTE_SEARCH(fpsSEND_MINUTE, dtSEND_DATE.ToString("mm"))
            Call SET_SENDDATETIME()
            pnlCALENDAR.Visible = True : pnlCALENDAR.Location = New Point(222, 72)
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " RESERVEDATETIME_SHOW 실행중 에러: [" + ex.Message + "]" & vbNewLine)
        End Try
    End Sub

End Class

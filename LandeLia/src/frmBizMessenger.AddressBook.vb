' Lets the messenger form build, save and reload contact address books in the fpsCUST_LIST grid.
' Column 1 is a checkbox, column 2 a phone number, column 3 a name and column 4 a row button.
' Users type or paste rows, or pick a saved group in cboADDRESS_BOOK. Saving packs the rows into a
' "name|phone==" string for BIZMESSENGER_SET_ADDRESSGROUP, then BIZMESSENGER_GET_ADDRESSGROUP
' rebinds the combo and reloads the new group through BIZMESSENGER_GET_ADDRESSGROUPLIST. Every
' server call builds a new CClient on sBIZ_SERVER with the SMS login from pLoginResult. The form
' flag bSET_ADDRESSGROUPLIST is raised around bulk grid changes so checkbox events skip
' SET_CUSTOMERCNT, which then runs once.
Imports AxFPSpreadADO

Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form


#Region "연락처저장 컨트롤 Event"
    ''' <summary>
    ''' Serializes every grid row that has a phone into one string and sends it as a new named
    ''' group; the checkbox column is not consulted, so unchecked rows are saved too.
    ''' </summary>
    Private Sub btnADDRESS_SAVE_Click(sender As Object, e As System.EventArgs) Handles btnADDRESS_SAVE.Click
        Dim i As Integer = 0
        Dim iTOTAL_CNT As Integer
        Dim sCUST_NAME As String
        Dim sHPNO As String
        Dim sCUST_LIST As String = String.Empty
        Dim sGROUP_NAME As String = String.Empty
        Dim sRESULT As String

        sCUST_LIST = String.Empty

        Try
            '-판매상품 사용권한만 있는 비회원인경우 사용불가
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                ' Both SMS credentials empty marks a user without messaging membership; nothing is
                ' sent for them.
                MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
                Exit Sub
            End If


            ' The converted name is written back to the text box so the user sees exactly the
            ' value that is checked and sent.
            sGROUP_NAME = ERRORChar_Convert(Trim(txtADDRESS_SAVE.Text), False)
            txtADDRESS_SAVE.Text = sGROUP_NAME
            If sGROUP_NAME = String.Empty Then
                MsgBox("주소록 이름을 입력해주세요.", MsgBoxStyle.Exclamation, "팜메신저")
                Exit Sub
            End If


            sHPNO = String.Empty
            sCUST_NAME = String.Empty

            ' Grid rows are 1-based, so the loop runs from 1 to MaxRows inclusive.
            For i = 1 To fpsCUST_LIST.MaxRows
                sprGetText(fpsCUST_LIST, 3, i, sCUST_NAME)
                sprGetText(fpsCUST_LIST, 2, i, sHPNO)

                sCUST_NAME = ERRORChar_Convert(sCUST_NAME, False)
                sHPNO = ERRORChar_Convert(sHPNO, True)
                ' A row is kept only when its converted phone is non-empty, and a blank name is
                ' still kept; rows ("Kim", "010-1111-2222") and ("", "") add just one
                ' "Kim|<phone>==" entry, with the separator after the last entry too.
                If sHPNO <> String.Empty Then sCUST_LIST = sCUST_LIST & sCUST_NAME & "|" & sHPNO & "=="
            Next i

            If sCUST_LIST = String.Empty Then
                MsgBox("주소록 등록에 필요한 핸드폰, 회원명이 없습니다.", MsgBoxStyle.Exclamation, "팜메신저")
                Exit Sub
            End If

            ' The result is "SUCC" or a message to show; the exception path returns "-1", which
            ' reaches the message box unchanged.
            sRESULT = BIZMESSENGER_SET_ADDRESSGROUP(sGROUP_NAME, sCUST_LIST)
            If sRESULT = "SUCC" Then
                txtADDRESS_SAVE.Text = String.Empty
                ' Passing the saved name makes the reload select that group by its display text
                ' and refill the grid from the server.
                BIZMESSENGER_GET_ADDRESSGROUP(sGROUP_NAME)
            Else
                MsgBox(sRESULT, MsgBoxStyle.Exclamation, "팜메신저")
            End If

        Catch ex As Exception
            ' Failures are only written to the log file; the user sees no message.
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnADDRESS_SAVE_Click 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub

    ''' <summary>
    ''' The four mouse handlers swap the save button's background image: pressed on MouseDown, hover
    ''' on MouseHover, and the normal image on MouseUp and MouseLeave.
    ''' </summary>
    Private Sub btnADDRESS_SAVE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnADDRESS_SAVE.MouseDown
        btnADDRESS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_save_Dn
    End Sub

    Private Sub btnADDRESS_SAVE_MouseHover(sender As Object, e As System.EventArgs) Handles btnADDRESS_SAVE.MouseHover
        btnADDRESS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_save_Mo
    End Sub

    Private Sub btnADDRESS_SAVE_MouseLeave(sender As Object, e As System.EventArgs) Handles btnADDRESS_SAVE.MouseLeave
        btnADDRESS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_save_Up
    End Sub

    Private Sub btnADDRESS_SAVE_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnADDRESS_SAVE.MouseUp
        btnADDRESS_SAVE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_save_Up
    End Sub

    Private Sub chkCUST_LIST_CheckStateChanged(sender As Object, e As System.EventArgs) Handles chkCUST_LIST.CheckStateChanged
        ' Raised so column 1 ButtonClicked events fired during the bulk change skip their own
        ' recount; SET_CUSTOMERCNT then runs once below.
        bSET_ADDRESSGROUPLIST = True

        sprSetAllChek(fpsCUST_LIST, 1, IIf(chkCUST_LIST.Checked = True, True, False))
        SET_CUSTOMERCNT()

        bSET_ADDRESSGROUPLIST = False
    End Sub

    ''' <summary>
    ''' Column 1 is the checkbox, so a change recounts unless a bulk fill is running; column 4
    ''' deletes a row.
    ''' </summary>
    Private Sub fpsCUST_LIST_ButtonClicked(sender As Object, e As _DSpreadEvents_ButtonClickedEvent) Handles fpsCUST_LIST.ButtonClicked
        Dim F_Spd As AxfpSpread = DirectCast(sender, AxfpSpread)

        Select Case e.col
            Case 1
                If bSET_ADDRESSGROUPLIST = False Then SET_CUSTOMERCNT()
            Case 4
                ' The bottom row is the blank entry row, so it is cleared and refocused rather
                ' than removed. The test uses ActiveRow while the removal uses e.row.
                If F_Spd.MaxRows = F_Spd.ActiveRow Then
                    sprSetChek(F_Spd, 1, F_Spd.ActiveRow)
                    sprSetText(F_Spd, 2, F_Spd.ActiveRow, "")
                    sprSetText(F_Spd, 3, F_Spd.ActiveRow, "")
                    sprSetCellMove(F_Spd, 2, F_Spd.ActiveRow)
                Else
                    sprRowRemove(F_Spd, e.row)
                    ' Removing the only row would leave an empty grid, so one blank row is
                    ' restored.
                    If F_Spd.MaxRows = 0 Then F_Spd.MaxRows = 1
                End If

                SET_CUSTOMERCNT()
        End Select
    End Sub

    Private Sub fpsCUST_LIST_LeaveCell(sender As Object, e As _DSpreadEvents_LeaveCellEvent) Handles fpsCUST_LIST.LeaveCell
        Dim F_Spd As AxfpSpread = DirectCast(sender, AxfpSpread)

        Dim sHPNO As String = String.Empty

        Try
            ' Only the phone column is reformatted with HP_NUMBER on leaving, followed by a
            ' recount.
            If e.col = 2 Then
                sprGetText(F_Spd, 2, e.row, sHPNO)
                sprSetText(F_Spd, 2, e.row, HP_NUMBER(sHPNO))

                SET_CUSTOMERCNT()
            End If

        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " fpsCUST_LIST_LeaveCell 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub

    Private Sub fpsCUST_LIST_KeyPressEvent(sender As Object, e As _DSpreadEvents_KeyPressEvent) Handles fpsCUST_LIST.KeyPressEvent
        Dim F_Spd As AxfpSpread = DirectCast(sender, AxfpSpread)

        Dim sHPNO As String = String.Empty
        Dim sCUST_NAME As String = String.Empty


        Try
            ' In the phone column, only backspace, ESC, hyphen, digits and Enter pass; any other
            ' key is swallowed by setting keyAscii to 0. The empty Case branches simply let those
            ' keys through.
            Select Case F_Spd.ActiveCol
                Case 2
                    Select Case e.keyAscii
                        Case 8 '백스페이스
                        Case 27 'ESC
                        Case 45 '하이픈(-)
                        Case 48 To 57 '0~9
                        Case 13 '엔터
                            ' Enter formats the phone and moves the cursor to the name cell of the
                            ' same row.
                            sprGetText(F_Spd, 2, F_Spd.ActiveRow, sHPNO)
                            sprSetText(F_Spd, 2, F_Spd.ActiveRow, HP_NUMBER(sHPNO))
                            sprSetCellMove(F_Spd, 3, F_Spd.ActiveRow)

                            SET_CUSTOMERCNT()
                        Case Else
                            e.keyAscii = 0
                    End Select
                Case 3
                    Select Case e.keyAscii
                        Case 13 '엔터
                            sprGetText(F_Spd, 2, F_Spd.ActiveRow, sHPNO)
                            sprGetText(F_Spd, 3, F_Spd.ActiveRow, sCUST_NAME)

                            ' Enter in the name column goes back to whichever of phone or name is
                            ' still empty. Only when both are filled on the bottom row does the
                            ' grid grow by one row and move to its phone cell. On other rows the
                            ' cursor is not moved here.
                            If sHPNO = String.Empty Then
                                sprSetCellMove(F_Spd, 2, F_Spd.ActiveRow)
                            ElseIf sCUST_NAME = String.Empty Then
                                sprSetCellMove(F_Spd, 3, F_Spd.ActiveRow)
                            Else
                                If F_Spd.ActiveRow = F_Spd.MaxRows Then
                                    F_Spd.MaxRows = F_Spd.MaxRows + 1
                                    sprSetCellMove(F_Spd, 2, F_Spd.MaxRows)
                                End If
                            End If

                            SET_CUSTOMERCNT()
                    End Select
            End Select
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " fpsCUST_LIST_KeyPressEvent 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub

    Private Sub fpsCUST_LIST_KeyDownEvent(sender As Object, e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles fpsCUST_LIST.KeyDownEvent
        ' Shift mask 2 is Ctrl, so this takes over Ctrl+V. Clearing keyCode stops the grid's own
        ' paste so rows are filled only by the code below.
        If e.shift = 2 And e.keyCode = Keys.V Then
            e.keyCode = 0
            Dim index As Integer = 0
            Dim j As Integer = 0
            Dim sClip As String = String.Empty
            Dim sSplit As String()
            Dim sRow As String()
            Dim F_Spd As AxfpSpread = DirectCast(sender, AxfpSpread)


            Try
                ' The clipboard text is split into lines. Copied spreadsheet text ends with a line
                ' break, so the last piece is the trailing remainder, and the loop below stops one
                ' short of it.
                sSplit = My.Computer.Clipboard.GetText.ToString.Split(vbCrLf)

                ' At least one line break is needed; a single line with no break is ignored.
                If UBound(sSplit) > 0 Then
                    F_Spd.ReDraw = False

                    ' When the bottom row's phone is empty, filling starts there. Example: MaxRows
                    ' 5 with row 5 empty and UBound 2 gives j=5 and MaxRows 6, and rows 5–6 are
                    ' filled. If row 5 is filled instead, j=6 and MaxRows 7.
                    sprGetText(F_Spd, 2, F_Spd.MaxRows, sClip)
                    If sClip = String.Empty Then
                        j = F_Spd.MaxRows
                        F_Spd.MaxRows = F_Spd.MaxRows + (UBound(sSplit) - 1)
                    Else
                        j = F_Spd.MaxRows + 1
                        F_Spd.MaxRows = (j + UBound(sSplit)) - 1
                    End If

                    For index = 0 To UBound(sSplit) - 1 Step 1
                        sRow = sSplit(index).Split(vbTab)

                        ' Filling stops at the first line whose first tab field is not numeric
                        ' after conversion, such as a header; rows already added past that point
                        ' stay blank.
                        If Not IsNumeric(ERRORChar_Convert(sRow(0).ToString, True)) Then
                            Exit For
                        Else
                            sprSetText(F_Spd, 2, j, HP_NUMBER(ERRORChar_Convert(sRow(0).ToString, True)))
                            ' A line without a tab has no sRow(1); the resulting exception ends
                            ' the paste in the Catch below.
                            sprSetText(F_Spd, 3, j, ERRORChar_Convert(sRow(1).ToString, False))

                            j = j + 1
                        End If
                    Next index

                    ' Keeps a blank entry row at the bottom when the pasted data reached the last
                    ' row.
                    sprGetText(F_Spd, 2, F_Spd.MaxRows, sClip)
                    If sClip <> String.Empty Then
                        fpsCUST_LIST.MaxRows = fpsCUST_LIST.MaxRows + 1
                        sprSetChek(fpsCUST_LIST, 1, fpsCUST_LIST.MaxRows)
                        sprSetText(fpsCUST_LIST, 2, fpsCUST_LIST.MaxRows, "")
                        sprSetText(fpsCUST_LIST, 3, fpsCUST_LIST.MaxRows, "")
                    End If

                    F_Spd.ReDraw = True
                End If
            Catch ex As Exception
                ' Redraw is switched back on in the failure path too, otherwise the grid would
                ' stay frozen.
                F_Spd.ReDraw = True
                psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " fpsCUST_LIST_KeyDownEvent 실행중 에러: [" & ex.Message & "]" & vbNewLine)
            End Try
        End If
    End Sub
#End Region

#Region "기타서비스 저장함수"
    ''' <summary>
    ''' Saves a message template on the server under a title the user types in; returns True only
    ''' when the server answers "SUCC".
    ''' </summary>
    Private Function BIZMESSENGER_SAVE_MESSAGE(sSEND_DATA As String, sSEND_TYPE As String) As Boolean
        Dim sGROUP_NAME As String

        Try
            sGROUP_NAME = GET_INPUTBOX("문자메시지 제목", "저장할 문자메시지의 제목을 입력해주세요.")
            ' An empty title, whether cancelled or left blank, returns False without contacting
            ' the server.
            If sGROUP_NAME = String.Empty Then
                BIZMESSENGER_SAVE_MESSAGE = False
            Else
                Dim pClient As CClient = New CClient
                Dim pMethodParam As System.Collections.Specialized.StringDictionary = New System.Collections.Specialized.StringDictionary()
                Dim pReturn As System.Collections.Specialized.StringDictionary

                pClient.Init(sBIZ_SERVER)

                pMethodParam.Add("LogInId", pLoginResult.Member.smsid)
                pMethodParam.Add("LogInPassword", pLoginResult.Member.smspwd)
                pMethodParam.Add("PageGubn", "SetSaveMsg")
                pMethodParam.Add("Msg", sSEND_DATA)
                ' The type is "2" for "LMS" and "3" for "MMS"; any other value, including "SMS",
                ' sends "1".
                Select Case sSEND_TYPE
                    Case "LMS"
                        pMethodParam.Add("Type", "2")
                    Case "MMS"
                        pMethodParam.Add("Type", "3")
                    Case Else
                        pMethodParam.Add("Type", "1")
                End Select
                pMethodParam.Add("Title", sGROUP_NAME)

                pReturn = pClient.ExecUpdate("SetSaveMsg", pMethodParam)

                ' The reply key is the lowercase page name.
                If pReturn.Item("setsavemsg") = "SUCC" Then
                    BIZMESSENGER_SAVE_MESSAGE = True
                Else
                    BIZMESSENGER_SAVE_MESSAGE = False
                End If
            End If
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " BIZMESSENGER_SAVE_MESSAGE 실행중 에러: [" & ex.Message & "]" & vbNewLine)
            BIZMESSENGER_SAVE_MESSAGE = False
        End Try
    End Function
#End Region

#Region "비즈엠 전송함수"
    ''' <summary>
    ''' 비즈메신저 메세지발송 함수
    ''' </summary>
    ''' <param name="sSEND_NMBR">대량발송의 경우에는 대량발송 DB테이블에서 참조되며, 실시간 발송시 <마스터에서 발송한 번호>만 가능합니다.</param>
    ''' <param name="sCALL_BACK">회신번호 또는 표시번호를 뜻합니다.</param>
    ''' <param name="sSEND_DATA">메세지내용(60바이트 미만 SMS 전송, 60바이트 이상 LMS 전송)</param>
    ''' <param name="sRESV_GUBN">0:즉시발송, 1:예약발송</param>
    ''' <param name="sRESV_TIME">예약시간(2011-07-19 11:23)</param>
    ''' <param name="sSEND_TYPE">SMS, LMS 구분(1: SMS, 2: LMS)</param>
    ''' <param name="sMMSF_PATH">이미지첨부경로</param>
    ''' <returns>발송결과값</returns>
    Private Function BIZMESSENGER_SEND_MESSAGE(sSEND_NMBR As String, sCALL_BACK As String, sSEND_DATA As String, sRESV_GUBN As String, _
                                               sRESV_TIME As String, sSEND_TYPE As String, sMMSF_PATH As String) As String

        ' Returns "SUCC" on success and otherwise readable text, so callers compare against
        ' "SUCC".
        Dim pClient As CClient = New CClient
        Dim pMethodParam As System.Collections.Specialized.StringDictionary = New System.Collections.Specialized.StringDictionary()
        Dim pReturn As System.Collections.Specialized.StringDictionary

        Dim sMsg As String = String.Empty
        Dim sReturnSeq As String = String.Empty

        Try
            ' The wait cursor is reset in both the normal and the Catch paths.
            Me.Cursor = Cursors.WaitCursor


            pClient.Init(sBIZ_SERVER)

            pMethodParam.Add("LogInId", pLoginResult.Member.smsid)
            pMethodParam.Add("LogInPassword", pLoginResult.Member.smspwd)

            pMethodParam.Add("PageGubn", "SendMessage")

            pMethodParam.Add("GetData", sSEND_NMBR)
            pMethodParam.Add("CallBack", sCALL_BACK)
            pMethodParam.Add("Msg", sSEND_DATA)
            pMethodParam.Add("nReserved", sRESV_GUBN)
            pMethodParam.Add("SendTime", sRESV_TIME)
            pMethodParam.Add("SendType", sSEND_TYPE)
            pMethodParam.Add("MMSFile", sMMSF_PATH)

            pReturn = pClient.ExecUpdate("SendMessage", pMethodParam)

            sMsg = pReturn.Item("result")
            ' Only the first five characters are matched as a result code. Only R2001 yields
            ' "SUCC"; every other code, R1001 included, yields descriptive text.
            Select Case Mid(sMsg, 1, 5)
                Case "R1001"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 인증회원"
                Case "R1002"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 일시정지"
                Case "R1003"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 탈퇴대기"
                Case "R1004"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 휴면계정"
                Case "R1005"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 탈퇴회원"
                Case "R1006"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 가입대기"
                Case "R2001"
                    ' The text from the seventh character onward is taken, skipping the
                    ' five-character code and the one character after it.
                    sReturnSeq = Mid(sMsg, 7)
                    BIZMESSENGER_SEND_MESSAGE = "SUCC"
                Case "R2002"
                    BIZMESSENGER_SEND_MESSAGE = "이용가능 요금(건수) 부족"
                Case "R2003"
                    BIZMESSENGER_SEND_MESSAGE = "요청건수 오류"
                Case "R2004"
                    BIZMESSENGER_SEND_MESSAGE = "함수(RPC) 오류"
                Case "R2005"
                    BIZMESSENGER_SEND_MESSAGE = "수신 전화번호 오류"
                Case "R2006"
                    BIZMESSENGER_SEND_MESSAGE = "메시지내용 입력 오류"
                Case "R2007"
                    BIZMESSENGER_SEND_MESSAGE = "발신 전화번호 오류"
                Case "R2008"
                    BIZMESSENGER_SEND_MESSAGE = "예약시간 오류"
                Case "R9999"
                    BIZMESSENGER_SEND_MESSAGE = "회원인증 - 인증실패"
                Case Else
                    ' An unrecognised reply is returned as it came, so the caller shows the server
                    ' text.
                    BIZMESSENGER_SEND_MESSAGE = sMsg
            End Select

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any exception is reported as a send failure and logged.
            BIZMESSENGER_SEND_MESSAGE = "전송실패"
            Me.Cursor = Cursors.Default
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " BIZMESSENGER_SEND_MESSAGE 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Function
#End Region

#Region "기타서비스 등록"
    ''' <summary>
    ''' 기타서비스 등록 컨트롤
    ''' </summary>
    ''' <param name="sGROUP_NAME">주소록 그룹명</param>
    ''' <param name="sCUST_LIST">주소록 리스트(홍길길|0101234567 == 홍길순|01012345678)</param>
    Private Function BIZMESSENGER_SET_ADDRESSGROUP(sGROUP_NAME As String, sCUST_LIST As String) As String
        ' Creates a group on the server from the "name|phone==" string built by the save click,
        ' and turns the "setaddress" reply code into a message. The call name "SetAddressList"
        ' differs from its PageGubn "SetAddress".
        Dim pClient As CClient = New CClient
        Dim pMethodParam As System.Collections.Specialized.StringDictionary = New System.Collections.Specialized.StringDictionary()
        Dim pReturn As System.Collections.Specialized.StringDictionary

        Try
            Me.Cursor = Cursors.WaitCursor

            pClient.Init(sBIZ_SERVER)

            pMethodParam.Add("LogInId", pLoginResult.Member.smsid)
            pMethodParam.Add("LogInPassword", pLoginResult.Member.smspwd)
            pMethodParam.Add("ShowPage", "0")
            pMethodParam.Add("PageGubn", "SetAddress")
            pMethodParam.Add("GName", sGROUP_NAME)
            pMethodParam.Add("GetData", sCUST_LIST)

            pReturn = pClient.ExecUpdate("SetAddressList", pMethodParam)

            Select Case pReturn.Item("setaddress")
                Case "SUCC"
                    BIZMESSENGER_SET_ADDRESSGROUP = "SUCC"
                Case "FAIL_D"
                    BIZMESSENGER_SET_ADDRESSGROUP = "동일한 주소록이 존재합니다.(그룹명 중복)"
                Case "FAIL_E"
                    BIZMESSENGER_SET_ADDRESSGROUP = "주소록을 생성하는데 오류가 발생했습니다.(그룹생성 에러)"
                Case "FAIL_1"
                    BIZMESSENGER_SET_ADDRESSGROUP = "하나의 주소록은 최대 1만건의 회원정보 등록이 가능합니다.(1만건 이상 등록불가[신규])"
                Case "FAIL_2"
                    BIZMESSENGER_SET_ADDRESSGROUP = "주소록을 생성하는데 오류가 발생했습니다.(주소록 임시테이블 INSERT 실패)"
                Case "FAIL_3"
                    BIZMESSENGER_SET_ADDRESSGROUP = "하나의 주소록은 최대 1만건의 회원정보 등록이 가능합니다.(1만건 이상 등록불가)"
                Case "FAIL_4"
                    BIZMESSENGER_SET_ADDRESSGROUP = "주소록을 생성하는데 오류가 발생했습니다.(주소록 저장 에러1)"
                Case "FAIL_5"
                    BIZMESSENGER_SET_ADDRESSGROUP = "주소록을 생성하는데 오류가 발생했습니다.(주소록 저장 에러2)"
                Case Else
                    ' An unknown code is embedded in the generic error text so it reaches the
                    ' user.
                    BIZMESSENGER_SET_ADDRESSGROUP = "주소록을 생성하는데 오류가 발생했습니다.(" & pReturn.Item("setaddress") & ")"
            End Select

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' An exception returns "-1" rather than a message, and the caller shows it as-is.
            BIZMESSENGER_SET_ADDRESSGROUP = "-1"
            Me.Cursor = Cursors.Default
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " BIZMESSENGER_SET_ADDRESSGROUP 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Function
#End Region

#Region "기타서비스 조회"
    Private Sub BIZMESSENGER_GET_ADDRESSGROUP(Optional sADDRESSGROUP As String = "")
        ' Rebuilds the address-book combo and optionally selects and loads one group by its
        ' display name.
        Dim pClient As CClient = New CClient
        Dim pMethodParam As System.Collections.Specialized.StringDictionary = New System.Collections.Specialized.StringDictionary()
        Dim pDataSet As DataSet = New DataSet()
        Dim pDataTable As DataTable = New DataTable()
        Dim i As Integer = 0

        Dim dictGROUP As New Dictionary(Of String, String)
        Try
            ' Non-members get only the blank entry and the fixed pharmacist-association entry,
            ' with no server call.
            If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                dictGROUP.Add("", "")
                dictGROUP.Add("PharmacistAddressBook", "약사회 주소록")
                cboADDRESS_BOOK.DataSource = New BindingSource(dictGROUP, Nothing)
                cboADDRESS_BOOK.DisplayMember = "Value"
                cboADDRESS_BOOK.ValueMember = "Key"
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor


            pClient.Init(sBIZ_SERVER)

            pMethodParam.Add("LogInId", pLoginResult.Member.smsid)
            pMethodParam.Add("LogInPassword", pLoginResult.Member.smspwd)
            pMethodParam.Add("ShowPage", "0")
            pMethodParam.Add("PageGubn", "AddressGroup")

            pDataSet = pClient.ExecSelect("GetAddressGroup", pMethodParam)
            pDataTable = pDataSet.Tables("row")

            ' Order is fixed: the blank entry first, then "PharmacistAddressBook", then the server
            ' groups. Each server row is keyed by column 1 and displays column 0; a repeated key
            ' makes Dictionary.Add throw, which is logged and leaves the combo unbound.
            dictGROUP.Add("", "")
            dictGROUP.Add("PharmacistAddressBook", "약사회 주소록")
            If Not IsNothing(pDataTable) Then
                For i = 0 To pDataTable.Rows.Count - 1
                    dictGROUP.Add(pDataTable.Rows(i).Item(1).ToString, pDataTable.Rows(i).Item(0).ToString)
                Next
            End If

            ' Binding through BindingSource makes each item a KeyValuePair(Of String, String),
            ' which BIZMESSENGER_GET_ADDRESSGROUPLIST casts back to read the key.
            cboADDRESS_BOOK.DataSource = New BindingSource(dictGROUP, Nothing)
            cboADDRESS_BOOK.DisplayMember = "Value"
            cboADDRESS_BOOK.ValueMember = "Key"

            If sADDRESSGROUP = String.Empty Then
                ' Setting MaxRows to 0 and then 1 clears all rows and leaves a single blank entry
                ' row.
                fpsCUST_LIST.MaxRows = 0
                fpsCUST_LIST.MaxRows = fpsCUST_LIST.MaxRows + 1
            Else
                ' FindStringExact matches the whole display text, so the book named sADDRESSGROUP is chosen.
                cboADDRESS_BOOK.SelectedIndex = cboADDRESS_BOOK.FindStringExact(sADDRESSGROUP)
                ' Loads the rows of the group just selected.
                BIZMESSENGER_GET_ADDRESSGROUPLIST()
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " BIZMESSENGER_GET_ADDRESSGROUP 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub

    ''' <summary>
    ''' 등록된 전화번호부그룹을 클릭시 해당 그룹에 대한 상세리스트 조회
    ''' </summary>
    Private Sub BIZMESSENGER_GET_ADDRESSGROUPLIST()
        ' Fills the grid from the selected combo key. A blank key clears the grid,
        ' "PharmacistAddressBook" opens a picker dialog, and any other key fetches that group from
        ' the server.
        Dim pClient As CClient = New CClient
        Dim pMethodParam As System.Collections.Specialized.StringDictionary = New System.Collections.Specialized.StringDictionary()
        Dim pDataSet As DataSet = New DataSet()
        Dim pDataTable As DataTable = New DataTable()
        Dim i As Integer = 0
        Dim sGCODE As String = String.Empty

        Try
            sGCODE = DirectCast(cboADDRESS_BOOK.SelectedItem, KeyValuePair(Of String, String)).Key
            If sGCODE = String.Empty Then
                fpsCUST_LIST.MaxRows = 0
                fpsCUST_LIST.MaxRows = fpsCUST_LIST.MaxRows + 1

            ElseIf sGCODE = "PharmacistAddressBook" Then
                fpsCUST_LIST.MaxRows = 0
                fpsCUST_LIST.MaxRows = fpsCUST_LIST.MaxRows + 1

                '약사회 주소록선택 후 약사회 주소록 조회
                Dim frmList As New frmContactPointList
                ' The dialog copies the form's TopMost so it is not hidden behind it.
                frmList.TopMost = TopMost
                dsDATATABLE = Nothing
                frmList.ShowDialog(Me)
                frmList.Dispose()

                If Not IsNothing(dsDATATABLE) Then
                    Me.Cursor = Cursors.WaitCursor
                    fpsCUST_LIST.ReDraw = False

                    bSET_ADDRESSGROUPLIST = True

                    For i = 0 To dsDATATABLE.Rows.Count - 1
                        ' The shared table passes columns 1 and 0, the reverse of the server-list
                        ' order below. The flag suppresses per-row recounts while rows are added.
                        fpsCUST_LIST_SETLIST(dsDATATABLE.Rows(i).Item(1).ToString, dsDATATABLE.Rows(i).Item(0).ToString)
                    Next
                    bSET_ADDRESSGROUPLIST = False

                    Me.Cursor = Cursors.Default
                    fpsCUST_LIST.ReDraw = True
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                fpsCUST_LIST.ReDraw = False

                fpsCUST_LIST.MaxRows = 0
                fpsCUST_LIST.MaxRows = fpsCUST_LIST.MaxRows + 1

                ' Without membership the other groups are not fetched, so the grid is left with
                ' one blank row.
                If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
                    Me.Cursor = Cursors.Default
                    fpsCUST_LIST.ReDraw = True

                Else
                    pClient.Init(sBIZ_SERVER)

                    pMethodParam.Add("LogInId", pLoginResult.Member.smsid)
                    pMethodParam.Add("LogInPassword", pLoginResult.Member.smspwd)
                    pMethodParam.Add("ShowPage", "0")
                    pMethodParam.Add("PageGubn", "AddressList")
                    pMethodParam.Add("GCode", sGCODE)

                    pDataSet = pClient.ExecSelect("GetAddressList", pMethodParam)
                    pDataTable = pDataSet.Tables("row")

                    bSET_ADDRESSGROUPLIST = True

                    ' The "row" table is used without a Nothing check; if it is absent, the
                    ' exception goes to the Catch.
                    For i = 0 To pDataTable.Rows.Count - 1

                        fpsCUST_LIST_SETLIST(pDataTable.Rows(i).Item(0).ToString, pDataTable.Rows(i).Item(1).ToString)
                    Next

                    bSET_ADDRESSGROUPLIST = False

                    Me.Cursor = Cursors.Default
                    fpsCUST_LIST.ReDraw = True
                End If
            End If

            ' Counting runs once here, after whichever branch filled or cleared the grid.
            SET_CUSTOMERCNT()

        Catch ex As Exception
            ' Putting back the flag, cursor and redraw keeps a failed fill from leaving the grid
            ' frozen or counts suppressed.
            bSET_ADDRESSGROUPLIST = False
            Me.Cursor = Cursors.Default
            fpsCUST_LIST.ReDraw = True
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " BIZMESSENGER_GET_ADDRESSGROUPLIST 실행중 에러: [" & ex.Message & "]" & vbNewLine)
        End Try
    End Sub
#End Region
End Class

Option Strict Off
Option Explicit On

Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a notice when the given send time falls in the night window and does nothing
    ''' otherwise; any error is logged and not raised.
    ''' </summary>
    Private Sub TIME_STATUS(ByVal dtSENDDATE As Date)
        Dim sMESSAGE As String
        
        Try
            ' The checks below treat sSENDTIME as a zero-padded 24-hour hour-minute string, where
            ' text order matches time order: 07:30 gives "0730", which is inside the first range,
            ' and 20:59 gives "2059", which is outside both.
            Dim sSENDTIME As String = Format(dtSENDDATE.ToString("HHmm"), "HHMM")

            ' Both ends are inclusive, so 08:00 still warns and 08:01 does not. The window wraps
            ' past midnight, so 00:00–08:00 and 21:00–23:59 are tested as two separate ranges.
            If sSENDTIME >= "0000" AndAlso sSENDTIME <= "0800" Then
                ' The Korean notice says that sending advertising between 9 p.m. and 8 a.m. needs
                ' the recipient's prior consent, and that sending it without consent can bring a
                ' fine.
                sMESSAGE = "오후 9시부터 그 다음 날 오전 8시까지의 시간에 광고성 정보를" & vbCrLf
                sMESSAGE = sMESSAGE & "전송하려면 수신자에게 별도의 사전 동의를 받아야 합니다." & vbCrLf
                sMESSAGE = sMESSAGE & "야간시간에 별도의 동의없이 광고성 정보를 전송하는 경우에는" & vbCrLf
                sMESSAGE = sMESSAGE & "법 제50조 제3항에 의거하여 3천만원 이하의 과태료가 부가될 수 있습니다."
            ElseIf sSENDTIME >= "2100" AndAlso sSENDTIME <= "2359" Then
                sMESSAGE = "오후 9시부터 그 다음 날 오전 8시까지의 시간에 광고성 정보를" & vbCrLf
                sMESSAGE = sMESSAGE & "전송하려면 수신자에게 별도의 사전 동의를 받아야 합니다." & vbCrLf
                sMESSAGE = sMESSAGE & "야간시간에 별도의 동의없이 광고성 정보를 전송하는 경우에는" & vbCrLf
                sMESSAGE = sMESSAGE & "법 제50조 제3항에 의거하여 3천만원 이하의 과태료가 부가될 수 있습니다."
            Else
                ' An empty message is the signal below to skip the dialog.
                sMESSAGE = String.Empty
            End If

            If sMESSAGE <> String.Empty Then MsgBox(sMESSAGE, MsgBoxStyle.Information, "팜메신저")

        Catch ex As Exception
            ' The error is written to the log with a timestamp and the method name, and the caller
            ' is not told.
            psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " TIME_STATUS 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the compose area to its starting state. It sets the current date and time and
    ''' placeholder body text, loads the header and footer blocks from the INI section BIZMESSENGER,
    ''' and then refreshes the byte counter.
    ''' </summary>
    Private Sub DEFAULT_MESSAGE()
        Dim sADVERTISEMENT As String = String.Empty
        Dim sOPT_OUT As String = String.Empty

        bSET_ADDRESSGROUPLIST = False

        txtSEND_DATE.Text = DateTime.Now.ToString("yyyy-MM-dd")
        ' The format mixes the culture's AM/PM designator (tt) with a 24-hour hour (HH), so the
        ' result depends on the current culture.
        txtSEND_TIME.Text = DateTime.Now.ToString("tt HH:mm")

        iTEXT_BOX = et_BizTextBox.BM_NONE
        ' This flag is set together with the placeholder text. SET_BYTESCNT leaves the body out of
        ' the count while the flag is True, so the placeholder is never measured.
        bBODY_FOCUS = True
        txtBODY.Text = "전송할 메시지를 " & vbCrLf & "작성해 주세요."

        Try
            sADVERTISEMENT = Trim(pfGet_IniFile("BIZMESSENGER", "ADVERTISEMENT", "", gs_IniFileName))
            ' IIf evaluates both branches, so String_Cipher runs even when nothing is stored. When
            ' the key is missing or blank, the header is built from pCnf.BizName and pCnf.Tel,
            ' each followed by a line break.
            txtADVERTISEMENT.Text = IIf(sADVERTISEMENT = String.Empty, "(광고)" & pCnf.BizName & vbCrLf & pCnf.Tel & vbCrLf, String_Cipher(sADVERTISEMENT, False))
            ' Any value other than "NO", including a missing key, checks the box. Setting Checked
            ' raises CheckedChanged when the value changes, and that runs CHECK_ADVERTISEMENT,
            ' which sets both boxes and rewrites both *_USE keys. So OPT_OUT_USE may already have
            ' been overwritten to match by the time it is read below.
            chkADVERTISEMENT.Checked = IIf(pfGet_IniFile("BIZMESSENGER", "ADVERTISEMENT_USE", "", gs_IniFileName) = "NO", False, True)

            ' Unlike the header, this value is not trimmed before the empty test.
            sOPT_OUT = pfGet_IniFile("BIZMESSENGER", "OPT_OUT", "", gs_IniFileName)
            If sOPT_OUT = String.Empty Then
                txtOPT_OUT.Text = "본 문자메시지는 문자수신동의 고객에게 발송됩니다." & vbCrLf & "동의하지 않은 고객은 아래 무료수신거부를 이용해 주시기바랍니다." & vbCrLf & "무료수신거부:0801234567"
            Else
                txtOPT_OUT.Text = String_Cipher(sOPT_OUT, False)
            End If
            chkOPT_OUT.Checked = IIf(pfGet_IniFile("BIZMESSENGER", "OPT_OUT_USE", "", gs_IniFileName) = "NO", False, True)
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " DEFAULT_MESSAGE 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try

        ' This call sits outside the Try, so the counter is refreshed even when reading the INI
        ' file fails.
        SET_BYTESCNT()

        ' The caller-number list must hold at least one item here, because this line is not inside
        ' the Try.
        cboCALLER_NMBR.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rows of fpsCUST_LIST with a number in column 2 make up the total. Among those, rows whose
    ''' column 1 reads "1" make up the send count, and the two are shown as send / total. Example: 5
    ''' numbered rows with 3 marked "1" show 3 and 5.
    ''' </summary>
    Private Sub SET_CUSTOMERCNT()
        Dim iROW As Integer = 0
        Dim iSENDCUNT As Integer = 0
        Dim iCUSTOMER_CNT As Integer = 0

        Dim sCUST_TYPE As String = String.Empty
        Dim sCUSTOMER_NMBR As String = String.Empty

        
        Try
            For iROW = 1 To fpsCUST_LIST.MaxRows
                Call sprGetText(fpsCUST_LIST, 1, iROW, sCUST_TYPE)
                Call sprGetText(fpsCUST_LIST, 2, iROW, sCUSTOMER_NMBR)

                ' Rows with an empty number are skipped entirely, so a marked row with no number
                ' adds to neither count.
                If sCUSTOMER_NMBR <> String.Empty Then
                    iCUSTOMER_CNT = iCUSTOMER_CNT + 1

                    ' btnCUST_DELETE_Click reads this same column as a check box; here its text
                    ' value "1" is what gets counted.
                    If sCUST_TYPE = "1" Then
                        iSENDCUNT = iSENDCUNT + 1
                    End If
                End If
            Next

            LblCUST_CUNT.Text = iSENDCUNT.ToString
            LblCUST_MAXCUNT.Text = iCUSTOMER_CNT.ToString

            ' Places the four labels left to right from the end of LblCUST_TITLE, each starting
            ' where the previous one ends; the -2 offsets pull two of them 2 pixels left. The
            ' positions use the labels' current widths, so this runs after their text is set.
            LblCUST_CUNT.Left = LblCUST_TITLE.Left + LblCUST_TITLE.Width - 2
            LblCUST_SEPARATOR.Left = LblCUST_CUNT.Left + LblCUST_CUNT.Width
            LblCUST_MAXCUNT.Left = LblCUST_SEPARATOR.Left + LblCUST_SEPARATOR.Width - 2
            LblCUST_END.Left = LblCUST_MAXCUNT.Left + LblCUST_MAXCUNT.Width
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " SET_CUSTOMERCNT 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the message size as measured by Cal_MSGLength and picks the limit shown beside it.
    ''' </summary>
    Private Sub SET_BYTESCNT()
        Try
            Dim iREQ_BYTES As Integer
            Dim iMAX_BYTES As Integer

            ' While bBODY_FOCUS is True the body holds placeholder text, so only the header and
            ' footer are counted. The vbCrLf added to each is the line break that joins it to the
            ' body, so it is measured as well.
            If bBODY_FOCUS Then
                iREQ_BYTES = IIf(chkADVERTISEMENT.Checked, Cal_MSGLength(txtADVERTISEMENT.Text & vbCrLf), 0) + IIf(chkOPT_OUT.Checked, Cal_MSGLength(vbCrLf & txtOPT_OUT.Text), 0)
                ' The limit stays at 90 until the total goes above 90, and then becomes 2000; a
                ' total of exactly 90 still shows 90. Example: a 40-byte header plus a 60-byte
                ' footer gives 100, so the limit shows 2000.
                iMAX_BYTES = IIf(iREQ_BYTES > 90, 2000, 90)
            Else
                iREQ_BYTES = IIf(chkADVERTISEMENT.Checked, Cal_MSGLength(txtADVERTISEMENT.Text & vbCrLf), 0) + Cal_MSGLength(txtBODY.Text) + IIf(chkOPT_OUT.Checked, Cal_MSGLength(vbCrLf & txtOPT_OUT.Text), 0)
                iMAX_BYTES = IIf(iREQ_BYTES > 90, 2000, 90)
            End If

            LblBYTES_CNT.Text = iREQ_BYTES.ToString
            LblBYTES_MAXCNT.Text = iMAX_BYTES.ToString

            ' These labels are placed right to left, ending at LblBYTES_END, and each overlaps its
            ' right neighbour by 2 pixels.
            LblBYTES_MAXCNT.Left = LblBYTES_END.Left - LblBYTES_MAXCNT.Width
            LblBYTES_SEPARATOR.Left = LblBYTES_MAXCNT.Left - LblBYTES_SEPARATOR.Width + 2
            LblBYTES_CNT.Left = LblBYTES_SEPARATOR.Left - LblBYTES_CNT.Width + 2
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " SET_BYTESCNT 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub

    ''' <summary>
    ''' When ExcelFile_Search returns True, opens the import dialog and then appends the rows the
    ''' dialog hands back to the customer grid.
    ''' </summary>
    Private Sub btnEXCEL_IMPORT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.Click
        If ExcelFile_Search() Then
            Dim frmOBJEXCEL As New frmExcelImport
            Dim iROW As Integer = 0
            Dim iCUSTOMER_CNT As Integer = 0
            
            Try
                ' The dialog's grid shows the first table of dsDATASET.
                frmOBJEXCEL.gvEXCEL.DataSource = dsDATASET.Tables(0)
                ' dsDATATABLE is cleared before the dialog opens, so a non-Nothing value
                ' afterwards means the dialog set it. If the dialog leaves it Nothing, no rows are
                ' added.
                dsDATATABLE = Nothing
                frmOBJEXCEL.ShowDialog(Me)
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here once the call returns.
                frmOBJEXCEL.Dispose()

                If Not IsNothing(dsDATATABLE) Then
                    For iROW = 0 To dsDATATABLE.Rows.Count - 1
                        ' Column 1 of each imported row is passed as the first argument and column
                        ' 0 as the second, the reverse of the table's column order.
                        Call fpsCUST_LIST_SETLIST(dsDATATABLE.Rows(iROW).Item(1).ToString, dsDATATABLE.Rows(iROW).Item(0).ToString)
                    Next
                End If
            Catch ex As Exception
                psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnEXCEL_IMPORT_Click 실행중 에러: [" & ex.Message & "]" & vbCrLf)
            End Try
        End If
    End Sub

    Private Sub btnEXCEL_IMPORT_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEXCEL_IMPORT.MouseDown
        ' Every image button in this file follows one pattern: the pressed image on MouseDown, the
        ' hover image on MouseHover, and the normal image on both MouseUp and MouseLeave.
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.sms_btn_excel_dN
    End Sub

    Private Sub btnEXCEL_IMPORT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.MouseHover
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.sms_btn_excel_Mo
    End Sub

    Private Sub btnEXCEL_IMPORT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.MouseLeave
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.sms_btn_excel_Up
    End Sub

    Private Sub btnEXCEL_IMPORT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEXCEL_IMPORT.MouseUp
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.sms_btn_excel_Up
    End Sub

    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.Click
        Close()
    End Sub

    Private Sub btnCLOSE_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCLOSE.MouseDown
        btnCLOSE.BackgroundImage = My.Resources.ResVelneNor.m_btn_close_Dn
    End Sub

    Private Sub btnCLOSE_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.MouseHover
        btnCLOSE.BackgroundImage = My.Resources.ResVelneNor.m_btn_close_Mo
    End Sub

    Private Sub btnCLOSE_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLOSE.MouseLeave
        btnCLOSE.BackgroundImage = My.Resources.ResVelneNor.m_btn_close_Up
    End Sub

    Private Sub btnCLOSE_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCLOSE.MouseUp
        btnCLOSE.BackgroundImage = My.Resources.ResVelneNor.m_btn_close_Up
    End Sub

    Private Sub btnCHARGE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE.Click
        ' And evaluates both sides, and the user is stopped only when both the id and the password
        ' are empty; if either one is set, the page opens.
        If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
            MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
        Else
            ' Both credentials are URL-encoded so that characters such as & or = cannot break the
            ' query string. Each web-page button in this file builds this same query and differs
            ' only in the PageGubn value.
            Dim sSERVER_URL As String = "http://Link.bizmunja.co.kr/WebConnect.aspx?LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd) & "&ShowPage=1&PageGubn=H0111&Certify=Yes"
            WEBBROWSER_SHOW(sSERVER_URL, False)
        End If
    End Sub

    Private Sub btnCHARGE_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCHARGE.MouseDown
        btnCHARGE.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn01_Dn
    End Sub

    Private Sub btnCHARGE_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE.MouseHover
        btnCHARGE.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn01_Mo
    End Sub

    Private Sub btnCHARGE_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE.MouseLeave
        btnCHARGE.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn01_Up
    End Sub

    Private Sub btnCHARGE_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCHARGE.MouseUp
        btnCHARGE.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn01_Up
    End Sub

    Private Sub btnCHARGE_LIST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE_LIST.Click
        If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
            MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
        Else
            Dim sSERVER_URL As String = "http://Link.bizmunja.co.kr/WebConnect.aspx?LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd) & "&ShowPage=1&PageGubn=A0401&Certify=Yes"
            WEBBROWSER_SHOW(sSERVER_URL, False)
        End If
    End Sub

    Private Sub btnCHARGE_LIST_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCHARGE_LIST.MouseDown
        btnCHARGE_LIST.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn02_Dn
    End Sub

    Private Sub btnCHARGE_LIST_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE_LIST.MouseHover
        btnCHARGE_LIST.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn02_Mo
    End Sub

    Private Sub btnCHARGE_LIST_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCHARGE_LIST.MouseLeave
        btnCHARGE_LIST.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn02_Up
    End Sub

    Private Sub btnCHARGE_LIST_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCHARGE_LIST.MouseUp
        btnCHARGE_LIST.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn02_Up
    End Sub

    Private Sub btnSEND_RESULT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEND_RESULT.Click
        If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
            MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
        Else
            Dim sSERVER_URL As String = "http://Link.bizmunja.co.kr/WebConnect.aspx?LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd) & "&ShowPage=1&PageGubn=E0101&Certify=Yes"
            WEBBROWSER_SHOW(sSERVER_URL, False)
        End If
    End Sub

    Private Sub btnSEND_RESULT_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSEND_RESULT.MouseDown
        btnSEND_RESULT.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn03_dN
    End Sub

    Private Sub btnSEND_RESULT_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEND_RESULT.MouseHover
        btnSEND_RESULT.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn03_Mo
    End Sub

    Private Sub btnSEND_RESULT_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSEND_RESULT.MouseLeave
        btnSEND_RESULT.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn03_Up
    End Sub

    Private Sub btnSEND_RESULT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSEND_RESULT.MouseUp
        btnSEND_RESULT.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn03_Up
    End Sub

    Private Sub btnCUST_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_INFO.Click
        If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
            MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
        Else
            Dim sSERVER_URL As String = "http://Link.bizmunja.co.kr/WebConnect.aspx?LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd) & "&ShowPage=1&PageGubn=A0201&Certify=Yes"
            WEBBROWSER_SHOW(sSERVER_URL, False)
        End If
    End Sub

    Private Sub btnCUST_INFO_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_INFO.MouseDown
        btnCUST_INFO.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn04_dN
    End Sub

    Private Sub btnCUST_INFO_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_INFO.MouseHover
        btnCUST_INFO.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn04_Mo
    End Sub

    Private Sub btnCUST_INFO_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_INFO.MouseLeave
        btnCUST_INFO.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn04_Up
    End Sub

    Private Sub btnCUST_INFO_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_INFO.MouseUp
        btnCUST_INFO.BackgroundImage = My.Resources.ResVelneNor.sms_top_btn04_Up
    End Sub

    ''' <summary>
    ''' Checked is not read here, so this handler runs both when the button becomes checked and when
    ''' it becomes unchecked.
    ''' </summary>
    Private Sub rbtDIRECT_SEND_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDIRECT_SEND.CheckedChanged
        txtSEND_DATE.Enabled = False
        txtSEND_DATE.ForeColor = Color.FromArgb(17, 151, 81)
        txtSEND_TIME.Enabled = False
        txtSEND_TIME.ForeColor = Color.FromArgb(17, 151, 81)

        ' If the calendar panel is open, the current time is passed to it through
        ' RESERVEDATETIME_SELECT.
        If pnlCALENDAR.Visible Then RESERVEDATETIME_SELECT(Date.Now)
    End Sub

    Private Sub rbtRESERVE_SEND_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtRESERVE_SEND.CheckedChanged
        txtSEND_DATE.Enabled = True
        txtSEND_DATE.ForeColor = Color.FromArgb(5, 47, 24)
        txtSEND_TIME.Enabled = True
        txtSEND_TIME.ForeColor = Color.FromArgb(5, 47, 24)

        ' Switching to reserved sending resets the date and time fields to now, discarding any
        ' earlier entry.
        txtSEND_DATE.Text = DateTime.Now.ToString("yyyy-MM-dd")
        txtSEND_TIME.Text = DateTime.Now.ToString("tt HH:mm")
    End Sub

    Private Sub cboADDRESS_BOOK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboADDRESS_BOOK.SelectedIndexChanged
        ' The group reload is skipped while the list has no items.
        If cboADDRESS_BOOK.Items.Count > 0 Then Call BIZMESSENGER_GET_ADDRESSGROUPLIST()
    End Sub

    Private Sub btnADDRESS_BOOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADDRESS_BOOK.Click
        If pLoginResult.Member.smsid = String.Empty And pLoginResult.Member.smspwd = String.Empty Then
            MsgBox("팜메신저 문자서비스에 가입되지 않았습니다. 회원가입 후 사용해주세요.", MsgBoxStyle.Information, "팜메신저")
        Else
            Dim sSERVER_URL As String = "http://Link.bizmunja.co.kr/WebConnect.aspx?LogInId=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smsid) & "&LogInPassword=" & Net.WebUtility.UrlEncode(pLoginResult.Member.smspwd) & "&ShowPage=1&PageGubn=D0101&Certify=Yes"
            WEBBROWSER_SHOW(sSERVER_URL, False)
        End If
    End Sub

    Private Sub btnADDRESS_BOOK_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADDRESS_BOOK.MouseDown
        btnADDRESS_BOOK.BackgroundImage = My.Resources.ResVelneNor.sms_btn_r01_Dn
    End Sub

    Private Sub btnADDRESS_BOOK_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADDRESS_BOOK.MouseHover
        btnADDRESS_BOOK.BackgroundImage = My.Resources.ResVelneNor.sms_btn_r01_Mo
    End Sub

    Private Sub btnADDRESS_BOOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADDRESS_BOOK.MouseLeave
        btnADDRESS_BOOK.BackgroundImage = My.Resources.ResVelneNor.sms_btn_r01_Up
    End Sub

    Private Sub btnADDRESS_BOOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnADDRESS_BOOK.MouseUp
        btnADDRESS_BOOK.BackgroundImage = My.Resources.ResVelneNor.sms_btn_r01_Up
    End Sub

    ''' <summary>
    ''' Both check boxes go through CHECK_ADVERTISEMENT, so toggling either one switches both.
    ''' </summary>
    Private Sub chkADVERTISEMENT_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkADVERTISEMENT.CheckedChanged
        CHECK_ADVERTISEMENT(chkADVERTISEMENT.Checked)
    End Sub

    Private Sub chkOPT_OUT_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOPT_OUT.CheckedChanged
        CHECK_ADVERTISEMENT(chkOPT_OUT.Checked)
    End Sub

    ''' <summary>
    ''' Sets both check boxes to bCHECKED, recolors them (unchecked text turns pale grey), saves
    ''' both *_USE keys and recounts bytes. Assigning Checked raises CheckedChanged on a box whose
    ''' value changes, so this method re-enters once. For example, ticking chkOPT_OUT sets
    ''' chkADVERTISEMENT, whose handler calls back in with True. The inner call finds both boxes
    ''' already set and raises nothing further, so the INI writes and SET_BYTESCNT run twice.
    ''' </summary>
    Private Sub CHECK_ADVERTISEMENT(ByVal bCHECKED As Boolean)
        If bCHECKED Then
            chkADVERTISEMENT.Checked = True
            chkADVERTISEMENT.ForeColor = Color.FromArgb(61, 61, 61)
            txtADVERTISEMENT.ForeColor = Color.FromArgb(25, 25, 25)

            pfSet_IniFile("BIZMESSENGER", "ADVERTISEMENT_USE", "YES", gs_IniFileName)

            chkOPT_OUT.Checked = True
            chkOPT_OUT.ForeColor = Color.FromArgb(61, 61, 61)
            txtOPT_OUT.ForeColor = Color.FromArgb(25, 25, 25)

            pfSet_IniFile("BIZMESSENGER", "OPT_OUT_USE", "YES", gs_IniFileName)
        Else
            chkADVERTISEMENT.Checked = False
            chkADVERTISEMENT.ForeColor = Color.FromArgb(119, 119, 119)
            txtADVERTISEMENT.ForeColor = Color.FromArgb(240, 240, 240)

            pfSet_IniFile("BIZMESSENGER", "ADVERTISEMENT_USE", "NO", gs_IniFileName)

            chkOPT_OUT.Checked = False
            chkOPT_OUT.ForeColor = Color.FromArgb(119, 119, 119)
            txtOPT_OUT.ForeColor = Color.FromArgb(240, 240, 240)

            pfSet_IniFile("BIZMESSENGER", "OPT_OUT_USE", "NO", gs_IniFileName)
        End If

        Call SET_BYTESCNT()
    End Sub

    ''' <summary>
    ''' Removes every row whose column 1 check is set, then clears chkCUST_LIST and refreshes the
    ''' counts.
    ''' </summary>
    Private Sub btnCUST_DELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_DELETE.Click
        Dim iCHK_CNT As Long = 0
        Dim iROW As Long = 0

        Dim sCALL_NMBR As String = String.Empty
        Dim sCUST_NMBR As String = String.Empty

        Try
            With fpsCUST_LIST
                For iROW = 1 To .MaxRows
                    If sprGetChek(fpsCUST_LIST, 1, iROW) Then iCHK_CNT = iCHK_CNT + 1
                Next

                ' When nothing is checked, the grid is left untouched.
                If iCHK_CNT > 0 Then
                    ' Rows are removed from the bottom up, so each removal shifts only rows that
                    ' have already been visited.
                    For iROW = .MaxRows To 1 Step -1
                        If sprGetChek(fpsCUST_LIST, 1, iROW) Then Call sprRowRemove(fpsCUST_LIST, iROW)
                    Next

                    ' The grid always keeps at least one row, so deleting every row leaves a
                    ' single empty one.
                    If .MaxRows = 0 Then .MaxRows = 1
                End If
            End With

            chkCUST_LIST.Checked = False

            ' The recount runs after removal so the labels reflect only the remaining rows.
            SET_CUSTOMERCNT()
        Catch ex As Exception
            psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnCUST_DELETE_Click 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub

    Private Sub btnCUST_DELETE_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_DELETE.MouseDown
        btnCUST_DELETE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_delete_Dn
    End Sub

    Private Sub btnCUST_DELETE_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_DELETE.MouseHover
        btnCUST_DELETE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_delete_Mo
    End Sub

    Private Sub btnCUST_DELETE_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUST_DELETE.MouseLeave
        btnCUST_DELETE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_delete_Up
    End Sub

    Private Sub btnCUST_DELETE_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCUST_DELETE.MouseUp
        btnCUST_DELETE.BackgroundImage = My.Resources.ResVelneNor.sms_btn_delete_Up
    End Sub
End Class

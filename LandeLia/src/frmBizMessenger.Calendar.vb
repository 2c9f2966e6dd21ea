' Drives a pop-up panel for picking a date and time: a month calendar grid, a two-column hour
' grid, a single-column minute grid, year, month and day boxes with step buttons, and a preview
' label. Typing in a box, pressing a step button or clicking a grid updates the boxes. Where the
' month may change, the calendar is redrawn through CALENDAR_SEARCH, and SET_SENDDATETIME then
' rebuilds the preview from the three boxes and the active cells of the hour and minute grids. The
' boxes and the grids' active cells are the shared state each step reads back.
' RESERVEDATETIME_SELECT writes a moment to the two outer date and time boxes and hides the panel,
' and clicking either of those boxes parses them back to reopen it.
Partial Public Class frmBizMessenger
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits a chosen moment to the two outer boxes and closes the calendar panel;
    ''' btnCALENDARClose_Click passes the current time here.
    ''' </summary>
    Private Sub RESERVEDATETIME_SELECT(ByVal dtSEND_DATE As Date)
        Try
            txtSEND_DATE.Text = dtSEND_DATE.ToString("yyyy-MM-dd")
            ' The "tt" designator is followed by a 24-hour hour, so 15:30 shows the afternoon
            ' marker and then 15:30. The two click handlers below rejoin these boxes with a space
            ' and parse them with CDate, so both formats must stay readable together.
            txtSEND_TIME.Text = dtSEND_DATE.ToString("tt HH:mm")

            pnlCALENDAR.Visible = False
            pnlCALENDAR.Location = New Point(1372, 72)
        Catch ex As Exception
            ' Failures are written to the log with a timestamp and the routine name and are not
            ' rethrown, the pattern used by every handler here that has a Try block.
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " RESERVEDATETIME_SELECT 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the preview label from the year, month and day boxes plus whichever cells are
    ''' active in the hour and minute grids. The calendar grid's own selection is not read, so
    ''' TxtSEND_DAY must already hold the day.
    ''' </summary>
    Private Sub SET_SENDDATETIME()
        Try
            Dim dtSEND_DATE As Date
            Dim sHOUR, sMINUTE As Object
            ' Starting from Nothing means that if a read leaves a value unset, the ToString below
            ' throws, the catch logs it and the label keeps its previous text.
            sHOUR = Nothing
            sMINUTE = Nothing


            Call sprGetText(fpsSEND_HOUR, fpsSEND_HOUR.ActiveCol, fpsSEND_HOUR.ActiveRow, sHOUR)
            Call sprGetText(fpsSEND_MINUTE, fpsSEND_MINUTE.ActiveCol, fpsSEND_MINUTE.ActiveRow, sMINUTE)

            ' CDate parses the joined text with the current culture; for example, month 05, day
            ' 07, hour 15 and minute 30 give "yyyy-05-07 15:30". An impossible day, such as 31 in
            ' a 30-day month, makes CDate throw, which is logged and leaves the label unchanged.
            dtSEND_DATE = CDate(TxtSEND_YEAR.Text + "-" + TxtSEND_MONTH.Text + "-" + TxtSEND_DAY.Text + " " + sHOUR.ToString + ":" + sMINUTE.ToString)

            lblSEND_DATETIME.Text = dtSEND_DATE.ToString("yyyy.MM.dd  tt HH:mm")
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " SET_SENDDATETIME 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the cell for an hour from 0 to 23 in a 12-row, two-column grid and makes it the
    ''' active cell, which SET_SENDDATETIME later reads.
    ''' </summary>
    Private Sub HOUR_SEARCH(ByVal grdHOUR As AxFPSpreadADO.AxfpSpread, ByVal sHOUR As String)
        Dim I As Integer
        Dim iSEL_ROW As Integer = 0
        Dim iSEL_COL As Integer = 0

        I = 0

        Dim OLDHOUR As Integer
        Try
            ' All 24 cells are first reset to white so that only one hour stays highlighted.
            For OLDHOUR = 1 To 2
                For I = 1 To 12
                    Call sprSetCellBackColor(grdHOUR, I, I, OLDHOUR, OLDHOUR, Color.White)
                Next
            Next

            ' Hours 0 to 11 fill column 1 and 12 to 23 fill column 2, one per row. Hour 0 lands on
            ' row 1 and 11 on row 12, while 15 gives row 15 − 11 = 4 in column 2. A non-numeric
            ' hour makes CInt throw after the reset above has already cleared the grid.
            If CInt(sHOUR) < 12 Then
                iSEL_ROW = CInt(sHOUR) + 1
                iSEL_COL = 1
            Else
                iSEL_ROW = CInt(sHOUR) - 11
                iSEL_COL = 2
            End If

            Call sprSetCellBackColor(grdHOUR, iSEL_ROW, iSEL_ROW, iSEL_COL, iSEL_COL, ColorTranslator.FromHtml("#ffb82c"))
            Call sprSetCellMove(grdHOUR, iSEL_ROW, iSEL_COL)

        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " HOUR_SEARCH 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a minute to one of 12 rows in column 1, highlights that row and makes it the active
    ''' cell for SET_SENDDATETIME.
    ''' </summary>
    Private Sub MINUTE_SEARCH(ByVal grdMINUTE As AxFPSpreadADO.AxfpSpread, ByVal sMINUTE As String)
        Dim I As Integer
        Dim iSEL_ROW As Integer = 0

        I = 0

        Try
            'MINUTE 초기화
            For I = 1 To 12
                Call sprSetCellBackColor(grdMINUTE, I, I, 1, 1, Color.White)
            Next

            'MINUTE 값 찾기
            Select Case CInt(sMINUTE)
                ' Minutes are grouped in fives and pushed up to the next group. Values 1–5 go to
                ' row 2 and 51–55 to row 12, so 37 falls in 36–40 and selects row 9.
                Case 1, 2, 3, 4, 5
                    Call sprSetCellBackColor(grdMINUTE, 2, 2, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 2, 1)
                Case 6, 7, 8, 9, 10
                    Call sprSetCellBackColor(grdMINUTE, 3, 3, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 3, 1)
                Case 11, 12, 13, 14, 15
                    Call sprSetCellBackColor(grdMINUTE, 4, 4, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 4, 1)
                Case 16, 17, 18, 19, 20
                    Call sprSetCellBackColor(grdMINUTE, 5, 5, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 5, 1)
                Case 21, 22, 23, 24, 25
                    Call sprSetCellBackColor(grdMINUTE, 6, 6, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 6, 1)
                Case 26, 27, 28, 29, 30
                    Call sprSetCellBackColor(grdMINUTE, 7, 7, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 7, 1)
                Case 31, 32, 33, 34, 35
                    Call sprSetCellBackColor(grdMINUTE, 8, 8, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 8, 1)
                Case 36, 37, 38, 39, 40
                    Call sprSetCellBackColor(grdMINUTE, 9, 9, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 9, 1)
                Case 41, 42, 43, 44, 45
                    Call sprSetCellBackColor(grdMINUTE, 10, 10, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 10, 1)
                Case 46, 47, 48, 49, 50
                    Call sprSetCellBackColor(grdMINUTE, 11, 11, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 11, 1)
                Case 51, 52, 53, 54, 55
                    Call sprSetCellBackColor(grdMINUTE, 12, 12, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 12, 1)

                ' Case Else catches 0, 56 to 59 and any other value, all of which select row 1.
                Case Else
                    Call sprSetCellBackColor(grdMINUTE, 1, 1, 1, 1, ColorTranslator.FromHtml("#ffb82c"))
                    Call sprSetCellMove(grdMINUTE, 1, 1)
            End Select
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " MINUTE_SEARCH 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a 6-row by 7-column grid with the days of the given month. It tints column 1,
    ''' highlights today and makes the requested day the active cell.
    ''' </summary>
    Private Sub CALENDAR_SEARCH(ByVal grdCALENDAR As AxFPSpreadADO.AxfpSpread, _
                                ByVal sYEAR As String, ByVal sMONTH As String, ByVal sDATE As String)

        Dim bFIRSTDAY As Boolean = False
        Dim dtLAST As Date
        Dim dtSTART As Date
        Dim dtSEL As Date
        Dim I, J As Integer

        Try
            ' The active cell is reset to the top-left first, so it stays there if no cell matches
            ' the requested day.
            Call sprSetCellMove(grdCALENDAR, 1, 1)

            dtSTART = DateSerial(Convert.ToInt32(sYEAR), Convert.ToInt32(sMONTH), 1)
            ' Day 0 of the following month is the last day of this one. For month 2 of a leap
            ' year, DateSerial rolls day 0 of month 3 back to the 29th, and month 12 rolls through
            ' month 13 to the 31st.
            dtLAST = DateSerial(Convert.ToInt32(sYEAR), Convert.ToInt32(sMONTH) + 1, 0)
            ' A day beyond the month's length also rolls over into the next month, so dtSEL then
            ' matches no cell. Non-numeric inputs make Convert.ToInt32 throw, and the grid is left
            ' untouched apart from the active-cell reset.
            dtSEL = DateSerial(Convert.ToInt32(sYEAR), Convert.ToInt32(sMONTH), Convert.ToInt32(sDATE))

            ' Six weeks always suffice: a 31-day month starting in column 7 needs 6 + 31 = 37 of
            ' the 42 cells.
            For J = 1 To 6 '행
                For I = 1 To 7 '열

                    If bFIRSTDAY = False AndAlso (J = 1 And dtSTART.DayOfWeek = I - 1) Then

                        bFIRSTDAY = True

                    End If

                    If bFIRSTDAY = True Then

                        ' dtSTART advances one day per filled cell and doubles as the cursor, so
                        ' once it passes dtLAST the remaining cells of the last weeks are blanked.
                        If dtSTART <= dtLAST Then

                            grdCALENDAR.SetText(I, J, dtSTART.ToString("dd"))

                            ' Comparing formatted strings matches today by calendar day, ignoring
                            ' the time part of Now.
                            If Now.ToString("yyyy-MM-dd") = dtSTART.ToString("yyyy-MM-dd") Then

                                Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, ColorTranslator.FromHtml("#ffb82c"))

                            Else

                                ' Column 1 keeps its own tint whether the cell is filled or blank,
                                ' matching the two blank branches below.
                                If I = 1 Then

                                    Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, ColorTranslator.FromHtml("#fffde3"))

                                Else

                                    Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, Color.White)

                                End If

                            End If

                            If dtSEL = dtSTART Then

                                ' The requested day becomes the active cell, which
                                ' fpsSEND_DATETIME_ClickEvent later reads back.
                                Call sprSetCellMove(grdCALENDAR, I, J)

                            End If

                            dtSTART = DateAdd(DateInterval.Day, 1, dtSTART)

                        Else

                            grdCALENDAR.SetText(I, J, String.Empty)

                            If I = 1 Then

                                Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, ColorTranslator.FromHtml("#fffde3"))

                            Else

                                Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, Color.White)

                            End If

                        End If

                    Else

                        ' Cells before the first day are cleared so that days from a previously
                        ' shown month do not remain.
                        grdCALENDAR.SetText(I, J, String.Empty)

                        If I = 1 Then

                            Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, ColorTranslator.FromHtml("#fffde3"))

                        Else

                            Call sprSetCellBackColor(grdCALENDAR, I, I, J, J, Color.White)

                        End If

                    End If

                Next

            Next
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " CALENDAR_SEARCH 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Selects a date box's whole text the first time it is clicked after a different box.
    ''' sFOCUS_TEXTBOX remembers the last box, so later clicks on the same box leave the caret where
    ''' the user puts it.
    ''' </summary>
    Private Sub TEXTBOX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                  Handles TxtSEND_YEAR.MouseDown, TxtSEND_MONTH.MouseDown, TxtSEND_DAY.MouseDown

        Dim txtMOUSEDOWN As TextBox = CType(sender, TextBox)

        Try
            If String.IsNullOrEmpty(sFOCUS_TEXTBOX) Or Not txtMOUSEDOWN.Name = sFOCUS_TEXTBOX Then

                sFOCUS_TEXTBOX = txtMOUSEDOWN.Name

                txtMOUSEDOWN.SelectAll()

            End If
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " TEXTBOX_MouseDown 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Digits and Backspace are typed normally. Any other key, such as Enter, is swallowed and
    ''' instead validates the box it was pressed in, redraws the calendar and refreshes the preview
    ''' label.
    ''' </summary>
    Private Sub TEXTBOX_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
                              Handles TxtSEND_YEAR.KeyPress, TxtSEND_MONTH.KeyPress, TxtSEND_DAY.KeyPress

        Dim txtINPUT As TextBox

        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Back) Then

        Else

            Try
                e.Handled = True

                txtINPUT = CType(sender, TextBox)

                Select Case txtINPUT.Name
                    Case "TxtSEND_YEAR"

                        ' AndAlso checks the length before converting, so a year must be exactly
                        ' four digits and at least 1900; otherwise the current year is put back.
                        If Len(Trim(TxtSEND_YEAR.Text)) = 4 AndAlso Convert.ToInt32(Trim(TxtSEND_YEAR.Text)) >= 1900 Then

                            If Not IsDate(Trim(TxtSEND_YEAR.Text) & "-01-01") Then

                                TxtSEND_YEAR.Text = Now.ToString("yyyy")

                            End If

                        Else

                            TxtSEND_YEAR.Text = Now.ToString("yyyy")

                        End If

                        Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

                        Call SET_SENDDATETIME()

                    Case "TxtSEND_MONTH"

                        ' A month outside 1–12 reverts to the current month, and a valid one is
                        ' zero-padded, so "3" becomes "03". An empty box makes Convert.ToInt32
                        ' throw, which is logged and skips the redraw.
                        If (Convert.ToInt32(Trim(TxtSEND_MONTH.Text)) < 1 Or Convert.ToInt32(Trim(TxtSEND_MONTH.Text)) > 12) Then

                            TxtSEND_MONTH.Text = Now.ToString("MM")

                        Else

                            TxtSEND_MONTH.Text = Convert.ToInt32(Trim(TxtSEND_MONTH.Text)).ToString("00")

                        End If

                        Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

                        Call SET_SENDDATETIME()

                    Case "TxtSEND_DAY"

                        ' The day is checked against January of a fixed year, so any value from 1
                        ' to 31 passes whatever month is shown. A 31 in a 30-day month then
                        ' selects no calendar cell, and the parse in SET_SENDDATETIME goes to the
                        ' log.
                        If Not IsDate("2000-01-" & Trim(TxtSEND_DAY.Text)) Then

                            TxtSEND_DAY.Text = Now.ToString("dd")

                        Else

                            ' Normalizes to two digits, so "7" becomes "07".
                            TxtSEND_DAY.Text = Convert.ToInt32(Trim(TxtSEND_DAY.Text)).ToString("00")

                        End If

                        Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

                        Call SET_SENDDATETIME()

                End Select
            Catch ex As Exception
                psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " TEXTBOX_KeyPress 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Pressed images: the three deduct buttons get the low artwork and every other button wired
    ''' here gets the high one.
    ''' </summary>
    Private Sub BtnADD_DEDUCT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles BtnSEND_YEAR_ADD.MouseDown, BtnSEND_YEAR_DEDUCT.MouseDown, _
                                    BtnSEND_MONTH_ADD.MouseDown, BtnSEND_MONTH_DEDUCT.MouseDown, _
                                    BtnSEND_DAY_ADD.MouseDown, BtnSEND_DAY_DEDUCT.MouseDown
        Dim BtnClick As Button = CType(sender, Button)
        Try
            Select Case BtnClick.Name
                Case "BtnSEND_YEAR_DEDUCT", "BtnSEND_MONTH_DEDUCT", "BtnSEND_DAY_DEDUCT"
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_low_Dn
                Case Else
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_high_Dn

            End Select
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " BtnADD_DEDUCT_MouseDown 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' MouseUp and MouseLeave both restore the released image, so a button dragged off while
    ''' pressed does not stay shown as down.
    ''' </summary>
    Private Sub BtnADD_DEDUCT_MouseUpLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles BtnSEND_YEAR_ADD.MouseUp, BtnSEND_YEAR_DEDUCT.MouseUp, _
                                       BtnSEND_MONTH_ADD.MouseUp, BtnSEND_MONTH_DEDUCT.MouseUp, _
                                       BtnSEND_DAY_ADD.MouseUp, BtnSEND_DAY_DEDUCT.MouseUp, _
                                       BtnSEND_YEAR_ADD.MouseLeave, BtnSEND_YEAR_DEDUCT.MouseLeave, _
                                       BtnSEND_MONTH_ADD.MouseLeave, BtnSEND_MONTH_DEDUCT.MouseLeave, _
                                       BtnSEND_DAY_ADD.MouseLeave, BtnSEND_DAY_DEDUCT.MouseLeave
        Dim BtnClick As Button = CType(sender, Button)
        Try
            Select Case BtnClick.Name
                Case "BtnSEND_YEAR_DEDUCT", "BtnSEND_MONTH_DEDUCT", "BtnSEND_DAY_DEDUCT"
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_low_Up
                Case Else
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_high_Up
            End Select
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " BtnADD_DEDUCT_MouseUpLeave 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Hover image, split between deduct and add buttons in the same way as the pressed and
    ''' released handlers.
    ''' </summary>
    Private Sub BtnADD_DEDUCT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) _
                                     Handles BtnSEND_YEAR_ADD.MouseHover, BtnSEND_YEAR_DEDUCT.MouseHover, _
                                     BtnSEND_MONTH_ADD.MouseHover, BtnSEND_MONTH_DEDUCT.MouseHover, _
                                     BtnSEND_DAY_ADD.MouseHover, BtnSEND_DAY_DEDUCT.MouseHover
        Dim BtnClick As Button = CType(sender, Button)
        Try
            Select Case BtnClick.Name
                Case "BtnSEND_YEAR_DEDUCT", "BtnSEND_MONTH_DEDUCT", "BtnSEND_DAY_DEDUCT"
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_low_Mo
                Case Else
                    BtnClick.BackgroundImage = My.Resources.ResVelneNor.sms_pop_day_high_Mo
            End Select
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " BtnADD_DEDUCT_MouseHover 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three grids. Whichever grid is clicked, the date grid's active cell is read
    ''' and copied into TxtSEND_DAY when it holds a day, then the label is rebuilt using the hour
    ''' and minute grids' active cells.
    ''' </summary>
    Private Sub fpsSEND_DATETIME_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent) _
                                            Handles fpsSEND_DATE.ClickEvent, fpsSEND_HOUR.ClickEvent, fpsSEND_MINUTE.ClickEvent

        Dim sDAY As Object = Nothing

        Try
            Call sprGetText(fpsSEND_DATE, fpsSEND_DATE.ActiveCol, fpsSEND_DATE.ActiveRow, sDAY)

            ' Blank padding cells before and after the month give empty text and leave the day box
            ' unchanged.
            If sDAY.ToString <> String.Empty Then

                TxtSEND_DAY.Text = sDAY.ToString

            End If


            Call SET_SENDDATETIME()

        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " fpsSEND_DATE_ClickEvent 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    Private Sub txtSEND_DATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSEND_DATE.Click
        Try

            If txtSEND_DATE.Enabled Then

                ' The date and time boxes are joined with a space and parsed back into one Date
                ' for RESERVEDATETIME_SHOW. Text that CDate cannot read is logged, and
                ' RESERVEDATETIME_SHOW is not called.
                RESERVEDATETIME_SHOW(CDate(Trim(txtSEND_DATE.Text) & " " & Trim(txtSEND_TIME.Text)))

            End If
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " txtSEND_DATE_Click 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    Private Sub txtSEND_TIME_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSEND_TIME.Click
        Try

            If txtSEND_TIME.Enabled Then

                ' Same parse as the date box's click handler, so either box reopens from the same
                ' stored moment.
                RESERVEDATETIME_SHOW(CDate(Trim(txtSEND_DATE.Text) & " " & Trim(txtSEND_TIME.Text)))

            End If
        Catch ex As Exception
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + " txtSEND_TIME_Click 실행중 에러: [" + ex.Message + "]" + ControlChars.NewLine)
        End Try
    End Sub

    Private Sub btnCALENDARClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCALENDARClose.Click
        ' Closing commits the current time to the outer boxes, not the time picked in the grids.
        Call RESERVEDATETIME_SELECT(Now)
    End Sub

    Private Sub btnCALENDARClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCALENDARClose.MouseDown
        btnCALENDARClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Dn
    End Sub

    Private Sub btnCALENDARClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCALENDARClose.MouseHover
        btnCALENDARClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Mo
    End Sub

    Private Sub btnCALENDARClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCALENDARClose.MouseLeave
        ' MouseLeave and MouseUp both restore the resting image.
        btnCALENDARClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    Private Sub btnCALENDARClose_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCALENDARClose.MouseUp
        btnCALENDARClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    ''' <summary>
    ''' Steps the year forward only when the same month and day exist in it. For example, day 29 of
    ''' month 02 in a leap year cannot step to the next year, so the press does nothing.
    ''' </summary>
    Private Sub BtnSEND_YEAR_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_YEAR_ADD.Click

        ' As for stepping down, the step is taken only if the resulting date exists.
        If IsDate((Convert.ToInt32(TxtSEND_YEAR.Text) + 1).ToString("0000") & "-" & Trim(TxtSEND_MONTH.Text) & "-" & Trim(TxtSEND_DAY.Text)) Then

            TxtSEND_YEAR.Text = (Convert.ToInt32(TxtSEND_YEAR.Text) + 1).ToString("0000")

            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

            Call SET_SENDDATETIME()

        End If

    End Sub

    Private Sub BtnSEND_YEAR_DEDUCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_YEAR_DEDUCT.Click

        ' Mirror of the forward step: day 29 of month 02 in a leap year likewise blocks stepping
        ' back one year.
        If IsDate((Convert.ToInt32(TxtSEND_YEAR.Text) - 1).ToString("0000") & "-" & Trim(TxtSEND_MONTH.Text) & "-" & Trim(TxtSEND_DAY.Text)) Then

            TxtSEND_YEAR.Text = (Convert.ToInt32(TxtSEND_YEAR.Text) - 1).ToString("0000")

            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

            Call SET_SENDDATETIME()

        End If

    End Sub

    Private Sub BtnSEND_MONTH_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_MONTH_ADD.Click

        ' There is no wrap into the next year: from month 12 the candidate "13" fails IsDate, so
        ' the button stops there. The day must also exist in the new month, so day 31 of month 03
        ' cannot move to month 04.
        If IsDate(Trim(TxtSEND_YEAR.Text) & "-" & (Convert.ToInt32(TxtSEND_MONTH.Text) + 1).ToString("00") & "-" & Trim(TxtSEND_DAY.Text)) Then

            TxtSEND_MONTH.Text = (Convert.ToInt32(TxtSEND_MONTH.Text) + 1).ToString("00")

            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

            Call SET_SENDDATETIME()

        End If

    End Sub

    Private Sub BtnSEND_MONTH_DEDUCT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSEND_MONTH_DEDUCT.Click

        ' Month 01 yields "00", which fails IsDate, so stepping back stops at month 01 rather than
        ' moving into the previous year.
        If IsDate(Trim(TxtSEND_YEAR.Text) & "-" & (Convert.ToInt32(TxtSEND_MONTH.Text) - 1).ToString("00") & "-" & Trim(TxtSEND_DAY.Text)) Then

            TxtSEND_MONTH.Text = (Convert.ToInt32(TxtSEND_MONTH.Text) - 1).ToString("00")

            Call CALENDAR_SEARCH(fpsSEND_DATE, Trim(TxtSEND_YEAR.Text), Trim(TxtSEND_MONTH.Text), Trim(TxtSEND_DAY.Text))

            Call SET_SENDDATETIME()

        End If

    End Sub

End Class

' Drives a pop-up that drills down through three spreadsheet grids (fpsJIBU, fpsBUNHOE and
' fpsDRUGSTORE), each filled from a cls_WebApi.GetBranch overload that returns a row count and
' tab-style clip text. Showing the form loads the first grid. Clicking column 2 of a row loads the
' next grid, keyed by the code in column 1. Reloading a grid first empties every grid below it, so
' no stale rows remain. Confirming copies the checked drugstore rows into dsDATATABLE and closes
' the form.
Option Explicit On

Imports AxFPSpreadADO

Public Class frmContactPointList

    ''' <summary>
    ''' True only while the select-all checkbox is ticking every row, so fpsDRUGSTORE_ButtonClicked
    ''' skips recounting and the count runs once afterwards.
    ''' </summary>
    Dim bSET_DRUGSTORE As Boolean

    Private Sub frmContactPointList_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs on Shown rather than Load, so the form is already visible while the first web call
        ' runs.
        JIBULIST_SEARCH()

    End Sub

    Private Sub chkDRUGSTORE_CheckStateChanged(sender As Object, e As EventArgs) Handles chkDRUGSTORE.CheckStateChanged

        bSET_DRUGSTORE = True
        ' Sets column 1 (the check column) of every drugstore row to the checkbox state.
        Call sprSetAllChek(fpsDRUGSTORE, 1, IIf(chkDRUGSTORE.Checked = True, True, False))
        Call DRUGSTORELIST_COUNT()
        bSET_DRUGSTORE = False
    End Sub

    Private Sub fpsDRUGSTORE_ButtonClicked(sender As Object, e As _DSpreadEvents_ButtonClickedEvent) Handles fpsDRUGSTORE.ButtonClicked
        ' Recounts only for clicks in the check column, and not while a select-all is in progress.
        If e.col = 1 And bSET_DRUGSTORE = False Then Call DRUGSTORELIST_COUNT()
    End Sub


    Private Sub fpsJIBU_ClickEvent(sender As Object, e As _DSpreadEvents_ClickEvent) Handles fpsJIBU.ClickEvent

        Dim fpsThis As AxFPSpreadADO.AxfpSpread = DirectCast(sender, AxFPSpreadADO.AxfpSpread)
        Dim sJIBU_CODE As String = String.Empty

        Try

            If e.col = 2 Then

                ' Column 1 holds the branch code that the next lookup needs, even though the click
                ' must land in column 2.
                Call sprGetText(fpsThis, 1, e.row, sJIBU_CODE)

                'BUNHOE 리스트 검색
                Call BUNHOELIST_SEARCH(sJIBU_CODE)

            End If

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} fpsJIBU_ClickEvent 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    Private Sub fpsBUNHOE_ClickEvent(sender As Object, e As _DSpreadEvents_ClickEvent) Handles fpsBUNHOE.ClickEvent

        Dim fpsThis As AxFPSpreadADO.AxfpSpread = DirectCast(sender, AxFPSpreadADO.AxfpSpread)
        Dim sJIBU_CODE As String = String.Empty
        Dim sBUNHOE_CODE As String = String.Empty

        Try

            If e.col = 2 Then

                ' Takes the branch code from fpsJIBU's active row, so this relies on the row last
                ' clicked in that grid still being active.
                Call sprGetText(fpsJIBU, 1, fpsJIBU.ActiveRow, sJIBU_CODE)
                Call sprGetText(fpsThis, 1, e.row, sBUNHOE_CODE)

                '약국리스트 검색
                Call DRUGSTORELIST_SEARCH(sJIBU_CODE, sBUNHOE_CODE)

            End If

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} fpsBUNHOE_ClickEvent 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Shows the branch row count and moves the count label to sit just after the title label (2 px
    ''' overlap), with the closing label 4 px over the count's right edge.
    ''' </summary>
    Private Sub JIBULIST_COUNT()

        Try

            lblJIBU_CNT.Text = Me.fpsJIBU.MaxRows.ToString
            lblJIBU_CNT.Left = (lblJIBU_TITLE.Left + lblJIBU_TITLE.Width) - 2
            lblJIBU_END.Left = (lblJIBU_CNT.Left + lblJIBU_CNT.Width) - 4

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} JIBULIST_COUNT 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Same label layout as JIBULIST_COUNT, for the fpsBUNHOE row count.
    ''' </summary>
    Private Sub BUNHOELIST_COUNT()

        Try

            lblBUNHOE_CNT.Text = Me.fpsBUNHOE.MaxRows.ToString
            lblBUNHOE_CNT.Left = (lblBUNHOE_TITLE.Left + lblBUNHOE_TITLE.Width) - 2
            lblBUNHOE_END.Left = (lblBUNHOE_CNT.Left + lblBUNHOE_CNT.Width) - 4

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} BUNHOELIST_COUNT 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Builds the "checked/total" label text for the drugstore grid. Only rows with text in column
    ''' 2 are counted, and only a column 1 value of "1" counts as checked. For example, rows
    ''' (1,"a"), (1,"") and (0,"b") give "1/2".
    ''' </summary>
    Private Sub DRUGSTORELIST_COUNT()

        Dim iRow As Integer = 0
        Dim iCheckCount As Integer = 0
        Dim iTotalCount As Integer = 0

        Dim sCheck As String = String.Empty
        Dim sDrugstoreName As String = String.Empty

        Try

            ' With MaxRows = 0 the loop body never runs, so the label shows "0/0".
            For iRow = 1 To Me.fpsDRUGSTORE.MaxRows

                Call sprGetText(fpsDRUGSTORE, 1, iRow, sCheck)
                Call sprGetText(fpsDRUGSTORE, 2, iRow, sDrugstoreName)

                If sDrugstoreName <> String.Empty Then
                    iTotalCount = iTotalCount + 1

                    If sCheck = "1" Then
                        iCheckCount = iCheckCount + 1
                    End If
                End If

            Next

            lblDRUGSTORE_CNT.Text = iCheckCount.ToString + "/" + iTotalCount.ToString
            lblDRUGSTORE_CNT.Left = (lblDRUGSTORE_TITLE.Left + lblDRUGSTORE_TITLE.Width) - 2
            lblDRUGSTORE_END.Left = (lblDRUGSTORE_CNT.Left + lblDRUGSTORE_CNT.Width) - 4

        Catch ex As Exception
            Call psLogFile_Write(String.Format("{0} DRUGSTORELIST_COUNT 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the top grid. Clearing all three grids first keeps the lower lists from pointing at
    ''' a branch that is no longer shown.
    ''' </summary>
    Private Sub JIBULIST_SEARCH()

        Dim sClipData As String = String.Empty
        Dim ClsWebApi As New cls_WebApi
        Dim lCnt As Long

        Try

            Me.fpsJIBU.MaxRows = 0
            Me.fpsBUNHOE.MaxRows = 0
            Me.fpsDRUGSTORE.MaxRows = 0

            ' The overload with only an output argument fetches the full top-level list. The
            ' return value is its row count.
            lCnt = ClsWebApi.GetBranch(sClipData)

            ' When the count is 0 the grid stays empty, but the count label still updates to 0
            ' below.
            If lCnt > 0 Then

                With Me.fpsJIBU
                    ' Painting is switched off while the whole block is resized and pasted, and
                    ' switched back on at the end. If an error is thrown first, ReDraw stays
                    ' False.
                    .ReDraw = False
                    ' A count too large for Integer throws here, and the Catch block below logs
                    ' it.
                    .MaxRows = CType(lCnt, Integer)
                    .Col = 1
                    .Col2 = .MaxCols
                    .Row = 1
                    .Row2 = .MaxRows
                    ' Assigning Clip pastes the delimited text into the block from row 1, column 1
                    ' to the last row and last column.
                    .Clip = sClipData
                    .ReDraw = True
                End With
            End If

            Call JIBULIST_COUNT()

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} JIBULIST_SEARCH 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Loads fpsBUNHOE for one branch code and clears the drugstore grid, which depends on the
    ''' selection made here.
    ''' </summary>
    Private Sub BUNHOELIST_SEARCH(ByVal sJIBU_CODE As String)

        Dim sClipData As String = String.Empty
        Dim ClsWebApi As New cls_WebApi
        Dim lCnt As Long

        Try

            Me.fpsBUNHOE.MaxRows = 0
            Me.fpsDRUGSTORE.MaxRows = 0

            lCnt = ClsWebApi.GetBranch(sJIBU_CODE, sClipData)

            If lCnt > 0 Then

                With Me.fpsBUNHOE
                    .ReDraw = False
                    .MaxRows = CType(lCnt, Integer)
                    .Col = 1
                    .Col2 = .MaxCols
                    .Row = 1
                    .Row2 = .MaxRows
                    .Clip = sClipData
                    .ReDraw = True
                End With
            End If

            Call BUNHOELIST_COUNT()

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} BUNHOELIST_SEARCH 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try

    End Sub

    ''' <summary>
    ''' Loads the drugstore rows for a branch and sub-code pair. Only rows whose column 2 mobile
    ''' value survives the cleaning below are kept.
    ''' </summary>
    Private Sub DRUGSTORELIST_SEARCH(ByVal sJIBU_CODE As String, ByVal sBUNHOE_CODE As String)

        Dim sClipData As String = String.Empty
        Dim ClsWebApi As New cls_WebApi
        Dim lCnt As Long
        Dim sMobile As String = String.Empty
        Dim sSwap_Mobile As String = String.Empty

        Dim iRow As Integer

        Try

            Me.fpsDRUGSTORE.MaxRows = 0

            lCnt = ClsWebApi.GetBranch(sJIBU_CODE, sBUNHOE_CODE, sClipData)   '약국리스트.

            If lCnt > 0 Then

                With Me.fpsDRUGSTORE
                    .ReDraw = False
                    .MaxRows = CType(lCnt, Integer)
                    .Col = 1
                    .Col2 = .MaxCols
                    .Row = 1
                    .Row2 = .MaxRows
                    .Clip = sClipData

                    ' Walks from the bottom up, because deleting a row shifts the rows below it.
                    ' With three rows, removing row 2 on a forward pass would move row 3 into slot
                    ' 2, and that row would never be checked.
                    For iRow = .MaxRows To 1 Step -1

                        Call sprGetText(fpsDRUGSTORE, 2, iRow, sMobile)

                        ' The mobile text passes through ERRORChar_Convert and then HP_FILTERING
                        ' before the numeric test.
                        sMobile = HP_FILTERING(ERRORChar_Convert(sMobile, True, ""))

                        If IsNumeric(sMobile) Then
                            ' A numeric result is written back in the form HP_NUMBER gives it. Any
                            ' other result drops the whole row.
                            Call sprSetText(fpsDRUGSTORE, 2, iRow, HP_NUMBER(sMobile))
                        Else
                            Call sprRowRemove(fpsDRUGSTORE, iRow)   '핸드폰번호 없는 경우 삭제
                        End If

                    Next

                    .ReDraw = True
                End With
            End If

            ' Runs the count even when nothing was returned, so the label resets to "0/0".
            Call DRUGSTORELIST_COUNT()

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} DRUGSTORELIST_SEARCH 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

        End Try


    End Sub

    ''' <summary>
    ''' Copies checked drugstore rows into a new dsDATATABLE with two columns: mobile (non-null and
    ''' unique) and name. The form closes only when at least one row was checked.
    ''' </summary>
    Private Sub SET_DRUGSTORELIST()

        Dim bDATA_EXISTS As Boolean = False
        Dim sCheck As String = String.Empty
        Dim sMobile As String = String.Empty
        Dim sDrugstoreName As String = String.Empty

        Dim primaryKey As New DataColumn

        Dim iRow As Integer

        Try

            If Me.fpsDRUGSTORE.MaxRows > 0 Then

                ' The table is replaced before any row is checked. When nothing is checked,
                ' dsDATATABLE is left as an empty table.
                dsDATATABLE = New DataTable("약사회 주소록 가져오기")

                '핸드폰번호 속성 설정
                primaryKey = dsDATATABLE.Columns.Add("휴대폰", System.Type.GetType("System.String"))
                primaryKey.AllowDBNull = False  '값이 없을수 없음
                ' Because of the unique constraint, two checked rows with the same mobile make
                ' Rows.Add throw. The Catch block then sets dsDATATABLE to Nothing and closes the
                ' form.
                primaryKey.Unique = True        '고유한 값

                '회원명 속성 설정
                dsDATATABLE.Columns.Add("회원명", System.Type.GetType("System.String"))

                For iRow = 1 To Me.fpsDRUGSTORE.MaxRows

                    Call sprGetText(fpsDRUGSTORE, 1, iRow, sCheck)
                    Call sprGetText(fpsDRUGSTORE, 2, iRow, sMobile)
                    ' Columns are read as 1 = check, 2 = mobile, 3 = name.
                    Call sprGetText(fpsDRUGSTORE, 3, iRow, sDrugstoreName)

                    If sCheck = "1" Then

                        bDATA_EXISTS = True
                        dsDATATABLE.Rows.Add(sMobile, sDrugstoreName)

                    End If

                Next

                If bDATA_EXISTS = True Then

                    Me.Close()

                Else

                    MsgBox("선택된 회원정보가 없습니다. 회원리스트를 확인해주세요.", vbInformation, "팜메신저")
                    ' Returns with the form still open, so the user can tick rows and press OK
                    ' again.
                    Exit Sub

                End If

            Else
                ' With no rows loaded, dsDATATABLE keeps whatever value it had before.
                MsgBox("조회된 회원정보가 없습니다. 회원리스트를 확인해주세요.", vbInformation, "팜메신저")
            End If

        Catch ex As Exception

            Call psLogFile_Write(String.Format("{0} btnEXCEL_IMPORT_Click 실행중 에러: [{1}]" & vbNewLine, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), ex.Message))

            ' On any failure the caller sees Nothing rather than a partly filled table.
            dsDATATABLE = Nothing
            Me.Close()

        End Try

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Call SET_DRUGSTORELIST()

    End Sub

    ''' <summary>
    ''' The OK button's image follows the mouse: Dn on press, Mo on hover, and Up on leave or
    ''' release.
    ''' </summary>
    Private Sub btnOK_MouseDown(sender As Object, e As MouseEventArgs) Handles btnOK.MouseDown
        btnOK.BackgroundImage = My.Resources.ResVelneNor.btn_address_Dn
    End Sub

    Private Sub btnOK_MouseHover(sender As Object, e As EventArgs) Handles btnOK.MouseHover
        btnOK.BackgroundImage = My.Resources.ResVelneNor.btn_address_Mo
    End Sub

    Private Sub btnOK_MouseLeave(sender As Object, e As EventArgs) Handles btnOK.MouseLeave
        btnOK.BackgroundImage = My.Resources.ResVelneNor.btn_address_Up
    End Sub

    Private Sub btnOK_MouseUp(sender As Object, e As MouseEventArgs) Handles btnOK.MouseUp
        btnOK.BackgroundImage = My.Resources.ResVelneNor.btn_address_Up
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        ' Closes without touching dsDATATABLE.
        Me.Close()

    End Sub

    ''' <summary>
    ''' The Cancel button swaps its images in the same Dn/Mo/Up pattern as OK.
    ''' </summary>
    Private Sub btnCANCEL_MouseDown(sender As Object, e As MouseEventArgs) Handles btnCANCEL.MouseDown
        btnCANCEL.BackgroundImage = My.Resources.ResVelneNor.sms_pop_cancel_Dn
    End Sub

    Private Sub btnCANCEL_MouseHover(sender As Object, e As EventArgs) Handles btnCANCEL.MouseHover
        btnCANCEL.BackgroundImage = My.Resources.ResVelneNor.sms_pop_cancel_Mo
    End Sub

    Private Sub btnCANCEL_MouseLeave(sender As Object, e As EventArgs) Handles btnCANCEL.MouseLeave
        btnCANCEL.BackgroundImage = My.Resources.ResVelneNor.sms_pop_cancel_Up
    End Sub

    Private Sub btnCANCEL_MouseUp(sender As Object, e As MouseEventArgs) Handles btnCANCEL.MouseUp
        btnCANCEL.BackgroundImage = My.Resources.ResVelneNor.sms_pop_cancel_Up
    End Sub

    Private Sub btnADDRESSBOOKClose_Click(sender As Object, e As EventArgs) Handles btnADDRESSBOOKClose.Click
        ' The title-bar close button reuses the Cancel handler, so both close the form the same
        ' way.
        btnCANCEL_Click(sender, e)
    End Sub

    Private Sub btnADDRESSBOOKClose_MouseDown(sender As Object, e As MouseEventArgs) Handles btnADDRESSBOOKClose.MouseDown
        ' The close button's press, hover and leave images follow the same pattern as the other
        ' buttons.
        btnADDRESSBOOKClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Dn
    End Sub

    Private Sub btnADDRESSBOOKClose_MouseHover(sender As Object, e As EventArgs) Handles btnADDRESSBOOKClose.MouseHover
        btnADDRESSBOOKClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Mo
    End Sub

    Private Sub btnADDRESSBOOKClose_MouseLeave(sender As Object, e As EventArgs) Handles btnADDRESSBOOKClose.MouseLeave
        btnADDRESSBOOKClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

    Private Sub btnADDRESSBOOKClose_MouseUp(sender As Object, e As MouseEventArgs) Handles btnADDRESSBOOKClose.MouseUp
        btnADDRESSBOOKClose.BackgroundImage = My.Resources.ResVelneNor.pop_close_Up
    End Sub

End Class

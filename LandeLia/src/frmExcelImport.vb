''' <summary>
''' Shows spreadsheet data in gvEXCEL so the user can delete rows and columns, either from
''' right-click header menus or from the toolbar buttons, and then copies the grid into a new
''' two-column table held in dsDATATABLE. The right-click handler saves the clicked row or column
''' index in iROW_INDEX or iCOL_INDEX, and the menu items later delete using that saved index, so
''' those menu handlers depend on that handler having run first. The import builds the table row by
''' row and closes the form on both success and failure; on failure dsDATATABLE is left as Nothing.
''' </summary>
Public Class frmExcelImport

    ''' <summary>
    ''' Written only by gvEXCEL_CellMouseUp and read by DeleteCol_Click; it stays 0 until a column
    ''' header is right-clicked.
    ''' </summary>
    Dim iCOL_INDEX As Integer       '열 인덱스
    ''' <summary>
    ''' Written only by gvEXCEL_CellMouseUp and read by DeleteRow_Click; it stays 0 until a row
    ''' header is right-clicked.
    ''' </summary>
    Dim iROW_INDEX As Integer       '행 인덱스


    '행 또는 열에서 마우스 우측버튼 클릭시 이벤트 처리
    Private Sub gvEXCEL_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gvEXCEL.CellMouseUp

        ' Header clicks are told apart by a negative index: the row header has ColumnIndex -1, and
        ' the column header has RowIndex -1.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            '행 번호가 있고 열 번호가 음수면
            If e.RowIndex >= 0 And e.ColumnIndex < 0 Then

                'Row 셀렉트
                gvEXCEL.Rows(e.RowIndex).Selected = True

                '행 번호 변수에 셀렉트한 row number가 할당
                iROW_INDEX = e.RowIndex
                ' Moves the current cell into the clicked row so that the toolbar delete buttons
                ' act on the same row.
                gvEXCEL.CurrentCell = gvEXCEL.Rows(e.RowIndex).Cells(0)

                'row right click menu 띄우기
                cmsROW_RIGHT_CLICK.Show(gvEXCEL, e.Location)
                ' The second Show places the menu again at the screen cursor position, so that is
                ' where it finally appears.
                cmsROW_RIGHT_CLICK.Show(Cursor.Position)

                '행 번호가 음수이고 열 번호가 있으면
            ElseIf e.RowIndex < 0 And e.ColumnIndex >= 0 Then

                'Column 셀렉트
                gvEXCEL.Columns(e.ColumnIndex).Selected = True

                '열 번호 변수에 셀렉트한 column number가 할당
                iCOL_INDEX = e.ColumnIndex
                ' Uses row 0 to move the current cell into the column, so this branch needs at
                ' least one row in the grid.
                gvEXCEL.CurrentCell = gvEXCEL.Rows(0).Cells(e.ColumnIndex)

                'column right click menu 띄우기
                cmsCOL_RIGHT_CLICK.Show(gvEXCEL, e.Location)
                cmsCOL_RIGHT_CLICK.Show(Cursor.Position)

            End If       '행 번호가 있고 열 번호가 음수면
        End If       '마우스 우측 버튼 클릭시
    End Sub

    '행삭제 메뉴 클릭시
    Private Sub DeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteRow.Click
        ' The placeholder new row has no backing DataRowView, so it is skipped; deleting a bound
        ' row goes through its DataRowView, which deletes the DataRow underneath.
        If gvEXCEL.Rows(iROW_INDEX).IsNewRow = False Then
            CType(gvEXCEL.Rows(iROW_INDEX).DataBoundItem, DataRowView).Delete()
        End If
    End Sub

    '열삭제 메뉴 클릭시
    Private Sub DeleteCol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteCol.Click
        ' Removes only the grid column, not any column in the bound data; the columns after it
        ' shift one place left.
        gvEXCEL.Columns.RemoveAt(iCOL_INDEX)
    End Sub

    ''' <summary>
    ''' Deletes only the row of SelectedCells(0), even when cells in several rows are selected.
    ''' </summary>
    Private Sub btnDELETE_ROW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_ROW.Click
        If gvEXCEL.SelectedCells.Count = 0 Then Exit Sub
        Dim iIndex As Integer = gvEXCEL.SelectedCells(0).RowIndex
        If gvEXCEL.Rows(iIndex).IsNewRow = False Then
            CType(gvEXCEL.Rows(iIndex).DataBoundItem, DataRowView).Delete()
        End If
    End Sub
    ''' <summary>
    ''' The MouseDown, MouseHover, MouseLeave and MouseUp handlers swap the button image between its
    ''' pressed, hover and normal states; both Leave and Up restore the normal image.
    ''' </summary>
    Private Sub btnDELETE_ROW_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDELETE_ROW.MouseDown
        btnDELETE_ROW.BackgroundImage = My.Resources.ResVelneNor.btn_line_delete_Dn
    End Sub
    Private Sub btnDELETE_ROW_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_ROW.MouseHover
        btnDELETE_ROW.BackgroundImage = My.Resources.ResVelneNor.btn_line_delete_Mo
    End Sub
    Private Sub btnDELETE_ROW_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_ROW.MouseLeave
        btnDELETE_ROW.BackgroundImage = My.Resources.ResVelneNor.btn_line_delete_Up
    End Sub
    Private Sub btnDELETE_ROW_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDELETE_ROW.MouseUp
        btnDELETE_ROW.BackgroundImage = My.Resources.ResVelneNor.btn_line_delete_Up
    End Sub

    ''' <summary>
    ''' Removes only the column of SelectedCells(0); the columns after it then take lower positions.
    ''' </summary>
    Private Sub btnDELETE_COL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_COL.Click
        If gvEXCEL.SelectedCells.Count = 0 Then Exit Sub
        Dim iIndex As Integer = gvEXCEL.SelectedCells(0).ColumnIndex
        gvEXCEL.Columns.RemoveAt(iIndex)
    End Sub
    Private Sub btnDELETE_COL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDELETE_COL.MouseDown
        btnDELETE_COL.BackgroundImage = My.Resources.ResVelneNor.btn_row_delete_Dn
    End Sub
    Private Sub btnDELETE_COL_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_COL.MouseHover
        btnDELETE_COL.BackgroundImage = My.Resources.ResVelneNor.btn_row_delete_Mo
    End Sub
    Private Sub btnDELETE_COL_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDELETE_COL.MouseLeave
        btnDELETE_COL.BackgroundImage = My.Resources.ResVelneNor.btn_row_delete_Up
    End Sub
    Private Sub btnDELETE_COL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDELETE_COL.MouseUp
        btnDELETE_COL.BackgroundImage = My.Resources.ResVelneNor.btn_row_delete_Up
    End Sub

    ''' <summary>
    ''' Rebuilds dsDATATABLE from scratch on every click, so any earlier import result is replaced.
    ''' </summary>
    Private Sub btnEXCEL_IMPORT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.Click
        Dim sPHONE As String = String.Empty
        Dim sNAME As String = String.Empty
        Dim dcDATACOLUMN As DataColumn


        '데이터 테이블에 열과 행을 추가한다.

        '먼저 가저오려는 전화번호와 이름을 담을 데이터 테이블을 정의한다
        dsDATATABLE = New System.Data.DataTable("엑셀파일 가져오기")

        Try

            ' Because this column is Unique, a repeated phone value makes Rows.Add throw; for
            ' example, if rows 0 and 2 hold the same number, adding row 2 fails, the code jumps to
            ' Catch and the whole table is discarded.
            dcDATACOLUMN = dsDATATABLE.Columns.Add("휴대폰", System.Type.GetType("System.String"))

            With dcDATACOLUMN
                .AllowDBNull = False    '빈문자열 허영 안함(null허용안함)
                .Unique = True          'Row별 유일한 값인 경우
            End With

            dsDATATABLE.Columns.Add("회원명", System.Type.GetType("System.String"))

            '테이블에 데이터 추가
            For i As Integer = 0 To gvEXCEL.RowCount - 1
                '가져오려는 전화번호와 회원명의 값을 먼저 구한다.
                Call dgvGetText(Me.gvEXCEL, 0, i, sPHONE)
                ' Each helper call is passed 0 or 1 together with loop index i, and it fills
                ' sPHONE and sNAME before the row is added.
                Call dgvGetText(Me.gvEXCEL, 1, i, sNAME)
                '데이터 테이블에 데이터 행을 추가한다.
                dsDATATABLE.Rows.Add(New Object() {sPHONE, sNAME})
            Next
            ' This point is reached only if every row was added.
            Me.Close()
        Catch ex As Exception
            Call psLogFile_Write(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + " btnEXCEL_IMPORT_Click 실행중 에러: [" + ex.Message + "]" + vbNewLine)
            ' Clearing the field leaves no partly filled table behind after a failure.
            dsDATATABLE = Nothing
            Me.Close()
        End Try
    End Sub

    'MouseDown 이벤트처리
    Private Sub btnEXCEL_IMPORT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEXCEL_IMPORT.MouseDown
        ' The import button uses the same pressed, hover and normal image scheme as the delete
        ' buttons.
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.btn_data_Dn
    End Sub

    'MouseHover 이벤트처리
    Private Sub btnEXCEL_IMPORT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.MouseHover
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.btn_data_Mo
    End Sub

    'MouseLeave 이벤트처리
    Private Sub btnEXCEL_IMPORT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEXCEL_IMPORT.MouseLeave
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.btn_data_Up
    End Sub

    'MouseUp 이벤트처리
    Private Sub btnEXCEL_IMPORT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEXCEL_IMPORT.MouseUp
        btnEXCEL_IMPORT.BackgroundImage = My.Resources.ResVelneNor.btn_data_Up
    End Sub

End Class

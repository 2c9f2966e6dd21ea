' Stand-in for the FarPoint Spread ActiveX grid as LandeLia uses it (AxFPSpreadADO.AxfpSpread),
' written from the callers on a DataGridView. Cells count from 1 and row 0 is the header row. Col,
' Row, Col2, Row2 and BlockMode choose the cell or block that Value, BackColor, Clip and Action
' work on. The layout (columns, cell types, widths, fixed text) comes from OcxState.
Imports System.IO

Namespace AxFPSpreadADO
    Public Class AxfpSpread
        Inherits DataGridView

        Public Event ClickEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_ClickEvent)
        Public Event ButtonClicked(ByVal sender As Object, ByVal e As _DSpreadEvents_ButtonClickedEvent)
        Public Event LeaveCell(ByVal sender As Object, ByVal e As _DSpreadEvents_LeaveCellEvent)
        Public Event KeyPressEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyPressEvent)
        Public Event KeyDownEvent(ByVal sender As Object, ByVal e As _DSpreadEvents_KeyDownEvent)

        Public Property Col As Integer
        Public Property Row As Integer
        Public Property Col2 As Integer
        Public Property Row2 As Integer
        Public Property BlockMode As Boolean

        Private bREDRAW As Boolean = True
        ' The active cell as LeaveCell last reported it; row 0 when there is none.
        Private iLAST_COL As Integer
        Private iLAST_ROW As Integer
        ' Mono's grid hands a key on to the editing box, when there is one, before its own OnKeyDown
        ' or OnKeyPress: set once the box has raised the event for the key in hand.
        Private bBOX_RAISED As Boolean

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            MultiSelect = False
        End Sub

        Public Property MaxRows As Integer
            Get
                Return RowCount
            End Get
            Set(ByVal value As Integer)
                RowCount = value
            End Set
        End Property

        Public Property MaxCols As Integer
            Get
                Return ColumnCount
            End Get
            Set(ByVal value As Integer)
                ColumnCount = value
            End Set
        End Property

        Public ReadOnly Property ActiveCol As Integer
            Get
                Return If(CurrentCell Is Nothing, 0, CurrentCell.ColumnIndex + 1)
            End Get
        End Property

        Public ReadOnly Property ActiveRow As Integer
            Get
                Return If(CurrentCell Is Nothing, 0, CurrentCell.RowIndex + 1)
            End Get
        End Property

        ''' <summary>
        ''' A check cell takes "1" or "0". In a block the header row is left out.
        ''' </summary>
        Public WriteOnly Property Value As String
            Set(ByVal value As String)
                For Each pCELL As DataGridViewCell In BlockCells()
                    SetText(pCELL.ColumnIndex + 1, pCELL.RowIndex + 1, value)
                Next
            End Set
        End Property

        ''' <summary>
        ''' The chosen cell's or block's colour, not the control's.
        ''' </summary>
        Public Shadows WriteOnly Property BackColor As Color
            Set(ByVal value As Color)
                For Each pCELL As DataGridViewCell In BlockCells()
                    pCELL.Style.BackColor = value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Fills the block Col..Col2, Row..Row2 from text with tabs between columns and carriage
        ''' returns between rows; text beyond the block is left out.
        ''' </summary>
        Public WriteOnly Property Clip As String
            Set(ByVal value As String)
                Dim sROW() As String = Split(Replace(value, vbLf, ""), vbCr)
                For iROW As Integer = Row To Math.Min(Row2, Row + UBound(sROW))
                    Dim sCELL() As String = Split(sROW(iROW - Row), vbTab)
                    For iCOL As Integer = Col To Math.Min(Col2, Col + UBound(sCELL))
                        SetText(iCOL, iROW, sCELL(iCOL - Col))
                    Next
                Next
            End Set
        End Property

        ''' <summary>
        ''' Deletes the chosen row or column: the rest move up or left, and a blank one is added at
        ''' the end, so MaxRows and MaxCols stay.
        ''' </summary>
        Public WriteOnly Property Action As FPSpreadADO.ActionConstants
            Set(ByVal value As FPSpreadADO.ActionConstants)
                If value = FPSpreadADO.ActionConstants.ActionDeleteRow Then
                    DeleteRows(Row, 1)
                Else
                    Columns.RemoveAt(Col - 1)
                    MaxCols += 1
                End If
            End Set
        End Property

        Public WriteOnly Property ReDraw As Boolean
            Set(ByVal value As Boolean)
                bREDRAW = value
                If value Then Invalidate()
            End Set
        End Property

        Public WriteOnly Property OcxState As AxHost.State
            Set(ByVal value As AxHost.State)
                If TypeOf value Is AxfpSpreadState Then ApplyLayout(DirectCast(value, AxfpSpreadState).sLAYOUT)
            End Set
        End Property

        Public Sub DeleteRows(ByVal row As Integer, ByVal count As Integer)
            For i As Integer = 1 To count
                Rows.RemoveAt(row - 1)
            Next
            MaxRows += count
        End Sub

        Public Sub SetText(ByVal col As Integer, ByVal row As Integer, ByVal value As Object)
            ' An open edit box is closed first, or it would later write its old text back.
            If IsCurrentCellInEditMode Then EndEdit()
            Dim pCELL As DataGridViewCell = Rows(row - 1).Cells(col - 1)
            ' A check cell keeps a Boolean, the value that the check box draws from.
            pCELL.Value = If(TypeOf pCELL Is DataGridViewCheckBoxCell, CObj(CStr(value) = "1"), CStr(value))
        End Sub

        Public Function GetText(ByVal col As Integer, ByVal row As Integer, ByRef value As Object) As Boolean
            Dim pVALUE As Object = Rows(row - 1).Cells(col - 1).Value
            value = If(TypeOf pVALUE Is Boolean, IIf(pVALUE, "1", "0"), CStr(pVALUE))
            Return True
        End Function

        Public Sub SetActiveCell(ByVal col As Integer, ByVal row As Integer)
            CurrentCell = Rows(row - 1).Cells(col - 1)
            ClearSelection()
            CurrentCell.Selected = True
        End Sub

        ''' <summary>
        ''' Returns the first row after rowStart, up to rowEnd (-1 for the last row), whose cell in
        ''' col holds exactly text, else -1.
        ''' </summary>
        Public Function SearchCol(ByVal col As Integer, ByVal rowStart As Integer, ByVal rowEnd As Integer, ByVal text As String, ByVal flags As FPSpreadADO.SearchFlagsConstants) As Integer
            If rowEnd = -1 Then rowEnd = MaxRows
            For iROW As Integer = rowStart + 1 To rowEnd
                If CStr(Rows(iROW - 1).Cells(col - 1).Value) = text Then Return iROW
            Next
            Return -1
        End Function

        Private Iterator Function BlockCells() As IEnumerable(Of DataGridViewCell)
            For iROW As Integer = Math.Max(Row, 1) To If(BlockMode, Row2, Row)
                For iCOL As Integer = Col To If(BlockMode, Col2, Col)
                    Yield Rows(iROW - 1).Cells(iCOL - 1)
                Next
            Next
        End Function

        ''' <summary>
        ''' One setting a line, see AxfpSpreadState. Lines of other keys, such as comments, are
        ''' skipped.
        ''' </summary>
        Private Sub ApplyLayout(ByVal sLAYOUT As String)
            Dim iTEXT_ROW As Integer = 0
            Columns.Clear()
            For Each sLINE As String In sLAYOUT.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim sPART() As String = sLINE.Split(New Char() {"="c}, 2)
                Select Case sPART(0)
                    Case "Col"
                        Dim sCOL() As String = sPART(1).Split(New Char() {","c}, 3)
                        Dim pCOL As DataGridViewColumn
                        Select Case sCOL(0)
                            Case "check"
                                pCOL = New DataGridViewCheckBoxColumn With {.ReadOnly = True}
                            Case "button"
                                pCOL = New DataGridViewButtonColumn With {.Text = sCOL(2), .UseColumnTextForButtonValue = True}
                            Case Else
                                pCOL = New DataGridViewTextBoxColumn With {.ReadOnly = (sCOL(0) = "static")}
                        End Select
                        pCOL.Width = CInt(sCOL(1))
                        pCOL.HeaderText = sCOL(2)
                        pCOL.SortMode = DataGridViewColumnSortMode.NotSortable
                        Columns.Add(pCOL)
                    Case "ColHeaders"
                        ColumnHeadersVisible = CBool(sPART(1))
                    Case "RowHeight"
                        RowTemplate.Height = CInt(sPART(1))
                    Case "MaxRows"
                        MaxRows = CInt(sPART(1))
                    Case "Text"
                        iTEXT_ROW += 1
                        Dim sCELL() As String = sPART(1).Split(" "c)
                        For iCOL As Integer = 1 To sCELL.Length
                            SetText(iCOL, iTEXT_ROW, sCELL(iCOL - 1))
                        Next
                End Select
            Next
        End Sub

        ' Mono's DataGridView drops the active cell when its window is made, which for a grid on a
        ' hidden panel is when the panel is first shown; the cell chosen before is kept.
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Dim iCOL As Integer = ActiveCol
            Dim iROW As Integer = ActiveRow
            MyBase.OnHandleCreated(e)
            If iROW > 0 Then SetActiveCell(iCOL, iROW)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If bREDRAW Then MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then RaiseEvent ClickEvent(Me, New _DSpreadEvents_ClickEvent(e.ColumnIndex + 1, e.RowIndex + 1))
        End Sub

        ' Check cells are read-only, so a click turns the value over here and OnCellValueChanged
        ' tells of it.
        Protected Overrides Sub OnCellContentClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If e.RowIndex < 0 Then Exit Sub
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then
                RaiseEvent ButtonClicked(Me, New _DSpreadEvents_ButtonClickedEvent(e.ColumnIndex + 1, e.RowIndex + 1))
            ElseIf TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                SetText(e.ColumnIndex + 1, e.RowIndex + 1, IIf(CBool(Rows(e.RowIndex).Cells(e.ColumnIndex).Value), "0", "1"))
            End If
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If e.RowIndex >= 0 AndAlso TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                RaiseEvent ButtonClicked(Me, New _DSpreadEvents_ButtonClickedEvent(e.ColumnIndex + 1, e.RowIndex + 1))
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim iOLD_COL As Integer = iLAST_COL
            Dim iOLD_ROW As Integer = iLAST_ROW
            iLAST_COL = ActiveCol
            iLAST_ROW = ActiveRow
            If iOLD_ROW > 0 And iLAST_ROW > 0 Then RaiseEvent LeaveCell(Me, New _DSpreadEvents_LeaveCellEvent(iOLD_COL, iOLD_ROW, iLAST_COL, iLAST_ROW))
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            RemoveHandler e.Control.KeyPress, AddressOf Cell_KeyPress
            AddHandler e.Control.KeyPress, AddressOf Cell_KeyPress
            RemoveHandler e.Control.KeyDown, AddressOf Cell_KeyDown
            AddHandler e.Control.KeyDown, AddressOf Cell_KeyDown
        End Sub

        Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
            bBOX_RAISED = False
            Return MyBase.ProcessKeyEventArgs(m)
        End Function

        ' A key that starts editing, or comes while editing, has already reached the editing box,
        ' which raised the event, even if the handler has ended the edit since.
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not bBOX_RAISED Then Cell_KeyPress(Me, e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If Not bBOX_RAISED Then Cell_KeyDown(Me, e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        ' Enter ends the edit and stays on the cell; the handlers see it as keyAscii 13. Escape in an
        ' edit puts the cell's text back, and the grid takes the keyboard back from the closed edit box,
        ' on which Mono's grid leaves it.
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Escape AndAlso IsCurrentCellInEditMode Then
                MyBase.ProcessDialogKey(keyData)
                Focus()
                Return True
            End If
            If keyData <> Keys.Enter Then Return MyBase.ProcessDialogKey(keyData)
            EndEdit()
            Cell_KeyPress(Me, New KeyPressEventArgs(ChrW(13)))
            Return True
        End Function

        Private Sub Cell_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            bBOX_RAISED = sender IsNot Me
            Dim pARGS As New _DSpreadEvents_KeyPressEvent(AscW(e.KeyChar))
            RaiseEvent KeyPressEvent(Me, pARGS)
            If pARGS.keyAscii = 0 Then e.Handled = True
        End Sub

        Private Sub Cell_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            bBOX_RAISED = sender IsNot Me
            Dim pARGS As New _DSpreadEvents_KeyDownEvent(CInt(e.KeyCode), CInt(e.Modifiers) >> 16)
            RaiseEvent KeyDownEvent(Me, pARGS)
            If pARGS.keyCode = 0 Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub
    End Class

    ''' <summary>
    ''' A grid's layout, read from the text file that the form's .resx names under
    ''' "grid.OcxState". One setting a line: MaxRows=n, RowHeight=pixels, ColHeaders=True/False,
    ''' Col=type,width,header (type edit, static for read-only text, check or button, whose caption
    ''' is the header), and Text=cells of the next row, separated by spaces.
    ''' </summary>
    Public Class AxfpSpreadState
        Inherits AxHost.State

        Friend ReadOnly sLAYOUT As String

        Public Sub New(ByVal stream As Stream)
            MyBase.New(stream, 1, False, Nothing)
            stream.Position = 0
            sLAYOUT = New StreamReader(stream).ReadToEnd()
        End Sub
    End Class
End Namespace

' Stand-in for the event argument classes of the FarPoint Spread ActiveX grid's wrapper
' (AxFPSpreadADO), with the fields LandeLia's handlers read and set. Cells count from 1.
Namespace AxFPSpreadADO
    Public Class _DSpreadEvents_ClickEvent
        Public col As Integer
        Public row As Integer

        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class

    Public Class _DSpreadEvents_ButtonClickedEvent
        Public col As Integer
        Public row As Integer

        Public Sub New(ByVal col As Integer, ByVal row As Integer)
            Me.col = col
            Me.row = row
        End Sub
    End Class

    Public Class _DSpreadEvents_LeaveCellEvent
        Public col As Integer
        Public row As Integer
        Public newCol As Integer
        Public newRow As Integer

        Public Sub New(ByVal col As Integer, ByVal row As Integer, ByVal newCol As Integer, ByVal newRow As Integer)
            Me.col = col
            Me.row = row
            Me.newCol = newCol
            Me.newRow = newRow
        End Sub
    End Class

    ''' <summary>
    ''' A handler that sets keyAscii to 0 drops the key.
    ''' </summary>
    Public Class _DSpreadEvents_KeyPressEvent
        Public keyAscii As Integer

        Public Sub New(ByVal keyAscii As Integer)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    ''' <summary>
    ''' shift holds 1 for Shift, 2 for Ctrl and 4 for Alt. A handler that sets keyCode to 0 stops the
    ''' grid's own handling of the key.
    ''' </summary>
    Public Class _DSpreadEvents_KeyDownEvent
        Public keyCode As Integer
        Public shift As Integer

        Public Sub New(ByVal keyCode As Integer, ByVal shift As Integer)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class
End Namespace

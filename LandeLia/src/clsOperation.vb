''' <summary>
''' Holds form helpers that clear input controls recursively, move focus with Enter and arrow keys,
''' and choose where a sub-form opens relative to fMain. Get_SubFormStartPosition fills Direction
''' and SubForm_StartPosition, either through the Size constructor or an explicit call, and callers
''' read them afterwards. KeyDn first finds the innermost focused control through Get_ActCtl, then
''' picks a move from its type and the key.
''' </summary>
Public Class clsOperation

    ''' <summary>
    ''' True when the start position is directly below fMain; False when it is fMain's own location.
    ''' </summary>
    Dim m_Direction As Boolean
    Public Property Direction() As Boolean
        Set(ByVal value As Boolean)
            m_Direction = value
        End Set
        Get
            Return m_Direction
        End Get
    End Property

    Dim m_SubForm_StartPosition As Point
    Public Property SubForm_StartPosition() As Point
        Get
            Return m_SubForm_StartPosition
        End Get
        Set(ByVal value As Point)
            m_SubForm_StartPosition = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves Direction False and the start position at (0,0) until Get_SubFormStartPosition is
    ''' called.
    ''' </summary>
    Sub New()
    End Sub

    Sub New(ByVal vSubFormSize As Size)
        Call Get_SubFormStartPosition(vSubFormSize)
    End Sub

    ''' <summary>
    ''' Recurses into any control that has children, so only leaf controls are reset and a
    ''' container's own text is kept. TypeName matches exact class names only. Labels, radio buttons
    ''' and check boxes change only when Tag is "1". An exception is logged and ends the rest of the
    ''' walk.
    ''' </summary>
    Public Sub Control_Reset(ByVal vControl As Control)
        Try
            For Each c In vControl.Controls
                If c.Controls.Count > 0 Then
                    Call Control_Reset(c)
                Else
                    Select Case TypeName(c)
                        Case "TextBox"
                            c.ResetText()
                        Case "RichTextBox"
                            c.ResetText()
                        Case "Label"
                            If c.Tag = "1" Then
                                c.ResetText()
                            End If
                        Case "RadioButton", "CheckBox"
                            If c.Tag = "1" Then
                                c.Checked = True
                            End If
                    End Select
                End If
            Next

        Catch exp As Exception
            ErrorLog.Error_Log(exp.Message, exp.StackTrace, "Control_Reset")
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move forward in tab order and Up moves back. In text boxes, Left and Right
    ''' move only at the caret's start or end, so the caret still moves within the text.
    ''' </summary>
    Public Sub KeyDn(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim vFocused As Control = Get_ActCtl(sender)
        Dim vSender As Control = TryCast(sender, Control)
        If vSender Is Nothing Then
            Exit Sub
        End If

        Select Case TypeName(vFocused)
            Case "TextBox", "RichTextBox"
                Dim vTxt As Object = vFocused
                Select Case e.KeyCode
                    Case Keys.Enter
                        ' Arguments: forward, tab stops only, include nested controls, wrap around
                        ' at the end.
                        vSender.SelectNextControl(vTxt, True, True, True, True)
                    Case Keys.Left
                        ' For example, with text "abc" and the caret at 0, Left moves back. With
                        ' the caret at 3 (TextLength 3), Right moves forward.
                        If vTxt.SelectionStart = 0 Then vSender.SelectNextControl(vTxt, False, True, True, True)
                    Case Keys.Up
                        vSender.SelectNextControl(vTxt, False, True, True, True)
                    Case Keys.Down
                        vSender.SelectNextControl(vTxt, True, True, True, True)
                    Case Keys.Right
                        If vTxt.SelectionStart = vTxt.TextLength Then vSender.SelectNextControl(vTxt, True, True, True, True)
                End Select
            Case "RadioButton", "CheckBox"
                With vFocused
                    Select Case e.KeyCode
                        Case Keys.Enter
                            vSender.SelectNextControl(vFocused, True, True, True, True)
                        Case Keys.Up
                            vSender.SelectNextControl(vFocused, False, True, True, True)
                        Case Keys.Down
                            vSender.SelectNextControl(vFocused, True, True, True, True)
                    End Select
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Follows ActiveControl down through nested ContainerControls to the innermost focused
    ''' control. A non-container is returned as is. A Nothing result matches no case in KeyDn.
    ''' </summary>
    Private Function Get_ActCtl(ByVal vCtl As Control) As Control
        Dim vContainer As ContainerControl = TryCast(vCtl, ContainerControl)
        If vContainer Is Nothing Then
            Return vCtl
        Else
            Dim ret As Control = vContainer.ActiveControl
            If TypeOf ret Is ContainerControl Then
                Return Get_ActCtl(ret)
            Else
                Return ret
            End If
        End If
    End Function

    ''' <summary>
    ''' Prefers opening below fMain. When that would pass the working-area bottom, it uses fMain's
    ''' location, unless fMain's top is less than the sub-form height. Example: bottom 1040, fMain Y
    ''' 600, height 300, sub-form height 200 gives 1100 &gt; 1040 and 600 ≥ 200, so fMain.Location
    ''' is used. With height 700 it opens below at Y 900.
    ''' </summary>
    Public Sub Get_SubFormStartPosition(ByVal vSubFormSize As Size)
        Try
            Dim vWorkingAreaBottom As Integer = Screen.GetWorkingArea(fMain).Bottom
            If fMain.Location.Y + fMain.Height + vSubFormSize.Height > vWorkingAreaBottom Then
                If fMain.Top < vSubFormSize.Height Then
                    Me.Direction = True
                    ' X and Y are set on the field itself; through the property they would change
                    ' a copy of the Point structure.
                    With m_SubForm_StartPosition
                        .X = fMain.Location.X
                        .Y = fMain.Location.Y + fMain.Height
                    End With
                Else
                    Me.Direction = False
                    m_SubForm_StartPosition = fMain.Location
                End If
            Else
                Me.Direction = True
                With m_SubForm_StartPosition
                    .X = fMain.Location.X
                    .Y = fMain.Location.Y + fMain.Height
                End With
            End If
        Catch ex As Exception
            ' Failures go to psLogFile_Write with a timestamp, and Direction keeps any value set
            ' before the exception.
            psLogFile_Write(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " btnLogin_Click 실행중 에러: [" & ex.Message & "]" & vbCrLf)
        End Try
    End Sub
End Class

Public Class frmInputBox
    ''' <summary>
    ''' The default on the way in and the result on the way out. Only OK sets the result, so cancel
    ''' or closing the window gives an empty one.
    ''' </summary>
    Public sINPUT_DATA As String = String.Empty

    Private Sub frmInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtINPUT_DATA.Text = sINPUT_DATA
        sINPUT_DATA = String.Empty
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        sINPUT_DATA = txtINPUT_DATA.Text
        Close()
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        Close()
    End Sub
End Class

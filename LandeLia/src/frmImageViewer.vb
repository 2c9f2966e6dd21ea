Public Class frmImageViewer
    ''' <summary>
    ''' A click on the picture closes the viewer, as does the window's close box.
    ''' </summary>
    Private Sub picImageViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImageViewer.Click
        Close()
    End Sub
End Class

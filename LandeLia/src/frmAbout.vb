''' <summary>
''' Shows the application's product version and closes when OK is clicked. The OK button's
''' background image switches among pressed, hover and released images as the mouse acts on it.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Application.ProductVersion comes from the assembly's version attributes, so the label
        ' follows the build without edits.
        lblVersion.Text = "Ver " & Application.ProductVersion
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Close()
    End Sub

    Private Sub btnOk_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOk.MouseDown
        Me.btnOk.BackgroundImage = My.Resources.ResVelneNor.btn_confirm_Dn
    End Sub

    Private Sub btnOk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseHover
        Me.btnOk.BackgroundImage = My.Resources.ResVelneNor.btn_confirm_Mo
    End Sub

    Private Sub btnOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave
        Me.btnOk.BackgroundImage = My.Resources.ResVelneNor.btn_confirm_Up
    End Sub

    ''' <summary>
    ''' MouseUp and MouseLeave both restore the released image, so the button does not stay pressed
    ''' or highlighted.
    ''' </summary>
    Private Sub btnOk_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOk.MouseUp
        Me.btnOk.BackgroundImage = My.Resources.ResVelneNor.btn_confirm_Up
    End Sub

End Class

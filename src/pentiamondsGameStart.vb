''' <summary>
''' The menu: a button for each board and one for the viewer. Each window opens as a dialog, one at
''' a time, since pentIAstage's sizes are Shared. Closing the menu ends the program.
''' </summary>
Public Class pentiamondsGameStart
    Private Sub pentiamondsGameStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.pentIA_title_for_all
        command_pentIA11.Text = My.Resources.pentIA11_title
        command_pentIA12.Text = My.Resources.pentIA12_title
        command_pentIA13.Text = My.Resources.pentIA13_title
        command_pentIA14.Text = My.Resources.pentIA14_title
    End Sub

    Private Sub command_pentIA11_Click(sender As Object, e As EventArgs) Handles command_pentIA11.Click
        openDialog(pentIA11)
    End Sub
    Private Sub command_pentIA12_Click(sender As Object, e As EventArgs) Handles command_pentIA12.Click
        openDialog(pentIA12)
    End Sub
    Private Sub command_pentIA13_Click(sender As Object, e As EventArgs) Handles command_pentIA13.Click
        openDialog(pentIA13)
    End Sub
    Private Sub command_pentIA14_Click(sender As Object, e As EventArgs) Handles command_pentIA14.Click
        openDialog(pentIA14)
    End Sub
    Private Sub command_view_Click(sender As Object, e As EventArgs) Handles command_view.Click
        openDialog(pentIAmondView)
    End Sub

    ' A closed dialog is disposed, so its default instance starts anew the next time.
    Private Sub openDialog(dialog As Form)
        dialog.ShowDialog()
        dialog.Dispose()
    End Sub
End Class

Public Class fSSHelp

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' DialogResult rather than Close keeps this form undisposed for reuse.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class

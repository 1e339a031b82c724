Public Class fSSHelp

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Hide rather than Close keeps this form undisposed for reuse.
        Hide()
    End Sub
End Class

Option Explicit On
Imports System.ComponentModel

Public Class fSSNotes

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Tag = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' DialogResult ends the dialog without disposing it, so the caller can still read Tag and the
        ' fields.
        Me.Tag = "OK"
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtManager_TextChanged(sender As Object, e As EventArgs) Handles txtManager.TextChanged

    End Sub

    Private Sub txtManager_Validating(sender As Object, e As CancelEventArgs) Handles txtManager.Validating
        ' Runs when focus leaves the box, before the Ok click.
        txtManager.Text = UCase(txtManager.Text)
    End Sub
End Class

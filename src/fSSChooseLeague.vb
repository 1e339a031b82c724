''' <summary>
''' Closes with OK, setting Tag to "OK" only if league text was entered.
''' </summary>
Public Class fSSChooseLeague

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If Len(cboLeague.Text) > 0 Then Me.Tag = "OK"
        Me.DialogResult = DialogResult.OK
    End Sub


End Class

''' <summary>
''' Checks the typed session and season numbers when OK is clicked, warning and refocusing the first
''' bad box, and closes the dialog with an OK result only when both pass.
''' </summary>
Public Class fSSGetSeason
    'User has clicked the OK button.
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'Session and Season numbers must be valid:
        If (txtSession.Visible = True) And (Len(txtSession.Text) = 0) Then
            MsgBox("Please tell me the SESSION number of this ShowMatch.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
            txtSession.Focus()
            Exit Sub
        End If
        ' Val reads leading digits only, so "abc" gives 0 and is rejected, while "3x" gives 3 and
        ' passes.
        If (txtSession.Visible = True) And (Val(txtSession.Text) <= 0) Then
            MsgBox("Invalid SESSION number. Please re-key.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
            txtSession.Focus()
            Exit Sub
        End If

        ' Season is required even when the session box is hidden.
        If (Len(txtSeason.Text) = 0) Then
            MsgBox("Please tell me the SEASON number of this ShowMatch.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
            txtSeason.Focus()
            Exit Sub
        End If
        If Val(txtSeason.Text) <= 0 Then
            MsgBox("Invalid SEASON number. Please re-key.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
            txtSeason.Focus()
        Else
            ' Setting DialogResult closes a modal form; failure paths leave it unset so the dialog
            ' stays open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class

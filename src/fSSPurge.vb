''' <summary>
''' Purges players for a chosen season and session. It checks that both lists have a selection and
''' reads the season and session numbers from their text. It then asks dbPurgeCheck for player and
''' team counts and, after a Yes confirmation, calls ldbPurge. The caller learns the outcome from
''' Tag and DialogResult.
''' </summary>
Public Class fSSPurge

    Private Sub cmdPurge_Click(sender As Object, e As EventArgs) Handles cmdPurge.Click

        Dim iResult As Integer
        Dim s As String

        If cboSeason.SelectedIndex = -1 Then
            s = "You have not selected which season to purge from."
            MsgBox(s, MsgBoxStyle.Exclamation, sProgTitle)
            Exit Sub
        End If

        If cboSession.SelectedIndex = -1 Then
            s = "You have not selected which session to purge from."
            MsgBox(s, MsgBoxStyle.Exclamation, sProgTitle)
            Exit Sub
        End If

        ' Val reads the number that starts at the eighth character of the item text, and gives 0
        ' if none is found.
        Dim iSeason As Integer = Val(Mid(cboSeason.Text, 8))
        ' This works the same as the season parse, except the number starts at the ninth
        ' character.
        Dim iSession As Integer = Val(Mid(cboSession.Text, 9))

        Dim iPlayers As Integer = 0
        Dim iTeams As Integer = 0

        ' first check how many players will be deleted
        dbPurgeCheck(cboWhat.Text, iSeason, iSession, iPlayers, iTeams)

        ' A zero player count ends here, before the confirmation is shown.
        If iPlayers = 0 Then
            s = "No players will be deleted/purged based upon that selection"
            MsgBox(s, MsgBoxStyle.Exclamation, sProgTitle)
            Exit Sub
        End If

        s = "You are about to delete/purge " & Trim(Str(iPlayers)) & " player(s) from " & Trim(Str(iTeams)) & " teams." & vbNewLine & vbNewLine
        s = s & "Are you really sure you want to do this?"

        iResult = MsgBox(s, MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, sProgTitle)

        ' Answering No leaves the dialog in the same state as cmdCancel.
        If iResult = vbNo Then
            Me.Tag = ""
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If

        If ldbPurge(cboWhat.Text, iSeason, iSession) Then
            MsgBox("Purge completed", MsgBoxStyle.Information, sProgTitle)
        End If

        ' These are set whatever ldbPurge returns, and only the success message depends on its
        ' result.
        Me.Tag = "Purged"
        Me.DialogResult = DialogResult.OK


    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Tag = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

Imports System.Data.Common
Imports System.Data.SQLite
Public Class fLoad
    Private sLastDetail As String

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Hide()               'NB do not unload form here, it will cause crashes
    End Sub

    Private Sub fLoad_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Clearing the flag restarts the welcome sequence at message 2 each time the form is
        ' activated; the first step hides any later message.
        sLastDetail = ""

    End Sub

    Private Sub btnAllMatches_Click(sender As Object, e As EventArgs) Handles btnAllMatches.Click
        Me.Tag = "All Matches"
        ' Tag carries the chosen mode; hiding rather than closing keeps the form, its Tag and the
        ' list selection available.
        Me.Hide()
    End Sub

    Private Sub btnMyMatches_Click(sender As Object, e As EventArgs) Handles btnMyMatches.Click
        Dim iTeam As Integer
        Dim iMatchIndex As Integer

        ' Both an unset array and a zero-length one (upper bound -1) mean no teams.
        If aMyTeams Is Nothing Then                                                         'no teams found - nothing to watch!
            MsgBox("ERROR: Unfortunately you haven't yet set-up any teams - please go to 'Options' and add your teams.)", MsgBoxStyle.Exclamation, sProgTitle)
            Exit Sub
        ElseIf aMyTeams.GetUpperBound(0) = -1 Then
            MsgBox("ERROR: Unfortunately you haven't yet set-up any teams - please go to 'Options' and add your teams.)", MsgBoxStyle.Exclamation, sProgTitle)
            Exit Sub
        End If

        ' The list uses MultiSimple selection, so each SelectedIndex assignment adds to the
        ' selection rather than replacing it, and every match for every team stays selected.
        ' The user's own selection is cleared first.
        lstMatches.ClearSelected()
        For iTeam = 0 To aMyTeams.GetUpperBound(0)                                      'step through list of teams
            For iMatchIndex = 0 To lstMatches.Items.Count - 1                           'step through list of matches
                ' InStr is a plain substring test, so a team name contained in a longer name also
                ' picks up that longer team's matches.
                If InStr(lstMatches.Items(iMatchIndex), aMyTeams(iTeam)) > 0 Then       'found a match for this team
                    lstMatches.SelectedIndex = iMatchIndex                              'pre-select these matches
                End If
            Next
        Next

        If lstMatches.SelectedItems.Count = 0 Then                                       'loop through all matches to see if any pre-selected
            MsgBox("Sorry but none of your teams seem to be playing...", MsgBoxStyle.Exclamation, sProgTitle)
        Else
            ' This Tag string has no space, unlike "All Matches" and "Selected Matches", so any
            ' comparison must use it exactly.
            Me.Tag = "MyMatches"
            Me.Hide()
        End If
    End Sub

    Private Sub btnSelectedMatches_Click(sender As Object, e As EventArgs) Handles btnSelectedMatches.Click
        Me.Tag = "Selected Matches"
        Me.Hide()
    End Sub

    Private Sub lstMatches_Click(sender As Object, e As EventArgs) Handles lstMatches.Click
        If lstMatches.SelectedItems.Count > 0 Then
            btnSelectedMatches.Enabled = True
        Else
            btnSelectedMatches.Enabled = False
        End If
    End Sub

    Private Sub myTimer_Tick(sender As Object, e As EventArgs) Handles myTimer.Tick

        ' sLastDetail records the last message shown; each tick advances one step.
        If sLastDetail = "" Then                        'first time
            labWelcome2.Visible = True                  'show welcome msg 2
            labWelcome1.Visible = False
            ' A restart on activation leaves a later message up, which goes too.
            labWelcome3.Visible = False
            labWelcome4.Visible = False

            My.Application.DoEvents()
            sLastDetail = "labWelcome2"                 'set this flag
            Exit Sub

        ElseIf sLastDetail = "labWelcome2" Then         'second time
            labWelcome3.Visible = True                  'show next msg
            labWelcome2.Visible = False

            My.Application.DoEvents()
            sLastDetail = "labWelcome3"                 'set this flag
            Exit Sub

        ElseIf sLastDetail = "labWelcome3" Then
            labWelcome4.Visible = True
            labWelcome3.Visible = False

            My.Application.DoEvents()
            sLastDetail = "labWelcome4"
            Exit Sub

        ElseIf sLastDetail = "labWelcome4" Then
            labWelcome5.Visible = True
            labWelcome4.Visible = False

            My.Application.DoEvents()
            ' Stopping the timer ends the sequence; the list and buttons appear only after the
            ' last message.
            myTimer.Enabled = False
            lstMatches.Visible = True                   'display list of matches
            btnAllMatches.Visible = True
            btnAllMatches.Enabled = True

            btnMyMatches.Visible = True
            If aMyTeams Is Nothing Then
                btnMyMatches.Enabled = False            'teams not yet set-up
            End If
            btnSelectedMatches.Visible = True
        End If
    End Sub

    Private Sub lstMatches_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMatches.SelectedIndexChanged

    End Sub
End Class

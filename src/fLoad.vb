' Lets the user choose which matches to load: all of them, the ones selected in lstMatches, or
' those whose list text contains one of their team names. Each choice stores a string in Tag and
' sets DialogResult to OK, so the caller reads Tag once the dialog returns. myTimer shows one
' welcome label per tick, tracked by sLastDetail, and after the last one reveals the list and
' buttons. ssTimer polls a flag and then shows an icon with a summary tooltip.
Option Compare Text

Public Class fLoad
    ''' <summary>
    ''' Name of the last welcome label shown; empty means the sequence starts again from
    ''' labWelcome2.
    ''' </summary>
    Dim sLastDetail As String
    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Hide()
    End Sub
    Private Sub fLoad_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        sLastDetail = ""
    End Sub
    Private Sub btnAllMatches_Click(sender As Object, e As EventArgs) Handles btnAllMatches.Click
        Tag = "All Matches"
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnMyMatches_Click(sender As Object, e As EventArgs) Handles btnMyMatches.Click
        Dim i, j As Integer
        If aMyTeams Is Nothing Then
            MsgBox("ERROR: Unfortunately you haven't yet set-up any teams - please go to 'Options' and add your teams.)", vbExclamation, sProgTitle)
            Exit Sub
        End If
        ' UBound of an empty array is -1, so this catches an allocated but empty team list.
        If UBound(aMyTeams) = -1 Then
            MsgBox("ERROR: Unfortunately you haven't yet set-up any teams - please go to 'Options' and add your teams.)", vbExclamation, sProgTitle)
            Exit Sub
        End If
        ' The match is a case-insensitive substring search. In MultiSimple mode, setting
        ' SelectedIndex adds to the selection, so the user's own selection is cleared first.
        lstMatches.ClearSelected()
        For i = 0 To UBound(aMyTeams)
            For j = 0 To lstMatches.Items.Count - 1
                ' Example: team "city" selects "Man City v Leeds" because InStr returns 5; an item
                ' matching two teams is just selected twice.
                If InStr(lstMatches.Items(j), aMyTeams(i), CompareMethod.Text) > 0 Then lstMatches.SelectedIndex = j
            Next j
        Next i

        ' With no match, Tag and DialogResult stay unchanged, so the dialog remains open.
        If lstMatches.SelectedItems.Count = 0 Then
            MsgBox("Sorry but none of your teams seem to be playing...", vbExclamation, sProgTitle)
            Exit Sub
        End If
        Me.Tag = "MyMatches"
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnSelectedMatches_Click(sender As Object, e As EventArgs) Handles btnSelectedMatches.Click
        Me.Tag = "Selected Matches"
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub lstMatches_Click(sender As Object, e As EventArgs) Handles lstMatches.Click
        ' The button's state is refreshed only when the list is clicked.
        If lstMatches.SelectedItems.Count > 0 Then
            btnSelectedMatches.Enabled = True
        Else
            btnSelectedMatches.Enabled = False
        End If
    End Sub
    Private Sub myTimer_Tick(sender As Object, e As EventArgs) Handles myTimer.Tick
        ' Under Option Compare Text these string tests ignore case.
        If sLastDetail = "" Then
            labWelcome2.Visible = True
            labWelcome1.Visible = False
            ' A restart on activation leaves a later message up, which goes too.
            labWelcome3.Visible = False
            labWelcome4.Visible = False
            ' DoEvents lets the label change paint before the handler returns.
            My.Application.DoEvents()
            sLastDetail = "labWelcome2"
        ElseIf sLastDetail = "labWelcome2" Then
            labWelcome3.Visible = True
            labWelcome2.Visible = False
            My.Application.DoEvents()
            sLastDetail = "labWelcome3"
        ElseIf sLastDetail = "labWelcome3" Then
            labWelcome4.Visible = True
            labWelcome3.Visible = False
            My.Application.DoEvents()
            sLastDetail = "labWelcome4"
        ElseIf sLastDetail = "labWelcome4" Then
            labWelcome5.Visible = True
            labWelcome4.Visible = False
            My.Application.DoEvents()
            ' Stopping the timer here means the controls below are revealed only once.
            myTimer.Enabled = False
            lstMatches.Visible = True
            btnAllMatches.Visible = True
            btnAllMatches.Enabled = True
            btnMyMatches.Visible = True
            If aMyTeams Is Nothing Then
                btnMyMatches.Enabled = False
            Else
                ' This mirrors the two empty-team checks in btnMyMatches_Click.
                btnMyMatches.Enabled = UBound(aMyTeams) > -1
            End If
            btnSelectedMatches.Visible = True
            labBestMatch.Visible = True
        End If
    End Sub
    Private Sub lstMatches_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMatches.SelectedIndexChanged
    End Sub
    Private Sub fLoad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub ssTimer_Tick(sender As Object, e As EventArgs) Handles ssTimer.Tick
        Dim sTemp As String
        If lSuperSnooperLoaded Then
            ' Str puts a leading space before non-negative numbers, for example " 3", which Trim
            ' removes.
            sTemp = "SuperSnooper loaded" & vbNewLine & Trim(Str(iSSPlayerAdded)) &
                " Players added, " & Trim(Str(iSSPlayerUpdated)) & " Players updated, " & Trim(Str(iSSEventAdded)) & " events added" & vbNewLine &
                Trim(Str(iSSErrors)) & " errors..."


            myTooltip.SetToolTip(picSuperSnooper, sTemp)
            picSuperSnooper.Visible = True
            ' The timer disables itself so the tooltip is set once, after the flag turns true.
            ssTimer.Enabled = False
        End If
    End Sub
End Class

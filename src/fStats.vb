''' <summary>
''' A statistics dialog that shows one category per tab (attack, defence, fouls committed, fouls
''' suffered, luck, a full grid and a data check) and reloads the current tab whenever the tab, a
''' category radio button or a filter control changes. Each reload passes the same three filter
''' states (this session only, best versus worst, the NL checkbox) to a db routine. Tab changes
''' enable the best/worst frame only where it applies, and filter changes also relabel the luck
''' options. The handlers do nothing while the shared lProgControl flag is True, and load clears it
''' before the first refresh. Tab captions are owner-drawn.
''' </summary>
Public Class fStats
    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        ' https://www.codeproject.com/Tips/93879/Controlling-tabpage-captions-alignment-inside-TabC

        Dim tabCtl As TabControl = sender
        Dim gGraphics As Graphics = e.Graphics
        Dim sTabText As String = tabCtl.TabPages(e.Index).Text
        Dim sz As SizeF = gGraphics.MeasureString(sTabText, tabCtl.Font)
        ' Captions are left-aligned with a 6 pixel indent and centred vertically.
        Dim iXPos As Integer = e.Bounds.Left + 6
        ' The "/" gives a Double, which is rounded when stored as an Integer. For example, Top 2,
        ' Height 24 and text height 15 give 2 + 4.5 = 6.5, which is stored as 6.
        Dim iYpos As Integer = e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2
        Dim fFont As Font
        ' If tab is selected then change font color to blue
        If tabCtl.SelectedIndex = e.Index Then
            ' The selected tab is drawn bold blue. Other tabs are drawn regular, in black if the
            ' page is enabled and silver if not.
            fFont = New Font("Arial", 10, FontStyle.Bold)
            gGraphics.DrawString(sTabText, fFont, Brushes.Blue, iXPos, iYpos)
        Else
            fFont = New Font("Arial", 10, FontStyle.Regular)
            If tabCtl.TabPages(e.Index).Enabled = True Then
                gGraphics.DrawString(sTabText, fFont, Brushes.Black, iXPos, iYpos)
            Else
                gGraphics.DrawString(sTabText, fFont, Brushes.Silver, iXPos, iYpos)
            End If
        End If
        ' Both branches assign fFont, so it is always set here. It is created on every draw, so it
        ' must be freed on every draw.
        fFont.Dispose()
    End Sub
    ''' <summary>
    ''' DialogResult ends the dialog without disposing it, so this instance and its selections stay
    ''' for the next time it is shown.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub fStats_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every change handler exits while this flag is True. Clearing it here lets the first
        ' refresh and later user changes run.
        lProgControl = False

        ' Reuses the tab handler, so the first display sets the best/worst frame and loads the
        ' initially selected tab.
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both the old and the new button, and both are
    ''' handled here, so the query can run twice per click. The same holds for the handlers below.
    ''' </summary>
    Private Sub rbTotalShots_CheckedChanged(sender As Object, e As EventArgs) Handles rbTotalShots.CheckedChanged, rbGoals.CheckedChanged, rbShotsOnTarget.CheckedChanged
        If lProgControl = True Then Exit Sub

        ' Each category group reloads only its own tab's data, with the current filter states.
        dbGetAttackStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
    End Sub

    Private Sub rbShotsConceded_CheckedChanged(sender As Object, e As EventArgs) Handles rbShotsConceded.CheckedChanged, rbGoalsConceded.CheckedChanged, rbShotsSaved.CheckedChanged
        If lProgControl = True Then Exit Sub

        dbGetDefenceStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
    End Sub

    Private Sub rbDPs_CheckedChanged(sender As Object, e As EventArgs) Handles rbDPs.CheckedChanged, rbYellowCards.CheckedChanged, rbRedCards.CheckedChanged, rbPenaltiesConceded.CheckedChanged, rbInjuriesCaused.CheckedChanged
        If lProgControl = True Then Exit Sub

        dbGetBadBoys(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
    End Sub


    Private Sub rbVictimDP_CheckedChanged(sender As Object, e As EventArgs) Handles rbVictimDP.CheckedChanged, rbVictimYellowCards.CheckedChanged, rbVictimRedCards.CheckedChanged, rbVictimPenalties.CheckedChanged, rbVictimInjuries.CheckedChanged
        If lProgControl = True Then Exit Sub

        dbGetVictims(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
    End Sub

    Private Sub rbLuckFlukey_CheckedChanged(sender As Object, e As EventArgs) Handles rbLuckFlukey.CheckedChanged, rbLuckOwnGoals.CheckedChanged, rbLuckOnTarget.CheckedChanged
        If lProgControl = True Then Exit Sub

        dbGetLuck(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
    End Sub


    Private Sub rbAttackingStats_CheckedChanged(sender As Object, e As EventArgs) Handles rbAttackingStats.CheckedChanged, rbDefensiveStats.CheckedChanged, rbOtherStats.CheckedChanged
        If lProgControl = True Then Exit Sub
        ' The full grid takes no best/worst flag, only the session and NL filters.
        dataGridStats.DataSource = dbgetgrid(rbThisSession.Checked, chkIgnoreNL.Checked)
    End Sub
    Private Sub rbThisSession_CheckedChanged(sender As Object, e As EventArgs) Handles rbThisSession.CheckedChanged, rbBest.CheckedChanged, chkIgnoreNL.CheckedChanged
        ' get stats for this session only

        If lProgControl = True Then Exit Sub

        ' Uses the same index-to-routine mapping as the tab handler. Index 6 takes no filters, and
        ' any index outside 0 to 6 loads nothing.
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                dbGetAttackStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 1
                dbGetDefenceStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 2
                dbGetBadBoys(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 3
                dbGetVictims(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 4
                dbGetLuck(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 5
                ' ALL STATS GRID
                dataGridStats.DataSource = dbgetgrid(rbThisSession.Checked, chkIgnoreNL.Checked)
            Case 6
                dbGetDataCheck()
        End Select
        ' Runs after the reload on every tab, so the luck labels always match the best/worst
        ' choice even when another tab is showing.
        If rbBest.Checked = True Then
            rbLuckFlukey.Text = "Flukey Wins"
            rbLuckOwnGoals.Text = "Own goals received"
            rbLuckOnTarget.Text = "All shots on target"
        Else
            rbLuckFlukey.Text = "Flukey Defeats"
            rbLuckOwnGoals.Text = "Own goals conceded"
            rbLuckOnTarget.Text = "All shots off target"
        End If


    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The best/worst frame is enabled only on tabs 0, 1 and 4. On the other tabs it stays
        ' disabled, but the tab routines still receive its last state.
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                fmeBestWorst.Enabled = True
                dbGetAttackStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 1
                fmeBestWorst.Enabled = True

                dbGetDefenceStats(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 2
                fmeBestWorst.Enabled = False

                dbGetBadBoys(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)

            Case 3
                fmeBestWorst.Enabled = False

                dbGetVictims(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)

            Case 4
                fmeBestWorst.Enabled = True

                dbGetLuck(rbThisSession.Checked, rbBest.Checked, chkIgnoreNL.Checked)
            Case 5
                fmeBestWorst.Enabled = False

                ' ALL STATS GRID
                dataGridStats.DataSource = dbgetgrid(rbThisSession.Checked, chkIgnoreNL.Checked)
            Case 6
                fmeBestWorst.Enabled = False

                dbGetDataCheck()
        End Select
    End Sub
End Class

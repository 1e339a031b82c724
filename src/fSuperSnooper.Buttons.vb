' Handles the clicks on the scouting form: adding a player, deleting a team, paging through the
' four position groups, editing a player's event list, team notes and purging. Each group's paging
' position lives in its back button's Tag as a number. Forward clicks raise it and back clicks
' lower it, and the matching Update routine is called after each change. panLast holds the panel
' last highlighted and sCurrentPlayer the tag of the selected player. After each page change
' moveHighlight is rerun so the highlight follows that player. Event entries that end in a tab can
' be edited or deleted, and the player named in them is the last 15 characters of sCurrentPlayer.
Option Compare Text

Imports ShowMatch2.Functions

Partial Public Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens fSSEditPlayer with the main form's team list copied in and the current team locked,
    ''' then saves only if the dialog set its Tag to "OK". A successful add logs an event and
    ''' reloads just the one position group the new player's type belongs to.
    ''' </summary>
    Private Sub picAdd_Click(sender As Object, e As EventArgs) Handles picAdd.Click

        ' Stays empty when the player type matches none of the Select Case lists below.
        Dim sArea As String = ""

        If cboTeam.SelectedIndex = -1 Then
            MsgBox("You must select a team first...", vbOKOnly + vbExclamation, sProgTitle)
            Exit Sub
        End If

        Dim oEditForm = New fSSEditPlayer

        With oEditForm

            .Text = "SuperSnooper - Add New Player"

            ' Add teams to combo box
            For Each item In cboTeam.Items
                .cboTeam.Items.Add(item)
            Next

            ' FindStringExact selects the team of that very name. The team is locked because the
            ' player is added to the team picked here.
            .cboTeam.SelectedIndex = .cboTeam.FindStringExact(CStr(Me.cboTeam.SelectedItem))
            .cboTeam.Enabled = False

            ' Format pads both numbers to two digits, so season 3 and session 7 give "03/07".
            .txtLastUpdated.Text = Format(iSeasonNo, "00") & "/" & Format(iSessionNo, "00")
            .txtLastUpdated.Enabled = False

            .txtLastSeen.Text = Format(iSeasonNo, "00") & "/" & Format(iSessionNo, "00")
            .txtLastSeen.Enabled = False

            .ShowDialog()

            If oEditForm.Tag = "OK" Then
                Dim lAdded As Boolean

                ' Val reads leading digits and gives 0 for non-numeric text, so an age of "23"
                ' becomes 23 and an empty level becomes 0.
                lAdded = db.DbSSAddPlayer(.txtPlayerName.Text, .cboTeam.Text, .cboPlayerType.Text,
                                           CInt(Val(.cboPlayerAge.Text)), CInt(Val(.cboPlayerLevel.Text)),
                                            .cboPlayerCategory.Text, .chkStar.Checked)

                If lAdded = True Then
                    Dim sNote As String

                    ' For age 23, level 5, type "MF", category "AM" and no star this gives "Player
                    ' manually created 23/5 MF AM". When the category is "---" the type is left
                    ' out, giving "Player manually created 23/5 ---".
                    sNote = "Player manually created " & .cboPlayerAge.Text & "/" & .cboPlayerLevel.Text & " " &
                            IIf(.cboPlayerCategory.Text = "---", "", Trim(.cboPlayerType.Text) & " ") &
                            .cboPlayerCategory.Text &
                            IIf(.chkStar.Checked = True, " STAR", "")

                    ' Reached only when DbSSAddPlayer returned True, so a failed add logs no
                    ' event.
                    db.DbSSAddEvent(.cboTeam.Text, .txtPlayerName.Text, sNote, False)

                    ' Under Option Compare Text these matches ignore case. A type outside these
                    ' lists leaves sArea empty, and then no group is refreshed.
                    Select Case .cboPlayerType.Text
                        Case Is = "GK"
                            sArea = "GK"
                        Case Is = "DF", "SW", "DF/A"
                            sArea = "DF"
                        Case Is = "MF", "MF/A", "MF/D", "MF/G", "MF/A/D", "UT"
                            sArea = "MF"
                        Case Is = "FW", "FWS", "FWT", "WG"
                            sArea = "FW"
                    End Select

                    ' Before reloading, the group's back button is reset to Tag 0 with the
                    ' disabled icon, so paging for that group starts again from its first page.
                    ' The list is cleared before it is passed to dbGetPlayers with the team and
                    ' the this-season filter.
                    Select Case sArea
                        Case Is = "GK"
                            picBackGK.BackgroundImage = My.Resources.Disabled_Backward_icon
                            picBackGK.Tag = 0

                            GKs.Clear()
                            db.dbGetPlayers(cboTeam.Text, "GK", GKs, chkThisSeason.Checked)
                            UpdateGKs()
                        Case Is = "DF"
                            Me.picBackDF.BackgroundImage = My.Resources.Disabled_Backward_icon
                            Me.picBackDF.Tag = 0

                            DFs.Clear()
                            db.dbGetPlayers(cboTeam.Text, "DF", DFs, chkThisSeason.Checked)
                            UpdateDFs()
                        Case Is = "MF"
                            Me.picBackMF.BackgroundImage = My.Resources.Disabled_Backward_icon
                            Me.picBackMF.Tag = 0

                            MFs.Clear()
                            db.dbGetPlayers(cboTeam.Text, "MF", MFs, chkThisSeason.Checked)
                            UpdateMFs()
                        Case Is = "FW"
                            Me.picBackFW.BackgroundImage = My.Resources.Disabled_Backward_icon
                            Me.picBackFW.Tag = 0

                            FWs.Clear()
                            db.dbGetPlayers(cboTeam.Text, "FW", FWs, chkThisSeason.Checked)
                            UpdateFWs()
                    End Select

                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the team from the database and drops it from the combo
    ''' box.
    ''' </summary>
    Private Sub picDeleteTeam_Click(sender As Object, e As EventArgs) Handles picDeleteTeam.Click

        If cboTeam.SelectedIndex = -1 Then
            MsgBox("You must select a team first...", vbOKOnly + vbExclamation, sProgTitle)
            Exit Sub
        End If

        Dim sQuestion As String = "Delete " & cboTeam.Text & "?" & vbCr & vbCr & vbLf &
            "This function will remove the team " & cboTeam.Text & " and all it's players from the database." & vbCrLf & vbCrLf &
            "This action can NOT be undone..." & vbCrLf & vbCrLf &
            "Are you certain you want to proceed?"

        If MsgBox(sQuestion, vbYesNo + vbQuestion, sProgTitle) = vbYes Then
            db.dbDeleteTeam(cboTeam.Text)
            ' The index is read before deselecting, because SelectedIndex is -1 afterwards. The
            ' item is removed only after the selection has been cleared.
            Dim iTeamIndex As Integer = cboTeam.SelectedIndex
            cboTeam.SelectedIndex = -1
            cboTeam.Items.RemoveAt(iTeamIndex)
        End If

    End Sub

    ''' <summary>
    ''' Acts only when the forward button's Tag is 1. The back button's Tag is raised by one, and
    ''' its icon switches to enabled when it leaves 0. For example, Tag 0 becomes 1 and the back
    ''' icon lights up before UpdateGKs runs.
    ''' </summary>
    Private Sub picForwardGK_Click(sender As Object, e As EventArgs) Handles picForwardGK.Click

        If Val(picForwardGK.Tag) = 1 Then
            If Val(picBackGK.Tag) = 0 Then
                picBackGK.BackgroundImage = My.Resources.Button_Backward_icon
            End If
            picBackGK.Tag = Val(picBackGK.Tag) + 1
            UpdateGKs()

            ' The highlight is looked up again on the new page only if a panel was highlighted
            ' before.
            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same paging step as the goalkeeper handler, for the defenders.
    ''' </summary>
    Private Sub picForwardDF_Click(sender As Object, e As EventArgs) Handles picForwardDF.Click

        If Val(picForwardDF.Tag) = 1 Then
            If Val(picBackDF.Tag) = 0 Then
                picBackDF.BackgroundImage = My.Resources.Button_Backward_icon
            End If
            picBackDF.Tag = Val(picBackDF.Tag) + 1
            UpdateDFs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same paging step as the goalkeeper handler, for the midfielders.
    ''' </summary>
    Private Sub picForwardMF_Click(sender As Object, e As EventArgs) Handles picForwardMF.Click

        If Val(picForwardMF.Tag) = 1 Then
            If Val(picBackMF.Tag) = 0 Then
                picBackMF.BackgroundImage = My.Resources.Button_Backward_icon
            End If
            picBackMF.Tag = Val(picBackMF.Tag) + 1
            UpdateMFs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same paging step as the goalkeeper handler, for the forwards.
    ''' </summary>
    Private Sub picForwardFW_Click(sender As Object, e As EventArgs) Handles picForwardFW.Click

        If Val(picForwardFW.Tag) = 1 Then
            If Val(picBackFW.Tag) = 0 Then
                picBackFW.BackgroundImage = My.Resources.Button_Backward_icon
            End If
            picBackFW.Tag = Val(picBackFW.Tag) + 1
            UpdateFWs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only a Tag above 0 is lowered, so it never goes negative. Tag 2 becomes 1 and keeps the
    ''' enabled icon. Tag 1 becomes 0 and shows the disabled icon.
    ''' </summary>
    Private Sub picBackGK_Click(sender As Object, e As EventArgs) Handles picBackGK.Click

        If Val(picBackGK.Tag) > 0 Then
            picBackGK.Tag = Val(picBackGK.Tag) - 1
            If Val(picBackGK.Tag) = 0 Then
                picBackGK.BackgroundImage = My.Resources.Disabled_Backward_icon
            End If
            UpdateGKs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same back step as the goalkeeper handler, for the defenders.
    ''' </summary>
    Private Sub picBackDF_Click(sender As Object, e As EventArgs) Handles picBackDF.Click

        If Val(picBackDF.Tag) > 0 Then
            picBackDF.Tag = Val(picBackDF.Tag) - 1
            If Val(picBackDF.Tag) = 0 Then
                picBackDF.BackgroundImage = My.Resources.Disabled_Backward_icon
            End If
            UpdateDFs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same back step as the goalkeeper handler, for the midfielders.
    ''' </summary>
    Private Sub picBackMF_Click(sender As Object, e As EventArgs) Handles picBackMF.Click

        If Val(picBackMF.Tag) > 0 Then
            picBackMF.Tag = Val(picBackMF.Tag) - 1
            If Val(picBackMF.Tag) = 0 Then
                picBackMF.BackgroundImage = My.Resources.Disabled_Backward_icon
            End If
            UpdateMFs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same back step as the goalkeeper handler, for the forwards.
    ''' </summary>
    Private Sub picBackFW_Click(sender As Object, e As EventArgs) Handles picBackFW.Click

        If Val(picBackFW.Tag) > 0 Then
            picBackFW.Tag = Val(picBackFW.Tag) - 1
            If Val(picBackFW.Tag) = 0 Then
                picBackFW.BackgroundImage = My.Resources.Disabled_Backward_icon
            End If
            UpdateFWs()

            If Not IsNothing(panLast) Then
                moveHighlight()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Edit and Delete are enabled only when the selected entry ends in a tab, as the entries
    ''' written by cmdAddEvent and cmdEditEvent do. Entries without a trailing tab stay read-only.
    ''' </summary>
    Private Sub lstEvents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEvents.SelectedIndexChanged

        If IsNothing(lstEvents.SelectedItem) Then
            cmdEditEvent.Enabled = False
            cmdDeleteEvent.Enabled = False
        Else
            cmdEditEvent.Enabled = (Microsoft.VisualBasic.Right(lstEvents.SelectedItem.ToString, 1) = vbTab)
            cmdDeleteEvent.Enabled = (Microsoft.VisualBasic.Right(lstEvents.SelectedItem.ToString, 1) = vbTab)
        End If

    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click

        Dim oHelpForm As New fSSHelp
        ' The help dialog is shown modally and closed once ShowDialog returns.
        oHelpForm.ShowDialog()
        oHelpForm.Close()
        oHelpForm = Nothing

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        ' Setting DialogResult closes this form when it was shown with ShowDialog.
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' First restores the previous panel's colour to oSuperSnooper's background. It then searches
    ''' only panels placed directly on the form for one whose Tag equals sCurrentPlayer, and
    ''' highlights and remembers the first match. When none matches, both the player and panLast are
    ''' cleared, so later page clicks skip this routine.
    ''' </summary>
    Private Sub moveHighlight()

        ' If player has changed position then clear existing highlight
        If Not IsNothing(panLast) Then
            panLast.BackColor = oSuperSnooper.BackColor
        End If

        ' Find control to highlight
        For Each c1 As Panel In Me.Controls.OfType(Of Panel)()
            If c1.Tag = sCurrentPlayer Then
                c1.BackColor = Color.LightGoldenrodYellow
                panLast = c1
                Return
            End If
        Next

        ' If can't find player then reset current player globally
        sCurrentPlayer = ""
        panLast = Nothing

    End Sub

    Private Sub cmdAddEvent_Click(sender As Object, e As EventArgs) Handles cmdAddEvent.Click

        Dim sNewEvent As String

        ' The player's name is the last 15 characters of sCurrentPlayer, trimmed here for display.
        sNewEvent = InputBox("Please enter the text that you want to record as an event for " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15)) & " of " & Me.cboTeam.Text, "Create new event for " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15)))

        ' Cancel and an empty entry both return a zero-length string, so nothing is saved.
        If Len(sNewEvent) > 0 Then
            db.DbSSAddEvent(cboTeam.Text, Microsoft.VisualBasic.Right(sCurrentPlayer, 15), sNewEvent, False)
            ' New entries go to the top and are prefixed with the season and session, then end in
            ' a tab that marks them as editable. Season 3, session 7 and the text "Injured" give
            ' "0307 - Injured" followed by a tab.
            lstEvents.Items.Insert(0, Format(iSeasonNo, "00") & Format(iSessionNo, "00") & " - " & sNewEvent & vbTab)
        End If

    End Sub

    Private Sub cmdEditEvent_Click(sender As Object, e As EventArgs) Handles cmdEditEvent.Click

        ' Mid from position 8 skips the seven-character prefix, so "0307 - Injured" plus a tab
        ' becomes "Injured" plus a tab, and the tab is then stripped. The old text is what
        ' DbSSUpdateEvent receives to find the stored event.
        Dim sOldEvent As String = Mid(lstEvents.SelectedItem.ToString, 8)
        Dim sNewEvent As String

        If Microsoft.VisualBasic.Right(sOldEvent, 1) = vbTab Then
            sOldEvent = Microsoft.VisualBasic.Left(sOldEvent, Len(sOldEvent) - 1)
        End If

        sNewEvent = InputBox("Please enter the text that you want to record as an event for " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15)) & " of " & Me.cboTeam.Text, "Edit event for " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15)), sOldEvent)

        If Len(sNewEvent) > 0 Then
            db.DbSSUpdateEvent(cboTeam.Text, Microsoft.VisualBasic.Right(sCurrentPlayer, 15), sOldEvent, sNewEvent)
            ' The replaced entry takes the current season and session prefix, not the one it had
            ' before.
            lstEvents.Items.Item(lstEvents.SelectedIndex) = Format(iSeasonNo, "00") & Format(iSessionNo, "00") & " - " & sNewEvent & vbTab
        End If

    End Sub

    Private Sub cmdDeleteEvent_Click(sender As Object, e As EventArgs) Handles cmdDeleteEvent.Click

        ' Parsed the same way as in cmdEditEvent, so the database is given the bare event text.
        Dim sEvent As String = Mid(lstEvents.SelectedItem.ToString, 8)
        Dim sMsg As String
        Dim uResult As MsgBoxResult

        If Microsoft.VisualBasic.Right(sEvent, 1) = vbTab Then
            sEvent = Microsoft.VisualBasic.Left(sEvent, Len(sEvent) - 1)
        End If

        sMsg = "Are you sure you want to remove the event '" & sEvent & "' from the player " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15))
        uResult = MsgBox(sMsg, vbYesNo, "Delete event for " & Trim(Microsoft.VisualBasic.Right(sCurrentPlayer, 15)))

        If uResult = vbYes Then
            ' The event is removed from the database and the list only after the user answers Yes.
            db.DbSSDeleteEvent(cboTeam.Text, Microsoft.VisualBasic.Right(sCurrentPlayer, 15), sEvent)
            lstEvents.Items.Remove(lstEvents.SelectedItem)
        End If

    End Sub

    ''' <summary>
    ''' Reloads all four groups for the current team after the this-season filter changes. HideAll
    ''' runs first, and each Update routine is called only when its group returned players.
    ''' </summary>
    Private Sub chkThisSeason_CheckedChanged(sender As Object, e As EventArgs) Handles chkThisSeason.CheckedChanged

        ' If player has changed position then clear existing highlight
        If Not IsNothing(panLast) Then
            panLast.BackColor = oSuperSnooper.BackColor
        End If

        HideAll()

        ' Load goalkeeper
        GKs.Clear()
        db.dbGetPlayers(cboTeam.Text, "GK", GKs, chkThisSeason.Checked)
        If GKs.Count > 0 Then
            UpdateGKs()
        End If

        ' Load defenders
        DFs.Clear()
        db.dbGetPlayers(cboTeam.Text, "DF", DFs, chkThisSeason.Checked)
        If DFs.Count > 0 Then
            UpdateDFs()
        End If

        ' Load midfielders
        MFs.Clear()
        db.dbGetPlayers(cboTeam.Text, "MF", MFs, chkThisSeason.Checked)
        If MFs.Count > 0 Then
            UpdateMFs()
        End If

        ' Load forwards
        FWs.Clear()
        db.dbGetPlayers(cboTeam.Text, "FW", FWs, chkThisSeason.Checked)
        If FWs.Count > 0 Then
            UpdateFWs()
        End If

        ' Don't redisplay gold background
        sCurrentPlayer = ""

    End Sub

    ''' <summary>
    ''' Opens fSSNotes filled from the labels and copies the edits back to the labels and the
    ''' database only when its Tag is "OK".
    ''' </summary>
    Private Sub cmdNotes_Click(sender As Object, e As EventArgs) Handles cmdNotes.Click

        Dim oNotesForm As New fSSNotes

        With oNotesForm

            .Text = "Enter manager name and notes for " & cboTeam.Text
            .labTeam.Text = "Team: " & cboTeam.Text
            ' Mid from position 10 strips the nine-character "Manager: " prefix that is written
            ' below, so "Manager: X" becomes "X".
            .txtManager.Text = Mid(labManager.Text, 10)
            .txtNotes.Text = labNotes.Text

            .ShowDialog()

            ' Save changes to database if OK pressed
            If .Tag = "OK" Then
                labManager.Text = "Manager: " & .txtManager.Text
                labNotes.Text = .txtNotes.Text
                db.dbSaveNotes(cboTeam.Text, .txtManager.Text, .txtNotes.Text)
            End If

        End With

        oNotesForm.Close()
        oNotesForm = Nothing

    End Sub

    ''' <summary>
    ''' Opens fSSPurge with the first purge option selected, the current session label and the list
    ''' of seasons.
    ''' </summary>
    Private Sub cmdPurge_Click(sender As Object, e As EventArgs) Handles cmdPurge.Click

        Dim oForm As New fSSPurge

        With oForm

            .cboWhat.SelectedIndex = 0

            .labSession.Text = Me.labCurrent.Text

            ' Seasons are listed newest first, so iSeasonNo 3 adds "Season 3", "Season 2" and
            ' "Season 1". Str puts a leading space before positive numbers, which Trim removes. A
            ' season number below 1 leaves the list empty.
            For iSeason As Integer = iSeasonNo To 1 Step -1
                .cboSeason.Items.Add("Season " & Trim(Str(iSeason)))
            Next

            .ShowDialog()

            ' The purged players' cards go: the team's cards are loaded again.
            If .Tag = "Purged" Then chkThisSeason_CheckedChanged(sender, e)

        End With

        oForm.Close()
        oForm = Nothing

    End Sub

End Class

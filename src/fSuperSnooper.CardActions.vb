' Handles clicks on the player cards, the trash icon and the edit icon. The grid has goalkeeper,
' defender, midfielder and forward rows, each holding five cards. The form-level fields panLast
' and sCurrentPlayer carry the selection between handlers, so CardSelect must run before
' picTrash_Click or picEdit_Click can act. Both of those exit at once while sCurrentPlayer is
' empty. Deleting or editing a player refills the affected GKs, DFs, MFs or FWs list through
' dbGetPlayers and redraws it with the matching Update routine. Option Compare Text makes every
' string comparison in this file case-insensitive, including the ID, name, tag and player-type
' checks.
Option Compare Text


Partial Public Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A card is a panel plus its number, name, last-seen and update labels, and all of them share
    ''' this handler. A label click is resolved to its parent panel, so the panel's Tag, holding the
    ''' player ID, is always what gets selected.
    ''' </summary>
    Private Sub CardSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles panGK1.Click, labGKLastSeen1.Click, labGKUpdate1.Click, labGKNo1.Click, panGK2.Click, labGKLastSeen2.Click, labGKUpdate2.Click, labGKNo2.Click, panGK3.Click, labGKLastSeen3.Click, labGKUpdate3.Click, labGKNo3.Click, panGK4.Click, labGKLastSeen4.Click, labGKUpdate4.Click, labGKNo4.Click, panGK5.Click, labGKLastSeen5.Click, labGKUpdate5.Click, labGKNo5.Click, panDF5.Click, labDFLastSeen5.Click, labDFUpdate5.Click, labDFNo5.Click, panDF4.Click, labDFUpdate4.Click, labDFNo4.Click, panDF3.Click, labDFLastSeen3.Click, labDFUpdate3.Click, labDFNo3.Click, panDF2.Click, labDFLastSeen2.Click, labDFUpdate2.Click, labDFNo2.Click, panMF5.Click, labMFLastSeen5.Click, labMFUpdate5.Click, labMFNo5.Click, panMF4.Click, labMFLastSeen4.Click, labMFUpdate4.Click, labMFNo4.Click, panMF3.Click, labMFLastSeen3.Click, labMFUpdate3.Click, labMFNo3.Click, panMF2.Click, labMFLastSeen2.Click, labMFUpdate2.Click, labMFNo2.Click, panMF1.Click, labMFLastSeen1.Click, labMFUpdate1.Click, labMFNo1.Click, panFW5.Click, labFWLastSeen5.Click, labFWUpdate5.Click, labFWNo5.Click, panFW4.Click, labFWLastSeen4.Click, labFWUpdate4.Click, labFWNo4.Click, panFW3.Click, labFWLastSeen3.Click, labFWUpdate3.Click, labFWNo3.Click, panFW2.Click, labFWLastSeen2.Click, labFWUpdate2.Click, labFWNo2.Click, panFW1.Click, labFWLastSeen1.Click, labFWUpdate1.Click, labFWNo1.Click, labGKPlayer1.Click, labGKPlayer2.Click, labGKPlayer3.Click, labGKPlayer4.Click, labGKPlayer5.Click, labDFPlayer5.Click, labDFPlayer4.Click, labDFLastSeen4.Click, labDFPlayer3.Click, labDFPlayer2.Click, labMFPlayer5.Click, labMFPlayer4.Click, labMFPlayer3.Click, labMFPlayer2.Click, labMFPlayer1.Click, labFWPlayer5.Click, labFWPlayer4.Click, labFWPlayer3.Click, labFWPlayer2.Click, labFWPlayer1.Click, labDFNo1.Click, labDFUpdate1.Click, labDFLastSeen1.Click, labDFPlayer1.Click, panDF1.Click

        ' The old highlight is cleared before the empty-card check, so clicking an empty card also
        ' removes the previous highlight.
        If Not IsNothing(panLast) Then panLast.BackColor = oSuperSnooper.BackColor
        ' This is an exact type match, so anything other than a plain Panel is treated as a label
        ' and reached through its parent.
        If sender.GetType Is GetType(Panel) Then
            ' An unassigned card has an empty or Nothing Tag; with VB string comparison, Nothing =
            ' "" is True, so both cases stop here.
            If sender.tag = "" Then
                blankEvents()
                Exit Sub
            End If
            sender.backcolor = Color.LightGoldenrodYellow
            panLast = sender
            sCurrentPlayer = sender.tag
        Else
            If sender.parent.tag = "" Then
                blankEvents()
                Exit Sub
            End If
            sender.parent.backcolor = Color.LightGoldenrodYellow
            panLast = sender.parent
            sCurrentPlayer = sender.parent.tag
        End If
        ' The four lists are searched in the order GK, DF, MF, FW, and the first ID match wins. If
        ' no list holds the ID, the event list is left unchanged.
        For Each gk In GKs
            If gk.sID = sCurrentPlayer Then
                getPlayerEvents(gk)
                Exit Sub
            End If
        Next
        For Each df In DFs
            If df.sID = sCurrentPlayer Then
                getPlayerEvents(df)
                Exit Sub
            End If
        Next
        For Each mf In MFs
            If mf.sID = sCurrentPlayer Then
                getPlayerEvents(mf)
                Exit Sub
            End If
        Next
        For Each fw In FWs
            If fw.sID = sCurrentPlayer Then
                getPlayerEvents(fw)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads one player's event lines into lstEvents and enables adding a new event for that
    ''' player.
    ''' </summary>
    Private Sub getPlayerEvents(player As Players)
        Dim iCount As Integer
        Dim sEvents(0) As String
        db.dbGetEvents(player, sEvents)
        lstEvents.Items.Clear()
        ' The loop starts at index 1, so element 0 is never listed. If the array comes back with
        ' length 1, the loop runs 1 To 0 and the list simply stays cleared.
        For iCount = 1 To sEvents.Length - 1
            lstEvents.Items.Add(sEvents(iCount))
        Next
        cmdAddEvent.Enabled = True
    End Sub

    Private Sub picTrash_Click(sender As Object, e As EventArgs) Handles picTrash.Click
        ' Nothing is selected until CardSelect has set sCurrentPlayer.
        If sCurrentPlayer = "" Then Exit Sub

        For Each gk In GKs
            If gk.sID = sCurrentPlayer Then
                ' If the user says No or the delete fails, the search carries on through the
                ' remaining lists without further effect.
                If lDeletePlayer(gk) Then
                    If Not IsNothing(panLast) Then panLast.BackColor = oSuperSnooper.BackColor
                    blankEvents()
                    ' The Exit Sub below must follow the refill, because this For Each is still
                    ' enumerating the list that was just cleared and reloaded.
                    GKs.clear()
                    With cboTeam
                        db.dbGetPlayers(.text, "GK", GKs, chkThisSeason.checked)
                    End With
                    UpdateGKs()
                    Exit Sub
                End If
            End If
        Next

        For Each df In DFs
            If df.sID = sCurrentPlayer Then
                If lDeletePlayer(df) Then
                    If Not IsNothing(panLast) Then panLast.BackColor = oSuperSnooper.BackColor
                    blankEvents()
                    DFs.clear()
                    With cboTeam
                        db.dbGetPlayers(.text, "DF", DFs, chkThisSeason.checked)
                    End With
                    UpdateDFs()
                    Exit Sub
                End If
            End If
        Next
        For Each mf In MFs
            If mf.sID = sCurrentPlayer Then
                If lDeletePlayer(mf) Then
                    If Not IsNothing(panLast) Then panLast.BackColor = oSuperSnooper.BackColor
                    blankEvents()
                    MFs.clear()
                    With cboTeam
                        db.dbGetPlayers(.text, "MF", MFs, chkThisSeason.checked)
                    End With
                    UpdateMFs()
                    Exit Sub
                End If
            End If
        Next
        For Each fw In FWs
            If fw.sID = sCurrentPlayer Then
                If lDeletePlayer(fw) Then
                    If Not IsNothing(panLast) Then panLast.BackColor = oSuperSnooper.BackColor
                    blankEvents()
                    FWs.clear()
                    With cboTeam
                        db.dbGetPlayers(.text, "FW", FWs, chkThisSeason.checked)
                    End With
                    UpdateFWs()
                    Exit Sub
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks for confirmation and only then calls lDbSSDeletePlayer, returning its result. A No
    ''' answer returns False without touching the database.
    ''' </summary>
    Private Function lDeletePlayer(ByRef player As Players) As Boolean
        Dim sMessage As String

        sMessage = "DELETE PLAYER?" & vbCrLf & vbCrLf
        ' The name is trimmed because stored names are padded to 15 characters by editPlayer.
        sMessage = sMessage & "Are you really sure that you want to delete the player " & Trim(player.sName) & " from " & player.sTeam & "?"
        If MsgBox(sMessage, vbQuestion + vbYesNo, sProgTitle) = vbYes Then
            lDeletePlayer = db.lDbSSDeletePlayer(player.sID, player.sName)
        Else
            lDeletePlayer = False
        End If
    End Function
    ''' <summary>
    ''' Finds the selected player the same way CardSelect does. It passes the area of the list the
    ''' player was found in, so editPlayer knows which row the player started in.
    ''' </summary>
    Private Sub picEdit_Click(sender As Object, e As EventArgs) Handles picEdit.Click
        If sCurrentPlayer = "" Then Exit Sub

        For Each gk In GKs
            If gk.sID = sCurrentPlayer Then
                editPlayer(gk, "GK")
                Exit Sub
            End If
        Next

        For Each df In DFs
            If df.sID = sCurrentPlayer Then
                editPlayer(df, "DF")
                Exit Sub
            End If
        Next
        For Each mf In MFs
            If mf.sID = sCurrentPlayer Then
                editPlayer(mf, "MF")
                Exit Sub
            End If
        Next
        For Each fw In FWs
            If fw.sID = sCurrentPlayer Then
                editPlayer(fw, "FW")
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills a modal edit dialog from the player and copies the dialog values back when OK is
    ''' returned. It saves through lDbSSUpdatePlayer, reloads the affected rows, re-selects the
    ''' player by name and logs an event when the save succeeded.
    ''' </summary>
    Private Sub editPlayer(player As Players, sOldArea As String)

        ' The team is kept before the dialog can change it, because the update call receives both
        ' the edited player and the old team.
        Dim sOldTeam As String = player.sTeam
        Dim lUpdated As Boolean = False

        Dim oEditForm As New fSSEditPlayer
        With oEditForm
            .Text = "SuperSnooper - Edit Player"
            For Each team In cboTeam.Items
                .cboTeam.Items.Add(team)
            Next
            ' FindString and FindStringExact return -1 when nothing matches, which leaves that
            ' combo with no selection.
            .cboTeam.SelectedIndex = .cboTeam.FindStringExact(cboTeam.SelectedItem)
            .txtPlayerName.Text = Trim(player.sName)
            .txtPlayerName.Tag = player.sName  '### Pass the initial player name in the name box's tag
            .cboPlayerType.SelectedIndex = .cboPlayerType.FindString(player.sType)
            .cboPlayerCategory.SelectedIndex = .cboPlayerCategory.FindString(player.sCategory)
            ' Str puts a leading space before positive numbers, so Str(17) gives " 17", and Trim
            ' turns it into "17" for the prefix search.
            .cboPlayerAge.SelectedIndex = .cboPlayerAge.FindString(Trim(Str(player.iAge)))
            .cboPlayerLevel.SelectedIndex = .cboPlayerLevel.FindString(Trim(Str(player.iLevel)))
            .chkStar.Checked = player.lIsStar
            .txtLastUpdated.Text = player.sLastUpdate
            .txtLastSeen.Text = player.sLastSeen
            .ShowDialog()
        End With

        ' Any Tag other than "OK", including Nothing, is treated as a cancel, and the object is
        ' left untouched.
        If oEditForm.Tag = "OK" Then
            With oEditForm
                ' A missing or malformed code is replaced by the current season and session as two
                ' digits each; season 7, session 3 gives "0703".
                If Len(.txtLastUpdated.Text) < 4 Then .txtLastUpdated.Text = Format(iSeasonNo, "00") & Format(iSessionNo, "00")
                If Len(.txtLastSeen.Text) < 4 Then .txtLastSeen.Text = Format(iSeasonNo, "00") & Format(iSessionNo, "00")
                If Not IsNumeric(.txtLastUpdated.Text) Then .txtLastUpdated.Text = Format(iSeasonNo, "00") & Format(iSessionNo, "00")
                If Not IsNumeric(.txtLastSeen.Text) Then .txtLastSeen.Text = Format(iSeasonNo, "00") & Format(iSessionNo, "00")
                ' Val("13") is 13 and forces the star flag on, while level 12 leaves the checkbox
                ' as the user set it.
                If Val(.cboPlayerLevel.Text) > 12 Then .chkStar.Checked = True
                player.sTeam = .cboTeam.Text
                ' Padding to 15 characters keeps names in the same form used for display and for
                ' the name lookup after saving. Longer names are not cut.
                player.sName = .txtPlayerName.Text.PadRight(15, " "c)
                player.sType = .cboPlayerType.Text
                player.sCategory = .cboPlayerCategory.Text
                ' Val returns 0 for empty or non-numeric combo text, so a blank age or level is
                ' stored as 0.
                player.iAge = CInt(Val(.cboPlayerAge.Text))
                player.iLevel = CInt(Val(.cboPlayerLevel.Text))
                player.lIsStar = .chkStar.Checked
                player.sLastUpdate = .txtLastUpdated.Text
                player.sLastSeen = .txtLastSeen.Text
                ' A type that matches none of these cases leaves sArea at its previous value, so
                ' the player stays in the old row.
                Select Case .cboPlayerType.Text
                    Case "GK"
                        player.sArea = "GK"
                    Case "DF", "SW", "DF/A"
                        player.sArea = "DF"
                    Case "MF", "MF/A", "MF/D", "MF/G", "MF/A/D", "UT"
                        player.sArea = "MF"
                    Case "FW", "FWS", "FWT", "WG"
                        player.sArea = "FW"
                End Select
            End With


            lUpdated = db.lDbSSUpdatePlayer(player, sOldTeam)
            If lUpdated Then
                ' The old row is always reloaded, because the player may have changed team or area
                ' and must disappear from it.
                Select Case sOldArea
                    Case "GK"
                        GKs.Clear()
                        With cboTeam
                            db.dbGetPlayers(.text, "GK", GKs, chkThisSeason.checked)
                        End With
                        UpdateGKs()
                    Case "DF"
                        DFs.Clear()
                        With cboTeam
                            db.dbGetPlayers(.text, "DF", DFs, chkThisSeason.checked)
                        End With
                        UpdateDFs()
                    Case "MF"
                        MFs.Clear()
                        With cboTeam
                            db.dbGetPlayers(.text, "MF", MFs, chkThisSeason.checked)
                        End With
                        UpdateMFs()
                    Case "FW"
                        FWs.Clear()
                        With cboTeam
                            db.dbGetPlayers(.text, "FW", FWs, chkThisSeason.checked)
                        End With
                        UpdateFWs()
                End Select
                ' When the area changed, the new row is also reloaded, but it is only redrawn if
                ' it has at least one player.
                If player.sArea <> sOldArea Then
                    Select Case player.sArea
                        Case "GK"
                            GKs.Clear()
                            With cboTeam
                                db.dbGetPlayers(.text, "GK", GKs, chkThisSeason.checked)
                            End With
                            If GKs.Count > 0 Then UpdateGKs()
                        Case "DF"
                            DFs.Clear()
                            With cboTeam
                                db.dbGetPlayers(.text, "DF", DFs, chkThisSeason.checked)
                            End With
                            If DFs.Count > 0 Then UpdateDFs()
                        Case "MF"
                            MFs.Clear()
                            With cboTeam
                                db.dbGetPlayers(.text, "MF", MFs, chkThisSeason.checked)
                            End With
                            If MFs.Count > 0 Then UpdateMFs()
                        Case "FW"
                            FWs.Clear()
                            With cboTeam
                                db.dbGetPlayers(.text, "FW", FWs, chkThisSeason.checked)
                            End With
                            If FWs.Count > 0 Then UpdateFWs()
                    End Select
                End If
            Else
                ' The player object holds the values that were not saved, so the team's cards are
                ' loaded again from the database.
                chkThisSeason_CheckedChanged(cboTeam, EventArgs.Empty)
            End If
        End If
        ' The cards have just been rebuilt, so the old panel reference no longer marks the edited
        ' player.
        If Not IsNothing(panLast) Then
            panLast.BackColor = oSuperSnooper.BackColor
            panLast = Nothing
        End If
        sCurrentPlayer = ""

        ' This uses the same padding as the saved name. After a cancel, the box still holds the
        ' original trimmed name, so the lookup still finds the player.
        Dim sName As String = oEditForm.txtPlayerName.Text.PadRight(15)

        'Re-set the selected player
        For Each player In GKs
            If player.sName = sName Then
                sCurrentPlayer = player.sID
                Exit For
            End If
        Next
        If Len(sCurrentPlayer) = 0 Then
            For Each player In DFs
                If player.sName = sName Then
                    sCurrentPlayer = player.sID
                    Exit For
                End If
            Next
        End If
        If Len(sCurrentPlayer) = 0 Then
            For Each player In MFs
                If player.sName = sName Then
                    sCurrentPlayer = player.sID
                    Exit For
                End If
            Next
        End If
        If Len(sCurrentPlayer) = 0 Then
            For Each player In FWs
                If player.sName = sName Then
                    sCurrentPlayer = player.sID
                    Exit For
                End If
            Next
        End If
        If Len(sCurrentPlayer) <> 0 Then moveHighlight()


        Dim sDetail As String

        ' A cancelled dialog or a failed update changed nothing, so it records no event.
        If lUpdated Then
            With oEditForm
                ' Age 24, level 10, type "MF", category "X" with the star set gives "Player
                ' manually edited 24/10 MF X STAR". Category "---" gives "24/10 ---" with the type
                ' left out.
                sDetail = "Player manually edited " & .cboPlayerAge.Text & "/" & .cboPlayerLevel.Text & " " & IIf(.cboPlayerCategory.Text = "---", "", Trim(.cboPlayerType.Text) & " ") & .cboPlayerCategory.Text & If(.chkStar.Checked, " STAR", "")
                db.DbSSAddEvent(.cboTeam.Text, .txtPlayerName.Text, sDetail, False)
                ' The new line goes to the top of the list with the same season and session
                ' prefix, for example "0703 - ".
                Me.lstEvents.Items.Insert(0, Format(iSeasonNo, "00") & Format(iSessionNo, "00") & " - " & sDetail & vbTab)
            End With
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        oEditForm.Close()
        oEditForm.Dispose()
        oEditForm = Nothing
    End Sub

End Class

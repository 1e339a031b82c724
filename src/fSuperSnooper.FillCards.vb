' Fills the goalkeeper, defender, midfielder and forward card groups for the team chosen in
' cboTeam. The selection handler loads the team's manager and notes, then refills each position
' list from the database and passes it to a per-position routine that pages it into five card
' slots. Each routine reads its back button's Tag as the number of players to skip, fills up to
' five cards through updatePlayerCard, sets its forward button's icon and Tag to show whether more
' players follow, and blanks the slots left over. Option Compare Text makes the string comparisons
' here, such as the "---" category check, case-insensitive.
Option Compare Text
Imports System.Data.SQLite
Imports System.Math
Partial Public Class fSuperSnooper
    Inherits Form

    Private Sub cboTeam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTeam.SelectedIndexChanged
        ' While lProgControl is set the handler does nothing, so code can change cboTeam without
        ' reloading every card.
        If lProgControl Then
            Exit Sub
        End If

        ' The previously highlighted panel gets the form's background colour back, since the
        ' highlighted player may not belong to the new team.
        If Not IsNothing(panLast) Then
            panLast.BackColor = oSuperSnooper.BackColor
        End If

        HideAll()

        Dim sManager As String = ""
        Dim sNotes As String = ""
        ' dbGetNotes fills sManager and sNotes through its arguments; both start empty so the
        ' labels read blank when nothing is filled in.
        dbGetNotes(cboTeam.Text, sManager, sNotes)
        labManager.Text = "Manager: " & sManager
        labNotes.Text = sNotes
        cmdNotes.Enabled = True

        ' Each list is cleared before dbGetPlayers adds to it, so players from the previous team
        ' never mix into the new one; the last argument limits the query to this season when
        ' chkThisSeason is ticked.
        GKs.Clear()
        dbGetPlayers(cboTeam.Text, "GK", GKs, chkThisSeason.Checked)
        ' A position with no players skips its update routine entirely, leaving its cards as
        ' HideAll left them.
        If GKs.Count > 0 Then
            UpdateGKs()
        End If

        DFs.Clear()
        dbGetPlayers(cboTeam.Text, "DF", DFs, chkThisSeason.Checked)
        If DFs.Count > 0 Then
            UpdateDFs()
        End If

        MFs.Clear()
        dbGetPlayers(cboTeam.Text, "MF", MFs, chkThisSeason.Checked)
        If MFs.Count > 0 Then
            UpdateMFs()
        End If

        FWs.Clear()
        dbGetPlayers(cboTeam.Text, "FW", FWs, chkThisSeason.Checked)
        If FWs.Count > 0 Then
            UpdateFWs()
        End If

        ' No player is current after a team change, so anything keyed on sCurrentPlayer starts
        ' afresh.
        sCurrentPlayer = ""

    End Sub


''' <summary>
''' Pages GKs into the five goalkeeper slots; UpdateDFs, UpdateMFs and UpdateFWs repeat the same
''' logic with their own lists, buttons and controls, so a change here belongs in all four.
''' </summary>
Private Sub UpdateGKs()

    ' picBackGK.Tag holds how many players to skip; starting iStart at minus that offset means the
    ' first skipped players reach only 0 or below and match no case. Example: offset 5 with 8
    ' keepers gives iStart -4 to 0 for players 1 to 5, then 1, 2, 3 for players 6 to 8, shown in
    ' slots 1 to 3 as 6/8, 7/8 and 8/8.
    Dim iStart As Integer = -Val(picBackGK.Tag)
    Dim iCount As Integer
    For Each gk As Players In GKs
        iStart = iStart + 1
        Select Case iStart
            Case 1
                ' Adding the offset back turns the slot number into the player's 1-based position
                ' in the whole list, which the card shows against GKs.Count.
                updatePlayerCard(panGK1, labGKNo1, labGKPlayer1, labGKUpdate1, labGKLastSeen1, gk, iStart + Val(picBackGK.Tag), GKs.Count)
            Case 2
                updatePlayerCard(panGK2, labGKNo2, labGKPlayer2, labGKUpdate2, labGKLastSeen2, gk, iStart + Val(picBackGK.Tag), GKs.Count)
            Case 3
                updatePlayerCard(panGK3, labGKNo3, labGKPlayer3, labGKUpdate3, labGKLastSeen3, gk, iStart + Val(picBackGK.Tag), GKs.Count)
            Case 4
                updatePlayerCard(panGK4, labGKNo4, labGKPlayer4, labGKUpdate4, labGKLastSeen4, gk, iStart + Val(picBackGK.Tag), GKs.Count)
            Case 5
                updatePlayerCard(panGK5, labGKNo5, labGKPlayer5, labGKUpdate5, labGKLastSeen5, gk, iStart + Val(picBackGK.Tag), GKs.Count)
            ' Reaching a sixth visible player proves at least one more exists, so the forward
            ' button is enabled with Tag 1 and the loop stops; iStart is left at 6.
            Case Is > 5
                picForwardGK.BackgroundImage = My.Resources.Button_Forward_icon
                picForwardGK.Tag = 1
                Exit For
        End Select
    Next

    ' If the loop ran out of players without reaching a sixth, nothing lies past this page and the
    ' forward button is shown disabled with Tag 0.
    If iStart <= 5 Then
        picForwardGK.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardGK.Tag = 0
    End If

    ' Slots after the last filled one are blanked; when iStart is 6 the range is empty, and when
    ' the offset exceeds the list iStart stays at or below 0 so all five slots are blanked.
    For iCount = iStart + 1 To 5
        Select Case iCount
            Case 1
                blankPlayerCard(panGK1, labGKNo1, labGKPlayer1, labGKUpdate1, labGKLastSeen1, 1, 5)
            Case 2
                blankPlayerCard(panGK2, labGKNo2, labGKPlayer2, labGKUpdate2, labGKLastSeen2, 2, 5)
            Case 3
                blankPlayerCard(panGK3, labGKNo3, labGKPlayer3, labGKUpdate3, labGKLastSeen3, 3, 5)
            Case 4
                blankPlayerCard(panGK4, labGKNo4, labGKPlayer4, labGKUpdate4, labGKLastSeen4, 4, 5)
            Case 5
                blankPlayerCard(panGK5, labGKNo5, labGKPlayer5, labGKUpdate5, labGKLastSeen5, 5, 5)
        End Select
    Next

End Sub

''' <summary>
''' Same paging as UpdateGKs, applied to DFs with the defender buttons and card controls.
''' </summary>
Private Sub UpdateDFs()

    Dim iStart As Integer = -Val(picBackDF.Tag)
    Dim iCount As Integer
    For Each df As Players In DFs
        iStart = iStart + 1
        Select Case iStart
            Case 1
                updatePlayerCard(panDF1, labDFNo1, labDFPlayer1, labDFUpdate1, labDFLastSeen1, df, iStart + Val(picBackDF.Tag), DFs.Count)
            Case 2
                updatePlayerCard(panDF2, labDFNo2, labDFPlayer2, labDFUpdate2, labDFLastSeen2, df, iStart + Val(picBackDF.Tag), DFs.Count)
            Case 3
                updatePlayerCard(panDF3, labDFNo3, labDFPlayer3, labDFUpdate3, labDFLastSeen3, df, iStart + Val(picBackDF.Tag), DFs.Count)
            Case 4
                updatePlayerCard(panDF4, labDFNo4, labDFPlayer4, labDFUpdate4, labDFLastSeen4, df, iStart + Val(picBackDF.Tag), DFs.Count)
            Case 5
                updatePlayerCard(panDF5, labDFNo5, labDFPlayer5, labDFUpdate5, labDFLastSeen5, df, iStart + Val(picBackDF.Tag), DFs.Count)
            Case Is > 5
                picForwardDF.BackgroundImage = My.Resources.Button_Forward_icon
                picForwardDF.Tag = 1
                Exit For
        End Select
    Next

    If iStart <= 5 Then
        picForwardDF.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardDF.Tag = 0
    End If

    For iCount = iStart + 1 To 5
        Select Case iCount
            Case 1
                blankPlayerCard(panDF1, labDFNo1, labDFPlayer1, labDFUpdate1, labDFLastSeen1, 1, 5)
            Case 2
                blankPlayerCard(panDF2, labDFNo2, labDFPlayer2, labDFUpdate2, labDFLastSeen2, 2, 5)
            Case 3
                blankPlayerCard(panDF3, labDFNo3, labDFPlayer3, labDFUpdate3, labDFLastSeen3, 3, 5)
            Case 4
                blankPlayerCard(panDF4, labDFNo4, labDFPlayer4, labDFUpdate4, labDFLastSeen4, 4, 5)
            Case 5
                blankPlayerCard(panDF5, labDFNo5, labDFPlayer5, labDFUpdate5, labDFLastSeen5, 5, 5)
        End Select
    Next

End Sub

''' <summary>
''' Same paging as UpdateGKs, applied to MFs with the midfielder buttons and card controls.
''' </summary>
Private Sub UpdateMFs()

    Dim iStart As Integer = -Val(picBackMF.Tag)
    Dim iCount As Integer
    For Each mf As Players In MFs
        iStart = iStart + 1
        Select Case iStart
            Case 1
                updatePlayerCard(panMF1, labMFNo1, labMFPlayer1, labMFUpdate1, labMFLastSeen1, mf, iStart + Val(picBackMF.Tag), MFs.Count)
            Case 2
                updatePlayerCard(panMF2, labMFNo2, labMFPlayer2, labMFUpdate2, labMFLastSeen2, mf, iStart + Val(picBackMF.Tag), MFs.Count)
            Case 3
                updatePlayerCard(panMF3, labMFNo3, labMFPlayer3, labMFUpdate3, labMFLastSeen3, mf, iStart + Val(picBackMF.Tag), MFs.Count)
            Case 4
                updatePlayerCard(panMF4, labMFNo4, labMFPlayer4, labMFUpdate4, labMFLastSeen4, mf, iStart + Val(picBackMF.Tag), MFs.Count)
            Case 5
                updatePlayerCard(panMF5, labMFNo5, labMFPlayer5, labMFUpdate5, labMFLastSeen5, mf, iStart + Val(picBackMF.Tag), MFs.Count)
            Case Is > 5
                picForwardMF.BackgroundImage = My.Resources.Button_Forward_icon
                picForwardMF.Tag = 1
                Exit For
        End Select
    Next

    If iStart <= 5 Then
        picForwardMF.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardMF.Tag = 0
    End If

    For iCount = iStart + 1 To 5
        Select Case iCount
            Case 1
                blankPlayerCard(panMF1, labMFNo1, labMFPlayer1, labMFUpdate1, labMFLastSeen1, 1, 5)
            Case 2
                blankPlayerCard(panMF2, labMFNo2, labMFPlayer2, labMFUpdate2, labMFLastSeen2, 2, 5)
            Case 3
                blankPlayerCard(panMF3, labMFNo3, labMFPlayer3, labMFUpdate3, labMFLastSeen3, 3, 5)
            Case 4
                blankPlayerCard(panMF4, labMFNo4, labMFPlayer4, labMFUpdate4, labMFLastSeen4, 4, 5)
            Case 5
                blankPlayerCard(panMF5, labMFNo5, labMFPlayer5, labMFUpdate5, labMFLastSeen5, 5, 5)
        End Select
    Next

End Sub

''' <summary>
''' Same paging as UpdateGKs, applied to FWs with the forward buttons and card controls.
''' </summary>
Private Sub UpdateFWs()

    Dim iStart As Integer = -Val(picBackFW.Tag)
    Dim iCount As Integer
    For Each fw As Players In FWs
        iStart = iStart + 1
        Select Case iStart
            Case 1
                updatePlayerCard(panFW1, labFWNo1, labFWPlayer1, labFWUpdate1, labFWLastSeen1, fw, iStart + Val(picBackFW.Tag), FWs.Count)
            Case 2
                updatePlayerCard(panFW2, labFWNo2, labFWPlayer2, labFWUpdate2, labFWLastSeen2, fw, iStart + Val(picBackFW.Tag), FWs.Count)
            Case 3
                updatePlayerCard(panFW3, labFWNo3, labFWPlayer3, labFWUpdate3, labFWLastSeen3, fw, iStart + Val(picBackFW.Tag), FWs.Count)
            Case 4
                updatePlayerCard(panFW4, labFWNo4, labFWPlayer4, labFWUpdate4, labFWLastSeen4, fw, iStart + Val(picBackFW.Tag), FWs.Count)
            Case 5
                updatePlayerCard(panFW5, labFWNo5, labFWPlayer5, labFWUpdate5, labFWLastSeen5, fw, iStart + Val(picBackFW.Tag), FWs.Count)
            Case Is > 5
                picForwardFW.BackgroundImage = My.Resources.Button_Forward_icon
                picForwardFW.Tag = 1
                Exit For
        End Select
    Next

    If iStart <= 5 Then
        picForwardFW.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardFW.Tag = 0
    End If

    For iCount = iStart + 1 To 5
        Select Case iCount
            Case 1
                blankPlayerCard(panFW1, labFWNo1, labFWPlayer1, labFWUpdate1, labFWLastSeen1, 1, 5)
            Case 2
                blankPlayerCard(panFW2, labFWNo2, labFWPlayer2, labFWUpdate2, labFWLastSeen2, 2, 5)
            Case 3
                blankPlayerCard(panFW3, labFWNo3, labFWPlayer3, labFWUpdate3, labFWLastSeen3, 3, 5)
            Case 4
                blankPlayerCard(panFW4, labFWNo4, labFWPlayer4, labFWUpdate4, labFWLastSeen4, 4, 5)
            Case 5
                blankPlayerCard(panFW5, labFWNo5, labFWPlayer5, labFWUpdate5, labFWLastSeen5, 5, 5)
        End Select
    Next

End Sub

''' <summary>
''' Writes one player's details into a card's four labels and makes them visible; iNo is the
''' player's position in the list and iMax the list size.
''' </summary>
Private Sub updatePlayerCard(ByRef panPlayer As Panel, ByRef labNo As Label, ByRef labPlayer As Label, ByRef labUpdate As Label, ByRef labLastseen As Label, player As Players, iNo As Integer, iMax As Integer)
    ' Str puts a leading space before a positive number and Trim removes it only from the total,
    ' so position 3 of 8 reads " 3/8".
    labNo.Text = Str(iNo) & "/" & Trim(Str(iMax))
    ' The second line joins type, category, age/level and a STAR marker; a category of "---" is
    ' dropped together with its spacing, so a 24-year-old level 7 player reads "type   24/7"
    ' rather than "type   ---   24/7".
    labPlayer.Text = player.sName & vbCrLf & player.sType & "   " & IIf(player.sCategory = "---", "", player.sCategory & "   ") & Trim(Str(player.iAge)) & "/" & Trim(Str(player.iLevel)) & IIf(player.lIsStar, "  STAR", "")
    labUpdate.Text = "Updated: " & player.sLastUpdate
    labLastseen.Text = "Last seen: " & player.sLastSeen
    ' The panel's Tag carries the player's ID so the card can be tied back to that player's record
    ' later.
    panPlayer.Tag = player.sID

    ' The labels are made visible explicitly because a slot blanked on an earlier page or team may
    ' have left them hidden.
    labNo.Visible = True
    labPlayer.Visible = True
    labUpdate.Visible = True
    labLastseen.Visible = True
End Sub

End Class

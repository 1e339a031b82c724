' Resets the form's player-card grid and events list to an empty, disabled state, and loads team
' data when the form opens. HideAll drives the reset: it passes each of twenty card panels, five
' in each of the GK, DF, MF and FW groups, with their four labels to blankPlayerCard. It then
' greys out each group's back and forward arrows and finishes with blankEvents. The panel and
' arrow Tag values and sCurrentPlayer are state that the reset clears.
Partial Public Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    Private Sub fSuperSnooper_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' lProgControl is reset to False before dbGetTeams runs.
        lProgControl = False
        dbGetTeams()
    End Sub
    Private Sub HideAll()
        ' The last argument is the card count per group, so every card's number label reads n/5.
        blankPlayerCard(panGK1, labGKNo1, labGKPlayer1, labGKUpdate1, labGKLastSeen1, 1, 5)
        blankPlayerCard(panGK2, labGKNo2, labGKPlayer2, labGKUpdate2, labGKLastSeen2, 2, 5)
        blankPlayerCard(panGK3, labGKNo3, labGKPlayer3, labGKUpdate3, labGKLastSeen3, 3, 5)
        blankPlayerCard(panGK4, labGKNo4, labGKPlayer4, labGKUpdate4, labGKLastSeen4, 4, 5)
        blankPlayerCard(panGK5, labGKNo5, labGKPlayer5, labGKUpdate5, labGKLastSeen5, 5, 5)

        blankPlayerCard(panDF1, labDFNo1, labDFPlayer1, labDFUpdate1, labDFLastSeen1, 1, 5)
        blankPlayerCard(panDF2, labDFNo2, labDFPlayer2, labDFUpdate2, labDFLastSeen2, 2, 5)
        blankPlayerCard(panDF3, labDFNo3, labDFPlayer3, labDFUpdate3, labDFLastSeen3, 3, 5)
        blankPlayerCard(panDF4, labDFNo4, labDFPlayer4, labDFUpdate4, labDFLastSeen4, 4, 5)
        blankPlayerCard(panDF5, labDFNo5, labDFPlayer5, labDFUpdate5, labDFLastSeen5, 5, 5)

        blankPlayerCard(panMF1, labMFNo1, labMFPlayer1, labMFUpdate1, labMFLastSeen1, 1, 5)
        blankPlayerCard(panMF2, labMFNo2, labMFPlayer2, labMFUpdate2, labMFLastSeen2, 2, 5)
        blankPlayerCard(panMF3, labMFNo3, labMFPlayer3, labMFUpdate3, labMFLastSeen3, 3, 5)
        blankPlayerCard(panMF4, labMFNo4, labMFPlayer4, labMFUpdate4, labMFLastSeen4, 4, 5)
        blankPlayerCard(panMF5, labMFNo5, labMFPlayer5, labMFUpdate5, labMFLastSeen5, 5, 5)

        blankPlayerCard(panFW1, labFWNo1, labFWPlayer1, labFWUpdate1, labFWLastSeen1, 1, 5)
        blankPlayerCard(panFW2, labFWNo2, labFWPlayer2, labFWUpdate2, labFWLastSeen2, 2, 5)
        blankPlayerCard(panFW3, labFWNo3, labFWPlayer3, labFWUpdate3, labFWLastSeen3, 3, 5)
        blankPlayerCard(panFW4, labFWNo4, labFWPlayer4, labFWUpdate4, labFWLastSeen4, 4, 5)
        blankPlayerCard(panFW5, labFWNo5, labFWPlayer5, labFWUpdate5, labFWLastSeen5, 5, 5)

        ' Each arrow gets the disabled icon and a Tag of 0 together, in all four groups.
        picBackGK.BackgroundImage = My.Resources.Disabled_Backward_icon
        picBackDF.BackgroundImage = My.Resources.Disabled_Backward_icon
        picBackMF.BackgroundImage = My.Resources.Disabled_Backward_icon
        picBackFW.BackgroundImage = My.Resources.Disabled_Backward_icon
        picBackGK.Tag = 0
        picBackDF.Tag = 0
        picBackMF.Tag = 0
        picBackFW.Tag = 0

        picForwardGK.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardDF.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardMF.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardFW.BackgroundImage = My.Resources.Disabled_Forward_icon
        picForwardGK.Tag = 0
        picForwardDF.Tag = 0
        picForwardMF.Tag = 0
        picForwardFW.Tag = 0

        ''Clear down events screen
        blankEvents()

    End Sub
    ''' <summary>
    ''' Returns one card to its default look: it clears the panel Tag, resets the colour and texts,
    ''' then hides all four labels.
    ''' </summary>
    Private Sub blankPlayerCard(ByRef panPlayer As Panel, ByRef labNo As Label, ByRef labPlayer As Label, ByRef labUpdate As Label, ByRef labLastseen As Label, ByVal iNo As Integer, ByVal iMax As Integer)
        panPlayer.Tag = ""
        ' BackColor here is the form's own property, so the card takes on the form's background
        ' colour.
        panPlayer.BackColor = BackColor
        ' Str puts a leading space before a non-negative number, which Trim removes, so iNo 3 and
        ' iMax 5 give "3/5".
        labNo.Text = Trim(Str(iNo)) & "/" & Trim(Str(iMax))
        labPlayer.Text = ""
        labUpdate.Text = "Updated: "
        labLastseen.Text = "Last seen:"
        'Hide them
        labNo.Visible = False
        labPlayer.Visible = False
        labUpdate.Visible = False
        labLastseen.Visible = False
    End Sub
    Private Sub blankEvents()
        lstEvents.Items.Clear()
        cmdAddEvent.Enabled = False
        cmdEditEvent.Enabled = False
        cmdDeleteEvent.Enabled = False
        ' Clearing sCurrentPlayer leaves no player attached to the emptied events list.
        sCurrentPlayer = ""
    End Sub

End Class

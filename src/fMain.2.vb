Imports System.ComponentModel

''' <summary>
''' Full-screen scoreboard form. A match is replayed inside the Play click handler. Every other
''' button is handled while it runs, through DoEvents, so those handlers only set request flags that
''' the replay loop polls.
''' </summary>
Public Class fMain
    'Current Active Match
    Private iCurrentMatch As Integer

    'Delays
    Private iLongDelay As Integer, iShortDelay As Integer

    ''' <summary>
    ''' Flags and delays are read from settings before the database is created, and the form is
    ''' painted first so it is visible while dbCreate runs.
    ''' </summary>
    Private Sub fMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sProgTitle = "ShowMatch2"
        'Changes so that the flickering on the main form decreases
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        UpdateStyles()

        'Set Background
        If Len(My.Settings.sMyBackground) > 0 Then
            ' Dir returns an empty string for a missing file, but Image.FromFile still throws on a
            ' file that is not a readable image. On any failure the designer background stays.
            Try
                'does the file exist?
                If Len(Dir(My.Settings.sMyBackground)) > 0 Then
                    'Then set it to the background of the form
                    Me.BackgroundImage = Image.FromFile(My.Settings.sMyBackground)
                    Me.BackgroundImageLayout = ImageLayout.Stretch
                End If
            Catch ex As Exception
                'if there is an error, then just ignore.
            End Try
        End If

        'set up the form - 
        Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Loading")
        Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "NotLoaded")

        ' Setting channel DEFAULTS
        lWatchingMatch = False
        lPauseRequested = False
        lSkipRequested = False
        lStopRequested = False
        lMatchPaused = False

        lFileLoaded = False

        'Delays
        iLongDelay = My.Settings.iLongDelay
        iShortDelay = My.Settings.iShortDelay

        iNoLines = My.Settings.iNoLines

        'Weekend mode plays all the selected matches in turn.
        lWeekendMode = My.Settings.lWeekendMode

        'Set Defaults for colours
        Call FuncSetColours()

        'array of team names
        If My.Settings.aMyTeams Is Nothing Then
            ' The setting is Nothing until a team list has been saved once. An empty collection
            ' lets ToArray give a zero-length array.
            My.Settings.aMyTeams = New Specialized.StringCollection
        End If
        aMyTeams = My.Settings.aMyTeams.Cast(Of String)().ToArray()

        Me.Refresh()

        My.Application.DoEvents()

        'Create the database and see if it exists...
        lStatsAvailable = dbCreate()
    End Sub

    'Function to subtitle a matches
    Private Function lWatchThisMatch(iWatchThisMatch As Integer) As Boolean
        ' Replays one match: the lines of aDisplay from matches(i).iLine up to the next match's
        ' first line, or to the last index for the last entry in matches. iCurrentLine is a small
        ' counter. An attack line sets it to 2, the next line supplies the shooter's name, and the
        ' counter falls back to 0 over the following two lines. While it is above 0, possession is
        ' not counted and no new delay is picked.
        Dim iLine As Integer, iEnd As Integer, iStart As Integer
        Dim sLine As String, iComma As Integer
        Dim sHomeTeam As String
        Dim iDelay As Integer, iCurrentLine As Integer
        Dim iThisTime As Integer, iPrevTime As Integer
        Dim iHomeScore As Integer, iAwayScore As Integer
        Dim lHomeTeamScored As Boolean
        Dim sAwayTeam As String
        Dim sPlayer As String
        Dim iHomeShots As Integer, iAwayShots As Integer, iHomeShotsOnTarget As Integer, iAwayShotsOnTarget As Integer, iHomePossession As Integer, iAwayPossession As Integer
        ' -1 means the stats bar must be redrawn after the current line. Starting at -1 draws it
        ' for the first shown line.
        Dim iFlagLastGoal As Integer = -1
        Dim lPenalties As Boolean
        Dim lBooking As Boolean, lOffence As Boolean
        Dim lNewScorer As Boolean
        Dim dStart As DateTime, tsWaited As TimeSpan
        Dim aGoalScorers As New List(Of Goal)

        lWatchingMatch = True

        'Change the status of the buttons to reflect the film is now playing.
        Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Playing")

        Me.Invalidate()
        Me.Refresh()

        labView1.Text = ""
        labView2.Text = ""
        labView3.Text = ""
        labView4.Text = ""
        labView5.Text = ""
        labView6.Text = ""
        labView7.Text = ""
        labHomeScorers.Text = ""
        labHomeBooking.Text = ""
        labHomeOff.Text = ""
        labHomeInjured.Text = ""
        labAwayScorers.Text = ""
        labAwayBooking.Text = ""
        labAwayInjured.Text = ""
        labAwayOff.Text = ""

        aGoalScorers.Clear()
        iCurrentLine = 0

        'reset defaults
        iStart = matches(iWatchThisMatch).iLine
        ' Entries in matches must be in file order, because iEnd is taken from the entry that
        ' follows.
        If iWatchThisMatch + 1 < matches.Count Then
            iEnd = matches(iWatchThisMatch + 1).iLine
        Else
            iEnd = UBound(aDisplay)
        End If
        ' Team tests below are plain substring searches on these trimmed names, with the home name
        ' tested first.
        sHomeTeam = Trim(matches(iWatchThisMatch).sHomeTeam)
        sAwayTeam = Trim(matches(iWatchThisMatch).sAwayTeam)
        iHomeScore = 0 'reset home score
        iHomeShots = 0 'Home attacks
        iHomeShotsOnTarget = 0 'Home shots on target
        iHomePossession = 0 'Home Possession flag
        iAwayPossession = 0 'Away Possession flag
        iAwayScore = 0
        iAwayShots = 0 'Away attacks
        iAwayShotsOnTarget = 0 'Away shots on target
        iFlagLastGoal = -1 'Clear Score flag
        '*******************************
        sPlayer = ""
        labScore.Text = sHomeTeam & " " & Format(iHomeScore, "#0") & " : " & Format(iAwayScore, "#0") & " " & sAwayTeam

        'Set time variables
        iThisTime = 0
        iPrevTime = 0
        lBooking = False
        lOffence = False
        lPenalties = False

        'write all lines to display
        For iLine = iStart To iEnd
            ' Empty lines are not shown, but the pause, skip and stop checks at the end of the
            ' loop still run for them.
            If Len(aDisplay(iLine)) > 0 Then
                'Do not look at lines with no text

                'Get the data
                sLine = aDisplay(iLine)

                '*** Process the line of information before we look at it.

                'Stuff before we can show the line 
                If iCurrentLine = 2 Then
                    'What next?
                    '''''''''''''''''''''''''''''''

                    'Check for deflected shot 
                    If InStr(sLine, "There's a deflection off") > 0 Then
                        ' Takes the text from column 35 on, with "(OG)" joined without a space,
                        ' e.g. "Smith(OG)".
                        sPlayer = Trim(Mid(sLine, 35)) & "(OG)"
                    Else
                        'just get the player name
                        sPlayer = Trim(Strings.Left(sLine, 24))
                    End If

                Else

                    'Check for Bookings
                    If InStr(sLine, "** It's ") > 0 Then
                        ' The carded player sits in columns 17 to 31 of the raw line. The name is
                        ' kept in sPlayer until the "** It's " line is handled below.
                        sPlayer = Trim(Mid(sLine, 17, 15))

                        'check for injuries
                    ElseIf InStr(sLine, "has been INJURED for") > 0 Then
                        sPlayer = Trim(Strings.Left(sLine, 24))

                        'check for penalty
                    ElseIf InStr(sLine, "steps up and...") > 0 Then
                        ' The " (Pen)" suffix becomes part of the scorer key, so a player's
                        ' penalty and open-play goals are listed as two separate entries.
                        sPlayer = Trim(Strings.Left(sLine, 24)) & " (Pen)"
                    End If


                End If

                ' Possession counts lines naming a team while no attack is in progress. The home
                ' name is tested first, so a line naming both counts for the home side.
                If iCurrentLine = 0 Then
                    'What's the possession?
                    If InStr(sLine, sHomeTeam) > 0 Then
                        iHomePossession = iHomePossession + 1
                        Call FuncUpdatePosessionBar(Me, iHomePossession, iAwayPossession)
                    ElseIf InStr(sLine, sAwayTeam) > 0 Then
                        iAwayPossession = iAwayPossession + 1
                        Call FuncUpdatePosessionBar(Me, iHomePossession, iAwayPossession)
                    End If
                End If

                'remove all double-spaces
                sLine = System.Text.RegularExpressions.Regex.Replace(sLine, " {2,}", " ")

                'Check for text starting 'xx min'
                iComma = InStr(sLine, "mins: ")
                If iComma > 0 Then
                    'Matching match time, remove time and append to end of team
                    iThisTime = CInt(Val(Strings.Left(sLine, iComma - 1)))
                    If iThisTime <> iPrevTime Then
                        'only update this value if it's different from the last
                        labMins.Text = Format(iThisTime, "00") & " mins"
                        iPrevTime = iThisTime
                    End If
                    sLine = Mid(sLine, iComma + 6)
                Else
                    'otherwise, just trim the line
                    sLine = Trim(sLine)
                End If

                'If we've found a comment, then detirmine the delay
                If iCurrentLine = 0 Then
                    'Look for important bits of text which we need to add delays
                    If InStr(sLine, " attack") <> 0 Then
                        'shots on goals
                        iDelay = iLongDelay
                        ' The two following lines belong to this attack and both keep iLongDelay,
                        ' since iDelay is not changed while the counter is above 0.
                        iCurrentLine = 2

                        'indicate which scoreboard we will need to update
                        If InStr(sLine, sHomeTeam) > 0 Then
                            lHomeTeamScored = True
                            iHomeShots = iHomeShots + 1
                        Else
                            lHomeTeamScored = False
                            iAwayShots = iAwayShots + 1
                        End If

                    ElseIf InStr(sLine, "** There's trouble on the pitch! **") > 0 Then
                        'fouls
                        iDelay = iLongDelay

                    ElseIf InStr(sLine, "** It's ") > 0 Then
                        'Cards for fouls

                        If lBooking Then
                            ' Only a "** It's " line that follows a BOOKED or SENT OFF line adds a
                            ' card, and each flag is cleared once used. A line without the home
                            ' name goes to the away side.
                            If InStr(sLine, sHomeTeam) > 0 Then
                                If Len(labHomeBooking.Text) = 0 Then
                                    ' The card is drawn once, for the first entry in each label.
                                    ' Example text after two bookings: "Smith (12) , Jones (40) ".
                                    Call FuncDrawCard(Me, labHomeBooking.Left, labHomeBooking.Top, "Yellow")
                                    labHomeBooking.Text = labHomeBooking.Text & sPlayer & " (" & Format(iThisTime, "#0") & ") "
                                Else
                                    labHomeBooking.Text = labHomeBooking.Text & ", " & sPlayer & " (" & Format(iThisTime, "#0") & ") "
                                End If
                            Else
                                If Len(labAwayBooking.Text) = 0 Then
                                    Call FuncDrawCard(Me, labAwayBooking.Left, labAwayBooking.Top, "Yellow")
                                    labAwayBooking.Text = labAwayBooking.Text & sPlayer & " (" & Format(iThisTime, "#0") & ") "
                                Else
                                    labAwayBooking.Text = labAwayBooking.Text & ", " & sPlayer & " (" & Format(iThisTime, "#0") & ") "
                                End If
                            End If
                            lBooking = False

                        ElseIf lOffence Then
                            If InStr(sLine, sHomeTeam) > 0 Then
                                If Len(labHomeOff.Text) = 0 Then
                                    Call FuncDrawCard(Me, labHomeOff.Left, labHomeOff.Top, "Red")
                                    labHomeOff.Text = labHomeOff.Text & sPlayer & " (" & Format(iThisTime, "#0") & ")"
                                Else
                                    labHomeOff.Text = labHomeOff.Text & ", " & sPlayer & " (" & Format(iThisTime, "#0") & ")"
                                End If
                            Else
                                If Len(labAwayOff.Text) = 0 Then
                                    Call FuncDrawCard(Me, labAwayOff.Left, labAwayOff.Top, "Red")
                                    labAwayOff.Text = labAwayOff.Text & sPlayer & " (" & Format(iThisTime, "#0") & ")"
                                Else
                                    labAwayOff.Text = labAwayOff.Text & ", " & sPlayer & " (" & Format(iThisTime, "#0") & ")"
                                End If
                            End If
                            lOffence = False
                        End If

                        iDelay = iLongDelay

                    ElseIf InStr(sLine, " Kick off") > 0 Then
                        'Start of match
                        iDelay = iLongDelay
                        labMins.Visible = True
                        labScore.Visible = True
                        labStats.Visible = True
                        labStat1.Visible = True
                        labStat1.BringToFront() 'just ensures text font is white from picture bg
                        labStat2.Visible = True
                        labStat2.BringToFront() 'just ensures text font is white from picture bg
                    ElseIf InStr(sLine, "No, the referee has disallowed it") > 0 Then
                        'goal cancelled
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, "*** Half Time") <> 0 Then
                        'half time
                        iDelay = iLongDelay * 2
                    ElseIf InStr(sLine, "*** End of Full Time. Extra Time follows ***") <> 0 Then
                        'Extra Time
                        iDelay = iLongDelay * 2
                    ElseIf InStr(sLine, " restart the game") > 0 Then
                        'Free Kicks
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, "**** Final Score") > 0 Then
                        'Full time
                        sLine = "The ref blows the final whistle..."
                        ' The final score line is rewritten to the whistle text, which is what
                        ' triggers the stats refresh and the end of the loop further down.
                        iDelay = iLongDelay * 2
                    ElseIf InStr(sLine, "!!! Match goes to penalties !!!") <> 0 Then
                        'penalties
                        iDelay = iLongDelay
                        lPenalties = True
                    ElseIf InStr(sLine, sHomeTeam) > 0 And InStr(sLine, sAwayTeam) > 0 And InStr(sLine, ":") > 0 Then
                        'throw-ins
                        iDelay = iLongDelay
                        'Identify who restarted the game
                        If lHomeTeamScored Then
                            sLine = sAwayTeam & " restart the game..."
                        Else
                            sLine = sHomeTeam & " restart the game..."
                        End If
                    ElseIf InStr(sLine, "A player has been BOOKED") > 0 Then
                        'This is just to set up the fact that somebody has been bookled
                        '***************************************************************
                        'Set the flag to store the fact that the next ** It's is for a 
                        'booking and not an off.
                        iDelay = iLongDelay
                        lBooking = True

                    ElseIf InStr(sLine, "A player has been SENT OFF!") > 0 Then
                        'This is just to set up the fact that somebody has been sent off
                        '**************************************************************
                        'Set the flag to store the fact that the next ** It's is for an 
                        'off and not a booking.
                        iDelay = iLongDelay
                        lOffence = True

                    ElseIf InStr(sLine, "has been INJURED for") > 0 Then
                        'Display injuries on the screen, but just remember that they were injured
                        iComma = InStr(sLine, " has been INJURED for")
                        ' iComma is found after the double-space collapse, so the text from " has
                        ' been INJURED for" on is joined to the name read from the raw line. This
                        ' branch leaves iDelay as it was for the previous line.
                        If InStr(sLine, sHomeTeam) > 0 Then
                            'home team has injury
                            If Len(labHomeInjured.Text) = 0 Then
                                Call FuncDrawCross(Me, labHomeInjured.Left, labHomeInjured.Top)
                                labHomeInjured.Text = sPlayer & Mid(sLine, iComma)
                            Else
                                labHomeInjured.Text = labHomeInjured.Text & vbCr & sPlayer & Mid(sLine, iComma)
                            End If
                        Else
                            'away team has injury
                            If Len(labAwayInjured.Text) = 0 Then
                                Call FuncDrawCross(Me, labAwayInjured.Left, labAwayInjured.Top)
                                labAwayInjured.Text = sPlayer & Mid(sLine, iComma)
                            Else
                                labAwayInjured.Text = labAwayInjured.Text & vbCr & sPlayer & Mid(sLine, iComma)
                            End If
                        End If
                    Else
                        'otherwise, set the delay
                        iDelay = iShortDelay
                    End If
                Else
                    ' At 2 this is the shooter line, at 1 the line after it. An opening adds one
                    ' back, so the attack lasts another line.
                    iCurrentLine = iCurrentLine - 1

                    'An opening keeps the attack going for another line
                    If InStr(sLine, "creativity makes an opening.") > 0 Then
                        iCurrentLine = iCurrentLine + 1
                    End If
                End If

                'if line is START then don't show it in any view
                If sLine <> "START" Then
                    'Only write line to display if it's not during a game or if it's an important line
                    If InStr(sLine, " -V- ") = 0 Then
                        'Depending on how many lines is being shown
                        Select Case iNoLines
                            ' Only 3, 5 and 7 lines are handled, so any other iNoLines shows no
                            ' commentary. Older lines move up one label each time, and the newest
                            ' goes in the lowest label in use. This must stay the same as in
                            ' DisplayLine.
                            Case 3
                                labView5.Text = labView4.Text
                                labView4.Text = labView3.Text
                                labView3.Text = sLine
                            Case 5
                                labView6.Text = labView5.Text
                                labView5.Text = labView4.Text
                                labView4.Text = labView3.Text
                                labView3.Text = labView2.Text
                                labView2.Text = sLine
                            Case 7
                                labView7.Text = labView6.Text
                                labView6.Text = labView5.Text
                                labView5.Text = labView4.Text
                                labView4.Text = labView3.Text
                                labView3.Text = labView2.Text
                                labView2.Text = labView1.Text
                                labView1.Text = sLine
                        End Select
                    End If

                    'if it is No, the referee has disallowed, then get rid of the last goal in the scoreboard
                    If InStr(sLine, "No, the referee has disallowed it") > 0 Then
                        ' Relies on sPlayer and lHomeTeamScored still describing the goal being
                        ' taken back. The score drops even if no matching scorer entry is found.
                        If lHomeTeamScored Then

                            'Then reduce our home team by 1
                            iHomeScore = iHomeScore - 1

                            'remove from list of goal scorers
                            Dim iScorerIndex As Integer = 0
                            For Each oScorer In aGoalScorers
                                If oScorer.sTeam = sHomeTeam And oScorer.sPlayer = sPlayer Then
                                    ' sMins grows as "(12), (34)", and cutting at the last comma
                                    ' gives "(12)".
                                    iComma = InStrRev(oScorer.sMins, ",")
                                    If iComma > 0 Then
                                        'just remove last (total) away from it
                                        oScorer.sMins = Strings.Left(oScorer.sMins, iComma - 1)
                                    Else
                                        'remove him completely
                                        aGoalScorers.RemoveAt(iScorerIndex)
                                    End If
                                    ' Exit For must follow RemoveAt directly, because continuing a
                                    ' For Each over a List after removing from it throws.
                                    Exit For
                                End If
                                iScorerIndex = iScorerIndex + 1
                            Next

                        Else

                            'Then reduce our away team by 1
                            iAwayScore = iAwayScore - 1

                            'remove from list of goal scorers
                            Dim iScorerIndex As Integer = 0
                            For Each oScorer In aGoalScorers
                                If oScorer.sTeam = sAwayTeam And oScorer.sPlayer = sPlayer Then
                                    'remove the total from end and the last (total) away from it
                                    iComma = InStrRev(oScorer.sMins, ",")
                                    If iComma > 0 Then
                                        'just remove last (total) away from it
                                        oScorer.sMins = Strings.Left(oScorer.sMins, iComma - 1)
                                    Else
                                        'remove him completely
                                        aGoalScorers.RemoveAt(iScorerIndex)
                                    End If
                                    ' Same rule as for the home side: leave the loop right after
                                    ' RemoveAt.
                                    Exit For
                                End If
                                iScorerIndex = iScorerIndex + 1
                            Next

                        End If

                        'Now show the score
                        labScore.Text = sHomeTeam & " " & Format(iHomeScore, "#0") & " : " & Format(iAwayScore, "#0") & " " & sAwayTeam

                        'The refresh the list of scorers
                        labHomeScorers.Text = ""
                        labAwayScorers.Text = ""

                        For Each oScorer In aGoalScorers
                            If oScorer.sTeam = sHomeTeam Then
                                If Len(labHomeScorers.Text) > 0 Then
                                    labHomeScorers.Text = labHomeScorers.Text & ", "
                                End If
                                labHomeScorers.Text = labHomeScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            Else
                                If Len(labAwayScorers.Text) > 0 Then
                                    labAwayScorers.Text = labAwayScorers.Text & ", "
                                End If
                                labAwayScorers.Text = labAwayScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            End If
                        Next

                        'indicate to update stats
                        iFlagLastGoal = -1

                    End If

                    'saves
                    If InStr(sLine, "It was SAVED by the goalkeeper.") > 0 Then
                        If lHomeTeamScored Then
                            iHomeShotsOnTarget = iHomeShotsOnTarget + 1
                        Else
                            iAwayShotsOnTarget = iAwayShotsOnTarget + 1
                        End If

                        'indicate to update stats
                        iFlagLastGoal = -1
                    End If

                    'Goals
                    If InStr(sLine, "** He scores **") > 0 Or InStr(sLine, "Oh, no! An own goal!") > 0 Then

                        If lHomeTeamScored Then
                            iHomeScore = iHomeScore + 1
                            ' A goal also counts as a shot on target.
                            iHomeShotsOnTarget = iHomeShotsOnTarget + 1

                            'Find the player in the array struct and add to the list of scorers
                            lNewScorer = True
                            For Each oScorer In aGoalScorers
                                If oScorer.sTeam = sHomeTeam And oScorer.sPlayer = sPlayer Then
                                    'got him - then add the total
                                    oScorer.sMins = oScorer.sMins & ", (" & Format(iThisTime, "#0") & ")"
                                    lNewScorer = False
                                    Exit For
                                End If
                            Next
                            If lNewScorer Then
                                'no existing player - add him
                                aGoalScorers.Add(New Goal("(" & Format(iThisTime, "#0") & ")", sHomeTeam, sPlayer))
                            End If

                        Else
                            iAwayScore = iAwayScore + 1
                            iAwayShotsOnTarget = iAwayShotsOnTarget + 1

                            'Find the player in the array struct and add to the list of scorers
                            lNewScorer = True
                            For Each oScorer In aGoalScorers
                                If oScorer.sTeam = sAwayTeam And oScorer.sPlayer = sPlayer Then
                                    'got him - then add the total
                                    oScorer.sMins = oScorer.sMins & ", (" & Format(iThisTime, "#0") & ")"
                                    lNewScorer = False
                                    Exit For
                                End If
                            Next
                            If lNewScorer Then
                                'no existing player - add him
                                aGoalScorers.Add(New Goal("(" & Format(iThisTime, "#0") & ")", sAwayTeam, sPlayer))
                            End If
                        End If

                        'show score
                        labScore.Text = sHomeTeam & " " & Format(iHomeScore, "#0") & " : " & Format(iAwayScore, "#0") & " " & sAwayTeam

                        'The refresh the list of scorers
                        labHomeScorers.Text = ""
                        labAwayScorers.Text = ""

                        For Each oScorer In aGoalScorers
                            If oScorer.sTeam = sHomeTeam Then
                                If Len(labHomeScorers.Text) > 0 Then
                                    labHomeScorers.Text = labHomeScorers.Text & ", "
                                End If
                                labHomeScorers.Text = labHomeScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            Else
                                If Len(labAwayScorers.Text) > 0 Then
                                    labAwayScorers.Text = labAwayScorers.Text & ", "
                                End If
                                labAwayScorers.Text = labAwayScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            End If
                        Next

                        'indicate to update stats
                        iFlagLastGoal = -1
                    End If

                    'Wide Shot/just inches wide
                    If InStr(sLine, "The ball goes WIDE of the goal") > 0 Or InStr(sLine, "Ohhh, just inches WIDE!") > 0 Or InStr(sLine, "final whistle...") > 0 Then
                        'indicate to update stats
                        iFlagLastGoal = -1
                    End If

                    'Do the following if the stats summary is required
                    If iFlagLastGoal <> 0 Then
                        'This indicates that a goal, save or shot has been made
                        'then all four stats are shown

                        'Update the stats bar on the screen
                        Call FuncStats(labStat1, labStat2, iHomeScore, iAwayScore, iHomeShots, iAwayShots, iHomeShotsOnTarget, iAwayShotsOnTarget, iHomePossession, iAwayPossession)

                        'indicate not to update stats until the next goal
                        iFlagLastGoal = 0

                    End If

                    'wait for line to show
                    dStart = Now
                    ' Busy wait in milliseconds. DoEvents keeps the buttons working, and a pause,
                    ' skip or stop cuts the wait short. A speed change applies from the next line,
                    ' since iDelay is copied from iShortDelay or iLongDelay when a line is
                    ' classified.
                    tsWaited = Now - dStart
                    While tsWaited.TotalMilliseconds < iDelay
                        tsWaited = Now - dStart
                        My.Application.DoEvents()
                        If lPauseRequested Or lStopRequested Or lSkipRequested Then
                            Exit While
                        End If
                    End While

                    ' Checked after the wait so the "goes to penalties" line stays up for its
                    ' delay. The rest of the match's lines are left to DisplayPenalties, and the
                    ' request checks below are not reached.
                    If lPenalties Then
                        'display the penalties shoot-out
                        DisplayPenalties(iLine, iEnd, sHomeTeam, sAwayTeam)

                        'exit this loop
                        Exit For
                    End If
                End If

                ' Together with the rewritten final score line, this ends the replay even when
                ' lines for this match remain.
                If InStr(sLine, "final whistle...") > 0 Then
                    'End of match
                    Exit For
                End If
            End If

            ' Requests are only acted on between lines. This nested DoEvents loop holds the replay
            ' here until picPlay_Click clears lMatchPaused.
            If lPauseRequested Then
                'Then stop the match now
                lMatchPaused = True
                lPauseRequested = False

                ToolStripStatusLabel1.Text = "Viewing paused - please press play to resume"
                While lMatchPaused
                    My.Application.DoEvents()
                End While
                ' UBound + 1 is the number of selected matches, e.g. a last index of 4 shows "of
                ' 5".
                ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")

                'Change the status of the buttons to reflect the film is now playing.
                Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Playing")
            End If

            If lSkipRequested Then
                'Then skip to the next match
                ToolStripStatusLabel1.Text = "Skipping..."
                'Change the status of the buttons to reflect the film is now skipping to the next film.
                Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                lSkipRequested = False
                Exit For
            End If

            If lStopRequested Then
                'Stop the match
                ToolStripStatusLabel1.Text = "Stopping..."
                'Change the status of the buttons to reflect the film is now stopping.
                Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                Exit For
            End If

        Next 'next line

        ' A pause or skip asked for in the shoot-out or on the final whistle ends with this match.
        lPauseRequested = False
        lSkipRequested = False
        lWatchingMatch = False

    End Function

    ''' <summary>
    ''' Plays out the shoot-out from the line after iLine until an empty line or iEnd. Kicks
    ''' alternate home then away, counted by iNoShots, so every line in the block moves the turn to
    ''' the other side, even one not starting with "!!-". Thread.Sleep holds the UI thread, clicks
    ''' are only handled at the DoEvents in DisplayLine, and no request flag is checked here.
    ''' </summary>
    Private Sub DisplayPenalties(iLine As Integer, iEnd As Integer, sHomeTeam As String, sAwayTeam As String)
        Dim sLine As String, sKickingPlayer As String, sOutcome As String
        Dim sScore As String, iColon As Integer
        Dim sMsg As String
        Dim iHomeScore As Integer, iAwayScore As Integer, iNoShots As Integer

        'defaults
        Dim iPenaltyDelay As Integer = 750

        ' The shoot-out keeps its own delay, so the form-wide iLongDelay, and the speed changes
        ' made to it, still apply to the matches played after a shoot-out.
        iHomeScore = 0
        iAwayScore = 0
        iNoShots = 0
        labScore.Text = sHomeTeam & " " & Format(iHomeScore, "#0") & " : " & Format(iAwayScore, "#0") & " " & sAwayTeam

        'write all lines to display
        iLine = iLine + 1
        While iLine < iEnd
            'Do not look at lines with no text
            If Len(aDisplay(iLine)) = 0 Then
                Exit While
            End If

            'Get the data
            sLine = aDisplay(iLine)
            iNoShots = iNoShots + 1

            ' Lines without this prefix show nothing but still count as a kick.
            If Strings.Left(sLine, 3) = "!!-" Then

                'Get the type of event
                If InStr(sLine, "SCORED PENALTY FOR") <> 0 Then
                    sOutcome = "Goal"
                    ' The taker's name is in columns 11 to 25 for scored and missed kicks, and 50
                    ' to 64 for saved ones.
                    sKickingPlayer = Trim(Mid(sLine, 11, 15))

                    'check for goal
                    sScore = Mid(sLine, 60)
                    iColon = InStr(sScore, ":")
                    If iColon > 0 Then
                        iHomeScore = CInt(Val(Strings.Left(sScore, iColon - 1)))
                        iAwayScore = CInt(Val(Mid(sScore, iColon + 1)))
                    End If

                ElseIf InStr(sLine, "MISSED HIS PENALTY FOR") <> 0 Then
                    sOutcome = "Missed"
                    sKickingPlayer = Trim(Mid(sLine, 11, 15))
                ElseIf InStr(sLine, "GK SAVED PENALTY FOR") <> 0 Then
                    sOutcome = "Saved"
                    sKickingPlayer = Trim(Mid(sLine, 50, 15))
                Else
                    ' An unrecognised line keeps sKickingPlayer from the previous kick. On the first
                    ' kick it is Nothing, which Len treats as 0.
                    sOutcome = "Dunno"
                End If

                If Len(sKickingPlayer) = 0 Then
                    sKickingPlayer = "AN UKNOWN GUY"
                End If

                ' An even count means away. Example: on the third kick 3 / 2 = 1.5 against Int 1,
                ' so it goes to the home side.
                If iNoShots / 2 = Int(iNoShots / 2) Then
                    DisplayLine(sKickingPlayer & " steps up to take a penalty for " & Trim(sAwayTeam))
                Else
                    DisplayLine(sKickingPlayer & " steps up to take a penalty for " & Trim(sHomeTeam))
                End If
                ' With iPenaltyDelay at 750, each step waits 1.5 seconds.
                Threading.Thread.Sleep(iPenaltyDelay * 2)

                'decide what he will say
                If Len(sKickingPlayer) > 1 Then
                    ' The lines are picked from the second and first letters of the name, so a
                    ' taker always gets the same build-up.
                    Select Case UCase(Mid(sKickingPlayer, 2, 1))
                        Case "A", "F", "K", "P", "U", "Z"
                            sMsg = "He looks really confident..."
                        Case "B", "G", "L", "Q", "V"
                            sMsg = "He is looking very nervous - this doesn't look good..."
                        Case "C", "H", "M", "R", "W"
                            sMsg = "He places the ball on the penalty spot..."
                        Case "D", "I", "N", "S", "X"
                            sMsg = "He takes the long walk from the penalty circle..."
                        Case "E", "J", "O", "T", "Y"
                            sMsg = "He looks like he is feeling the pressure..."
                        Case Else
                            sMsg = "He doesn't normally take penalties..."
                    End Select
                Else
                    sMsg = "He doesn't normally take penalties..."
                End If

                DisplayLine(sMsg)
                Threading.Thread.Sleep(iPenaltyDelay * 2)

                'Display what's about to happen.
                Select Case UCase(Mid(sKickingPlayer, 1, 1))
                    Case "A", "B", "C", "D", "E", "F"
                        sMsg = "A short run-up, a little pause, and..."
                    Case "G", "H", "I", "J", "K"
                        sMsg = "He blasts it straight down the middle..."
                    Case "L", "M", "N", "O", "P"
                        sMsg = "He tries to dink it over the keeper..."
                    Case "Q", "R", "S", "T", "U"
                        sMsg = "Beautifully taken, right towards the corner..."
                    Case "V", "W", "X", "Y", "Z"
                        sMsg = "The keeper gets a touch..."
                    Case Else
                        sMsg = "And you can see why..."
                End Select
                DisplayLine(sMsg)
                Threading.Thread.Sleep(iPenaltyDelay * 2)

                'show what happened.
                If iNoShots / 2 = Int(iNoShots / 2) Then
                    'away
                    Select Case sOutcome
                        Case "Goal"
                            sMsg = "GOAL!!! " & sKickingPlayer & " SCORES FOR " & Trim(sAwayTeam) & "!!!"
                        Case "Missed"
                            sMsg = "OH NO - " & sKickingPlayer & " has missed!!!"
                        Case "Saved"
                            sMsg = "The keeper has saved the penalty!!!!"
                        Case Else
                            sMsg = "What happened?"
                    End Select
                Else
                    'home team
                    Select Case sOutcome
                        Case "Goal"
                            sMsg = "GOAL!!! " & sKickingPlayer & " SCORES FOR " & Trim(sHomeTeam) & "!!!"
                        Case "Missed"
                            sMsg = "OH NO - " & sKickingPlayer & " has missed!!!"
                        Case "Saved"
                            sMsg = "The keeper has saved the penalty!!!!"
                        Case Else
                            sMsg = "What happened?"
                    End Select
                End If

                'show the new score
                labScore.Text = sHomeTeam & " " & Format(iHomeScore, "#0") & " : " & Format(iAwayScore, "#0") & " " & sAwayTeam

                'show the outcome
                DisplayLine(sMsg)
                Threading.Thread.Sleep(iPenaltyDelay * 2)

            End If

            'next line
            iLine = iLine + 1
        End While

        'Display whos won on penalties
        sMsg = "It's all over!!"
        DisplayLine(sMsg)
        Threading.Thread.Sleep(iPenaltyDelay)
        ' A level score names the away side.
        sMsg = IIf(iHomeScore > iAwayScore, Trim(sHomeTeam), Trim(sAwayTeam)) & " win the penalty shoot-out!!!"
        DisplayLine(sMsg)
        Threading.Thread.Sleep(iPenaltyDelay)
    End Sub

    ''' <summary>
    ''' Same scrolling as in lWatchThisMatch, so shoot-out lines continue the same view. DoEvents
    ''' lets the new text paint and queued clicks run between the sleeps.
    ''' </summary>
    Private Sub DisplayLine(sText As String)
        'Display Line
        'Depending on how many lines is being shown
        Select Case iNoLines
            Case 3
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = sText
            Case 5
                labView6.Text = labView5.Text
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = labView2.Text
                labView2.Text = sText
            Case 7
                labView7.Text = labView6.Text
                labView6.Text = labView5.Text
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = labView2.Text
                labView2.Text = labView1.Text
                labView1.Text = sText
        End Select
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The request flag is set only during a match, but the status text and buttons change in any
    ''' case.
    ''' </summary>
    Private Sub picPause_Click(sender As Object, e As EventArgs) Handles picPause.Click
        If lWatchingMatch Then
            'Then request to pause
            lPauseRequested = True
        End If

        ToolStripStatusLabel1.Text = "Requesting pause..."
        'Change the status of the buttons to reflect the film is now paused.
        Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Paused")
    End Sub

    ''' <summary>
    ''' While paused, a second Play press only releases the pause loop in lWatchThisMatch, which is
    ''' still running inside the earlier call to this handler.
    ''' </summary>
    Private Sub picPlay_Click(sender As Object, e As EventArgs) Handles picPlay.Click
        If lMatchPaused Then
            'play - only needed to top resume play
            lMatchPaused = False
            Exit Sub
        End If

        ' In weekend mode every selected match from iCurrentMatch on is played in turn. A skip
        ' only ends the current match, while a stop ends the run and rewinds to the first match.
        If lWeekendMode Then
            'Then we have to run through the list of matches, watching each in turn, until we can't find one.

            'Change the status of the buttons to reflect the film is now playing.
            Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Off")

            'Play Keep watching until we run out of matches
            While iCurrentMatch <= UBound(aMatchesToWatch)
                'watch...
                ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
                ' aMatchesToWatch holds indexes into matches, and iCurrentMatch is the position
                ' within aMatchesToWatch.
                Call lWatchThisMatch(aMatchesToWatch(iCurrentMatch))

                'Stop request
                If lStopRequested Then
                    'Reset main controls
                    iCurrentMatch = 0
                    lStopRequested = False
                    ToolStripStatusLabel1.Text = ""
                    'Change the status of the buttons to reflect the film is now skipping to the next film.
                    Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                    'Change the status of the buttons to reflect the film is loading to the next film.
                    Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")

                    Exit Sub
                End If

                'setup the nect match
                iCurrentMatch = iCurrentMatch + 1
                If iCurrentMatch <= UBound(aMatchesToWatch) Then
                    ' funcReadyToWatch takes the 1-based position, as in picLoad_Click.
                    funcReadyToWatch(iCurrentMatch + 1)

                    'Change the status of the buttons to reflect the film is now waiting.
                    Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                Else
                    'Reset main controls
                    ToolStripStatusLabel1.Text = ""
                    'Change the status of the buttons to reflect the film is now skipping to the next film.
                    Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                    iCurrentMatch = 0
                    Exit While
                End If

                'wait before the next match
                Threading.Thread.Sleep(iLongDelay)
            End While

            'Change the status of the buttons to reflect the film is now loaded.
            Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")
        Else
            'we are only watching one game, so continue.
            'Change the status of the buttons to reflect the film is now playing.
            Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Off")

            ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
            Call lWatchThisMatch(aMatchesToWatch(iCurrentMatch))

            'Stop request
            If lStopRequested Then
                'Reset main controls
                iCurrentMatch = 0
                lStopRequested = False
                ToolStripStatusLabel1.Text = ""
                'Change the status of the buttons to reflect the film is now skipping to the next film.
                Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                'Change the status of the buttons to reflect the film is loading to the next film.
                Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")

            Else
                'setup the nect match
                iCurrentMatch = iCurrentMatch + 1
                If iCurrentMatch <= UBound(aMatchesToWatch) Then
                    funcReadyToWatch(iCurrentMatch + 1)

                    'Change the status of the buttons to reflect the film is now waiting.
                    Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                Else
                    'Reset main controls
                    ToolStripStatusLabel1.Text = ""
                    'Change the status of the buttons to reflect the film is now skipping to the next film.
                    Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                    iCurrentMatch = 0
                End If

                'Change the status of the buttons to reflect the film is loading to the next film.
                Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")
            End If
        End If

    End Sub

    Private Sub picSkip_Click(sender As Object, e As EventArgs) Handles picSkip.Click
        ' While paused lWatchingMatch is still True, so a skip reaches the replay loop and takes
        ' effect as soon as play resumes.
        If lWatchingMatch Or lPauseRequested Then
            'Just request that we should skip to next film
            lSkipRequested = True
            ToolStripStatusLabel1.Text = "Requesting skip..."
            'Change the status of the buttons to reflect the film is now skipping.
            Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Skipping")
            Exit Sub
        End If

        'otherwise, just wachthe next race.
        iCurrentMatch = iCurrentMatch + 1
        ' Outside a match, skip moves to the next selected match and wraps to the first after the
        ' last.
        If iCurrentMatch > UBound(aMatchesToWatch) Then
            iCurrentMatch = 0
        End If

        'Prepare for watching the next film
        funcReadyToWatch(iCurrentMatch + 1)

        'Change the status of the buttons to reflect the film is now loading.
        Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

        'Change the status of the buttons to reflect the film is loading to the next film.
        Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")
    End Sub

    Private Sub picStop_Click(sender As Object, e As EventArgs) Handles picStop.Click
        lStopRequested = True
        ToolStripStatusLabel1.Text = "Requesting stop..."
    End Sub

    ''' <summary>
    ''' Lays out the controls from the current size. For the commentary rows at a height of 841,
    ''' labView1 goes to 521 and labView7 to 269. The buttons sit 191 pixels above the bottom edge,
    ''' measured from the right.
    ''' </summary>
    Private Sub fMain_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'start positions
        labScore.Left = (Me.Width - labScore.Width) / 2
        labMins.Left = Me.Width - 195

        labHomeScorers.Left = labScore.Left
        labHomeBooking.Left = labScore.Left + 29
        labHomeOff.Left = labScore.Left + 29
        labHomeInjured.Left = labScore.Left + 29
        labAwayScorers.Left = labScore.Left + labScore.Width - labAwayScorers.Width
        labAwayBooking.Left = labScore.Left + labScore.Width - labAwayBooking.Width
        labAwayOff.Left = labScore.Left + labScore.Width - labAwayOff.Width
        labAwayInjured.Left = labScore.Left + labScore.Width - labAwayInjured.Width

        labView7.Top = Me.Height * 0.32
        ' All commentary labels are centred by labView3's width, which matches the others in the
        ' designer.
        labView7.Left = (Me.Width - labView3.Width) / 2
        labView6.Top = Me.Height * 0.372
        labView6.Left = (Me.Width - labView3.Width) / 2
        labView5.Top = Me.Height * 0.422
        labView5.Left = (Me.Width - labView3.Width) / 2
        labView4.Top = Me.Height * 0.472
        labView4.Left = (Me.Width - labView3.Width) / 2
        labView3.Top = Me.Height * 0.52
        labView3.Left = (Me.Width - labView3.Width) / 2
        labView2.Top = Me.Height * 0.57
        labView2.Left = (Me.Width - labView2.Width) / 2
        labView1.Top = Me.Height * 0.62
        labView1.Left = (Me.Width - labView1.Width) / 2

        picPlay.Top = Me.Height - 191
        picPlay.Left = Me.Width - 916
        picPause.Top = Me.Height - 191
        picPause.Left = Me.Width - 821
        picSkip.Top = Me.Height - 191
        picSkip.Left = Me.Width - 726
        picStop.Top = Me.Height - 191
        picStop.Left = Me.Width - 630
        picLoad.Top = Me.Height - 191
        picLoad.Left = Me.Width - 538
        picSelect.Top = Me.Height - 191
        picSelect.Left = Me.Width - 446
        picFiles.Top = Me.Height - 191
        picFiles.Left = Me.Width - 351
        picStats.Top = Me.Height - 191
        picStats.Left = Me.Width - 255
        picSettings.Top = Me.Height - 191
        picSettings.Left = Me.Width - 163

        labStats.Top = Me.Height - 257
        labStat1.Top = Me.Height - 255
        labStat2.Top = Me.Height - 255

        'force
        My.Application.DoEvents()

    End Sub


    Private Sub picLoad_Click(sender As Object, e As EventArgs) Handles picLoad.Click
        Dim sFilename As String, sMsg As String

        'Don't let them do this while a game is playing.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If

        'Makes sure they are aware that if they load a new file, then all progress will be lost.
        If lFileLoaded Then
            sMsg = "You are already viewing " & sLeagueLoaded & " league. Do you want to load a new ShowMatch file?"
            If MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, sProgTitle & " - Load a new ShowMatch File?") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'Ask the user for the zip file to load
        With OpenFileDialog1
            .Filter = "Zip Files|*.zip"
            .FileName = ""
            .Title = "Please locate ShowMatch zip file"

            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                sFilename = .FileName
            End If
        End With

        'Actually now load the zip file
        'First Unzip the zip file
        If UnzipLeagueFile(sFilename) Then
            lFileLoaded = True
        Else
            Exit Sub
        End If

        'Now load the files into the program
        If LIoOpenDisplay(True) Then
            ' Playback restarts from the first selected match after every load.
            iCurrentMatch = 0

            'Prepare for watching the first film
            funcReadyToWatch(iCurrentMatch + 1)

            'set the play buttons up
            Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

            'set the main buttons up
            Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")
        End If
    End Sub

    Private Sub picSelect_Click(sender As Object, e As EventArgs) Handles picSelect.Click
        Dim sFilename As String
        ' Stays False when a file is already loaded, and is passed to LIoOpenDisplay.
        Dim lBrandNewFile As Boolean = False

        'Don't let them do this while a game is playing.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If

        If Not lFileLoaded Then
            'They haven't loaded a file yet - so do that first
            With OpenFileDialog1
                .DefaultExt = ".Zip"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    sFilename = .FileName
                End If
            End With

            'Now load the zip file
            'First Unzip the zip file
            If UnzipLeagueFile(sFilename) Then
                'Set the flag that a new file has been loaded
                lFileLoaded = True

                'set the flag that this is a new file
                lBrandNewFile = True
            Else
                Exit Sub
            End If

        End If

        'Now load the files into the program
        If LIoOpenDisplay(lBrandNewFile) Then
            iCurrentMatch = 0

            'Prepare for watching the first film
            funcReadyToWatch(iCurrentMatch + 1)

            'setup the play controls
            Call FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

            'toggle the main buttons up
            Call FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, "Loaded")
        End If
    End Sub

    Private Sub picFiles_Click(sender As Object, e As EventArgs) Handles picFiles.Click
        'Don't let them do this while a game is playing.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If

        'Delare the form
        Dim FilesForm As New fFiles

        'display it
        If lIoGetTextFiles(FilesForm) Then
            ' The dialog opens only when lIoGetTextFiles reports success.
            FilesForm.ShowDialog()
        End If

        'Dispose
        FilesForm.Dispose()
        FilesForm = Nothing

    End Sub

    Private Sub picSettings_Click(sender As Object, e As EventArgs) Handles picSettings.Click
        Dim iCnt As Integer

        'Don't let them do this while a game is playing.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If

        'Delare the form
        Dim OptionsForm As New fOptions

        'Add ego teams
        With OptionsForm
            ' An empty team list gives UBound -1, so no items are added.
            For iCnt = 0 To UBound(aMyTeams)
                .lstTeams.Items.Add(aMyTeams(iCnt))
            Next

            'check if a background has been specified and if it exists. if
            'so, then add the background to it.
            If Len(My.Settings.sMyBackground) > 0 Then
                Try
                    'See if the file exists
                    If Len(Dir(My.Settings.sMyBackground)) > 0 Then
                        .picDemo.BackgroundImage = Image.FromFile(My.Settings.sMyBackground)
                        .picDemo.BackgroundImageLayout = ImageLayout.Stretch
                    Else
                        .picDemo.BackgroundImageLayout = ImageLayout.None
                    End If
                Catch ex As Exception
                End Try
            End If

            If Len(My.Settings.sMyNewsroom) > 0 Then
                'they want a news desk fror ego teams
                Try
                    If Len(Dir(My.Settings.sMyNewsroom)) > 0 Then
                        .picDemo2.BackgroundImage = Image.FromFile(My.Settings.sMyNewsroom)
                    End If
                Catch ex As Exception
                End Try
            End If

            'update version number
            .labVersionNo.Text = My.Application.Info.Version.ToString

            'Update path
            .labPath.Text = My.Application.Info.DirectoryPath

            .LabScoreboard.BackColor = My.Settings.ScoreboardColour
            .LabScoreboard.ForeColor = My.Settings.ScoreboardFontColour

            ' Reparenting makes Top and Left relative to picDemo.
            .labClock.Parent = CType(.picDemo, Control)
            .labClock.Top = 31
            .labClock.Left = 421
            .labClock.ForeColor = My.Settings.ClockFontColour

            .labUnhighlighted.Parent = CType(.picDemo, Control)
            .labUnhighlighted.Top = 133
            .labUnhighlighted.Left = 105
            .labUnhighlighted.ForeColor = My.Settings.UnHighlightedFontColour

            .labHighlighted.Parent = CType(.picDemo, Control)
            .labHighlighted.Top = 172
            .labHighlighted.Left = 105
            .labHighlighted.ForeColor = My.Settings.HighlightedFontColour

            .labStatBox.BackColor = My.Settings.StatBoxColour
            .labStatBox.ForeColor = My.Settings.StatBoxFontColour

            ' iShortDelay and iLongDelay are private to this form and read from settings only in
            ' fMain_Load, so delays edited here apply from the next start. Only the colours are
            ' reapplied after the dialog.
            .txtShortDelay.Text = My.Settings.iShortDelay
            .txtLongDelay.Text = My.Settings.iLongDelay
            .chkWeekendMode.Checked = lWeekendMode
            ' FindString returns -1 when no item starts with the number, which leaves the list
            ' unselected.
            .cboDisplayLines.SelectedIndex = .cboDisplayLines.FindString(Format(iNoLines, "0"))

            .txtNewsDeskDelay.Text = My.Settings.iNewsDelay
            .chkShowStats.Checked = My.Settings.lShowStats

            .ShowDialog()

            'Update colours just incase they've changed.
            Call FuncSetColours()
        End With

        'Dispose
        OptionsForm.Dispose()
        OptionsForm = Nothing

    End Sub

    ''' <summary>
    ''' 0.8 undoes 1.25, so one press of each restores the delay apart from rounding. 1000 becomes
    ''' 1250 and back to 1000, while 3 becomes 4 and then 3. A delay of 0 stays 0, and 1 stays 1 on
    ''' Slower.
    ''' </summary>
    Private Sub picSlower_Click(sender As Object, e As EventArgs) Handles picSlower.Click
        'Increase delay by 25%
        iShortDelay = iShortDelay * 1.25
        iLongDelay = iLongDelay * 1.25
    End Sub

    Private Sub picFaster_Click(sender As Object, e As EventArgs) Handles picFaster.Click
        'Decrease delay by 20%
        iShortDelay = iShortDelay * 0.8
        iLongDelay = iLongDelay * 0.8
    End Sub

    ''' <summary>
    ''' Needs both no running match and a database set up by dbCreate at load.
    ''' </summary>
    Private Sub picStats_Click(sender As Object, e As EventArgs) Handles picStats.Click
        'Don't let them do this while a game is playing.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If

        'if stats aren't available
        If lStatsAvailable = False Then
            Beep()
            Exit Sub
        End If

        'Denote we are window switching, not window closing
        lProgControl = True

        'Delare the form
        oStats = New fStats

        'display it
        oStats.ShowDialog()

        'Dispose
        oStats = Nothing

    End Sub

    ''' <summary>
    ''' End stops the process at once, including a replay loop still running inside picPlay_Click.
    ''' </summary>
    Private Sub fMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        'Shut down everything for the moment
        End
    End Sub

End Class

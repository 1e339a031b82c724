' Replays the commentary of a loaded match file line by line on the form. It updates the score,
' scorers, cards, injuries, possession and the stats box as it goes, and pauses between lines. The
' replay loop runs on the UI thread and calls DoEvents while it waits, so the Pause, Skip and Stop
' handlers can run and set shared flags that the loop checks after each line. Load and Select
' unzip a file, record its season, start a background parse and prepare the first match; Play then
' drives lWatchThisMatch over aMatchesToWatch. A shoot-out is handed to DisplayPenalties. Stats
' and SuperSnooper temporarily swap the shared league key, session and season, and restore them
' afterwards. Option Compare Text makes every plain = and Select Case string test here
' case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Threading
Imports System.Text.RegularExpressions

Public Class fMain
    ''' <summary>
    ''' Zero-based index into aMatchesToWatch of the match that Play will show next; the status bar
    ''' shows it plus one. It is set back to 0 after the last match or a stop.
    ''' </summary>
    Dim iCurrentMatch As Integer
    ''' <summary>
    ''' Milliseconds to wait after attack, goal, card and other key lines. It is read from settings
    ''' at load and scaled only in memory by Faster and Slower.
    ''' </summary>
    Dim iLongDelay As Integer
    ''' <summary>
    ''' Milliseconds to wait after ordinary commentary lines. It is read from settings at load and
    ''' scaled together with iLongDelay.
    ''' </summary>
    Dim iShortDelay As Integer

    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sProgTitle = "ShowMatch2"
        ' Double buffering with all painting done in WM_PAINT lets the frequent label and card
        ' redraws during a replay happen without flicker.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
        ' Dir returns an empty string for a missing file, so a stale background path is skipped.
        ' Any error from loading the image is swallowed, which leaves the default background in
        ' place.
        If Len(My.Settings.sMyBackground) > 0 Then
            Try
                If Len(Dir(My.Settings.sMyBackground)) > 0 Then
                    Me.BackgroundImage = Image.FromFile(My.Settings.sMyBackground)
                    Me.BackgroundImageLayout = ImageLayout.Stretch
                End If
            Catch ex As Exception

            End Try
        End If

        ' The worker only runs the SuperSnooper parse, so it reports neither progress nor
        ' cancellation; lSuperSnooperLoaded tells the rest of the program when it has finished.
        BackgroundWorker1.WorkerReportsProgress = False
        BackgroundWorker1.WorkerSupportsCancellation = False
        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Loading")
        FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "NotLoaded")
        ' These shared flags form the replay protocol: the button handlers set the requests, and
        ' lWatchThisMatch reads and clears them. All of them start cleared.
        lWatchingMatch = False
        lPauseRequested = False
        lSkipRequested = False
        lStopRequested = False
        lMatchPaused = False
        lFileLoaded = False
        iLongDelay = My.Settings.iLongDelay
        iShortDelay = My.Settings.iShortDelay
        iNoLines = My.Settings.iNoLines
        lWeekendMode = My.Settings.lWeekendMode
        lSuperSnooperQuestions = My.Settings.lSuperSnooperQuestions
        sDBFileLocation = My.Settings.sDbFileLocation
        ' An empty database location setting falls back to a folder named after sProgTitle inside
        ' My Documents.
        If Len(sDBFileLocation) = 0 Then
            sDBFileLocation = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)
        End If
        FuncSetColours()
        ' A settings StringCollection that was never saved comes back as Nothing, so an empty one
        ' is created before it is copied into the plain string array aMyTeams.
        If My.Settings.aMyTeams Is Nothing Then My.Settings.aMyTeams = New Specialized.StringCollection
        aMyTeams = My.Settings.aMyTeams.Cast(Of String)().ToArray()
        ' Refresh and DoEvents paint the form before dbCreate runs, so the window is not left
        ' blank while the database is opened or built.
        Me.Refresh()
        My.Application.DoEvents()
        ' lStatsAvailable records whether the database could be created or opened. When it is
        ' False the Stats and SuperSnooper buttons only beep, and no season is recorded on load.
        lStatsAvailable = dbCreate()
        If lStatsAvailable Then
            dbAddNotes()

        End If
        ' The main controls are set to NotLoaded a second time after the database work, so their
        ' state is the same whatever the earlier calls changed.
        FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "NotLoaded")
    End Sub
    ''' <summary>
    ''' Replays one match, given as an index into matches, from its first line in aDisplay. It
    ''' always returns True. It keeps local tallies of goals, shots, shots on target and possession,
    ''' and a list of Goal entries for the scorer labels. While it runs it sets lWatchingMatch, so
    ''' the other buttons beep instead of acting, and it clears that flag on exit.
    ''' </summary>
    Private Function lWatchThisMatch(iWatchThisMatch As Integer) As Boolean
        Dim iFromLine, iToLine, i, iColon, iPos, iScorerIndex As Integer
        Dim sLine As String
        Dim iDelay As Integer
        Dim iAttackLines As Integer
        Dim iMinute As Integer
        Dim iLastMinute As Integer
        Dim sHomeTeam As String
        Dim sAwayTeam As String
        Dim iHomeGoals As Integer
        Dim iAwayGoals As Integer
        Dim aScorers As New List(Of Goal)
        Dim sPlayer As String
        Dim lHomeTeamMove As Boolean
        Dim iHomeShots As Integer
        Dim iHomeShotsOnTarget As Integer
        Dim iAwayShots As Integer
        Dim iAwayShotsOnTarget As Integer
        Dim dStartTime As DateTime
        Dim tsElapsed As TimeSpan
        Dim lPenaltiesNeeded As Boolean
        Dim lNewScorer As Boolean
        Dim lBooking As Boolean
        Dim lOffence As Boolean
        Dim iHomePossession As Integer
        Dim iAwayPossession As Integer
        ' Holds -1 when a stat has changed and the stats box needs redrawing, and 0 once it has
        ' been redrawn.
        Dim iFlagLastGoal As Integer

        lWatchingMatch = True
        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Playing")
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
        aScorers.Clear()
        iAttackLines = 0
        ' The match spans from its own start line to the start line of the next entry in matches.
        ' For the last match it spans to the upper bound of aDisplay; both ends are inclusive.
        iFromLine = matches(iWatchThisMatch).iLine
        If iWatchThisMatch + 1 < matches.Count Then
            iToLine = matches(iWatchThisMatch + 1).iLine
        Else
            iToLine = UBound(aDisplay)
        End If
        sHomeTeam = Trim$(matches(iWatchThisMatch).sHomeTeam)
        sAwayTeam = Trim$(matches(iWatchThisMatch).sAwayTeam)
        iHomeGoals = 0
        iHomeShots = 0
        iHomeShotsOnTarget = 0
        iHomePossession = 0
        iAwayGoals = 0
        iAwayShots = 0
        iAwayShotsOnTarget = 0
        iAwayPossession = 0
        iFlagLastGoal = -1
        sPlayer = ""
        labScore.Text = sHomeTeam & " " & Format(iHomeGoals, "#0") & " : " & Format(iAwayGoals, "#0") & " " & sAwayTeam
        iLastMinute = 0
        iMinute = 0
        lHomeTeamMove = False
        lBooking = False
        lOffence = False
        lPenaltiesNeeded = False
        ' Each non-empty line is processed in four steps: name extraction from fixed columns,
        ' possession, then the minute and the event type, then display, score updates and the
        ' wait. Empty entries are skipped, but the pause, skip and stop checks still run for them.
        For i = iFromLine To iToLine
            If Len(aDisplay(i)) > 0 Then
                sLine = aDisplay(i)
                ' iAttackLines is 2 on the line straight after an attack line. That line starts
                ' with the attacker's name in its first 24 columns. A deflection line instead
                ' carries the deflecting player's name from column 35, and that name is tagged
                ' (OG).
                If iAttackLines = 2 Then
                    If InStr(sLine, "There's a deflection off", CompareMethod.Text) > 0 Then
                        sPlayer = Trim$(Mid$(sLine, 35)) & "(OG)"
                    Else
                        sPlayer = Trim$(Microsoft.VisualBasic.Left(sLine, 24))
                    End If
                ElseIf InStr(sLine, "** It's ", CompareMethod.Text) > 0 Then
                    sPlayer = Trim$(Microsoft.VisualBasic.Mid(sLine, 17, 15))
                ElseIf InStr(sLine, "has been INJURED for", CompareMethod.Text) > 0 Then
                    sPlayer = Trim$(Microsoft.VisualBasic.Left(sLine, 24))
                ElseIf InStr(sLine, "steps up and...", CompareMethod.Text) > 0 Then
                    sPlayer = Trim$(Microsoft.VisualBasic.Left(sLine, 24)) & " (Pen)"
                End If
                ' Possession is counted only outside an attack sequence, one point per line that
                ' names a team. The home name is tested first, so a line naming both teams counts
                ' for the home side.
                If iAttackLines = 0 Then
                    If InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 Then
                        iHomePossession += 1
                        FuncUpdatePosessionBar(Me, iHomePossession, iAwayPossession)
                    ElseIf InStr(sLine, sAwayTeam, CompareMethod.Text) > 0 Then
                        iAwayPossession += 1
                        FuncUpdatePosessionBar(Me, iHomePossession, iAwayPossession)
                    End If
                End If
                ' Runs of two or more spaces collapse to one only after the fixed-column names
                ' above have been read. Moving this earlier would shift the columns that Left and
                ' Mid rely on.
                sLine = Regex.Replace(sLine, " {2,}", " ")
                ' For a line such as "12 mins: Foo attack", iColon is 4 and Val("12 ") gives 12.
                ' Mid from column 10 leaves "Foo attack", so the minute prefix is never displayed.
                iColon = InStr(sLine, "mins: ", CompareMethod.Text)
                If iColon > 0 Then
                    iMinute = CType(Val(Microsoft.VisualBasic.Left(sLine, iColon - 1)), Integer)
                    ' The clock label is rewritten only when the minute changes, which avoids
                    ' repainting it for every line in the same minute.
                    If iMinute <> iLastMinute Then
                        labMins.Text = (Format(iMinute, "00")) & " mins"
                        iLastMinute = iMinute
                    End If
                    sLine = Microsoft.VisualBasic.Mid(sLine, iColon + 6)
                Else
                    sLine = Trim$(sLine)
                End If
                If iAttackLines = 0 Then
                    ' An attack line counts one shot for the side it names (home if the home name
                    ' appears, otherwise away) and sets lHomeTeamMove. Later goals, saves and
                    ' disallowed goals are credited to that side. The long delay chosen here stays
                    ' in iDelay for the following lines of the attack.
                    If InStr(sLine, " attack", CompareMethod.Text) <> 0 Then
                        iDelay = iLongDelay
                        iAttackLines = 2
                        If InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 Then
                            lHomeTeamMove = True
                            iHomeShots += 1
                        Else
                            lHomeTeamMove = False
                            iAwayShots += 1
                        End If
                    ElseIf InStr(sLine, "Steps up and...", CompareMethod.Text) Or InStr(sLine, " What a SAVE!!", CompareMethod.Text) Or InStr(sLine, " HE MISSED!", CompareMethod.Text) Then
                        iDelay = CInt(My.Settings.iPenaltyDelay)
                    ElseIf InStr(sLine, "** He scores **", CompareMethod.Text) <> 0 Then
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, "** There's trouble on the pitch! **", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, "** It's ", CompareMethod.Text) > 0 Then
                        If lBooking Then
                            If InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 Then
                                If Len(labHomeBooking.Text) = 0 Then
                                    FuncDrawCard(Me, labHomeBooking.Left, labHomeBooking.Top, "Yellow")
                                    labHomeBooking.Text = labHomeBooking.Text & sPlayer & " (" & Format(iMinute, "#0") & ") "
                                Else
                                    labHomeBooking.Text = labHomeBooking.Text & ", " & sPlayer & " (" & Format(iMinute, "#0") & ") "
                                End If
                            Else
                                If Len(labAwayBooking.Text) = 0 Then
                                    FuncDrawCard(Me, labAwayBooking.Left, labAwayBooking.Top, "Yellow")
                                    labAwayBooking.Text = labAwayBooking.Text & sPlayer & " (" & Format(iMinute, "#0") & ") "
                                Else
                                    labAwayBooking.Text = labAwayBooking.Text & ", " & sPlayer & " (" & Format(iMinute, "#0") & ") "
                                End If
                            End If
                            lBooking = False
                        ElseIf lOffence Then
                            If InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 Then
                                If Len(labHomeOff.Text) = 0 Then
                                    FuncDrawCard(Me, labHomeOff.Left, labHomeOff.Top, "Red")
                                    labHomeOff.Text = labHomeOff.Text & sPlayer & " (" & Format(iMinute, "#0") & ")"
                                Else
                                    labHomeOff.Text = labHomeOff.Text & ", " & sPlayer & " (" & Format(iMinute, "#0") & ")"
                                End If
                            Else
                                If Len(labAwayOff.Text) = 0 Then
                                    FuncDrawCard(Me, labAwayOff.Left, labAwayOff.Top, "Red")
                                    labAwayOff.Text = labAwayOff.Text & sPlayer & " (" & Format(iMinute, "#0") & ")"
                                Else
                                    labAwayOff.Text = labAwayOff.Text & ", " & sPlayer & " (" & Format(iMinute, "#0") & ")"
                                End If
                            End If
                            lOffence = False
                        End If
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, " Kick off", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                        labMins.Visible = True
                        labScore.Visible = True
                        labStats.Visible = True
                        labStat1.Visible = True
                        labStat1.BringToFront()
                        labStat2.Visible = True
                        labStat2.BringToFront()
                    ElseIf InStr(sLine, "No, the referee has disallowed it", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay

                    ElseIf InStr(sLine, "*** Half Time", CompareMethod.Text) <> 0 Then
                        iDelay = iLongDelay * 2
                    ElseIf InStr(sLine, "*** End of Full Time. Extra Time follows ***", CompareMethod.Text) <> 0 Then
                        iDelay = iLongDelay * 2
                    ElseIf InStr(sLine, " restart the game", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                    ElseIf InStr(sLine, "**** Final Score", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay * 2
                        sLine = "The ref blows the final whistle..."
                    ElseIf InStr(sLine, "!!! Match goes to penalties !!!", CompareMethod.Text) <> 0 Then
                        iDelay = iLongDelay
                        lPenaltiesNeeded = True
                    ElseIf InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 And InStr(sLine, sAwayTeam, CompareMethod.Text) > 0 And InStr(sLine, ":", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                        If lHomeTeamMove Then
                            sLine = sAwayTeam & " restart the game..."
                        Else
                            sLine = sHomeTeam & " restart the game..."
                        End If
                    ElseIf InStr(sLine, "A player has been BOOKED", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                        lBooking = True
                    ElseIf InStr(sLine, "A player has been SENT OFF!", CompareMethod.Text) > 0 Then
                        iDelay = iLongDelay
                        lOffence = True
                    ElseIf InStr(sLine, "has been INJURED for", CompareMethod.Text) > 0 Then
                        iPos = InStr(sLine, " has been INJURED for", CompareMethod.Text)
                        If InStr(sLine, sHomeTeam, CompareMethod.Text) > 0 Then
                            If Len(labHomeInjured.Text) = 0 Then
                                FuncDrawCross(Me, labHomeInjured.Left, labHomeInjured.Top)
                                labHomeInjured.Text = sPlayer & Mid$(sLine, iPos)
                            Else
                                labHomeInjured.Text = labHomeInjured.Text & vbCr & sPlayer & Mid$(sLine, iPos)
                            End If
                        Else
                            If Len(labAwayInjured.Text) = 0 Then
                                FuncDrawCross(Me, labAwayInjured.Left, labAwayInjured.Top)
                                labAwayInjured.Text = sPlayer & Mid$(sLine, iPos)
                            Else
                                labAwayInjured.Text = labAwayInjured.Text & vbCr & sPlayer & Mid$(sLine, iPos)
                            End If
                        End If
                    Else
                        ' Any other line outside an attack gets the short delay.
                        iDelay = iShortDelay
                    End If
                Else
                    ' Each line inside an attack counts down. An attack line therefore covers
                    ' itself plus two more lines, and every "creativity makes an opening." line
                    ' extends it by one. Because that raises the count back to 2, the line after
                    ' it is read for a name again.
                    iAttackLines -= 1
                    If InStr(sLine, "creativity makes an opening.", CompareMethod.Text) > 0 Then iAttackLines += 1
                    If InStr(sLine, "Steps up and...", CompareMethod.Text) Or InStr(sLine, " What a SAVE!!", CompareMethod.Text) Or InStr(sLine, " HE MISSED!", CompareMethod.Text) Then
                        iDelay = CInt(My.Settings.iPenaltyDelay)
                    End If
                End If
                ' Lines reading START are neither displayed nor scored, and they have no wait.
                If sLine <> "START" Then
                    ' Lines containing " -V- " are scored and waited on but not added to the
                    ' scrolling commentary.
                    If InStr(sLine, " -V- ", CompareMethod.Text) = 0 Then
                        ' The scroll window uses the bottom three, five or seven labels, depending
                        ' on iNoLines. The newest text goes into the lowest label in use and older
                        ' text moves up. Any other value of iNoLines shows no commentary.
                        Select Case iNoLines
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
                    'check for disallowed goals
                    If InStr(sLine, "No, the referee has disallowed it", CompareMethod.Text) > 0 Then
                        ' A disallowed goal takes one goal back from the side of the last move. It
                        ' also removes that scorer's latest minute, for example "(12), (40)"
                        ' becomes "(12)". A scorer with a single minute is removed from the list.
                        ' Exit For follows the RemoveAt at once, because continuing to enumerate a
                        ' List after changing it throws.
                        If lHomeTeamMove Then
                            iHomeGoals -= 1
                            iScorerIndex = 0
                            For Each oScorer In aScorers
                                If oScorer.sTeam = sHomeTeam And oScorer.sPlayer = sPlayer Then
                                    iPos = InStrRev(oScorer.sMins, ",", -1, CompareMethod.Text)
                                    If iPos > 0 Then
                                        oScorer.sMins = Microsoft.VisualBasic.Left(oScorer.sMins, iPos - 1)
                                    Else
                                        aScorers.RemoveAt(iScorerIndex)
                                    End If
                                    Exit For
                                End If
                                iScorerIndex += 1
                            Next
                        Else
                            iAwayGoals -= 1
                            iScorerIndex = 0
                            For Each oScorer In aScorers
                                If oScorer.sTeam = sAwayTeam And oScorer.sPlayer = sPlayer Then
                                    iPos = InStrRev(oScorer.sMins, ",", -1, CompareMethod.Text)
                                    If iPos > 0 Then
                                        oScorer.sMins = Microsoft.VisualBasic.Left(oScorer.sMins, iPos - 1)
                                    Else
                                        aScorers.RemoveAt(iScorerIndex)
                                    End If
                                    Exit For
                                End If
                                iScorerIndex += 1
                            Next
                        End If
                        ' The scorer labels are rebuilt from the list instead of edited. Entries
                        ' whose team equals the home name go to the home label, and all others go
                        ' to the away label.
                        labScore.Text = sHomeTeam & " " & Format(iHomeGoals, "#0") & " : " & Format(iAwayGoals, "#0") & " " & sAwayTeam
                        labHomeScorers.Text = ""
                        labAwayScorers.Text = ""
                        For Each oScorer In aScorers
                            If oScorer.sTeam = sHomeTeam Then
                                If Len(labHomeScorers.Text) > 0 Then labHomeScorers.Text = labHomeScorers.Text & ", "
                                labHomeScorers.Text = labHomeScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            Else
                                If Len(labAwayScorers.Text) > 0 Then labAwayScorers.Text = labAwayScorers.Text & ", "
                                labAwayScorers.Text = labAwayScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            End If
                        Next
                        iFlagLastGoal = -1
                    End If

                    ' A save counts as a shot on target for the side of the last move, and it
                    ' flags the stats box for redrawing.
                    If InStr(sLine, "It was SAVED by the goalkeeper.", CompareMethod.Text) > 0 Then
                        If lHomeTeamMove Then
                            iHomeShotsOnTarget += 1
                        Else
                            iAwayShotsOnTarget += 1
                        End If
                        iFlagLastGoal = -1
                    End If
                    ' A normal goal or an own goal is credited to the side of the last move. For
                    ' an own goal, sPlayer is the name tagged (OG) on the deflection line.
                    If InStr(sLine, "** He scores **", CompareMethod.Text) > 0 Or InStr(sLine, "Oh, no! An own goal!", CompareMethod.Text) > 0 Then
                        If lHomeTeamMove Then
                            iHomeGoals += 1
                            ' A goal is a shot on target too.
                            iHomeShotsOnTarget += 1
                            lNewScorer = True
                            For Each oScorer In aScorers
                                If oScorer.sTeam = sHomeTeam And oScorer.sPlayer = sPlayer Then
                                    oScorer.sMins = oScorer.sMins & ", (" & Format(iMinute, "#0") & ")"
                                    lNewScorer = False
                                    Exit For
                                End If
                            Next
                            ' lNewScorer is True when no entry exists yet for this player and side. A
                            ' repeat scorer gets the minute appended, for example "(12), (40)".
                            If lNewScorer Then aScorers.Add(New Goal("(" & Format(iMinute, "#0") & ")", sHomeTeam, sPlayer))
                        Else
                            iAwayGoals += 1
                            iAwayShotsOnTarget += 1
                            lNewScorer = True
                            For Each oScorer In aScorers
                                If oScorer.sTeam = sAwayTeam And oScorer.sPlayer = sPlayer Then
                                    oScorer.sMins = oScorer.sMins & ", (" & Format(iMinute, "#0") & ")"
                                    lNewScorer = False
                                    Exit For
                                End If
                            Next
                            If lNewScorer Then aScorers.Add(New Goal("(" & Format(iMinute, "#0") & ")", sAwayTeam, sPlayer))
                        End If
                        labScore.Text = sHomeTeam & " " & Format(iHomeGoals, "#0") & " : " & Format(iAwayGoals, "#0") & " " & sAwayTeam
                        labHomeScorers.Text = ""
                        labAwayScorers.Text = ""
                        For Each oScorer In aScorers
                            If oScorer.sTeam = sHomeTeam Then
                                If Len(labHomeScorers.Text) > 0 Then labHomeScorers.Text = labHomeScorers.Text & ", "
                                labHomeScorers.Text = labHomeScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            Else
                                If Len(labAwayScorers.Text) > 0 Then labAwayScorers.Text = labAwayScorers.Text & ", "
                                labAwayScorers.Text = labAwayScorers.Text & oScorer.sPlayer & " " & oScorer.sMins
                            End If
                        Next
                        iFlagLastGoal = -1
                    End If
                    ' Shots wide only flag a stats redraw; the shot itself was already counted on
                    ' the attack line.
                    If InStr(sLine, "The ball goes WIDE of the goal", CompareMethod.Text) > 0 Or InStr(sLine, "Ohhh, just inches WIDE!", CompareMethod.Text) > 0 Or InStr(sLine, "final whistle...", CompareMethod.Text) > 0 Then
                        iFlagLastGoal = -1
                    End If
                    ' iFlagLastGoal is -1 whenever a stat changed since the last refresh. It
                    ' starts at -1 so the first shown line draws the stats box, and it is set back
                    ' to 0 once redrawn.
                    If iFlagLastGoal <> 0 Then
                        FuncStats(labStat1, labStat2, iHomeGoals, iAwayGoals, iHomeShots, iAwayShots, iHomeShotsOnTarget, iAwayShotsOnTarget, iHomePossession, iAwayPossession)
                        iFlagLastGoal = 0
                    End If
                    ' The wait is a busy loop rather than a sleep. DoEvents keeps the form
                    ' painting and lets the Pause, Skip and Stop clicks run. Any of their request
                    ' flags ends the wait early, so the check below can act straight away.
                    dStartTime = Now
                    tsElapsed = Now - dStartTime
                    While tsElapsed.TotalMilliseconds < iDelay
                        tsElapsed = Now - dStartTime
                        My.Application.DoEvents()
                        If lPauseRequested Or lStopRequested Or lSkipRequested Then
                            Exit While
                        End If
                    End While
                    ' DisplayPenalties starts from the current line i and stops at iToLine, then
                    ' the match loop ends. Its waits are Thread.Sleep calls that do not look at
                    ' the request flags.
                    If lPenaltiesNeeded Then
                        DisplayPenalties(i, iToLine, sHomeTeam, sAwayTeam)
                        Exit For
                    End If
                End If 'anything other than START

                'exit if were at the end of game
                If InStr(sLine, "final whistle...", CompareMethod.Text) > 0 Then
                    Exit For
                End If
            End If 'message length > 0

            'quit the loop if someone has hit the STOP button

            If lPauseRequested Then
                lMatchPaused = True
                lPauseRequested = False
                ToolStripStatusLabel1.Text = "Viewing paused - please press play to resume"
                While lMatchPaused
                    My.Application.DoEvents()
                End While
                ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
                FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Playing")
            End If
            ' Skip ends only this match. The Play handler then moves on to the next match.
            If lSkipRequested Then
                ToolStripStatusLabel1.Text = "Skipping..."
                FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                lSkipRequested = False
                Exit For
            End If
            ' Stop leaves lStopRequested set, so that picPlay_Click can see it, reset to the first
            ' match and clear it.
            If lStopRequested Then
                ToolStripStatusLabel1.Text = "Stopping..."
                FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                Exit For
            End If
        Next
        ' A pause or skip asked for in the shoot-out or on the final whistle ends with this match.
        lPauseRequested = False
        lSkipRequested = False
        lWatchingMatch = False
        Return True
    End Function 'lWatchThisMatch

    ''' <summary>
    ''' Narrates a penalty shoot-out from aDisplay, starting on the line after iLine and ending
    ''' before iEnd or at the first empty entry. The kicks are the lines starting with "!!-". The
    ''' running score comes from the scored lines, and each kick takes four paced messages. It
    ''' blocks the UI thread with Thread.Sleep between messages, relying on DisplayLine's DoEvents
    ''' to paint each one first.
    ''' </summary>
    Private Sub DisplayPenalties(iLine As Integer, iEnd As Integer, sHomeTeam As String, sAwayTeam As String)
        iLine += 1
        Dim sText As String
        Dim sKickingPlayer As String
        Dim sResult As String
        Dim iHomeGoals As Integer = 0
        Dim iAwayGoals As Integer = 0
        Dim iColon As Integer
        Dim iCount As Integer
        ' sKickingPlayer is reset only here. A "!!-" line with none of the known phrases therefore
        ' keeps the previous kicker's name and shows "What happened?" as its result.
        sKickingPlayer = ""
        labScore.Text = sHomeTeam & " " & Format(iHomeGoals, "#0") & " : " & Format(iAwayGoals, "#0") & " " & sAwayTeam
        While iLine < iEnd
            If Len(aDisplay(iLine)) = 0 Then Exit While
            sText = aDisplay(iLine)
            ' iCount counts every line read, not only the kicks. An odd count is shown as a home
            ' kick and an even count as an away kick, so the alternation follows the order of
            ' lines in the block.
            iCount += 1
            If Microsoft.VisualBasic.Left(sText, 3) = "!!-" Then
                If InStr(sText, "SCORED PENALTY FOR", CompareMethod.Text) <> 0 Then
                    sResult = "Goal"
                    ' A scored line gives the taker in columns 11 to 25 and the running score
                    ' "h:a" from column 60. For example, "3:2" gives iColon 2, home 3 and away 2.
                    sKickingPlayer = Trim$(Microsoft.VisualBasic.Mid$(sText, 11, 15))
                    sText = Microsoft.VisualBasic.Mid$(sText, 60)

                    iColon = InStr(sText, ":", CompareMethod.Text)
                    If iColon > 0 Then
                        iHomeGoals = CType(Val(Microsoft.VisualBasic.Left(sText, iColon - 1)), Integer)
                        iAwayGoals = CType(Val(Microsoft.VisualBasic.Mid(sText, iColon + 1)), Integer)
                    End If

                ElseIf InStr(sText, "MISSED HIS PENALTY FOR", CompareMethod.Text) <> 0 Then
                    sResult = "Missed"
                    sKickingPlayer = Trim$(Microsoft.VisualBasic.Mid$(sText, 11, 15))
                ElseIf InStr(sText, "GK SAVED PENALTY FOR", CompareMethod.Text) <> 0 Then
                    sResult = "Saved"
                    ' A saved line carries the taker's name at columns 50 to 64 instead of 11 to
                    ' 25.
                    sKickingPlayer = Trim$(Microsoft.VisualBasic.Mid$(sText, 50, 15))
                Else
                    sResult = "Dunno"
                End If
                If Len(sKickingPlayer) = 0 Then
                    sKickingPlayer = "AN UKNOWN GUY"
                End If

                ' iCount / 2 equals Int(iCount / 2) only for even counts. For example, 4 / 2 = 2 =
                ' Int(2), while 3 / 2 = 1.5 and Int gives 1.
                If iCount / 2 = Int(iCount / 2) Then
                    DisplayLine(sKickingPlayer & " steps up to take a penalty for " & Trim$(sAwayTeam))
                Else
                    DisplayLine(sKickingPlayer & " steps up to take a penalty for " & Trim$(sHomeTeam))
                End If
                Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
                ' The build-up line is chosen from the second letter of the name. For "SMITH" the
                ' second letter is M, which gives "He looks really confident...". Names of one
                ' character or less get the Case Else text.
                If Len(sKickingPlayer) > 1 Then
                    Select Case UCase$(Mid(sKickingPlayer, 2, 1))
                        Case "A", "M", "Y"
                            sText = "He looks really confident..."
                        Case "B", "N", "Z"
                            sText = "He is looking very nervous - this doesn't look good..."
                        Case "C", "O", "."
                            sText = "He places the ball on the penalty spot..."
                        Case "D", "P", " "
                            sText = "He takes the long walk from the penalty circle..."
                        Case "E", "Q", ","
                            sText = "He looks like he is feeling the pressure..."
                        Case "F", "R", "-"
                            sText = "He places the ball on the spot..."
                        Case "G", "S"
                            sText = "The keeper is jumping around, arms in the air..."
                        Case "H", "T"
                            sText = "The keeper moves early..."
                        Case "I", "U"
                            sText = "He looks determined..."
                        Case "J", "V"
                            sText = "He's bricking it..."
                        Case "K", "W"
                            sText = "He carefully places the ball on the spot..."
                        Case "L", "X"
                            sText = "He's always very calm..."
                        Case Else
                            sText = "He doesn't normally take penalties..."
                    End Select
                Else
                    sText = "He doesn't normally take penalties..."
                End If
                DisplayLine(sText)
                Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
                ' The strike line is chosen from the first letter, so "SMITH" gives "A long run
                ' up...". Mid on an empty name returns an empty string, which falls to Case Else.
                Select Case UCase$(Mid(sKickingPlayer, 1, 1))
                    Case "A", "L", "W"
                        sText = "A short run-up, a little pause, and..."
                    Case "B", "M", "X"
                        sText = "He blasts it straight down the middle..."
                    Case "C", "N", "Y"
                        sText = "He tries to dink it over the keeper..."
                    Case "D", "O", "Z"
                        sText = "Beautifully taken, right towards the corner..."
                    Case "E", "P", "."
                        sText = "The keeper gets a touch..."
                    Case "F", "Q", ","
                        sText = "That's a poor shot..."
                    Case "G", "R", "-"
                        sText = "He's absolutely hammered it..."
                    Case "H", "S"
                        sText = "A long run up..."
                    Case "I", "T"
                        sText = "He goes for power..."
                    Case "J", "U"
                        sText = "He side foots it..."
                    Case "K", "V"
                        sText = "He waits for the keeper to commit..."
                    Case Else
                        sText = "It's a weak shot..."
                End Select
                DisplayLine(sText)
                Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
                ' The result wording is the same for both sides except for the team named after a
                ' goal. The score label is updated just before it is shown, so the new score and
                ' the result line appear together.
                If iCount / 2 = Int(iCount / 2) Then
                    Select Case sResult
                        Case "Goal"
                            sText = "GOAL!!! " & sKickingPlayer & " SCORES FOR " & Trim$(sAwayTeam) & "!!!"
                        Case "Missed"
                            sText = "OH NO - " & sKickingPlayer & " has missed!!!"
                        Case "Saved"
                            sText = "The keeper has saved the penalty!!!!"
                        Case Else
                            sText = "What happened?"
                    End Select
                Else
                    Select Case sResult
                        Case "Goal"
                            sText = "GOAL!!! " & sKickingPlayer & " SCORES FOR " & Trim$(sHomeTeam) & "!!!"
                        Case "Missed"
                            sText = "OH NO - " & sKickingPlayer & " has missed!!!"
                        Case "Saved"
                            sText = "The keeper has saved the penalty!!!!"
                        Case Else
                            sText = "What happened?"
                    End Select
                End If
                labScore.Text = sHomeTeam & " " & Format(iHomeGoals, "#0") & " : " & Format(iAwayGoals, "#0") & " " & sAwayTeam
                DisplayLine(sText)
                Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
            End If
            iLine = iLine + 1
        End While
        sText = "It's all over!!"
        DisplayLine(sText)
        Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
        ' IIf evaluates both branches and returns the home name only when home scored strictly
        ' more. Equal totals name the away side.
        sText = IIf(iHomeGoals > iAwayGoals, Trim$(sHomeTeam), Trim$(sAwayTeam)) & " win the penalty shoot-out!!!"
        DisplayLine(sText)
        Thread.Sleep(CType(My.Settings.iPenaltyDelay, Integer))
    End Sub 'DisplayPenalties
    ''' <summary>
    ''' Adds one line to the scrolling commentary, using the same label rotation as the match loop.
    ''' It then calls DoEvents so the text is painted before a caller's Thread.Sleep blocks the UI.
    ''' </summary>
    Private Sub DisplayLine(stext As String)
        Select Case iNoLines
            Case 3
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = stext
            Case 5
                labView6.Text = labView5.Text
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = labView2.Text
                labView2.Text = stext
            Case 7
                labView7.Text = labView6.Text
                labView6.Text = labView5.Text
                labView5.Text = labView4.Text
                labView4.Text = labView3.Text
                labView3.Text = labView2.Text
                labView2.Text = labView1.Text
                labView1.Text = stext
        End Select
        My.Application.DoEvents()
    End Sub
    Private Sub picPause_Click(sender As Object, e As EventArgs) Handles picPause.Click
        ' Only a replay in progress gets a pause request. The status text and the control states
        ' change either way.
        If lWatchingMatch Then
            lPauseRequested = True
        End If
        ToolStripStatusLabel1.Text = "Requesting pause..."
        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Paused")
    End Sub

    ''' <summary>
    ''' Has three paths: resume a paused match, play every remaining match in weekend mode, or play
    ''' just the current match. funcReadyToWatch is given a one-based match number, which is why it
    ''' receives iCurrentMatch + 1.
    ''' </summary>
    Private Sub picPlay_Click(sender As Object, e As EventArgs) Handles picPlay.Click

        ' The replay runs inside this handler: let go of the mouse, so that the other buttons
        ' take their own clicks while a match plays.
        picPlay.Capture = False
        ' This click happens inside the DoEvents of the pause loop in lWatchThisMatch. Clearing
        ' the flag and returning lets that loop, and the replay under it, carry on.
        If lMatchPaused Then
            lMatchPaused = False
        Else
            ' Weekend mode plays matches back to back from iCurrentMatch to the end of
            ' aMatchesToWatch. Between matches it waits iLongDelay with a blocking sleep. After
            ' the last match, iCurrentMatch goes back to 0.
            If lWeekendMode Then
                FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Off")
                While iCurrentMatch <= UBound(aMatchesToWatch)
                    ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
                    lWatchThisMatch(aMatchesToWatch(iCurrentMatch))
                    ' A stop ends the whole weekend run, moves back to the first match and clears
                    ' the request so the next Play starts afresh.
                    If lStopRequested Then
                        iCurrentMatch = 0
                        lStopRequested = False
                        ToolStripStatusLabel1.Text = ""
                        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                        FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
                        Exit Sub
                    End If
                    iCurrentMatch += 1
                    If iCurrentMatch <= UBound(aMatchesToWatch) Then
                        'lets get the next match read to watch
                        funcReadyToWatch(iCurrentMatch + 1)
                        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")

                    Else
                        ToolStripStatusLabel1.Text = ""
                        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                        iCurrentMatch = 0
                        Exit While
                    End If
                    Thread.Sleep(iLongDelay)
                End While
                FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
            Else

                FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Off")
                ToolStripStatusLabel1.Text = "Watching - Match #" & Format(iCurrentMatch + 1, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
                lWatchThisMatch(aMatchesToWatch(iCurrentMatch))
                ' Outside weekend mode one match plays and the selection moves to the next, or
                ' wraps back to 0 after the last. A stop also resets to the first match and clears
                ' the request.
                If Not lStopRequested Then
                    iCurrentMatch += 1
                    If iCurrentMatch <= UBound(aMatchesToWatch) Then
                        'lets get the next match read to watch
                        funcReadyToWatch(iCurrentMatch + 1)
                        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                    Else
                        ToolStripStatusLabel1.Text = ""
                        FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                        iCurrentMatch = 0
                    End If
                    FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
                Else
                    iCurrentMatch = 0
                    lStopRequested = False
                    ToolStripStatusLabel1.Text = ""
                    FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
                    FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
                End If
            End If
        End If
    End Sub

    Private Sub picSkip_Click(sender As Object, e As EventArgs) Handles picSkip.Click
        ' While a match plays, or a pause is pending, skip is only a request for the replay loop.
        ' Otherwise it moves the selection on, wrapping round. For example, with five matches,
        ' index 4 plus one exceeds UBound 4 and goes back to 0.
        If lWatchingMatch Or lPauseRequested Then
            lSkipRequested = True
            ToolStripStatusLabel1.Text = "Requesting skip..."
            FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Skipping")

        Else
            iCurrentMatch += 1
            If iCurrentMatch > UBound(aMatchesToWatch) Then iCurrentMatch = 0
            funcReadyToWatch(iCurrentMatch + 1)
            FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
            FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
        End If

    End Sub

    Private Sub picStop_Click(sender As Object, e As EventArgs) Handles picStop.Click
        ' Stop is only a request flag. lWatchThisMatch ends the match when it next checks, and the
        ' Play handler then resets to the first match.
        lStopRequested = True
        ToolStripStatusLabel1.Text = "Requesting stop..."
    End Sub

    ''' <summary>
    ''' Lays the form out relative to its current size. Assigning a Double to an Integer property
    ''' rounds it, so a width of 1000 with a 600-wide score label puts the label at 200. The
    ''' commentary labels 3 to 7 are all centred using labView3's width, and they sit at fixed
    ''' fractions of the height, the newest line lowest. The ten buttons sit 174 pixels above the
    ''' bottom edge, 80 pixels apart from the right.
    ''' </summary>
    Private Sub fMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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
        picPlay.Top = Me.Height - 174
        picPlay.Left = Me.Width - 810
        picPause.Top = Me.Height - 174
        picPause.Left = Me.Width - 730
        picSkip.Top = Me.Height - 174
        picSkip.Left = Me.Width - 650
        picStop.Top = Me.Height - 174
        picStop.Left = Me.Width - 570
        picLoad.Top = Me.Height - 174
        picLoad.Left = Me.Width - 490
        picSelect.Top = Me.Height - 174
        picSelect.Left = Me.Width - 410
        picFiles.Top = Me.Height - 174
        picFiles.Left = Me.Width - 330
        picStats.Top = Me.Height - 174
        picStats.Left = Me.Width - 250
        picSuperSnooper.Top = Me.Height - 174
        picSuperSnooper.Left = Me.Width - 170
        picSettings.Top = Me.Height - 174
        picSettings.Left = Me.Width - 90
        labStats.Top = Me.Height - 257
        labStat1.Top = Me.Height - 255
        labStat2.Top = Me.Height - 255
        My.Application.DoEvents()
    End Sub

    Private Sub picLoad_Click(sender As Object, e As EventArgs) Handles picLoad.Click
        ' While a replay runs, the button only beeps, so a new file cannot replace aDisplay under
        ' the running loop. The same guard opens Select, Files, Settings, Stats and SuperSnooper.
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        Dim sFile As String
        Dim sText As String
        ' Replacing a file already being viewed needs a Yes answer first.
        If lFileLoaded Then
            sText = "You are already viewing " & sLeagueLoaded & " league. Do you want to load a new ShowMatch file?"
            If MsgBox(sText, vbYesNo + vbQuestion, sProgTitle & " - Load a new ShowMatch File?") = vbNo Then Exit Sub
        End If
        With OpenFileDialog1
            .Title = "Select ShowMatch File"
            .Filter = "Zip Files|*.zip"
            .FileName = ""
            .Title = "Please locate ShowMatch zip file"
            If .ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            sFile = .FileName
        End With
        ' Cancelling the dialog or a failed unzip leaves the current state as it was. After a
        ' successful unzip the season is recorded, but only when the database is usable.
        If UnzipLeagueFile(sFile) Then
            lFileLoaded = True
            If lStatsAvailable Then RecordSeason()
        Else
            Exit Sub
        End If
        ' The SuperSnooper parse starts in the background only if no earlier parse is still
        ' running. lSuperSnooperLoaded is cleared first, so other code sees the parse as pending.
        If Not BackgroundWorker1.IsBusy Then
            lSuperSnooperLoaded = False
            BackgroundWorker1.RunWorkerAsync()
        End If

        Dim lShowDate As Boolean = True
        ' lShowDate is always True here, because a file has just been unzipped. When the display
        ' opens, the view resets to the first match.
        If LIoOpenDisplay(lShowDate) Then
            iCurrentMatch = 0
            funcReadyToWatch(iCurrentMatch + 1)
            FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
            FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
        End If
    End Sub

    ''' <summary>
    ''' Works out the season of the session just unzipped from the date of its Display file, asks
    ''' for it where it cannot (and the option allows), then records the league, season and session
    ''' in Dates, which the league list of Stats and SuperSnooper reads.
    ''' </summary>
    Private Sub RecordSeason()
        Dim sDir As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)
        ' Dir returns the first file in the folder matching Display.*. Its timestamp is what
        ' iDBGetSeason turns into a season number, and 0 means no season was found.
        Dim sDisplayFile As String = Dir(sDir & "\Display.*", FileAttribute.Normal)
        iSeasonNo = iDBGetSeason(FileDateTime(System.IO.Path.Combine(sDir, sDisplayFile)))
        If iSeasonNo = 0 And lSuperSnooperQuestions Then
            Dim oGetSeason As New fSSGetSeason
            With oGetSeason
                ' The session box is only asked for when the zip's name did not give it.
                .txtSession.Visible = (iSessionNo = 0)
                .labSession.Visible = .txtSession.Visible
                .ShowDialog()
                ' Val of an empty or non-numeric box gives 0, so a blank answer stores season 0.
                iSeasonNo = Val(.txtSeason.Text)
                If iSessionNo = 0 Then iSessionNo = Val(.txtSession.Text)
                ' Ticking the box turns the question off both for this run and in saved settings,
                ' so later loads skip it.
                If .chkGoAway.Checked Then
                    lSuperSnooperQuestions = False
                    My.Settings.lSuperSnooperQuestions = False
                    My.Settings.Save()
                End If
            End With
            oGetSeason.Close()
        End If
        ' The season is saved whether it was found from the date, typed in, or left as 0.
        dbSaveSeason(sDir, sDisplayFile)
    End Sub

    Private Sub picSelect_Click(sender As Object, e As EventArgs) Handles picSelect.Click
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        Dim sFile As String
        Dim lShowDate As Boolean = False
        ' Without a loaded file, Select behaves like Load but without the confirmation. With a
        ' file loaded it only reopens the display, with lShowDate False.
        If Not lFileLoaded Then
            With OpenFileDialog1
                .Title = "Select ShowMatch File"
                .Filter = "Zip Files|*.zip"
                .DefaultExt = ".Zip"
                .FileName = ""
                If .ShowDialog() = DialogResult.Cancel Then
                    Exit Sub
                End If
                sFile = .FileName
            End With
            If UnzipLeagueFile(sFile) Then
                lFileLoaded = True
                lShowDate = True
                If lStatsAvailable Then RecordSeason()
                If Not BackgroundWorker1.IsBusy Then
                    lSuperSnooperLoaded = False
                    BackgroundWorker1.RunWorkerAsync()
                End If

            Else
                Exit Sub
            End If
        End If

        If LIoOpenDisplay(lShowDate) Then
            iCurrentMatch = 0
            funcReadyToWatch(iCurrentMatch + 1)
            FuncTogglePlayControls(picPause, picPlay, picSkip, picStop, picFaster, picSlower, "Waiting")
            FuncToggleMainControls(picLoad, picSelect, picFiles, picStats, picSettings, picSuperSnooper, "Loaded")
        End If
    End Sub

    Private Sub picFiles_Click(sender As Object, e As EventArgs) Handles picFiles.Click
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        Dim oFiles As New fFiles
        ' The file list dialog is shown only when lIoGetTextFiles reports success. The form is
        ' closed and disposed either way.
        If lIoGetTextFiles(oFiles) Then
            oFiles.ShowDialog()
        End If
        oFiles.Close()
        oFiles.Dispose()
        oFiles = Nothing
    End Sub

    Private Sub picSettings_Click(sender As Object, e As EventArgs) Handles picSettings.Click
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        Dim oOptions As New fOptions
        With oOptions

            'populate my teams listbox
            If Not IsNothing(aMyTeams) Then
                For i As Integer = 0 To UBound(aMyTeams)
                    .lstTeams.Items.Add(aMyTeams(i))
                Next
            End If
            'load my background
            If Len(My.Settings.sMyBackground) > 0 Then
                Try
                    If Len(Dir(My.Settings.sMyBackground)) > 0 Then
                        .picDemo.BackgroundImage = Image.FromFile(My.Settings.sMyBackground)
                        .picDemo.BackgroundImageLayout = ImageLayout.Stretch
                    Else
                        .picDemo.BackgroundImageLayout = ImageLayout.None
                    End If
                Catch ex As Exception
                End Try
            End If
            'load my newsroom
            If Len(My.Settings.sMyNewsroom) > 0 Then
                Try
                    If Len(Dir(My.Settings.sMyNewsroom)) > 0 Then
                        .picDemo2.BackgroundImage = Image.FromFile(My.Settings.sMyNewsroom)
                    End If
                Catch ex As Exception
                End Try
            End If

            .labVersionNo.Text = My.Application.Info.Version.ToString
            .labPath.Text = My.Application.Info.DirectoryPath
            .LabScoreboard.BackColor = My.Settings.ScoreboardColour
            .LabScoreboard.ForeColor = My.Settings.ScoreboardFontColour
            .labClock.Parent = .picDemo
            .labClock.Top = 31
            .labClock.Left = 421
            .labClock.ForeColor = My.Settings.ClockFontColour
            .labUnhighlighted.Parent = .picDemo
            .labUnhighlighted.Top = 133
            .labUnhighlighted.Left = 105
            .labUnhighlighted.ForeColor = My.Settings.UnHighlightedFontColour
            .labHighlighted.Parent = .picDemo
            .labHighlighted.Top = 172
            .labHighlighted.Left = 105
            .labHighlighted.ForeColor = My.Settings.HighlightedFontColour
            .labStatBox.BackColor = My.Settings.StatBoxColour
            .labStatBox.ForeColor = My.Settings.StatBoxFontColour
            .txtShortDelay.Text = CType(My.Settings.iShortDelay, String)
            .txtLongDelay.Text = CType(My.Settings.iLongDelay, String)
            .txtPenaltyDelay.Text = My.Settings.iPenaltyDelay
            .chkWeekendMode.Checked = lWeekendMode
            ' FindString picks the first entry beginning with the line count, so 3, 5 or 7 selects
            ' the matching entry.
            .cboDisplayLines.SelectedIndex = .cboDisplayLines.FindString(Format(iNoLines, "0"))
            .txtNewsDeskDelay.Text = CType(My.Settings.iNewsDelay, String)
            .chkShowStats.Checked = My.Settings.lShowStats
            .labDbFileLocation.Text = sDBFileLocation
            .chkSuperSnooperQuestions.Checked = lSuperSnooperQuestions
            ' Backup is offered only when the database was created or opened at load.
            .cmdBackup.Enabled = lStatsAvailable
            .ShowDialog()
            FuncSetColours()
        End With
        oOptions.Close()
        oOptions.Dispose()
        oOptions = Nothing
    End Sub

    Private Sub picSlower_Click(sender As Object, e As EventArgs) Handles picSlower.Click
        ' Slower and faster change only this form's copies, not saved settings. Because the values
        ' are rounded to Integer, 1000 becomes 1250 and goes back to 1000, but 3 becomes 4 and
        ' then 3. A wait already in progress keeps the iDelay it started with.
        iShortDelay = iShortDelay * 1.25
        iLongDelay = iLongDelay * 1.25
    End Sub

    Private Sub picFaster_Click(sender As Object, e As EventArgs) Handles picFaster.Click
        iShortDelay = iShortDelay * 0.8
        iLongDelay = iLongDelay * 0.8
    End Sub

    Private Sub picStats_Click(sender As Object, e As EventArgs) Handles picStats.Click
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        If Not lStatsAvailable Then
            Beep()
            Exit Sub
        End If
        ' An empty key from sChooseLeagues means the chooser was cancelled.
        Dim sChosenLeagueKey As String
        Dim sLeagueName As String = ""
        Dim oSSChooseLeagues As New fSSChooseLeague
        oSSChooseLeagues.picStats.Visible = True
        sChosenLeagueKey = sChooseLeagues(oSSChooseLeagues, sLeagueName)
        oSSChooseLeagues.Close()
        oSSChooseLeagues = Nothing
        If Len(sChosenLeagueKey) = 0 Then
            Exit Sub
        End If

        ' The shared league key, session and season belong to the loaded file. They are saved here
        ' and written back after the stats dialog, so browsing another league leaves the replay's
        ' context unchanged.
        Dim sOldLeagueKey As String = sLeagueKey
        Dim iOldSessionNo As Integer = iSessionNo
        Dim iOldSeasonNo As Integer = iSeasonNo

        sLeagueKey = sChosenLeagueKey
        ' The stats dialog opens only when ldbGetLastSessionNo succeeds for the chosen league.
        If ldbGetLastSessionNo(sChosenLeagueKey) Then
            lProgControl = True
            oStats = New fStats
            oStats.Text = "View " & sLeagueName & " Stats"
            oStats.ShowDialog()
            oStats.Close()
            oStats = Nothing
        End If

        sLeagueKey = sOldLeagueKey
        iSessionNo = iOldSessionNo
        iSeasonNo = iOldSeasonNo
    End Sub

    Private Sub fMain_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' End stops the whole process straight after the database is closed, so nothing runs after
        ' this handler.
        If lStatsAvailable Then dbClose()
        End
    End Sub

    Private Sub picSuperSnooper_Click(sender As Object, e As EventArgs) Handles picSuperSnooper.Click
        If lWatchingMatch Then
            Beep()
            Exit Sub
        End If
        If Not lStatsAvailable Then
            Beep()
            Exit Sub
        End If
        'before we go in, make sure that the database has been properly initialised for SS
        DbSSInitialise()

        Dim sChosenLeagueKey As String
        Dim sLeagueName As String = ""
        Dim oSSChooseLeagues As New fSSChooseLeague
        oSSChooseLeagues.picSuperSnooper.Visible = True
        sChosenLeagueKey = sChooseLeagues(oSSChooseLeagues, sLeagueName)
        oSSChooseLeagues.Close()
        oSSChooseLeagues = Nothing
        If Len(sChosenLeagueKey) = 0 Then
            Exit Sub
        End If

        Dim sOldLeagueKey As String = sLeagueKey
        Dim iOldSessionNo As Integer = iSessionNo
        Dim iOldSeasonNo As Integer = iSeasonNo

        sLeagueKey = sChosenLeagueKey
        If ldbGetLastSessionNo(sChosenLeagueKey) Then
            oSuperSnooper = New fSuperSnooper
            ' With season 3 and session 7, the label reads "... It is now season 3, session 7
            ' (03/07)".
            oSuperSnooper.labCurrent.Text = sLeagueName & " League - It is now season " & Trim(Str(iSeasonNo)) & ", session " & Trim(Str(iSessionNo)) & " (" & Format(iSeasonNo, "00") & "/" & Format(iSessionNo, "00") & ")"
            oSuperSnooper.ShowDialog()
            oSuperSnooper.Close()
            oSuperSnooper = Nothing
        End If

        sLeagueKey = sOldLeagueKey
        iSessionNo = iOldSessionNo
        iSeasonNo = iOldSeasonNo
    End Sub


    ''' <summary>
    ''' Runs on a thread-pool thread, off the UI thread. lSuperSnooperLoaded becomes True when the
    ''' work ends, whether or not initialisation succeeded. lSuperSnooperAvailable tells which.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        lSuperSnooperLoaded = False
        lSuperSnooperAvailable = DbSSInitialise()
        If lSuperSnooperAvailable Then DbSSParseAllFiles()
        lSuperSnooperLoaded = True
    End Sub
    ''' <summary>
    ''' Fills the chooser with the display names of the league codes held in the database,
    ''' preselects the league of sLeagueKey, and shows the dialog. It returns the code of the chosen
    ''' name, or "" when the dialog's Tag is not "OK". sNewLeague comes back holding the chosen
    ''' display name.
    ''' </summary>
    Private Function sChooseLeagues(ByRef OssChooseLeagues As fSSChooseLeague, ByRef sNewLeague As String) As String
        ' A one-element array is handed to dbGetLeagues and then read back in full as the list of
        ' league codes.
        Dim aAllowedLeagues(0) As String
        Dim i As Integer
        Dim sThisLeague As String
        Dim sThisLeagueID As String
        With OssChooseLeagues
            Call dbGetLeagues(aAllowedLeagues)
            For i = 0 To UBound(aAllowedLeagues)
                sThisLeague = aAllowedLeagues(i)
                ' Codes not listed below are left out of the chooser. Under Option Compare Text
                ' the codes match whatever their case.
                Select Case sThisLeague
                    Case "BRU" 'Brunel   BRU
                        .cboLeague.Items.Add("Brunel")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Brunel"
                    Case "CHU" 'Churchill   CHU
                        .cboLeague.Items.Add("Churchill")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Churchill"
                    Case "CLO" 'Clough	        CLO
                        .cboLeague.Items.Add("Clough")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Clough"
                    Case "COP" 'Copenhagen	    COP
                        .cboLeague.Items.Add("Copenhagen")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Copenhagen"
                    Case "COV" 'Covid	        COV
                        .cboLeague.Items.Add("Covid")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Covid"
                    Case "DIS" 'Disraeli	DIS
                        .cboLeague.Items.Add("Disraeli")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Disraeli"
                    Case "DRA" 'Drake	        DRA
                        .cboLeague.Items.Add("Drake")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Drake"
                    Case "GIO" 'Giorgios	GIO
                        .cboLeague.Items.Add("Giorgios")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Giorgios"
                    Case "GLA" 'Gladstone	GLA
                        .cboLeague.Items.Add("Gladstone")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Gladstone"
                    Case "HOP" 'Hope    	HOP
                        .cboLeague.Items.Add("Hope")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Hope"
                    Case "JAC" 'Jackson	    JAC
                        .cboLeague.Items.Add("Jackson")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Jackson"
                    Case "LIV" 'Livingstone LIV
                        .cboLeague.Items.Add("Livingstone")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Livingstone"
                    Case "MES" 'Messi	    MES
                        .cboLeague.Items.Add("Messi")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Messi"
                    Case "MON" 'Montgomery	MON
                        .cboLeague.Items.Add("Montgomery")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Montgomery"
                    Case "MOO" 'Moore	    MOO
                        .cboLeague.Items.Add("Moore")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Moore"
                    Case "NEL" 'Nelson	    NEL
                        .cboLeague.Items.Add("Nelson")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Nelson"
                    Case "NEW" 'Newton	    NEW
                        .cboLeague.Items.Add("Newton")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Newton"
                    Case "PAL" 'Palmerston	PAL
                        .cboLeague.Items.Add("Palmerston")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Palmerston"
                    Case "PRE" 'Premier	    PRE
                        .cboLeague.Items.Add("Premier")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Premier"
                    Case "RAL" 'Raleigh	    RAL
                        .cboLeague.Items.Add("Raleigh")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Raleigh"
                    Case "RAM" 'Ramsay	    RAM
                        .cboLeague.Items.Add("Ramsay")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Ramsay"
                    Case "ROB" 'Robson	    ROB
                        .cboLeague.Items.Add("Robson")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Robson"
                    Case "SHA" 'Shakespeare	SHA
                        .cboLeague.Items.Add("Shakespeare")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Shakespeare"
                    Case "STE" 'Stephenson	STE
                        .cboLeague.Items.Add("Stephenson")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Stephenson"
                    Case "VET" 'Veterans	VET
                        .cboLeague.Items.Add("Veterans")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Veterans"
                    Case "VUL" 'Vulcano	    VUL
                        .cboLeague.Items.Add("Vulcano")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Vulcano"
                    Case "VIR" 'Virtual	    VIR
                        .cboLeague.Items.Add("Virtual")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Virtual"
                    Case "WEE" 'Weekend	    WEE
                        .cboLeague.Items.Add("Weekend")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Weekend"
                    Case "WEL" 'Wellington	WEL
                        .cboLeague.Items.Add("Wellington")
                        If aAllowedLeagues(i) = sLeagueKey Then sNewLeague = "Wellington"
                End Select
            Next
            ' FindString matches the start of an entry, ignoring case. It selects the current
            ' league if that league was among those listed.
            .cboLeague.SelectedIndex = .cboLeague.FindString(sNewLeague)
            .ShowDialog()
            sNewLeague = .cboLeague.Text
            sThisLeagueID = ""
            If .Tag <> "OK" Then
                Return ""
            End If
            ' The chosen display name maps back to its three-letter code. A name with no case here
            ' returns "", which callers treat as a cancel.
            Select Case sNewLeague
                Case "Brunel"
                    sThisLeagueID = "BRU"
                Case "Churchill"
                    sThisLeagueID = "CHU"
                Case "Clough"
                    sThisLeagueID = "CLO"
                Case "Copenhagen"
                    sThisLeagueID = "COP"
                Case "Covid"
                    sThisLeagueID = "COV"
                Case "Disraeli"
                    sThisLeagueID = "DIS"
                Case "Drake"
                    sThisLeagueID = "DRA"
                Case "Giorgios"
                    sThisLeagueID = "GIO"
                Case "Gladstone"
                    sThisLeagueID = "GLA"
                Case "Hope"
                    sThisLeagueID = "HOP"
                Case "Jackson"
                    sThisLeagueID = "JAC"
                Case "Livingstone"
                    sThisLeagueID = "LIV"
                Case "Messi"
                    sThisLeagueID = "MES"
                Case "Montgomery"
                    sThisLeagueID = "MON"
                Case "Moore"
                    sThisLeagueID = "MOO"
                Case "Nelson"
                    sThisLeagueID = "NEL"
                Case "Newton"
                    sThisLeagueID = "NEW"
                Case "Palmerston"
                    sThisLeagueID = "PAL"
                Case "Premier"
                    sThisLeagueID = "PRE"
                Case "Raleigh"
                    sThisLeagueID = "RAL"
                Case "Ramsay"
                    sThisLeagueID = "RAM"
                Case "Robson"
                    sThisLeagueID = "ROB"
                Case "Shakespeare"
                    sThisLeagueID = "SHA"
                Case "Stephenson"
                    sThisLeagueID = "STE"
                Case "Veterans"
                    sThisLeagueID = "VET"
                Case "Vulcano"
                    sThisLeagueID = "VUL"
                Case "Virtual"
                    sThisLeagueID = "VIR"
                Case "Weekend"
                    sThisLeagueID = "WEE"
                Case "Wellington"
                    sThisLeagueID = "WEL"
            End Select
        End With
        Return sThisLeagueID
    End Function

End Class

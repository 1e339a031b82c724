' Unpacks a league results zip into a working folder under My Documents named after the program.
' It then parses the Display.* match commentary into per-match statistics and shows the results
' desk and the text file tabs. UnzipLeagueFile must run first: it clears the folder of everything
' but .zip and .db files, extracts the archive, and sets the league name and session number from
' the display file's extension and the zip's name. LIoOpenDisplay then finds the display file and
' has lIoParsematches fill matches, aDisplay and the module counters, which become the welcome
' messages on the fLoad form. lIoGetTextFiles reads every file in the same folder into tabs on an
' fFiles form, choosing a reader by the file's name. The working folder and the module counters
' are the state these calls share.
Imports System.IO
Imports System.IO.Compression

Module FileOperations
    ''' <summary>
    ''' Module-level tallies for all matches in the last parsed display file. lIoParsematches zeroes
    ''' and fills them, and LIoOpenDisplay reads them for the welcome text. iMatch is also reused
    ''' after the dialog closes to count the matches chosen to watch.
    ''' </summary>
    Private iMatch As Integer
    Private iGoals As Integer
    Private iDisallowed As Integer
    Private iyellow As Integer
    Private ired As Integer
    Private iPenalties As Integer
    Private iInjuries As Integer

    ''' <summary>
    ''' iAllSeason counts injuries of 99 games, and the win and draw tallies come from each Final
    ''' Score line.
    ''' </summary>
    Private iAllSeason As Integer
    Private iOwnGoals As Integer
    Private ihomeWin As Integer
    Private iAwayWin As Integer
    Private iDraw As Integer

    ''' <summary>
    ''' Shows a message and returns False at the first step that fails. Returns True once the
    ''' archive is extracted and a display file is found in the working folder, which the other
    ''' public methods locate the same way.
    ''' </summary>
    Public Function UnzipLeagueFile(ByVal sZipFile As String) As Boolean
        Dim sFilepath As String
        Dim sMessage As String
        Dim sFile As String

        sFilepath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)

        ' Dir returns an empty string when the folder is absent, so zero length means the folder
        ' must be created.
        If Len(Dir(sFilepath, FileAttribute.Directory)) = 0 Then
            Try
                My.Computer.FileSystem.CreateDirectory(sFilepath)
            Catch ex As Exception
                sMessage = "ERROR: Unable to create working folder '" & sFilepath & "'. Unfortunately I am unable to proceed..."
                MsgBox(sMessage, MsgBoxStyle.Critical, sProgTitle)
                Return False
            End Try
        End If

        ' Checked again after creating, so a folder that still cannot be seen stops the load here
        ' rather than at extraction.
        If Len(Dir(sFilepath, FileAttribute.Directory)) = 0 Then
            sMessage = "ERROR: Unable to find working folder '" & sFilepath & "'. Unfortunately I am unable to proceed..."
            MsgBox(sMessage, MsgBoxStyle.Critical, sProgTitle)
            Return False
        End If

        If Len(Dir(sZipFile, FileAttribute.Normal)) = 0 Then
            sMessage = "ERROR: Unable to find supplied zip file '" & sZipFile & "'. Unfortunately I am unable to proceed..."
            MsgBox(sMessage, MsgBoxStyle.Critical, sProgTitle)
            Return False
        End If

        ' remove any files other than .zip and .db files in the working folder
        sFile = Dir(sFilepath & "\*.*", FileAttribute.Normal)
        ' Clearing earlier files matters because ZipFile.ExtractToDirectory throws if a file it
        ' would write already exists. .db files survive, which keeps the statistics database named
        ' after the program that LIoOpenDisplay looks for. Delete failures are ignored, which
        ' leaves extraction to report any clash.
        Do While Not Len(sFile) = 0
            ' Upper-casing makes the test ignore case, so 'league.Zip' and 'stats.Db' are both
            ' kept.
            If Not UCase(Right(sFile, 4)) = ".ZIP" And Not UCase(Right(sFile, 3)) = ".DB" Then
                Try
                    File.Delete(Path.Combine(sFilepath, sFile))
                Catch ex As Exception
                    ' do nothing
                End Try
            End If
            sFile = Dir()
        Loop

        Try
            ' Pumps pending window messages so the screen repaints before the extraction blocks
            ' the thread.
            My.Application.DoEvents()
            ZipFile.ExtractToDirectory(sZipFile, sFilepath)
        Catch ex As Exception
            ' Err.Number and Err.Description are filled from the exception just caught.
            sMessage = "ERROR: Unable to unzip the supplied file '" & sZipFile & "'. Unfortunately I am unable to proceed..." & vbNewLine & vbNewLine & _
                "The error is (" & Err.Number & ") " & Err.Description
            MsgBox(sMessage, MsgBoxStyle.Critical, sProgTitle)
            Return False
        End Try

        ' A file named Display with any extension must be among the extracted files, because its
        ' extension later picks the league.
        sFile = Dir(sFilepath & "\Display.*", FileAttribute.Normal)
        If Len(sFile) = 0 Then
            sMessage = "ERROR: The supplied file '" & sZipFile & "' does not contain a ShowMatch display file. Unfortunately I am unable to proceed..."
            MsgBox(sMessage, MsgBoxStyle.Critical, sProgTitle)
            Return False
        End If

        ' Sets sLeagueLoaded, sLeagueKey and lStatsAvailable from the last three characters of the
        ' path passed in.
        sLeagueLoaded = SIOGetLeague(Path.Combine(sFilepath & sFile))
        My.Application.DoEvents()

        ' The session number comes from the zip's file name, not from its contents.
        iSessionNo = iIOGetSession(sZipFile)

        Return True

    End Function

    ''' <summary>
    ''' Returns True only when the desk is closed with All Matches, Selected Matches or MyMatches,
    ''' after aMatchesToWatch has been rebuilt. A missing or unparseable display file, or any other
    ''' way of closing, returns False. lShowStats is ByRef, so the caller sees whether the stats
    ''' sequence was shown.
    ''' </summary>
    Public Function LIoOpenDisplay(ByRef lShowStats As Boolean) As Boolean

        Dim sPath As String
        Dim sFile As String
        Dim fShowResults As fLoad
        Dim oNewsroom As Image = Nothing
        Dim iOtherFiles As Integer
        Dim sBestGame As String
        Dim sMessage As String

        sPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)

        sFile = Dir(sPath & "\Display.*", FileAttribute.Normal)
        If Len(sFile) = 0 Then
            MsgBox("ERROR: Unable to locate a display file...", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical, sProgTitle)
            lFileLoaded = False
            Return False
        End If

        ' Parsing must succeed before the form is built, because the match list and the welcome
        ' figures come from matches and the module counters it fills.
        If Not lIoParsematches(sPath & "\" & sFile) Then
            sMessage = "ERROR: Unfortunately, the requested file '" & sPath & sFile & "' does not appear to be a legitimate ShowMatch file..."
            MsgBox(sMessage, MsgBoxStyle.Exclamation, sProgTitle)
            lFileLoaded = False
            Return False
        End If

        fShowResults = New fLoad
        With fShowResults

            ' The newsroom picture from settings is optional. An empty setting, a missing file or
            ' an unreadable image leaves the form's own background.
            If Len(My.Settings.sMyNewsroom) > 0 Then
                Try
                    If Len(Dir(My.Settings.sMyNewsroom, FileAttribute.Normal)) > 0 Then
                        oNewsroom = Image.FromFile(My.Settings.sMyNewsroom)
                        fShowResults.BackgroundImage = oNewsroom
                        fShowResults.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                Catch ex As Exception
                    ' nothing
                End Try
            End If

            ' iOtherFiles starts at -1 and drops by one for each recognised file found below, then
            ' rises by one for every file in the folder whose name lacks INDEX. The -1 offsets the
            ' display file found above. For example, 9 such files with three of the five known
            ' files present gives -1 - 3 + 9 = 5 other files.
            iOtherFiles = -1

            ' The results report is found as SuperSnooper finds it, by its upper-cased name.
            sFile = Dir(sPath & "\*.txt", FileAttribute.Normal)
            ' Stops at the first .txt whose upper-cased name starts with ASCII, or when Dir runs
            ' out and returns an empty string.
            Do Until Len(sFile) = 0 OrElse Left(UCase(sFile), 5) = "ASCII"
                sFile = Dir()
            Loop
            If Len(sFile) > 0 Then
                iOtherFiles = iOtherFiles - 1
            Else
                .picResult.BackgroundImage = My.Resources.cross_icon
            End If

            sFile = Dir(sPath & "\table.cmp", FileAttribute.Normal)
            If Len(sFile) > 0 Then
                iOtherFiles = iOtherFiles - 1
            Else
                .picTable.BackgroundImage = My.Resources.cross_icon
            End If

            sFile = Dir(sPath & "\trans*.txt", FileAttribute.Normal)
            If Len(sFile) > 0 Then
                iOtherFiles = iOtherFiles - 1
            Else
                .picTransfer.BackgroundImage = My.Resources.cross_icon
            End If

            sFile = Dir(sPath & "\aucres*.txt", FileAttribute.Normal)
            If Len(sFile) > 0 Then
                iOtherFiles = iOtherFiles - 1
            Else
                .picAuction.BackgroundImage = My.Resources.cross_icon
            End If

            ' The statistics database is named after the program title.
            sFile = Dir(sPath & "\" & sProgTitle & ".db", FileAttribute.Normal)
            If Len(sFile) > 0 Then
                iOtherFiles = iOtherFiles - 1
            Else
                .picStatsDB.BackgroundImage = My.Resources.cross_icon
            End If

            ' Names are upper-cased so the INDEX test below ignores case.
            sFile = UCase(Dir(sPath & "\*.*", FileAttribute.Normal))

            Do Until Len(sFile) = 0
                If Not sFile.Contains("INDEX") Then
                    iOtherFiles = iOtherFiles + 1
                End If

                sFile = Dir()
            Loop

            If iOtherFiles > 0 Then
                .labOther.Text = Trim(Str(iOtherFiles)) & " other files"
            Else
                .picOther.BackgroundImage = My.Resources.cross_icon
                .labOther.Text = "0 other files"
            End If

            ' The best match is the first one with the highest excitement index, since a later
            ' match must be strictly higher to replace it. If every index is 0, sBestGame stays
            ' Nothing and concatenates as an empty string.
            Dim iExcite As Integer = 0

            ' Entries are added in the order of matches, so a list index is also the match's
            ' position there, and aMatchesToWatch stores these indices.
            For Each oMatch In matches
                sMessage = oMatch.sHomeTeam & " vs " & oMatch.sAwayTeam
                .lstMatches.Items.Add(sMessage)
                If oMatch.iExcitementIndex > iExcite Then
                    iExcite = oMatch.iExcitementIndex
                    sBestGame = sMessage
                End If
            Next
            .labBestMatch.Text = "Best Match : " & sBestGame

            ' A True request can be turned off by the user's lShowStats setting, but a False
            ' request is never raised to True.
            If lShowStats = True Then
                lShowStats = My.Settings.lShowStats
            End If

            If lShowStats = True Then
                Dim iBlurb As Integer
                Randomize()
                ' Rnd returns a value in [0, 1), so Int(Rnd() * 2) + 1 is 1 or 2 with equal odds.
                iBlurb = Int(Rnd() * 2) + 1

                If iBlurb = 1 Then
                    sMessage = "And a huge welcome to ShowMatch2 from KickAbout"
                Else
                    ' TimeString is in 24-hour HH:mm:ss form, so its first two characters are the
                    ' hour; '14' falls in the afternoon branch.
                    If Val(Left(TimeString, 2)) < 12 Then      ' before midday
                        sMessage = "Good morning and welcome to KickAbout ShowMatch"
                    ElseIf Val(Left(TimeString, 2)) < 17 Then     ' before 5pm
                        sMessage = "Good afternoon and welcome to KickAbout ShowMatch"
                    Else
                        sMessage = "Good evening and a welcome to KickAbout ShowMatch"
                    End If
                End If

                ' sLeagueLoaded already begins with a space, as SIOGetLeague returns it, so no
                ' separator is added here.
                sMessage = sMessage & vbNewLine & vbNewLine &
                    "We now have the results for" & sLeagueLoaded

                .labWelcome1.Text = sMessage
                .labWelcome1.Visible = True

                ' These totals cover every match in the file, taken from the counters
                ' lIoParsematches reset and filled.
                sMessage = Trim(iMatch) & " Matches located..." & vbNewLine &
                    "    * " & Trim(iGoals) & " Goals" & vbNewLine &
                    "    * " & Trim(iDisallowed) & " Disallowed goals" & vbNewLine &
                    "    * " & Trim(iOwnGoals) & " Own goals" & vbNewLine

                .labWelcome2.Text = sMessage

                sMessage = "and..." & vbNewLine &
                    "    * " & Trim(iyellow) & " Yellow cards" & vbNewLine &
                    "    * " & Trim(ired) & " Red cards" & vbNewLine &
                    "    * " & Trim(iInjuries) & " Injuries" & vbNewLine

                ' One season-long injury gives a singular sentence, and more give the count.
                If iAllSeason > 0 Then
                    If iAllSeason = 1 Then
                        sMessage = sMessage &
                            "We are sorry to report that there was an horrendous injury in one of the matches."
                    Else
                        sMessage = sMessage &
                            "On a sickening day in football there were " & Trim(iAllSeason) & " career threatening injuries."
                    End If
                End If

                .labWelcome3.Text = sMessage

                ' The / operator divides as Double, so 30 goals over 8 matches formats as 3.75.
                sMessage = "And the stats..." & vbNewLine &
                    "    * " & Trim(ihomeWin) & " home wins" & vbNewLine &
                    "    * " & Trim(iAwayWin) & " away wins" & vbNewLine &
                    "    * " & Trim(iDraw) & " draws" & vbNewLine & vbNewLine &
                    "(Average goals per game = " & Format(iGoals / iMatch, "#0.00") & ")"

                .labWelcome4.Text = sMessage

                sMessage = "Welcome to" & sLeagueLoaded & vbNewLine & vbNewLine &
                    "What would you like to do?" & vbNewLine & vbNewLine &
                    "Most exciting is " & sBestGame

                .labWelcome5.Text = sMessage

                ' In this branch the timer, set to the user's news delay, takes over. The
                ' selection buttons are made visible only in the other branch.
                .myTimer.Interval = My.Settings.iNewsDelay
                .myTimer.Enabled = True

            Else
                sMessage = "Welcome to" & sLeagueLoaded & vbNewLine & vbNewLine & _
                    "What would you like to do?" & vbNewLine & vbNewLine & _
                    "Most exciting is " & sBestGame

                .labWelcome5.Text = sMessage

                .labWelcome5.Visible = True
                .lstMatches.Visible = True
                .btnAllMatches.Visible = True
                .btnAllMatches.Enabled = True
                .btnMyMatches.Visible = True
                ' MyMatches is offered only when aMyTeams holds at least one entry. The Nothing
                ' test comes first so UBound is never called on a missing array.
                .btnMyMatches.Enabled = aMyTeams IsNot Nothing AndAlso UBound(aMyTeams) > -1
                .btnSelectedMatches.Visible = True

            End If

            ' Modal, so the code below runs only after the form closes, and the form's Tag then
            ' names the choice.
            .ShowDialog()

            ' iMatch is reused as a write index, so afterwards it holds the number of matches
            ' chosen rather than the parsed count. All Matches stores 0, 1, 2 and so on, one per
            ' list entry.
            If .Tag = "All Matches" Then
                iMatch = 0
                For Each i In fShowResults.lstMatches.Items
                    ReDim Preserve aMatchesToWatch(iMatch)
                    aMatchesToWatch(iMatch) = iMatch
                    iMatch += 1
                Next
            ElseIf .Tag = "Selected Matches" Or .Tag = "MyMatches" Then
                ' Sized to one slot first so the array is never Nothing, and with no selection it
                ' holds a single 0. Otherwise each selected list index is stored in selection
                ' order.
                ReDim aMatchesToWatch(0)
                iMatch = 0
                For Each i In fShowResults.lstMatches.SelectedIndices
                    ReDim Preserve aMatchesToWatch(iMatch)
                    aMatchesToWatch(iMatch) = i
                    iMatch += 1
                Next
            Else
                ' The desk and the picture read for it are released, so the file is not held.
                fShowResults.Dispose()
                If oNewsroom IsNot Nothing Then oNewsroom.Dispose()
                Return False
            End If

        End With

        ' The form and the image are released only after the Tag has been read.
        fShowResults.Dispose()
        If oNewsroom IsNot Nothing Then oNewsroom.Dispose()
        fShowResults = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Reads the display file line by line, copies every line into aDisplay, and classifies each
    ''' line by the first marker text it contains. The ElseIf order decides the branch, so a PENALTY
    ''' line never reaches the later '** It's ' branch. Per-match counters are flushed into matches
    ''' at each START line and once more after the last line. Any exception, such as a non-numeric
    ''' Final Score, shows a message and returns False.
    ''' </summary>
    Private Function lIoParsematches(ByVal sFile As String) As Boolean

        ' The reader is opened before the Try, so a missing or locked file raises to the caller
        ' instead of producing the message below.
        Dim r As StreamReader = File.OpenText(sFile)
        Dim iRecordNo As Integer
        Dim iPos As Integer
        Dim sHomeTeam As String
        Dim sAwayTeam As String
        Dim iStartLine As Integer
        Dim lHomeTeam As Boolean,
            lBooking As Boolean,
            lOffence As Boolean

        ' reset all counters
        matches.Clear()

        Call db.dbInitialise()

        ' All totals restart, so a second file does not add to the first.
        iRecordNo = 0
        iMatch = 0
        iGoals = 0
        iDisallowed = 0
        iyellow = 0
        ired = 0
        iPenalties = 0
        iInjuries = 0
        iAllSeason = 0
        iOwnGoals = 0
        ihomeWin = 0
        iAwayWin = 0
        iDraw = 0

        Dim iExcitement As Integer
        Dim iFinalHome As Integer
        Dim iFinalAway As Integer
        Dim iHomeAttack As Integer,
            iAwayAttack As Integer
        Dim iHomeShotsOnTarget As Integer,
            iAwayShotsOnTarget As Integer,
            iHomeOwnGoalScored As Integer,
            iAwayOwnGoalScored As Integer
        Dim iHomePenalty As Integer,
            iAwayPenalty As Integer
        Dim iHomeCaution As Integer,
            iAwayCaution As Integer
        Dim iHomeDismissal As Integer,
            iAwayDismissal As Integer
        Dim iHomeInjury As Integer,
            iAwayInjury As Integer

        iExcitement = 0

        ' aDisplay is rebuilt from scratch. Slot 0 stays empty, so aDisplay(n) is the n-th line
        ' read, matching iRecordNo and the iStartLine values stored with matches.
        ReDim aDisplay(0)

        Try

            Do While r.Peek() <> -1
                Dim line As String = r.ReadLine()
                iRecordNo = iRecordNo + 1
                ReDim Preserve aDisplay(iRecordNo)
                aDisplay(iRecordNo) = line

                ' A ' -V- ' line names a new fixture. iMatch counts these lines, so a match
                ' flushed later carries the number of the latest fixture seen.
                If line.Contains(" -V- ") Then
                    iMatch = iMatch + 1
                    iPos = InStr(line, " -V- ")
                    ' The home name is what lies between the ninth character and the separator.
                    ' With ' -V- ' at position 25, characters 10 to 24 are trimmed. The away name
                    ' is everything after the five-character separator.
                    sHomeTeam = Trim(Mid(Left(line, iPos - 1), 10))
                    sAwayTeam = Trim(Mid(line, iPos + 5))

                ElseIf line.Contains(" attack") Then
                    ' A possessive ' attack's' line is skipped entirely, so it is not counted as
                    ' an attack.
                    If line.Contains(" attack's") Then
                        Continue Do
                    ElseIf line.Contains(sHomeTeam) Then
                        lHomeTeam = True
                        iHomeAttack = iHomeAttack + 1
                    Else
                        lHomeTeam = False
                        iAwayAttack = iAwayAttack + 1
                    End If

                ElseIf line.Contains("** He scores **") Then
                    ' iExcitement sums weighted events for each match: score 7, own goal 9,
                    ' sending off 6, injury 5, booking 3, penalty 2, disallowed goal 2. For
                    ' example, two scores and a booking give 17. It resets at each START.
                    iExcitement = iExcitement + 7
                    If lHomeTeam = True Then
                        iHomeShotsOnTarget = iHomeShotsOnTarget + 1
                    Else
                        iAwayShotsOnTarget = iAwayShotsOnTarget + 1
                    End If

                ElseIf line.Contains("Oh, no! An own goal!") Then
                    ' An own goal is credited to the side of the last attack and takes one attack
                    ' back from that side's count.
                    iExcitement = iExcitement + 9
                    iOwnGoals = iOwnGoals + 1
                    If lHomeTeam Then
                        iHomeOwnGoalScored = iHomeOwnGoalScored + 1
                        iHomeAttack = iHomeAttack - 1
                    Else
                        iAwayOwnGoalScored = iAwayOwnGoalScored + 1
                        iAwayAttack = iAwayAttack - 1
                    End If

                ElseIf line.Contains("  *** GOAL FOR ") Then
                    ' Goals are counted from the announcement line, and a following disallowed
                    ' line takes one back.
                    iGoals = iGoals + 1

                ElseIf line.Contains("  No, the referee has disallowed it") Then
                    iDisallowed = iDisallowed + 1
                    iGoals = iGoals - 1
                    iExcitement = iExcitement + 2

                ElseIf line.Contains(" ** It's a PENALTY for ") Then
                    iExcitement = iExcitement + 2
                    If lHomeTeam = True Then
                        iHomePenalty = iHomePenalty + 1
                    Else
                        iAwayPenalty = iAwayPenalty + 1
                    End If

                ElseIf line.Contains("It was SAVED by the goalkeeper.") Then
                    ' Saved shots count as on target just as scores do, for the last attacking
                    ' side.
                    If lHomeTeam = True Then
                        iHomeShotsOnTarget = iHomeShotsOnTarget + 1
                    Else
                        iAwayShotsOnTarget = iAwayShotsOnTarget + 1
                    End If

                ElseIf line.Contains("  A player has been BOOKED") Then
                    iExcitement = iExcitement + 3
                    iyellow = iyellow + 1
                    ' The flag waits for the next '** It's ' line, which names the team. The
                    ' booking or dismissal goes home or away by whether that line holds the home
                    ' name.
                    lBooking = True

                ElseIf line.Contains("  A player has been SENT OFF!") Then
                    iExcitement = iExcitement + 6
                    ired = ired + 1
                    lOffence = True

                ElseIf line.Contains("** It's ") Then
                    ' If both flags are set, the booking is resolved first, and each flag is
                    ' cleared once it is used.
                    If lBooking Then
                        If line.Contains(sHomeTeam) Then
                            iHomeCaution = iHomeCaution + 1
                        Else
                            iAwayCaution = iAwayCaution + 1
                        End If
                        lBooking = False
                    ElseIf lOffence Then
                        If line.Contains(sHomeTeam) Then
                            iHomeDismissal = iHomeDismissal + 1
                        Else
                            iAwayDismissal = iAwayDismissal + 1
                        End If
                        lOffence = False
                    End If

                ElseIf line.Contains(" has been INJURED for ") Then
                    iExcitement = iExcitement + 5
                    iInjuries = iInjuries + 1
                    ' An injury of 99 games also counts as a season-long injury.
                    If line.Contains(" has been INJURED for 99 games") Then
                        iAllSeason = iAllSeason + 1
                    End If
                    If line.Contains(sHomeTeam) Then
                        iHomeInjury = iHomeInjury + 1
                    Else
                        iAwayInjury = iAwayInjury + 1
                    End If

                ElseIf line.Contains("****        Final Score        ****") Then
                    ' The score is on the line after the Final Score banner, so it is read here
                    ' and also stored in aDisplay, which keeps the indices in step with iRecordNo.
                    line = r.ReadLine()
                    iRecordNo = iRecordNo + 1
                    ReDim Preserve aDisplay(iRecordNo)
                    aDisplay(iRecordNo) = line

                    iPos = InStr(line, ":")
                    ' The two-character home score ends two places before the colon, and the away
                    ' score starts right after it. With ':' at position 9, characters 6-7 and
                    ' 10-11 are read. Assigning text to an Integer converts it, and text that is
                    ' not a number throws, which fails the whole parse.
                    If iPos > 3 Then
                        iFinalHome = Mid(line, iPos - 3, 2)
                        iFinalAway = Mid(line, iPos + 1, 2)

                        ' Equal scores count as a draw.
                        If iFinalHome > iFinalAway Then
                            ihomeWin = ihomeWin + 1
                        ElseIf iFinalAway > iFinalHome Then
                            iAwayWin = iAwayWin + 1
                        Else
                            iDraw = iDraw + 1
                        End If
                    End If

                ElseIf line = "START" Then
                    ' Before any fixture line the names are Nothing and Len gives 0, so a START
                    ' line there adds no match.
                    If Len(sHomeTeam) > 0 And Len(sAwayTeam) > 0 Then
                        matches.Add(New Match(iMatch, sHomeTeam, sAwayTeam, iStartLine, iExcitement))
                        Call db.dbAddStats(sHomeTeam, sAwayTeam, iFinalHome, iFinalAway,
                            iHomeAttack,
                            iAwayAttack,
                            iHomeShotsOnTarget,
                            iAwayShotsOnTarget,
                            iHomeOwnGoalScored,
                            iAwayOwnGoalScored,
                            iHomeCaution,
                            iAwayCaution,
                            iHomeDismissal,
                            iAwayDismissal,
                            iHomeInjury,
                            iAwayInjury,
                            iHomePenalty,
                            iAwayPenalty)
                    End If

                    ' iStartLine becomes the aDisplay index of this START line. It is stored
                    ' with the match that follows.
                    iStartLine = iRecordNo
                    ' Per-match counters and the excitement total restart for the next match.
                    iHomeAttack = 0
                    iAwayAttack = 0
                    iHomeShotsOnTarget = 0
                    iAwayShotsOnTarget = 0
                    iHomeOwnGoalScored = 0
                    iAwayOwnGoalScored = 0
                    iHomePenalty = 0
                    iAwayPenalty = 0
                    iHomeCaution = 0
                    iAwayCaution = 0
                    iHomeDismissal = 0
                    iAwayDismissal = 0
                    iHomeInjury = 0
                    iAwayInjury = 0

                    iExcitement = 0
                End If

            Loop

            ' The last match has no START after it, so it is flushed here without the name check.
            matches.Add(New Match(iMatch, sHomeTeam, sAwayTeam, iStartLine, iExcitement))
            Call db.dbAddStats(sHomeTeam, sAwayTeam, iFinalHome, iFinalAway,
                            iHomeAttack,
                            iAwayAttack,
                            iHomeShotsOnTarget,
                            iAwayShotsOnTarget,
                            iHomeOwnGoalScored,
                            iAwayOwnGoalScored,
                            iHomeCaution,
                            iAwayCaution,
                            iHomeDismissal,
                            iAwayDismissal,
                            iHomeInjury,
                            iAwayInjury,
                            iHomePenalty,
                            iAwayPenalty)

            lIoParsematches = True

        Catch e As Exception
            MsgBox("ERROR: There was an error whilst parsing the display file. the error was #" & Trim(Str(Err.Number)) & " : " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            lIoParsematches = False
        End Try

        ' Close the stream.
        r.Close()
        r = Nothing

    End Function

    ''' <summary>
    ''' Fills the tabs of the fFiles form from every file in the working folder; True is the only
    ''' value it returns. The fixed tabs start disabled, and each is enabled only if its file is
    ''' read without error. Names are upper-cased and matched by substring in the order below, so
    ''' the first pattern a name contains wins; a name holding both STAT and TABLE goes to the stats
    ''' tab. .DB and INDEX names are passed over, and any other unmatched file gets a new tab.
    ''' </summary>
    Public Function lIoGetTextFiles(ByRef oFiles As fFiles) As Boolean

        Dim sFilepath As String
        Dim sFile As String
        Dim TextBox1 As TextBox
        Dim nTab As TabPage
        Dim iPos As Integer

        sFilepath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)

        With oFiles
            .tabAuction.Enabled = False
            .tabExpired.Enabled = False
            .tabHighScorers.Enabled = False
            .tabResults.Enabled = False
            .tabRoller.Enabled = False
            .tabShowmatch.Enabled = False
            .tabStats.Enabled = False
            .tabSuspensions.Enabled = False
            .tabTable.Enabled = False
            .tabTransfers.Enabled = False
            .tabUnsold.Enabled = False

            sFile = UCase(Dir(sFilepath & "\*.*", FileAttribute.Normal))
            Do Until Len(sFile) = 0

                If InStr(sFile, ".DB") > 0 Then
                    ' do nothing for the moment
                ElseIf InStr(sFile, "ASCII") > 0 Then
                    ' Any name that contains ASCII anywhere is treated as the results report here.
                    .tabResults.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtResults)

                ElseIf InStr(sFile, "AUCRES") > 0 Then
                    .tabAuction.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtAuction)

                ElseIf InStr(sFile, "DISPLAY") > 0 Then
                    ' The display file is loaded word for word, without the '>' stripping used for
                    ' the other files.
                    .tabShowmatch.Enabled = lIoGetTextFileWithoutFormatting(sFilepath & "\" & sFile, .txtShowMatch)

                ElseIf InStr(sFile, "EXPIRE") > 0 Then
                    .tabExpired.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtExpired)

                ElseIf InStr(sFile, "HIGHSCOR") > 0 Then
                    .tabHighScorers.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtHighScorers)

                ElseIf InStr(sFile, "INDEX") > 0 Then
                    ' do nothing for now

                ElseIf InStr(sFile, "STAT") > 0 Then
                    .tabStats.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtStats)

                ElseIf InStr(sFile, "SUSP") > 0 Then
                    .tabSuspensions.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtSuspensions)

                ElseIf InStr(sFile, "TABLE") > 0 Then
                    ' The league table has its own reader, which rebuilds the columns.
                    .tabTable.Enabled = lIoGetLeagueTable(sFilepath & "\" & sFile, .txtTable)

                ElseIf InStr(sFile, "TRANS") > 0 Then
                    .tabTransfers.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtTransfers)

                ElseIf InStr(sFile, "UNSOLD") > 0 Then
                    .tabUnsold.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtUnsold)

                ElseIf InStr(sFile, "ROLL") > 0 Then
                    .tabRoller.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, .txtRoller)

                Else
                    nTab = New TabPage(sFile)

                    ' The tab caption drops a .TXT extension, so 'NEWS.TXT' becomes 'NEWS', while
                    ' other names keep their extension.
                    iPos = InStr(UCase(sFile), ".TXT")
                    If iPos > 0 Then
                        nTab.Text = Left(sFile, iPos - 1)
                    Else
                        nTab.Text = sFile
                    End If

                    .TabControl1.TabPages.Add(nTab)

                    TextBox1 = New TextBox
                    TextBox1.Dock = DockStyle.None
                    TextBox1.Multiline = True
                    TextBox1.ScrollBars = ScrollBars.Vertical

                    ' The new box copies the font, position and size of the results box, so added
                    ' tabs match it.
                    TextBox1.Font = .txtResults.Font

                    TextBox1.Top = .txtResults.Top
                    TextBox1.Left = .txtResults.Left
                    TextBox1.Height = .txtResults.Height
                    TextBox1.Width = .txtResults.Width

                    ' The tab is still added when the file cannot be read, only disabled.
                    nTab.Enabled = lIoGetTextFileWithFormatting(sFilepath & "\" & sFile, TextBox1)

                    nTab.Controls.Add(TextBox1)

                End If

                ' Get next text file
                sFile = UCase(Dir())

            Loop

        End With

        Return True

    End Function

    ''' <summary>
    ''' Appends each line to the box's existing text followed by a newline, so the box should start
    ''' empty. Everything up to and including the first '&gt;' is dropped when that '&gt;' comes
    ''' after the first character. 'abc&gt;Hello' becomes 'Hello', while '&gt;Hello' and lines with
    ''' no '&gt;' stay whole.
    ''' </summary>
    Private Function lIoGetTextFileWithFormatting(ByVal sFile As String, ByRef oTextBox As TextBox) As Boolean

        ' Opened before the Try, so a missing file raises to the caller.
        Dim r As StreamReader = File.OpenText(sFile)
        Dim iTemp As Integer

        Try
            Do While r.Peek() <> -1
                Dim line As String = r.ReadLine()
                iTemp = InStr(line, ">")
                If iTemp > 1 Then
                    line = Mid(line, iTemp + 1)
                End If
                oTextBox.Text = oTextBox.Text & line & vbNewLine
            Loop
            lIoGetTextFileWithFormatting = True
        Catch E As Exception
            lIoGetTextFileWithFormatting = False
        End Try

        ' Close the stream.
        r.Close()
        r = Nothing

    End Function

    ''' <summary>
    ''' Replaces the box's text with the whole file, unchanged.
    ''' </summary>
    Private Function lIoGetTextFileWithoutFormatting(ByVal sFile As String, ByRef oTextBox As TextBox) As Boolean

        Dim r As StreamReader = File.OpenText(sFile)

        Try
            oTextBox.Text = r.ReadToEnd
            lIoGetTextFileWithoutFormatting = True
        Catch E As Exception
            lIoGetTextFileWithoutFormatting = False
        End Try

        ' Close the stream.
        r.Close()
        r = Nothing

    End Function

    ''' <summary>
    ''' Turns a table file holding one value per line into fixed-width rows under DIVISION headers.
    ''' After two header lines, each team record is a name line, optionally preceded by a numeric
    ''' line that is skipped, then 15 value lines. Values 1 and 2 are dropped, the rest are
    ''' left-padded to column widths, and each row starts with its position within the division.
    ''' </summary>
    Private Function lIoGetLeagueTable(ByVal sFile As String, ByRef oTextBox As TextBox) As Boolean

        Dim r As StreamReader = File.OpenText(sFile)
        Dim sText As String
        Dim sMessage As String
        Dim iDivision As Integer
        Dim iPos As Integer
        Dim iField As Integer
        Dim iPrevPoints As Integer
        Dim cSpace As Char

        cSpace = Convert.ToChar(" ")

        Try

            ' The first two lines are read and discarded.
            For iField = 1 To 2
                If Not r.Peek() = -1 Then sText = r.ReadLine()
            Next

            iDivision = 0
            iPos = 1
            iPrevPoints = 0

            Do While Not r.Peek() = -1
                sMessage = r.ReadLine()
                ' A number where a name is expected is skipped, and the following line is taken as
                ' the name.
                If IsNumeric(sMessage) Then
                    If Not r.Peek() = -1 Then sMessage = r.ReadLine()
                End If

                For iField = 1 To 15
                    If Not r.Peek() = -1 Then
                        sText = r.ReadLine()
                        If iField = 1 Or iField = 2 Then
                            sText = ""
                        ElseIf iField >= 3 And iField <= 8 Or iField = 10 Or iField >= 11 And iField <= 13 Then
                            If Len(sText) < 3 Then sText = sText.PadLeft(3, cSpace)
                        ElseIf iField = 9 Then
                            If Len(sText) < 5 Then sText = sText.PadLeft(5, cSpace)
                        ElseIf iField = 14 Then
                            If Len(sText) < 6 Then sText = sText.PadLeft(5, cSpace)
                            ' The code treats a points value higher than the previous team's as
                            ' the start of a new division, so 12 followed by 40 opens the next
                            ' one. iPrevPoints starts at 0, so the first team with points opens
                            ' division 1.
                            If Val(sText) > iPrevPoints Then
                                iDivision = iDivision + 1
                                iPos = 1
                                ' A blank line separates divisions, but none is written before the
                                ' first.
                                If iDivision <> 1 Then oTextBox.Text = oTextBox.Text & vbNewLine
                                oTextBox.Text = oTextBox.Text &
                                    "   DIVISION " & Format(iDivision, "0") &
                                    "      PL WN DR LS GF GA   WN DR LS GF GA  PTS  DIF" & vbNewLine
                                oTextBox.Text = oTextBox.Text &
                                    "-- --------------- -- -- -- -- -- --   -- -- -- -- --  ---  ---" & vbNewLine
                            End If
                            iPrevPoints = Val(sText)
                        ElseIf iField = 15 Then
                            If Len(sText) < 6 Then sText = sText.PadLeft(5, cSpace)
                        End If
                        sMessage = sMessage & sText
                    End If
                Next

                ' Positions below 10 get a leading space, so single and double digits line up.
                If iPos < 10 Then
                    oTextBox.Text = oTextBox.Text & " "
                End If
                oTextBox.Text = oTextBox.Text & Format(iPos, "#0") & " " & sMessage & vbNewLine
                iPos = iPos + 1

            Loop

            lIoGetLeagueTable = True

        Catch E As Exception
            lIoGetLeagueTable = False
        End Try

        ' Close the stream.
        r.Close()
        r = Nothing

    End Function

    ''' <summary>
    ''' Takes the last three characters of the display file path, its extension, as the league key.
    ''' It returns the league's name with a leading space for the welcome text, so 'Display.BRU'
    ''' gives ' the Brunel league'. sLeagueKey is set in every case. An unknown key, or a path of
    ''' three characters or fewer, sets it to XXX, shows a warning and clears lStatsAvailable.
    ''' </summary>
    Private Function SIOGetLeague(ByVal sFile As String) As String

        lStatsAvailable = True

        If Len(sFile) > 3 Then
            sFile = Right(sFile, 3)
            sLeagueKey = sFile
            Select Case sFile

                ' Each known key returns at once, skipping the XXX check below, so lStatsAvailable
                ' stays True.
                Case "BRU"
                    Return (" the Brunel league")
                Case "CHU"
                    Return (" the Churchill league")
                Case "CLO"
                    Return (" the Clough league")
                Case "COP"
                    Return (" the Copenhagen league")
                Case "COV"
                    Return (" the Covid league")
                Case "DIS"
                    Return (" the Disraeli league")
                Case "DRA"
                    Return (" the Drake league")
                Case "GIO"
                    Return (" the Giorgios league")
                Case "GLA"
                    Return (" the Gladstone league")
                Case "HOP"
                    Return (" the Hope league")
                Case "JAC"
                    Return (" the Jackson league")
                Case "LIV"
                    Return (" the Livingstone league")
                Case "MES"
                    Return (" the Messi league")
                Case "MON"
                    Return (" the Montgomery league")
                Case "MOO"
                    Return (" the Moore league")
                Case "NEL"
                    Return (" the Nelson league")
                Case "NEW"
                    Return (" the Newton league")
                Case "PAL"
                    Return (" the Palmerston league")
                Case "PRE"
                    Return (" the Premier league")
                Case "RAL"
                    Return (" the Raleigh league")
                Case "RAM"
                    Return (" the Ramsay league")
                Case "ROB"
                    Return (" the Robson league")
                Case "SHA"
                    Return (" the Shakespeare league")
                Case "STE"
                    Return (" the Stephenson league")
                Case "VET"
                    Return (" the Veterans league")
                Case "VUL"
                    Return (" the Vulcano league")
                Case "VIR"
                    Return (" the Virtual league")
                Case "WEE"
                    Return (" the Weekend league")
                Case "WEL"
                    Return (" the Wellington league")
                Case Else
                    SIOGetLeague = " another exciting session"
                    sLeagueKey = "XXX"
            End Select
        Else
            SIOGetLeague = " another exciting session"
            sLeagueKey = "XXX"
        End If

        If sLeagueKey = "XXX" Then
            MsgBox("Debug: Unable to locate correct league for stat storage", MsgBoxStyle.Exclamation, sProgTitle)
            lStatsAvailable = False
        End If

    End Function

    ''' <summary>
    ''' Derives the session number from the zip file name alone. It tries three patterns in turn and
    ''' keeps the first nonzero result. Val reads leading digits and gives 0 for other text, so each
    ''' failure falls through to the next rule, and 0 after all three means unknown and shows a
    ''' warning.
    ''' </summary>
    Private Function iIOGetSession(ByVal sZipFile As String) As Integer

        Dim sSession As String
        Dim iPos As Integer

        iIOGetSession = 0

        ' The last four characters, the '.zip' extension, are dropped first.
        sZipFile = Left(sZipFile, Len(sZipFile) - 4)

        ' The directory part is cut at the later of the last backslash or the last slash.
        iPos = Math.Max(InStrRev(sZipFile, "\"), InStrRev(sZipFile, "/"))
        If iPos > 0 Then
            sZipFile = Mid(sZipFile, iPos + 1)
        End If

        ' 'shomes07.zip' becomes 'shomes07', which gives '07' and so 7.
        If Not InStr(UCase(sZipFile), "SHOMES") = 0 Then
            Try
                sSession = Mid(sZipFile, 7, 2) ' take the 'nn' from shomesnn.zip
                iIOGetSession = Val(sSession)
            Catch ex As Exception
                ' do nowt
            End Try
        End If

        If iIOGetSession = 0 Then
            Try
                ' 'league12' gives 12.
                sSession = Right(sZipFile, 2) ' take the last two characters of the name
                iIOGetSession = Val(sSession)
            Catch ex As Exception
                ' do nowt
            End Try
        End If

        If iIOGetSession = 0 Then
            Try
                ' 'weekA3' gives 'A3', which Val reads as 0, so this last rule yields 3.
                sSession = Right(sZipFile, 1) ' take the last character of the name
                iIOGetSession = Val(sSession)
            Catch ex As Exception
                ' do nowt
            End Try
        End If

        If iIOGetSession = 0 Then
            MsgBox("Unable to determine the session of this ShowMatch file so stats will not be properly recorded", MsgBoxStyle.Exclamation, sProgTitle)
        End If

    End Function

End Module

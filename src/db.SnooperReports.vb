' Imports ShowSoccer report text files into the SQLite database. DbSSParseSingleFile reads one
' file line by line and lets the first line pick a parse mode: international or representative
' squad, auction results, results round-up or private deals. It then turns each tagged,
' tab-separated row into calls to DbSSAddTeam, DbSSAddPlayer, DbSSMovePlayer and DbSSAddEvent, and
' a file whose header matches no mode is abandoned after its first line. In results mode the teams
' from the last score line and the last booking, sending-off or injury status carry over to the
' scorer lines that follow, so rows must arrive in report order. DbSSAddTeam fixes a name to 15
' characters, keys it by the current league and inserts a Teams row only when that key is new.
' Option Compare Text makes every string = comparison in this module case-insensitive.
Option Compare Text

Imports System.Data.SQLite
Imports System.IO
Imports System.IO.Compression

Partial Module db

    'ShowSoccer related database functions...

    Private Sub DbSSParseSingleFile(ByVal sfile As String)

        ' sfile must name an existing, readable file, because File.OpenText throws otherwise and
        ' nothing is parsed. The reader stays open for the whole loop and is closed once the loop
        ' ends.
        Dim stuFile As StreamReader = File.OpenText(sfile)
        Dim sLine As String
        Dim lineNo As Integer = 0
        ' Stays empty until the header is recognised. Every later line is dispatched on this
        ' value, and an unrecognised header ends the loop before the value is ever used.
        Dim sParseMode As String = ""

        ' Per-row player fields. Squad and auction rows clear these before parsing each row, so a
        ' missing field falls back to a blank or zero value instead of the previous row's value.
        Dim sPlayerName As String
        Dim sTeamName As String
        Dim iAge As Integer
        Dim iRating As Integer
        Dim sPlayerType As String
        Dim sPlayerCategory As String
        Dim lIsStar As Boolean

        Dim sFromTeamName As String
        ' In squad mode this is built once from the header and shared by every squad row. Auction
        ' and transfer rows overwrite it for each row.
        Dim sDescription As String = ""

        ' Match context for results mode. These live outside the loop, so a score line's teams and
        ' the latest card or injury status are still known when later <$SCORERS> lines are read.
        ' Both teams stay empty if a scorer line comes before any score line.
        Dim sHomeTeam As String = ""
        Dim sAwayTeam As String = ""
        Dim sHomeStatus As String = ""
        Dim sAwayStatus As String = ""
        ' Holds the text after the last space of a scorer entry, such as "12,45".
        Dim sGoalMinutes As String


        ' Peek returns -1 at end of stream, so an empty file runs no iterations and records
        ' nothing.
        Do While stuFile.Peek <> -1

            sLine = stuFile.ReadLine()
            lineNo += 1

            ' The header line alone decides the mode for the whole file. String.Contains is
            ' ordinal and case-sensitive, unlike the = comparisons governed by Option Compare
            ' Text.
            If lineNo = 1 Then 'first line is section header

                If sLine.Contains("INTERNATIONAL SQUAD") = True Then
                    sParseMode = "INTSQUAD"
                    ' The tag "<$SCORE HEAD>" is 13 characters long, so Mid from 14 drops it when
                    ' it opens the line.
                    If sLine.Contains("<$SCORE HEAD>") = True Then
                        sLine = Mid(sLine, 14)
                    End If
                    Dim iNoPos As Integer
                    ' Everything before the keyword is taken as the country. For "England
                    ' INTERNATIONAL SQUAD" the keyword starts at 9, Left takes "England " and Trim
                    ' gives "England", so each row's event reads "Selected for England squad". A
                    ' keyword at position 1 leaves no country, which gives "UNKNOWN".
                    iNoPos = InStr(sLine, "INTERNATIONAL SQUAD", CompareMethod.Text)
                    If iNoPos > 1 Then
                        sLine = Left(sLine, iNoPos - 1)
                        sDescription = Trim(sLine)
                    Else
                        sDescription = "UNKNOWN"
                    End If
                    sDescription = "Selected for " & sDescription & " squad"
                ElseIf sLine.Contains("REPRESENTATIVE SQUAD") = True Then
                    ' Same derivation as the international header, with a different keyword and a
                    ' " REP squad" suffix. Both headers share the INTSQUAD row parser.
                    sParseMode = "INTSQUAD"
                    If sLine.Contains("<$SCORE HEAD>") = True Then
                        sLine = Mid(sLine, 14)
                    End If
                    Dim iNoPos As Integer
                    iNoPos = InStr(sLine, "REPRESENTATIVE SQUAD", CompareMethod.Text)
                    If iNoPos > 1 Then
                        sLine = Left(sLine, iNoPos - 1)
                        sDescription = Trim(sLine)
                    Else
                        sDescription = "UNKNOWN"
                    End If
                    sDescription = "Selected for " & sDescription & " REP squad"
                ElseIf sLine.Contains("AUCTION RESULTS") = True Then
                    ' These three headers only select a mode; no description is derived from them.
                    sParseMode = "AUCTION"
                ElseIf sLine.Contains("RESULTS ROUND-UP") = True Then
                    sParseMode = "RESULTS"
                ElseIf sLine.Contains("PRIVATE DEALS") = True Then
                    sParseMode = "TRANSFER"
                Else  'header not supported so leave now
                    ' Exit Do skips straight to closing the file, so unsupported reports record
                    ' nothing.
                    Exit Do
                End If

            Else

                Select Case sParseMode

                    Case "INTSQUAD"

                        ' All row fields are cleared first, so the calls below still go ahead with
                        ' these defaults when a field is missing.
                        sPlayerName = ""
                        sPlayerType = ""
                        iAge = 0
                        iRating = 0
                        sPlayerCategory = ""
                        lIsStar = False
                        sTeamName = ""
                        ' Blank lines, and lines without the <$REPSQUAD> tag, are passed over
                        ' without any database call.
                        If Len(sLine) < 1 Then Exit Select
                        If sLine.Contains("<$REPSQUAD>") = True Then
                            ' Fields are separated by tabs and consumed left to right: two leading
                            ' fields are discarded, then come name, type, age-and-rating, category
                            ' and club. A step fires only when the text before the next tab is
                            ' non-empty (iPos > 1).
                            Dim iPos As Integer
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                sLine = Mid(sLine, iPos + 1)
                            End If
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                sLine = Mid(sLine, iPos + 1)
                            End If
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                sPlayerName = Left(sLine, iPos - 1)
                                sLine = Mid(sLine, iPos + 1)
                            End If
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                sPlayerType = Left(sLine, iPos - 1)
                                sLine = Mid(sLine, iPos + 1)
                            End If
                            ' Age and rating share one field. The first two characters are the
                            ' age, and Mid from 4 skips them plus one separator, leaving the
                            ' rating up to the tab. Val ignores leading blanks, so "24 13" and "24
                            ' 13" both give age 24 and rating 13, and a rating above 12 marks the
                            ' player as a star.
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                iAge = Val(Left(sLine, 2))
                                sLine = Mid(sLine, 4)
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    iRating = Val(Left(sLine, iPos - 1))
                                    If iRating > 12 Then
                                        lIsStar = True
                                    Else
                                        lIsStar = False
                                    End If
                                    sLine = Mid(sLine, iPos + 1)
                                End If
                            End If
                            ' An empty category field is stored as "---", and its tab is still
                            ' consumed so that the club field after it lines up.
                            iPos = InStr(sLine, vbTab, CompareMethod.Text)
                            If iPos > 1 Then
                                sPlayerCategory = Left(sLine, iPos - 1)
                                sLine = Mid(sLine, iPos + 1)
                            ElseIf iPos = 1 Then
                                sPlayerCategory = "---"
                                sLine = Mid(sLine, iPos + 1)
                            End If 'Added for guys with no club
                            ' Whatever follows the last tab is the club. A remainder of one
                            ' character or less leaves the team name blank, and the three calls
                            ' below still run with that blank name.
                            If Len(sLine) > 1 Then
                                sTeamName = sLine
                            End If
                            ' Called once per squad row. sDescription comes from the header, so
                            ' every player in the file gets the same event wording.
                            DbSSAddTeam(sTeamName)
                            DbSSAddPlayer(sPlayerName, sTeamName, sPlayerType, iAge, iRating, sPlayerCategory, lIsStar)
                            DbSSAddEvent(sTeamName, sPlayerName, sDescription, True)
                        End If

                    Case "AUCTION"

                        ' The first five lines of the file, header included, are preamble, so
                        ' auction rows are parsed from the sixth line on.
                        If lineNo > 5 Then 'only parse actual auction results, not list of players

                            sPlayerName = ""
                            sPlayerType = ""
                            iAge = 0
                            iRating = 0
                            sPlayerCategory = ""
                            lIsStar = False
                            sTeamName = ""
                            sDescription = ""
                            If Len(sLine) < 1 Then Exit Select
                            If sLine.Contains("<$AUCT TABLE>") = True Then

                                ' Two leading fields are discarded, and the third is the player
                                ' type.
                                Dim iPos As Integer
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sPlayerType = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                ' Auction rows order their fields differently from squad rows:
                                ' type, age and rating, player, team, price.
                                If iPos > 1 Then
                                    'resolve age & rating from the following:- 17  6 or 17  
                                    If IsNumeric(Left(sLine, 2)) Then
                                        ' Age and rating are read only when the field opens with
                                        ' two digits; otherwise iAge stays 0 and the age check
                                        ' below drops the row. For "17  6", Mid from 4 leaves " 6"
                                        ' and Val ignores the blank, so the rating is 6. For "17
                                        ' " the rating is 0.
                                        iAge = Val(Left(sLine, 2))
                                        sLine = Mid(sLine, 4) ' assumption is age followed by 2 spaces
                                        iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                        If iPos > 1 Then
                                            iRating = Val(Left(sLine, iPos - 1))
                                            If iRating > 12 Then
                                                lIsStar = True
                                            Else
                                                lIsStar = False
                                            End If
                                            sLine = Mid(sLine, iPos + 1)
                                        End If
                                    End If
                                End If

                                ' Next come the player name and then the buying team, each ending
                                ' at a tab.
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sPlayerName = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sTeamName = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                    ' Codes 40 and 41 are "(" and ")", so a bracketed team such as
                                    ' "(Rovers)" becomes "Rovers". iPos > 1 guarantees a non-empty
                                    ' name for the first Asc call.
                                    If Asc(Left(sTeamName, 1)) = 40 Then
                                        'remove brackets around team name
                                        sTeamName = Mid(sTeamName, 2)
                                        If Asc(Right(sTeamName, 1)) = 41 Then
                                            sTeamName = Left(sTeamName, Len(sTeamName) - 1)
                                        End If
                                    End If
                                End If

                                ' The price is read only when a tab follows it. A price ending in
                                ' K, such as "250K", becomes "Auction win by Rovers for 250K"; any
                                ' other price is kept as the bare price text.
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sDescription = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                    If Len(sDescription) > 0 Then
                                        If UCase(Right(sDescription, 1)) = "K" Then
                                            sDescription = "Auction win by " & Trim(sTeamName) & " for " & sDescription
                                        End If
                                    End If
                                End If

                                'Errant auctions have no age and cannot be parsed, so they are skipped
                                If iAge = 0 Or iAge = 99 Then
                                    ' Age 0 means the age field was missing or not numeric. Rows
                                    ' with age 0 or 99 make no database calls.
                                    Exit Select
                                End If

                                ' sPlayerCategory is always blank for auction rows, because
                                ' nothing in this branch sets it.
                                DbSSAddTeam(sTeamName)
                                DbSSAddPlayer(sPlayerName, sTeamName, sPlayerType, iAge, iRating, sPlayerCategory, lIsStar)
                                DbSSAddEvent(sTeamName, sPlayerName, sDescription, True)

                            End If

                        End If

                    Case "RESULTS"

                        ' Only the tenth line onward is parsed in results mode.
                        If lineNo > 9 Then 'only parse actual results, ignore half-time scores

                            If Len(sLine) < 1 Then Exit Select
                            ' Contains is case-sensitive, so only the exact "$SCORE LINE" marker
                            ' starts a new match. Clearing both statuses here keeps a card or
                            ' injury from the previous match off continuation lines in this one.
                            If sLine.Contains("$SCORE LINE") = True Then

                                sHomeStatus = ""
                                sAwayStatus = ""

                                ' The layout is tag, home team, score and away team, each followed
                                ' by a tab, and the score field is skipped. The away team is
                                ' captured only when a tab follows it; otherwise sAwayTeam keeps
                                ' its previous value.
                                Dim iPos As Integer
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                'parse for home team
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sHomeTeam = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                'parse for away team
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sAwayTeam = Left(sLine, iPos - 1)
                                    sLine = Mid(sLine, iPos + 1)
                                End If
                                ' These teams now apply to every <$SCORERS> line until the next
                                ' score line.
                                Exit Select
                            ElseIf sLine.Contains("FANS HAVE WALKED OUT") Then
                                Exit Select
                                ' 2013-08-12 - Don't let next line in the news item contaminate this news item.
                            ElseIf sLine.Contains("<$SCORERS>") = True Then

                                'Load scorers/booked player information

                                Dim iPos As Integer
                                ' A scorers line holds a home column and an away column separated
                                ' by a tab; the tag field is dropped first. Under Option Compare
                                ' Text, the prefix tests below ignore case.
                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                If iPos > 1 Then
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                ' iPos > 1 means a non-empty home column is present. Wind, pitch,
                                ' attendance and derby notes fall into empty branches, so they
                                ' record nothing.
                                If iPos > 1 Then

                                    If Left(sLine, 5) = "Wind:" Then

                                    ElseIf Left(sLine, 6) = "Pitch:" Then

                                    ElseIf Left(sLine, 4) = "Att " Then

                                    ElseIf sLine = "*Derby Game* " Then

                                    ElseIf Left(sLine, 6) = "bkd - " Then   'player's booked
                                        ' do separately to sent off to get 2 different messages
                                        sHomeStatus = "Yellow"
                                        ' The name sits between the six-character prefix and the
                                        ' first "(" on the line. For "bkd - J Smith (34)" the
                                        ' bracket is at 15, so Mid(7, 8) gives "J Smith " with its
                                        ' trailing space kept. sHomeStatus is set even when no
                                        ' bracket is found.
                                        iPos = InStr(sLine, "(", CompareMethod.Text)
                                        If iPos > 1 Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sHomeTeam, sPlayerName, "Booked in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        End If

                                    ElseIf Left(sLine, 6) = "off - " Then
                                        ' Same extraction as for bookings. The "Red" status lets
                                        ' indented lines that follow add further sent-off players.
                                        sHomeStatus = "Red"
                                        iPos = InStr(sLine, "(", CompareMethod.Text)
                                        If iPos > 1 Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sHomeTeam, sPlayerName, "Sent off in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        End If

                                    ElseIf Left(sLine, 6) = "Inj - " Then
                                        sHomeStatus = "Injured"
                                        iPos = InStr(sLine, "(", CompareMethod.Text)
                                        If iPos > 1 Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sHomeTeam, sPlayerName, "Injured in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        End If


                                    ElseIf Left(sLine, 6) = Space(6) Then
                                        ' A line starting with six spaces continues the last
                                        ' bkd/off/Inj list for this side, so the remembered status
                                        ' picks the wording. With no status set since the score
                                        ' line, nothing is recorded.
                                        iPos = InStr(sLine, "(", CompareMethod.Text)
                                        If iPos > 1 Then
                                            If sHomeStatus = "Yellow" Then
                                                sPlayerName = Mid(sLine, 7, iPos - 7)
                                                DbSSAddEvent(sHomeTeam, sPlayerName, "Booked in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                            ElseIf sHomeStatus = "Red" Then
                                                sPlayerName = Mid(sLine, 7, iPos - 7)
                                                DbSSAddEvent(sHomeTeam, sPlayerName, "Sent off in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                            ElseIf sHomeStatus = "Injured" Then
                                                sPlayerName = Mid(sLine, 7, iPos - 7)
                                                DbSSAddEvent(sHomeTeam, sPlayerName, "Injured in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                            End If
                                        End If

                                    Else
                                        ' Any other text is a scorer entry: the part after the
                                        ' last space is the list of minutes, and the rest is the
                                        ' name. "J Smith 12,45" gives "J Smith" and two minutes,
                                        ' so the event reads "Scored 2 goal(s) in Home vs Away".
                                        ' An entry with no space records nothing.
                                        sPlayerName = Left(sLine, iPos - 1)
                                        iPos = InStrRev(sPlayerName, " ", -1, CompareMethod.Text)
                                        If iPos > 0 Then
                                            sGoalMinutes = Mid(sPlayerName, (iPos + 1))
                                            sPlayerName = Left(sPlayerName, (iPos - 1))
                                            Dim iCountGoals As Integer = sGoalMinutes.Split(",").Length
                                            ' Str puts a leading blank before a positive number,
                                            ' and Trim removes it.
                                            DbSSAddEvent(sHomeTeam, sPlayerName, "Scored " & Trim(Str(iCountGoals)) & " goal(s) in " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        End If


                                    End If

                                    ' iPos was overwritten by the "(" or space search above, so
                                    ' the tab is searched for again to move on to the away column.
                                    iPos = InStr(sLine, vbTab, CompareMethod.Text)
                                    If iPos > 0 Then
                                        sLine = Mid(sLine, iPos + 1)
                                    End If
                                ElseIf iPos = 1 Then
                                    ' An empty home column is dropped too.
                                    sLine = Mid(sLine, 2)
                                End If

                                ' The away column is handled like the home one, except that it
                                ' runs to the end of the line. Events go to sAwayTeam while the
                                ' description still names the home team first. When no tab
                                ' followed the tag field, this whole remainder is treated as the
                                ' away column.
                                If Left(sLine, 5) = "Wind:" Then

                                ElseIf Left(sLine, 6) = "Pitch:" Then

                                ElseIf Left(sLine, 4) = "Att " Then

                                ElseIf sLine = "*Derby Game* " Then

                                ElseIf Left(sLine, 6) = "bkd - " Then   'player's booked
                                    ' do separately to sent off to get 2 different messages
                                    sAwayStatus = "Yellow"
                                    iPos = InStr(sLine, "(", CompareMethod.Text)
                                    If iPos > 1 Then
                                        sPlayerName = Mid(sLine, 7, iPos - 7)
                                        DbSSAddEvent(sAwayTeam, sPlayerName, "Booked in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                    End If

                                ElseIf Left(sLine, 6) = "off - " Then
                                    sAwayStatus = "Red"
                                    iPos = InStr(sLine, "(", CompareMethod.Text)
                                    If iPos > 1 Then
                                        sPlayerName = Mid(sLine, 7, iPos - 7)
                                        DbSSAddEvent(sAwayTeam, sPlayerName, "Sent off in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                    End If

                                ElseIf Left(sLine, 6) = "Inj - " Then
                                    sAwayStatus = "Injured"
                                    iPos = InStr(sLine, "(", CompareMethod.Text)
                                    If iPos > 1 Then
                                        sPlayerName = Mid(sLine, 7, iPos - 7)
                                        DbSSAddEvent(sAwayTeam, sPlayerName, "Injured in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                    End If


                                ElseIf Left(sLine, 6) = Space(6) Then
                                    ' Same continuation rule as the home side, driven by
                                    ' sAwayStatus.
                                    iPos = InStr(sLine, "(", CompareMethod.Text)
                                    If iPos > 1 Then
                                        If sAwayStatus = "Yellow" Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sAwayTeam, sPlayerName, "Booked in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        ElseIf sAwayStatus = "Red" Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sAwayTeam, sPlayerName, "Sent off in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        ElseIf sAwayStatus = "Injured" Then
                                            sPlayerName = Mid(sLine, 7, iPos - 7)
                                            DbSSAddEvent(sAwayTeam, sPlayerName, "Injured in match " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                        End If
                                    End If

                                Else
                                    ' With no tab to stop at, the whole remaining text is the
                                    ' scorer entry, split at its last space as on the home side.
                                    sPlayerName = sLine
                                    iPos = InStrRev(sPlayerName, " ", -1, CompareMethod.Text)
                                    If iPos > 0 Then
                                        sGoalMinutes = Mid(sPlayerName, (iPos + 1))
                                        sPlayerName = Left(sPlayerName, (iPos - 1))
                                        Dim iCountGoals As Integer = sGoalMinutes.Split(",").Length
                                        DbSSAddEvent(sAwayTeam, sPlayerName, "Scored " & Trim(Str(iCountGoals)) & " goal(s) in " & Trim(sHomeTeam) & " vs " & Trim(sAwayTeam), True)
                                    End If

                                End If

                            End If

                        End If

                    Case "TRANSFER"

                        ' The first three lines are preamble, so transfer rows are parsed from the
                        ' fourth line on.
                        If lineNo > 3 Then 'only parse actual transfer info, not mumbo-jumbo

                            ' sPlayerCategory and lIsStar are not cleared here because both are
                            ' assigned on every path below before they are used.
                            sPlayerName = ""
                            sPlayerType = ""
                            iAge = 0
                            iRating = 0
                            sFromTeamName = ""
                            sTeamName = ""
                            sDescription = ""


                            If Len(sLine) < 1 Then Exit Select
                            ' Only <$DUTCH7> rows are deals. Mid from 10 cuts off the
                            ' nine-character tag when it opens the line.
                            If sLine.Contains("<$DUTCH7>") = True Then

                                sLine = Mid(sLine, 10)

                                Dim iPos As Integer
                                ' Expected shape after the tag: "<seller> sold <player>
                                ' (<age>-<rating><type>) [S}] [R}] to <team> for <price>". For
                                ' "Rovers sold J Smith (24-11 GK) to City for 1.2M" this gives
                                ' seller "Rovers", player "J Smith", age 24, rating 11, type
                                ' "GK" and team "City".
                                iPos = InStr(sLine, " sold ", CompareMethod.Text)
                                ' " sold " is six characters, so Mid from iPos + 6 starts at the
                                ' player name. Without it the seller stays blank and the line is
                                ' parsed as if it began with the player.
                                If iPos > 0 Then
                                    sFromTeamName = Trim(Left(sLine, iPos - 1))
                                    sLine = Mid(sLine, iPos + 6)
                                End If

                                ' InStrRev takes the last "(", so any bracket inside the player's
                                ' name stays part of the name.
                                iPos = InStrRev(sLine, "(", -1, CompareMethod.Text)
                                If iPos > 0 Then
                                    sPlayerName = Trim(Left(sLine, iPos - 1))
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                ' Age is everything before the first hyphen after the bracket.
                                iPos = InStr(sLine, "-", CompareMethod.Text)
                                If iPos > 0 Then
                                    iAge = Val(Left(sLine, iPos - 1))
                                    sLine = Mid(sLine, iPos + 1)

                                    ' The rating is read from at most two characters after the
                                    ' hyphen. Val stops at the space for a one-digit rating, so "9
                                    ' GK)" gives 9 and leaves "GK)".
                                    iRating = Val(Left(sLine, 2))
                                    sLine = Mid(sLine, 3)

                                End If

                                ' Type is the text up to ")", trimmed.
                                iPos = InStr(sLine, ")", CompareMethod.Text)
                                If iPos > 0 Then
                                    sPlayerType = Trim(Left(sLine, iPos - 1))
                                    sLine = Mid(sLine, iPos + 1)
                                End If

                                ' Markers after the bracket are "S}", which sets the category to
                                ' "P/S", and "R}", which sets the star flag. Each marker is
                                ' consumed so that the next search starts after it, and each falls
                                ' back to "---" or False when absent. Unlike squad and auction
                                ' rows, the star flag here does not depend on the rating.
                                iPos = InStr(sLine, "S}", CompareMethod.Text)
                                If iPos > 0 Then
                                    sPlayerCategory = "P/S"
                                    sLine = Mid(sLine, iPos + 2)
                                Else
                                    sPlayerCategory = "---"
                                End If

                                iPos = InStr(sLine, "R}", CompareMethod.Text)
                                If iPos > 0 Then
                                    lIsStar = True
                                    sLine = Mid(sLine, iPos + 2)
                                Else
                                    lIsStar = False
                                End If

                                ' The destination team runs from after "to " up to " for ".
                                ' Without " for " the team stays blank, and the check below skips
                                ' the row.
                                iPos = InStr(sLine, "to ", CompareMethod.Text)
                                If iPos > 0 Then
                                    sLine = Mid(sLine, iPos + 3)
                                End If

                                iPos = InStr(sLine, " for ", CompareMethod.Text)
                                If iPos > 0 Then
                                    sTeamName = Trim(Left(sLine, iPos - 1))
                                End If

                                'This test removes the situation where a player is released as the parsing of the release is the same as a move to a club
                                'eg Gimme $<2.00M
                                'When really we want to exclude these entries (otherwise we get a not our player released so it is a transfer to)
                                'so we test that the destination team and the player name are both present
                                If Len(sTeamName) > 0 And Len(sPlayerName) > 0 Then
                                    ' DbSSMovePlayer gets both the seller and the buyer along with
                                    ' the parsed attributes, and the event is filed under the
                                    ' buying team.
                                    DbSSAddTeam(sTeamName)
                                    DbSSMovePlayer(sPlayerName, sFromTeamName, sTeamName, sPlayerType, iAge, iRating, sPlayerCategory, lIsStar)
                                    sDescription = "Transferred from " & Trim(sFromTeamName) & " to " & Trim(sTeamName)
                                    DbSSAddEvent(sTeamName, sPlayerName, sDescription, True)
                                End If
                            End If
                        End If

                End Select
            End If

        Loop

        ' Reached both at end of file and after an unsupported header, so either exit releases the
        ' file.
        stuFile.Close()
        stuFile = Nothing

    End Sub

    ''' <summary>
    ''' Adds a Teams row for the name under the current league unless its key already exists. Every
    ''' name is forced to exactly 15 characters: longer names are cut, and shorter ones are
    ''' right-padded with spaces, so "City" is stored as "City" followed by eleven spaces.
    ''' </summary>
    Public Sub DbSSAddTeam(ByVal sTeamName As String)

        'sanity check on string
        'Create team for passed name if one doesn't already exist
        'Assumes all checks have been completed to ensure unique sTeamName
        'and has been trimmed to a maximum of 15 characters

        'ensure TeamName is exactly leagal length
        If Len(sTeamName) > 15 Then sTeamName = Left(sTeamName, 15)
        If Len(sTeamName) < 15 Then sTeamName = sTeamName.PadRight(15, Microsoft.VisualBasic.ChrW(32))
        sTeamName = CheckSqlString(sTeamName)

        ' The key is the league key plus the upper-cased padded name. "City" and "CITY" therefore
        ' map to one team within a league, while the same name in another league gets its own row.
        Dim sTeamKey As String = sLeagueKey & UCase(sTeamName)


        ' The lookup tests only the key. The reader is closed on both branches before any other
        ' command runs.
        Dim sCheck As String = "Select TeamID FROM Teams WHERE TeamID = '" + sTeamKey + "' LIMIT 1;"
        Dim sqlCmd As SQLiteCommand = sqlCon.CreateCommand
        sqlCmd.CommandText = sCheck
        Dim sqlReader As SQLiteDataReader = sqlCmd.ExecuteReader
        If sqlReader.HasRows = True Then
            'team already exists so close reader
            sqlReader.Close()
        Else
            sqlReader.Close()
            'create new team record
            sCheck = "INSERT INTO Teams (TeamID, TeamName, League, Manager, Created, CreatedDate ) VALUES ('" & sTeamKey & _
            "', '" & sTeamName & "', '" & sLeagueKey & "', '" & Space(15) & "', '" & Format((iSeasonNo), "00") & Format(iSessionNo, "00") & "','" & Format(Now, "dd/MM/yy") & "');"
            ' Created joins season and session as two digits each, so season 3 and session 7 give
            ' "0307". CreatedDate uses day/month/two-digit year, with "/" replaced by the current
            ' culture's date separator, and Manager is filled with 15 spaces.
            Try
                sqlCmd = sqlCon.CreateCommand
                sqlCmd.CommandText = sCheck
                ' ExecuteReader runs the INSERT, and the empty reader is closed at once.
                sqlReader = sqlCmd.ExecuteReader
                sqlReader.Close()
            Catch ex As Exception
                ' A failed insert is shown in a message box and not rethrown, so the caller goes
                ' on to the next call whether or not the team was stored.
                MsgBox("Error whilst trying to create record for '" & sTeamName & "'", MsgBoxStyle.Exclamation, sProgTitle)
            End Try
        End If

    End Sub
End Module

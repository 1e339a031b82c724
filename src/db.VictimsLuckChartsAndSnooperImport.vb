' Draws statistics charts on the oStats form from the TeamStats table and prepares and runs the
' import of event text files. Each chart routine reads which radio button is checked on oStats and
' builds a SQLite query from it. The query is limited to the current league through an @League
' parameter bound to sLeagueKey and runs on the shared connection sqlCon. The routine then
' replaces its chart's single series with the rows returned. DbSSInitialise sets iNextSSEvent from
' the Events table, and DbSSParseAllFiles zeroes the import counters, calls DbSSDeleteEvents and
' passes each .txt file in the program's Documents folder to DbSSParseSingleFile. Option Compare
' Text makes the string comparisons in this file ignore case.
Option Compare Text

Imports System.Data.SQLite
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO

Partial Module db

    'global database variable

    'called from menu item or after importing latest match file
    Public Sub dbGetVictims(ByRef lThisSessionOnly As Boolean, ByRef lBest As Boolean, ByRef lIgnoreNonLeague As Boolean)
        ' Fills chtVictims with up to ten teams ranked by the discipline measure checked on
        ' oStats. When lThisSessionOnly is True only rows of session iSessionNo are read;
        ' otherwise each team's rows across every session of the league are summed into one value.
        Dim sSQL As String
        If lThisSessionOnly = True Then
            'now put together the rest of the SQL statement
            sSQL = "SELECT TeamName, "
            If oStats.rbVictimDP.Checked Then
                ' A red card weighs 10 and a yellow 4, so a team with 2 reds and 3 yellows against
                ' it scores 20 + 12 = 32 DPs.
                sSQL &= "(RedAgainst * 10) + (YellowAgainst * 4) as DPs "
            ElseIf oStats.rbVictimRedCards.Checked Then
                sSQL &= "RedAgainst "
            ElseIf oStats.rbVictimYellowCards.Checked Then
                sSQL &= "YellowAgainst "
            ElseIf oStats.rbVictimPenalties.Checked Then
                sSQL &= "PenaltiesReceived "
            ElseIf oStats.rbVictimInjuries.Checked Then
                sSQL &= "InjuriesReceived "
            End If
            ' The session number is written into the text with Str, which puts a leading space
            ' before a positive number, e.g. " 5". The league is passed as the @League parameter
            ' bound further down.
            sSQL &= "From TeamStats Where League = @League AND SessionNo = " & Str(iSessionNo)
            If lIgnoreNonLeague = True Then
                ' Leaves out rows flagged NonLeague, so only league fixtures are counted.
                sSQL &= " AND NonLeague = FALSE"
            End If
            ' The ORDER BY repeats the selected expression in descending order, so LIMIT 10 keeps
            ' the ten highest values.
            sSQL &= " ORDER BY "
            If oStats.rbVictimDP.Checked Then
                sSQL &= "(RedAgainst * 10) + (YellowAgainst * 4) desc "
            ElseIf oStats.rbVictimRedCards.Checked Then
                sSQL &= "RedAgainst desc "
            ElseIf oStats.rbVictimYellowCards.Checked Then
                sSQL &= "YellowAgainst desc "
            ElseIf oStats.rbVictimPenalties.Checked Then
                sSQL &= "PenaltiesReceived desc "
            ElseIf oStats.rbVictimInjuries.Checked Then
                sSQL &= "InjuriesReceived desc "
            End If
            sSQL &= "LIMIT 10;"
        Else
            'now put together the rest of the SQL statement
            sSQL = "SELECT TeamName, "
            If oStats.rbVictimDP.Checked Then
                sSQL &= "(SUM(RedAgainst) * 10) + (SUM(YellowAgainst) * 4) "
            ElseIf oStats.rbVictimRedCards.Checked Then
                sSQL &= "SUM(RedAgainst) "
            ElseIf oStats.rbVictimYellowCards.Checked Then
                sSQL &= "SUM(YellowAgainst) "
            ElseIf oStats.rbVictimPenalties.Checked Then
                sSQL &= "SUM(Penaltiesreceived) "
            ElseIf oStats.rbVictimInjuries.Checked Then
                sSQL &= "SUM(Injuriesreceived) "
            End If
            ' There is no session filter in this branch; the GROUP BY below folds all of a team's
            ' sessions into one row.
            sSQL &= "From TeamStats Where League = @League "
            If lIgnoreNonLeague = True Then
                sSQL &= " AND NonLeague = FALSE"
            End If
            sSQL &= " GROUP BY teamName " & " ORDER BY "
            If oStats.rbVictimDP.Checked Then
                ' Summing red cards before or after multiplying by 10 gives the same total, so
                ' this sorts by the same DP figure that is selected above.
                sSQL &= "SUM((RedAgainst) * 10) + (SUM(YellowAgainst) * 4) desc "
            ElseIf oStats.rbVictimRedCards.Checked Then
                sSQL &= "SUM(RedAgainst) desc "
            ElseIf oStats.rbVictimYellowCards.Checked Then
                sSQL &= "SUM(YellowAgainst) desc "
            ElseIf oStats.rbVictimPenalties.Checked Then
                sSQL &= "SUM(PenaltiesReceived) desc "
            ElseIf oStats.rbVictimInjuries.Checked Then
                sSQL &= "SUM(InjuriesReceived) desc "
            End If
            sSQL &= "LIMIT 10;"
        End If
        Dim sqlCom As SQLiteCommand
        Dim sqlRdr As SQLiteDataReader

        sqlCom = sqlCon.CreateCommand
        sqlCom.CommandText = sSQL
        ' Binds the current league key to @League; every query in this file takes the league this
        ' way.
        sqlCom.Parameters.AddWithValue("@League", sLeagueKey)

        'now fill the datareader
        sqlRdr = sqlCom.ExecuteReader()

        ' The chart is restyled on each call; it must already have a title at Titles(0) and a
        ' chart area at ChartAreas(0).
        With oStats.chtVictims
            .ChartAreas(0).BackColor = Color.Transparent
            .ChartAreas(0).AxisX.LabelStyle.Font = New Font("Arial", 8, FontStyle.Bold)
            .ChartAreas(0).Area3DStyle.Enable3D = True
            If oStats.rbVictimDP.Checked Then
                .Titles(0).Text = "DP's (10 most sinned against)"
            ElseIf oStats.rbVictimRedCards.Checked Then
                .Titles(0).Text = "Red Cards (10 most sinned against)"
            ElseIf oStats.rbVictimYellowCards.Checked Then
                .Titles(0).Text = "Yellow cards (10 most sinned against)"
            ElseIf oStats.rbVictimPenalties.Checked Then
                .Titles(0).Text = "Penalties conceded (10 most sinned against)"
            ElseIf oStats.rbVictimInjuries.Checked Then
                .Titles(0).Text = "Injuries caused (10 most sinned against)"
            End If
            ' Clearing and re-adding the series drops the points from the previous call, so the
            ' chart shows only this query's rows.
            .Series.Clear()
            .Series.Add("Discipline")
            .Series("Discipline").ChartType = DataVisualization.Charting.SeriesChartType.Doughnut
            .Series("Discipline").IsValueShownAsLabel = False
            .Series("Discipline")("PieLabelStyle") = "Outside"
            ' Labels sit outside the doughnut and show the team and its value, e.g. "TeamA (32)".
            .Series("Discipline").Label = "#VALX (#VALY)"
            .Series(0).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)

            While sqlRdr.Read
                Try
                    ' Rows whose value is zero or less get no slice. A value that can't be read as
                    ' an Int32, such as NULL, throws, and the empty Catch drops only that row.
                    If sqlRdr.GetInt32(1) > 0 Then
                        .Series("Discipline").Points.AddXY(sqlRdr.GetString(0), sqlRdr.GetInt32(1))
                    End If
                Catch ex As Exception
                    'ignore
                End Try
            End While
            'empty datareader
            sqlRdr.Close()
        End With
    End Sub

    Public Sub dbGetLuck(ByRef lThisSessionOnly As Boolean, ByRef lBest As Boolean, ByRef lIgnoreNonLeague As Boolean)
        ' Fills chtLuck with up to ten teams for the luck measure checked on oStats. If lBest is
        ' True it reads the favourable columns FlukeyFor, OwnGoalsReceived and AllShotsOnTarget;
        ' otherwise it reads FlukeyAgainst, OwnGoalsConceded and AllShotsOffTarget.
        ' lThisSessionOnly chooses a single session or per-team sums, as in dbGetVictims.
        Dim sSQL As String
        'let's check if user want single game information or amalgam stats
        If lThisSessionOnly = True Then
            If lBest = True Then
                'now put together the rest of the SQL statement
                sSQL = "SELECT TeamName, "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "FlukeyFor "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "OwnGoalsReceived "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "AllShotsOnTarget "
                End If
                sSQL &= "From TeamStats Where League = @League AND SessionNo = " & Str(iSessionNo)
                If lIgnoreNonLeague = True Then
                    sSQL &= " AND NonLeague = FALSE"
                End If
                sSQL &= " ORDER BY "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "FlukeyFor desc "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "OwnGoalsReceived desc "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "AllShotsOnTarget desc "
                End If
                sSQL &= "LIMIT 10;"
            Else
                'now put together the rest of the SQL statement
                sSQL = "SELECT TeamName, "
                ' Both branches sort in descending order, so the unlucky list puts the team with
                ' the largest unfavourable count first.
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "FlukeyAgainst "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "OwnGoalsConceded "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "AllShotsOffTarget "
                End If
                sSQL &= "From TeamStats Where League = @League AND SessionNo = " & Str(iSessionNo)

                If lIgnoreNonLeague = True Then
                    sSQL &= " AND NonLeague = FALSE"
                End If
                sSQL &= " ORDER BY "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "FlukeyAgainst desc "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    ' SQLite column names are not case sensitive, so OwnGoalsconceded matches the
                    ' OwnGoalsConceded column selected above.
                    sSQL &= "OwnGoalsconceded desc "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "AllShotsOffTarget desc "
                End If
                sSQL &= "LIMIT 10;"
            End If


        Else
            If lBest = True Then

                'now put together the rest of the SQL statement
                sSQL = "SELECT TeamName, "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "SUM(FlukeyFor) "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "SUM(OwnGoalsReceived) "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "SUM(AllShotsOnTarget) "
                End If
                sSQL &= " From TeamStats Where League = @League "

                If lIgnoreNonLeague = True Then
                    sSQL &= " AND NonLeague = FALSE"
                End If
                ' Grouping by team turns every session's row for that team into one summed value
                ' before the top ten are taken.
                sSQL &= " GROUP BY teamName " & " ORDER BY "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "SUM(FlukeyFor) desc "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "SUM(OwnGoalsReceived) desc "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "SUM(AllShotsOnTarget) desc "
                End If
                sSQL &= "LIMIT 10;"
            Else
                'now put together the rest of the SQL statement
                sSQL = "SELECT TeamName, "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "SUM(FlukeyAgainst) "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "SUM(OwnGoalsConceded) "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "SUM(AllShotsOffTarget) "
                End If
                sSQL &= " From TeamStats Where League = @League "
                If lIgnoreNonLeague = True Then
                    sSQL &= " AND NonLeague = FALSE"
                End If
                sSQL &= " GROUP BY teamName " & " ORDER BY "
                If oStats.rbLuckFlukey.Checked Then
                    sSQL &= "SUM(FlukeyAgainst) desc "
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    sSQL &= "SUM(OwnGoalsConceded) desc "
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    sSQL &= "SUM(AllShotsOffTarget) desc "
                End If
                sSQL &= "LIMIT 10;"
            End If
        End If

        Dim sqlCom As SQLiteCommand
        Dim sqlRdr As SQLiteDataReader

        sqlCom = sqlCon.CreateCommand
        sqlCom.CommandText = sSQL
        sqlCom.Parameters.AddWithValue("@League", sLeagueKey)

        'now fill the datareader
        sqlRdr = sqlCom.ExecuteReader()

        With oStats.chtLuck
            .ChartAreas(0).BackColor = Color.Transparent
            .ChartAreas(0).AxisX.LabelStyle.Font = New Font("Arial", 8, FontStyle.Bold)
            .ChartAreas(0).Area3DStyle.Enable3D = True
            ' The title follows lBest and the checked button, in the same way the query was
            ' chosen, so the caption names the column that was read.
            If lBest = True Then
                If oStats.rbLuckFlukey.Checked Then
                    .Titles(0).Text = "Flukey wins (10 luckiest teams)"
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    .Titles(0).Text = "Own goals received (10 luckiest teams)"
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    .Titles(0).Text = "All shots on target (10 luckiest teams)"
                End If
            Else
                If oStats.rbLuckFlukey.Checked Then
                    .Titles(0).Text = "Flukey losses (10 unluckiest teams)"
                ElseIf oStats.rbLuckOwnGoals.Checked Then
                    .Titles(0).Text = "Own goals conceded (10 unluckiest teams)"
                ElseIf oStats.rbLuckOnTarget.Checked Then
                    .Titles(0).Text = "Opponent all shots on target (10 unluckiest teams)"
                End If
            End If
            .Series.Clear()
            .Series.Add("Luck")
            .Series("Luck").ChartType = DataVisualization.Charting.SeriesChartType.Doughnut
            .Series("Luck").IsValueShownAsLabel = False
            .Series("Luck")("PieLabelStyle") = "Outside"
            .Series("Luck").Label = "#VALX (#VALY)"
            .Series(0).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)

            While sqlRdr.Read
                Try
                    ' Zero and unreadable values are skipped here in the same way as in
                    ' dbGetVictims.
                    If sqlRdr.GetInt32(1) > 0 Then
                        .Series("Luck").Points.AddXY(sqlRdr.GetString(0), sqlRdr.GetInt32(1))
                    End If
                Catch ex As Exception
                    'ignore
                End Try
            End While
            'empty datareader
            sqlRdr.Close()
        End With
    End Sub


    ''' <summary>
    ''' Draws one red column for each session of the league, in ascending session order, showing how
    ''' many matches are stored for it.
    ''' </summary>
    Public Sub dbGetDataCheck()
        ' Each match adds one to the rows of both its teams, so the session's total is halved, e.g.
        ' four rows of 1 give 4 / 2 = 2 matches.
        Dim sSQL As String = "SELECT SessionNo, SUM (Matches)/2 " & _
                                "FROM TeamStats Where League = @League GROUP BY SessionNo  " & _
                                "ORDER BY SessionNo asc;"


        ' SUM(Matches) and 2 are both integers, so SQLite divides without a fraction; an odd total
        ' such as 5 shows as 2.
        Dim sqlCom As SQLiteCommand
        Dim sqlRdr As SQLiteDataReader

        sqlCom = sqlCon.CreateCommand
        sqlCom.CommandText = sSQL
        sqlCom.Parameters.AddWithValue("@League", sLeagueKey)

        'now fill the datareader
        sqlRdr = sqlCom.ExecuteReader()

        With oStats.chtDataCheck
            ' Zero-width major grid lines hide the grid on both axes.
            .ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
            .ChartAreas(0).AxisY.MajorGrid.LineWidth = 0

            .ChartAreas(0).AxisY.Title = "Number of matches stored"
            .ChartAreas(0).AxisX.Title = "Session >>>"

            .ChartAreas(0).BackColor = Color.Transparent
            ' An interval of 1 labels every session number on the X axis, instead of letting the
            ' chart skip some.
            .ChartAreas(0).AxisX.Interval = 1
            .ChartAreas(0).AxisX.LabelStyle.Font = New Font("Arial", 8, FontStyle.Bold)
            .ChartAreas(0).AxisX.TitleFont = New Font("Arial", 8, FontStyle.Bold)
            .ChartAreas(0).AxisY.TitleFont = New Font("Arial", 8, FontStyle.Bold)
            .ChartAreas(0).AxisY.LabelStyle.Font = New Font("Arial", 8, FontStyle.Bold)

            .Series.Clear()
            .Series.Add("Matches")
            .Series("Matches").Color = Color.Red

            .Series("Matches").ChartType = DataVisualization.Charting.SeriesChartType.Column
            ' Each column prints its match count above it.
            .Series("Matches").IsValueShownAsLabel = True

            While sqlRdr.Read
                Try
                    ' The session number becomes X and the halved match total becomes Y. A row
                    ' that can't be read as two Int32 values is skipped.
                    .Series("Matches").Points().AddXY(sqlRdr.GetInt32(0), sqlRdr.GetInt32(1))

                Catch ex As Exception
                    'leave blank
                End Try
            End While
            'empty datareader
            sqlRdr.Close()
        End With
    End Sub

    Public Function DbSSInitialise() As Boolean
        'find EventID that next event table records can be inserted from
        Dim sSQL As String
        ' Sets iNextSSEvent to one more than the highest EventID in Events, e.g. a highest of 41
        ' gives 42, or to 1 when the table has no rows. Returns True on success, or shows a
        ' message and returns False when the maximum can't be read.
        Dim sqlCom As SQLiteCommand
        Dim sqlRdr As SQLiteDataReader

        ' This LIMIT 1 probe only checks whether Events has any row, so MAX is queried only when a
        ' row exists.
        sSQL = "SELECT EventID From Events LIMIT 1;"
        sqlCom = sqlCon.CreateCommand
        sqlCom.CommandText = sSQL
        sqlRdr = sqlCom.ExecuteReader()
        If sqlRdr.HasRows = True Then
            ' The probe's reader is closed before the second command runs on the same connection.
            sqlRdr.Close()
            sSQL = "SELECT MAX(EventID) From Events;"
            sqlCom = sqlCon.CreateCommand
            sqlCom.CommandText = sSQL
            sqlRdr = sqlCom.ExecuteReader()
            ' MAX returns a single row, so this loop body runs once.
            While sqlRdr.Read()
                Try
                    iNextSSEvent = sqlRdr.GetInt32(0) + 1
                Catch ex As Exception
                    ' The reader is closed here because Exit Function skips the close at the end.
                    DbSSInitialise = False
                    sqlRdr.Close()
                    MsgBox("Error trying to locate next eventID", MsgBoxStyle.Exclamation, sProgTitle)
                    Exit Function
                End Try
            End While
        Else
            ' With an empty table, numbering starts at 1.
            iNextSSEvent = 1

        End If
        ' Closes whichever reader is still open: the MAX reader, or the probe reader when the
        ' table was empty.
        sqlRdr.Close()
        DbSSInitialise = True

    End Function

    Public Sub DbSSParseAllFiles()
        ' The counters are zeroed before any file is read, so the totals cover this run alone.
        iSSPlayerUpdated = 0
        iSSPlayerAdded = 0
        iSSEventAdded = 0
        iSSErrors = 0
        'delete any existing items first
        DbSSDeleteEvents()

        ' Files are read from a folder named after sProgTitle inside the user's Documents folder.
        Dim sFolder As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, sProgTitle)
        'first process all files that do not begin with "ASCII"
        Dim f As String = Dir(sFolder & "\*.txt", FileAttribute.Normal)
        ' They are parsed in name order, as Windows lists them, whatever order Dir gives.
        Dim aFiles As New List(Of String)
        ' Dir returns a zero-length name once no more .txt files match, which ends the loop.
        While Len(f) > 0

            ' Names starting with ASCII in any letter case are held back for the second pass.
            If Left(UCase(f), 5) = "ASCII" Then
                'ignore
            Else
                aFiles.Add(f)
            End If
            f = Dir()
        End While
        ' An ordinal ignore-case sort compares character codes, so "match10.txt" comes before
        ' "match2.txt".
        aFiles.Sort(StringComparer.OrdinalIgnoreCase)
        For Each f In aFiles
            DbSSParseSingleFile(sFolder & "\" & f)
        Next
        'then process those that do
        Dim f1 As String = Dir(sFolder & "\*.txt", FileAttribute.Normal)
        ' Calling Dir with a pattern again restarts the search, so this pass sees every .txt file
        ' again. It parses only the ASCII-prefixed files, in the order Dir returns them, after all
        ' the others.
        While Len(f1) > 0
            If Left(UCase(f1), 5) = "ASCII" Then DbSSParseSingleFile(sFolder & "\" & f1)
            f1 = Dir()
        End While
    End Sub

End Module

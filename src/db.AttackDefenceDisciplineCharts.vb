' Fills four bar or column charts and one doughnut chart on the stats form with team rankings from
' the TeamStats table, ten teams at most per chart. Each public routine builds a SQL statement
' from its flags and the form's radio buttons and runs it on the shared connection sqlCon, with
' the shared sLeagueKey bound as @League. The shared iSessionNo sets the range: either that one
' session's rows, or every session up to and including it summed per team. Each returned row is
' fed into a chart series that was cleared just before. The attack and defence routines each run
' two queries in turn, closing the first reader before the second command is run on the same
' connection.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing

Partial Module db

    ''' <summary>
    ''' Draws two attack charts in turn: shot, on-target and goal totals on chtAttack, then goals as
    ''' a percentage of shots on chtSharpshooter. lThisSessionOnly picks one session or a running
    ''' total, lBest picks the top ten or the bottom ten, and lIgnoreNonLeague drops rows flagged
    ''' NonLeague. The three flags are only read, never assigned.
    ''' </summary>
    Public Sub dbGetAttackStats(ByRef lThisSessionOnly As Boolean, ByRef lBest As Boolean, ByRef lIgnoreNonLeague As Boolean)

        Dim sqlCmd As SQLiteCommand
        Dim sqlStatement As String
        Dim sqlDataReader As SQLiteDataReader
        Dim oChart As Chart

        ' The single-session branch reads each row's columns as stored, with no grouping. The
        ' cumulative branch below sums every session up to iSessionNo for each team.
        If lThisSessionOnly Then
            '***select attacks for just this session
            sqlStatement = "SELECT TeamName, ShotsFor, OnTargetFor, GoalsFor " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo = " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE"
            End If
            ' The sort column follows the radio buttons on the stats form. When neither shots
            ' option is checked, the ranking falls back to goals scored.
            If oStats.rbTotalShots.Checked Then
                sqlStatement = sqlStatement & " ORDER BY ShotsFor "
            ElseIf oStats.rbShotsOnTarget.Checked Then
                sqlStatement = sqlStatement & " ORDER BY OnTargetFor "
            Else
                sqlStatement = sqlStatement & " ORDER BY GoalsFor "
            End If
            ' For attack figures higher is better, so lBest sorts descending and LIMIT 10 then
            ' keeps the ten highest. With lBest False the ten lowest are kept.
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        Else
            '***provide a cumulative list of attacking ability, so select stats up to provided session no
            'and provide an aggregate total
            sqlStatement = "SELECT TeamName, SUM(ShotsFor), SUM(OnTargetFor), SUM(GoalsFor) " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo <= " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            ' Grouping by team makes each SUM a total across sessions, e.g. 5 goals in session 1
            ' and 3 in session 2 rank a team on 8 when iSessionNo is 2.
            sqlStatement = sqlStatement & " GROUP BY TeamName "
            'now order by the selected stat
            If oStats.rbTotalShots.Checked Then
                sqlStatement = sqlStatement & "ORDER BY SUM(ShotsFor) "
            ElseIf oStats.rbShotsOnTarget.Checked Then
                sqlStatement = sqlStatement & "ORDER BY SUM(OnTargetFor) "
            Else
                sqlStatement = sqlStatement & "ORDER BY SUM(GoalsFor) "
            End If
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        End If

        ' A new command is created for each query, so @League is bound afresh for whichever
        ' statement was just built.
        sqlCmd = sqlCon.CreateCommand
        sqlCmd.CommandText = sqlStatement
        sqlCmd.Parameters.AddWithValue("@League", sLeagueKey)
        sqlDataReader = sqlCmd.ExecuteReader

        oChart = oStats.chtAttack

        'format chart
        oChart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.Title = "Number of Shots/Goals >>>"
        oChart.ChartAreas(0).BackColor = Color.Transparent
        ' An interval of 1 puts a label on every category, so each of the up to ten team names is
        ' shown.
        oChart.ChartAreas(0).AxisX.Interval = 1
        oChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        oChart.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        'define series
        oChart.Series.Clear()
        oChart.Series.Add("Total shots")
        oChart.Series("Total shots").Color = Color.DeepPink
        oChart.Series("Total shots").ChartType = DataVisualization.Charting.SeriesChartType.Bar
        oChart.Series.Add("On target")
        oChart.Series("On target").Color = Color.Orange
        oChart.Series("On target").ChartType = DataVisualization.Charting.SeriesChartType.Bar
        oChart.Series.Add("Goals scored")
        oChart.Series("Goals scored").Color = Color.Red
        oChart.Series("Goals scored").ChartType = DataVisualization.Charting.SeriesChartType.Bar

        While sqlDataReader.Read
            Try
                ' Each row adds one point to every series under the same team name. If a value
                ' can't be read as a string or 32-bit integer, the exception is dropped and the
                ' row's remaining points are not added, so that team can show fewer than three
                ' bars.
                oChart.Series("Total shots").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(1))
                oChart.Series("On target").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(2))
                oChart.Series("Goals scored").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(3))
            Catch ex As System.Exception
            End Try
        End While
        ' Closing the reader here frees it before the conversion query is run on the same
        ' connection.
        sqlDataReader.Close()
        ' oChart is only a local reference to the form's chart, so releasing it leaves the chart
        ' and its points in place.
        oChart = Nothing

        '********************************************************************goals as % of shots*******************************************
        If lThisSessionOnly Then
            '***select conversion for just this session
            'only select if ShotsFor > 1, if shotsFor = 1 then conversion will be 100%, which distorts stats
            sqlStatement = "SELECT TeamName, cast (goalsFor * 100 / shotsfor as decimal (10,2)) as 'goals (%)' " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo = " & Str(iSessionNo) &
            " AND ShotsFor > 1"
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            ' Conversion is goals times 100 over shots, e.g. 3 goals from 12 shots ranks at 25.
            ' The same expression is repeated in ORDER BY so that rows sort on the value that is
            ' charted.
            sqlStatement = sqlStatement & " ORDER BY cast (goalsFor * 100 / shotsfor as decimal (10,2)) "
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        Else
            '***provide a cumulative list of conversion ability, so select stats up to provided session no
            'and provide an aggregate total
            'only select if ShotsFor > 1, if shotsFor = 1 then conversion will be 100%, which distorts stats
            sqlStatement = "SELECT TeamName, cast (SUM(goalsFor) * 100 / SUM(shotsfor) as decimal (10,2)) as 'goals (%)' " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo <= " & Str(iSessionNo) &
            " AND ShotsFor > 1 "
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & "AND NonLeague = FALSE "
            End If
            ' ShotsFor > 1 is tested per row before grouping, so a session with 0 or 1 shots adds
            ' nothing to either sum. The rate is the ratio of the sums, not an average of session
            ' rates, e.g. 4 goals from 10 shots and 2 goals from 10 shots give 600/20 = 30.
            sqlStatement = sqlStatement & " GROUP BY TeamName "
            'now order by conversion
            sqlStatement = sqlStatement & " ORDER BY cast (SUM(goalsFor) * 100 / SUM(shotsfor) as decimal (10,2)) "
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        End If

        sqlCmd = sqlCon.CreateCommand
        sqlCmd.CommandText = sqlStatement
        sqlCmd.Parameters.AddWithValue("@League", sLeagueKey)
        sqlDataReader = sqlCmd.ExecuteReader

        oChart = oStats.chtSharpshooter

        'format chart
        oChart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.Title = "Conversion %"
        oChart.ChartAreas(0).BackColor = Color.Transparent
        oChart.ChartAreas(0).AxisX.Interval = 1
        ' Team names along the bottom of this column chart are turned upright so that ten names
        ' fit; the bar charts keep the default angle.
        oChart.ChartAreas(0).AxisX.LabelStyle.Angle = -90
        oChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        oChart.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        'define series
        oChart.Series.Clear()
        oChart.Series.Add("Conversion")
        oChart.Series("Conversion").Color = Color.LightBlue
        oChart.Series("Conversion").ChartType = DataVisualization.Charting.SeriesChartType.Column
        ' Each team's percentage is printed on its column.
        oChart.Series("Conversion").IsValueShownAsLabel = True

        While sqlDataReader.Read
            Try
                ' As with the attack chart, a row that throws while being read adds no column and
                ' reading carries on with the next row.
                oChart.Series("Conversion").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(1))
            Catch ex As System.Exception
            End Try
        End While
        sqlDataReader.Close()
        oChart = Nothing

    End Sub

    ''' <summary>
    ''' Mirrors the attack routine for goals conceded: totals of shots, shots on target and goals
    ''' against on chtDefence, then the save percentage on ChtBestKeeper, using the same three
    ''' flags.
    ''' </summary>
    Public Sub dbGetDefenceStats(ByRef lThisSessionOnly As Boolean, ByRef lBest As Boolean, ByRef lIgnoreNonLeague As Boolean)

        Dim sqlCmd As SQLiteCommand
        Dim sqlStatement As String
        Dim sqlDataReader As SQLiteDataReader
        Dim oChart As Chart

        If lThisSessionOnly Then
            '***select defence for just this session
            sqlStatement = "SELECT TeamName, ShotsAgainst, OnTargetAgainst, GoalsAgainst " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo = " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            ' rbShotsSaved orders by OnTargetAgainst, the shots on target faced. If neither shots
            ' option is checked, goals against is used.
            If oStats.rbShotsConceded.Checked Then
                sqlStatement = sqlStatement & " ORDER BY ShotsAgainst  "
            ElseIf oStats.rbShotsSaved.Checked Then
                sqlStatement = sqlStatement & " ORDER BY OnTargetAgainst "
            Else
                sqlStatement = sqlStatement & " ORDER BY GoalsAgainst "
            End If
            ' Fewer conceded is better, so the direction is reversed from the attack ranking:
            ' lBest sorts ascending and keeps the ten teams that conceded least.
            sqlStatement = sqlStatement & IIf(lBest, " asc ", " desc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        Else
            '***provide a cumulative list of defensive ability, so select stats up to provided session no
            'and provide an aggregate total
            sqlStatement = "SELECT TeamName, SUM(ShotsAgainst), SUM(OnTargetAgainst), SUM(GoalsAgainst) " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo <= " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            sqlStatement = sqlStatement & " GROUP BY TeamName "
            'now order by the selected stat
            If oStats.rbShotsConceded.Checked Then
                sqlStatement = sqlStatement & "ORDER BY SUM(ShotsAgainst) "
            ElseIf oStats.rbShotsSaved.Checked Then
                sqlStatement = sqlStatement & "ORDER BY SUM(OnTargetAgainst) "
            Else
                sqlStatement = sqlStatement & "ORDER BY SUM(GoalsAgainst) "
            End If
            sqlStatement = sqlStatement & IIf(lBest, " asc ", " desc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        End If

        sqlCmd = sqlCon.CreateCommand
        sqlCmd.CommandText = sqlStatement
        sqlCmd.Parameters.AddWithValue("@League", sLeagueKey)
        sqlDataReader = sqlCmd.ExecuteReader

        oChart = oStats.chtDefence

        'format chart
        oChart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.Title = "Number of Shots/Goals >>>"
        oChart.ChartAreas(0).BackColor = Color.Transparent
        oChart.ChartAreas(0).AxisX.Interval = 1
        oChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        oChart.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        'define series
        oChart.Series.Clear()
        oChart.Series.Add("Shots conceded")
        oChart.Series("Shots conceded").Color = Color.Aqua
        oChart.Series("Shots conceded").ChartType = DataVisualization.Charting.SeriesChartType.Bar
        oChart.Series.Add("On-Target conceded")
        oChart.Series("On-Target conceded").Color = Color.RoyalBlue
        oChart.Series("On-Target conceded").ChartType = DataVisualization.Charting.SeriesChartType.Bar
        oChart.Series.Add("Goals conceded")
        oChart.Series("Goals conceded").Color = Color.MediumBlue
        oChart.Series("Goals conceded").ChartType = DataVisualization.Charting.SeriesChartType.Bar

        While sqlDataReader.Read
            Try
                oChart.Series("Shots conceded").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(1))
                oChart.Series("On-Target conceded").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(2))
                oChart.Series("Goals conceded").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(3))
            Catch ex As System.Exception
            End Try
        End While
        sqlDataReader.Close()
        oChart = Nothing


        '********************************************************************shots saved as % of shots on target*******************************************
        If lThisSessionOnly Then
            '***select shot saved % for just this session
            sqlStatement = "SELECT TeamName, cast ((OnTargetAgainst-GoalsAgainst) * 100 / OnTargetAgainst as decimal (10,2)) as 'Saved (%)' " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo = " & Str(iSessionNo) & " AND OnTargetAgainst > 0"
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            ' Saves are shots on target that did not go in. For example, 8 on target against with
            ' 2 goals gives 600/8 = 75. A team with no shots on target against has no rate and is
            ' left out, so it takes none of the ten places.
            sqlStatement = sqlStatement & " ORDER BY cast ((OnTargetAgainst-GoalsAgainst) * 100 / OnTargetAgainst as decimal (10,2)) "
            ' Unlike the conceded counts above, a higher save rate is better, so lBest sorts
            ' descending here, as in the attack charts.
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        Else
            '***provide a percentage of shots saved, so select stats up to provided session no 
            'and provide an aggregate total
            sqlStatement = "SELECT TeamName, cast (SUM((OnTargetAgainst-GoalsAgainst)) * 100 / SUM(OnTargetAgainst) as decimal (10,2)) as 'Saved (%)' " &
            "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo <= " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE "
            End If
            ' HAVING tests the summed on-target count after grouping, so a team is dropped only
            ' when it faced no shots on target in any counted session. This also keeps the
            ' division below from running with a zero divisor.
            sqlStatement = sqlStatement & " GROUP BY TeamName HAVING SUM(OnTargetAgainst) > 0 " &
                           " ORDER BY cast (SUM((OnTargetAgainst-GoalsAgainst)) * 100 / SUM(OnTargetAgainst) as decimal (10,2)) "
            sqlStatement = sqlStatement & IIf(lBest, " desc ", " asc ")
            sqlStatement = sqlStatement & "LIMIT 10;"
        End If

        sqlCmd = sqlCon.CreateCommand
        sqlCmd.CommandText = sqlStatement
        sqlCmd.Parameters.AddWithValue("@League", sLeagueKey)
        sqlDataReader = sqlCmd.ExecuteReader

        ' The save chart uses the same layout as chtSharpshooter: one labelled column per team
        ' with upright names.
        oChart = oStats.ChtBestKeeper

        'format chart
        oChart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 0
        oChart.ChartAreas(0).AxisY.Title = "Saves %"
        oChart.ChartAreas(0).BackColor = Color.Transparent
        oChart.ChartAreas(0).AxisX.Interval = 1
        oChart.ChartAreas(0).AxisX.LabelStyle.Angle = -90
        oChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        oChart.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        'define series
        oChart.Series.Clear()
        oChart.Series.Add("Saves")
        oChart.Series("Saves").Color = Color.LightGreen
        oChart.Series("Saves").ChartType = DataVisualization.Charting.SeriesChartType.Column
        oChart.Series("Saves").IsValueShownAsLabel = True

        While sqlDataReader.Read
            Try
                oChart.Series("Saves").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(1))
            Catch ex As System.Exception
            End Try
        End While
        sqlDataReader.Close()
        oChart = Nothing

    End Sub

    ''' <summary>
    ''' Draws a doughnut of up to ten teams on chtBadBoys for the discipline measure picked by the
    ''' form's radio buttons. Each ordering is descending, so the chart takes the teams with the
    ''' highest counts.
    ''' </summary>
    Public Sub dbGetBadBoys(ByRef lThisSessionOnly As Boolean, ByRef lBest As Boolean, ByRef lIgnoreNonLeague As Boolean)

        Dim sqlCmd As SQLiteCommand
        Dim sqlStatement As String
        Dim sqlDataReader As SQLiteDataReader
        Dim oChart As Chart

        If lThisSessionOnly Then
            '***select discipline for just this session
            sqlStatement = "SELECT TeamName, "
            If oStats.rbDPs.Checked Then
                ' DPs weight a red card as 10 and a yellow card as 4, e.g. 1 red and 3 yellows
                ' give 10 + 12 = 22.
                sqlStatement = sqlStatement & "(RedFor * 10) + (YellowFor * 4) as DPs "
            ElseIf oStats.rbRedCards.Checked Then
                sqlStatement = sqlStatement & "RedFor "
            ElseIf oStats.rbYellowCards.Checked Then
                sqlStatement = sqlStatement & "YellowFor "
            ElseIf oStats.rbPenaltiesConceded.Checked Then
                sqlStatement = sqlStatement & "PenaltiesConceded "
            ElseIf oStats.rbInjuriesCaused.Checked Then
                sqlStatement = sqlStatement & "InjuriesCaused "
            End If
            sqlStatement = sqlStatement & "From TeamStats " &
            "Where League = @League" &
            " AND SessionNo = " & Str(iSessionNo)
            If lIgnoreNonLeague Then 'only teams from the league being viewed, can be selected
                sqlStatement = sqlStatement & " AND NonLeague = FALSE"
            End If
            ' The ORDER BY chain repeats the same radio-button tests as the select list, so the
            ' sort matches the single value column that is read back as column 1.
            sqlStatement = sqlStatement & " ORDER BY "
            If oStats.rbDPs.Checked Then
                sqlStatement = sqlStatement & "(RedFor * 10) + (YellowFor * 4) desc "
            ElseIf oStats.rbRedCards.Checked Then
                sqlStatement = sqlStatement & "RedFor desc "
            ElseIf oStats.rbYellowCards.Checked Then
                sqlStatement = sqlStatement & "YellowFor desc "
            ElseIf oStats.rbPenaltiesConceded.Checked Then
                sqlStatement = sqlStatement & "PenaltiesConceded desc "
            ElseIf oStats.rbInjuriesCaused.Checked Then
                sqlStatement = sqlStatement & "InjuriesCaused desc "
            End If
            sqlStatement = sqlStatement & "LIMIT 10;"
        Else
            '***provide a cumulative list of discipline, so select stats up to provided session no
            'and provide an aggregate total
            sqlStatement = "SELECT TeamName, "
            If oStats.rbDPs.Checked Then
                ' In the cumulative branch the weights are applied to the summed cards, e.g. 1 red
                ' in one session and 2 yellows in another give 10 + 8 = 18.
                sqlStatement = sqlStatement & "(SUM(RedFor) * 10) + (SUM(YellowFor) * 4) "
            ElseIf oStats.rbRedCards.Checked Then
                sqlStatement = sqlStatement & "SUM(RedFor) "
            ElseIf oStats.rbYellowCards.Checked Then
                sqlStatement = sqlStatement & "SUM(YellowFor) "
            ElseIf oStats.rbPenaltiesConceded.Checked Then
                sqlStatement = sqlStatement & "SUM(PenaltiesConceded) "
            ElseIf oStats.rbInjuriesCaused.Checked Then
                sqlStatement = sqlStatement & "SUM(InjuriesCaused) "
            End If
            sqlStatement = sqlStatement & "From TeamStats " &
            "Where League = @League " &
            " AND SessionNo <= " & Str(iSessionNo)
            If lIgnoreNonLeague Then
                sqlStatement = sqlStatement & " AND NonLeague = FALSE"
            End If
            sqlStatement = sqlStatement & " GROUP BY teamName  ORDER BY "
            If oStats.rbDPs.Checked Then
                ' SUM(RedFor * 10) equals SUM(RedFor) * 10, so this orders by the same total as
                ' the selected DP column.
                sqlStatement = sqlStatement & "SUM((RedFor) * 10) + (SUM(YellowFor) * 4) desc "
            ElseIf oStats.rbRedCards.Checked Then
                sqlStatement = sqlStatement & "SUM(RedFor) desc "
            ElseIf oStats.rbYellowCards.Checked Then
                sqlStatement = sqlStatement & "SUM(YellowFor) desc "
            ElseIf oStats.rbPenaltiesConceded.Checked Then
                sqlStatement = sqlStatement & "SUM(PenaltiesConceded) desc "
            ElseIf oStats.rbInjuriesCaused.Checked Then
                sqlStatement = sqlStatement & "SUM(InjuriesCaused) desc "
            End If
            sqlStatement = sqlStatement & "LIMIT 10;"
        End If

        sqlCmd = sqlCon.CreateCommand
        sqlCmd.CommandText = sqlStatement
        sqlCmd.Parameters.AddWithValue("@League", sLeagueKey)
        sqlDataReader = sqlCmd.ExecuteReader

        oChart = oStats.chtBadBoys

        'format chart
        oChart.ChartAreas(0).BackColor = Color.Transparent
        oChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The title is written into Titles(0), so the chart must already carry at least one title.
        oChart.ChartAreas(0).Area3DStyle.Enable3D = True
        If oStats.rbDPs.Checked Then
            oChart.Titles(0).Text = "DP's (10 dirtiest teams)"
        ElseIf oStats.rbRedCards.Checked Then
            oChart.Titles(0).Text = "Red Cards (10 dirtiest teams)"
        ElseIf oStats.rbYellowCards.Checked Then
            oChart.Titles(0).Text = "Yellow cards (10 dirtiest teams)"
        ElseIf oStats.rbPenaltiesConceded.Checked Then
            oChart.Titles(0).Text = "Penalties conceded (10 dirtiest teams)"
        ElseIf oStats.rbInjuriesCaused.Checked Then
            oChart.Titles(0).Text = "Injuries caused (10 dirtiest teams)"
        End If

        'define series
        oChart.Series.Clear()
        oChart.Series.Add("Discipline")
        oChart.Series("Discipline").ChartType = DataVisualization.Charting.SeriesChartType.Doughnut
        oChart.Series("Discipline").IsValueShownAsLabel = False
        ' Outside places labels beside the slices. The #VALX (#VALY) label shows the team name
        ' followed by its value, e.g. a team with 22 DPs shows its name and then (22).
        oChart.Series("Discipline")("PieLabelStyle") = "Outside"
        oChart.Series("Discipline").Label = "#VALX (#VALY)"
        oChart.Series(0).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold)

        While sqlDataReader.Read
            Try
                ' Only positive values become slices, so teams with nothing to count are left out
                ' and the doughnut can have fewer than ten slices. A row that throws while being
                ' read is skipped like in the other charts.
                If sqlDataReader.GetInt32(1) > 0 Then oChart.Series("Discipline").Points.AddXY(sqlDataReader.GetString(0), sqlDataReader.GetInt32(1))
            Catch ex As System.Exception
            End Try
        End While
        sqlDataReader.Close()
        oChart = Nothing

    End Sub

End Module

' Records each played match in the TeamStats table and reads the running totals back as a report
' table. dbAddStats keeps one row per team for each league and session. It handles the home side
' first, then the away side with every For/Against pair swapped. A team's first match inserts its
' row; later matches add to the existing counters. dbgetgrid turns those rows into a DataTable
' whose columns depend on which radio button is checked on oStats, covering either the current
' session alone or the league's sessions summed. Both rely on the module-level sqlCon, sLeagueKey
' and iSessionNo being set before the call.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite


Partial Module db

    ''' <summary>
    ''' Each count is given from the home side's view. Because sHomeTeam is ByRef, the caller's
    ''' variable gets the CheckSqlString result. sAwayTeam is ByVal, so its caller keeps the value
    ''' it passed.
    ''' </summary>
    Public Sub dbAddStats(ByRef sHomeTeam As String, ByVal sAwayTeam As String, ByRef iHomeScore As Integer, ByRef iAwayScore As Integer, ByRef iHomeShots As Integer, ByRef iAwayShots As Integer, ByRef iHomeShotsOnTarget As Integer, ByRef iAwayShotsOnTarget As Integer, ByRef iHomeOwnGoalScored As Integer, ByRef iAwayOwnGoalScored As Integer, ByRef iHomeYellow As Integer, ByRef iAwayYellow As Integer, ByRef iHomeRed As Integer, ByRef iAwayRed As Integer, ByRef iHomeInjured As Integer, ByRef iAwayInjured As Integer, ByRef iHomePenalty As Integer, ByRef iAwayPenalty As Integer)

        Dim UniqueRecordNumber, sql As String
        Dim lNewTeamRecord As Boolean
        Dim lNonLeagueTeam As Boolean
        Dim lFlukeyHome As Boolean
        Dim lFlukeyAway As Boolean
        Dim IsOnTargetHome As Boolean
        Dim IsOnTargetAway As Boolean
        Dim IsOffTargetHome As Boolean
        Dim IsOffTargetAway As Boolean

        ' When statistics are switched off, nothing is read or written and neither team's row
        ' changes.
        If lStatsAvailable = False Then Exit Sub

        ' The raw names are kept because they, not the CheckSqlString results, go into the row key
        ' and the TeamName parameter. The checked names are used only for the "(NL)" test.
        Dim sHomeName As String = sHomeTeam
        Dim sAwayName As String = sAwayTeam

        sHomeTeam = CheckSqlString(sHomeTeam)
        sAwayTeam = CheckSqlString(sAwayTeam)

        'process home team
        UniqueRecordNumber = sLeagueKey & "01" + Format(iSessionNo, "00") & sHomeName
        ' The key built just above is the league key, a fixed "01", the session padded to two
        ' digits, then the raw team name. For example, league key "ABC", session 3 and team
        ' "Rovers" give "ABC0103Rovers". A session of 123 is not cut, giving "ABC01123Rovers".
        sql = "Select * FROM TeamStats WHERE ID = @ID;"

        Dim SqliteCmd As SQLiteCommand
        SqliteCmd = sqlCon.CreateCommand()
        SqliteCmd.CommandText = sql
        SqliteCmd.Parameters.AddWithValue("@ID", UniqueRecordNumber)

        Dim SqliteDatareader As SQLiteDataReader
        SqliteDatareader = SqliteCmd.ExecuteReader()

        ' No row under this key means this is the team's first recorded match for the league and
        ' session, so an INSERT is built instead of an UPDATE.
        lNewTeamRecord = Not SqliteDatareader.HasRows
        ' InStr returns the match position, and with Option Strict Off any position above zero
        ' becomes True. "Town (NL)" gives 6, so the team is marked non-league.
        lNonLeagueTeam = InStr(UCase(sHomeTeam), "(NL)", CompareMethod.Text)

        'ShotsFor, ShotsAgainst, OnTargetFor, OnTargetAgainst, GoalsFor, GoalsAgainst, InjuriesReceived, InjuriesCaused, PenaltiesReceived, PenaltiesConceded, OwnGoalsReceived, OwnGoalsConceded, RedFor,  RedAgainst, YellowFor, YellowAgainst
        'Flukes
        lFlukeyHome = False
        ' A home win is flagged as a fluke in two cases. One is when the away side had 8 or more
        ' shots and the home side exactly 1, e.g. a 1-0 win with 1 shot against 9. The other is a
        ' 1-0 win whose home own-goal count is above zero. A draw never sets either flag.
        If iHomeScore > iAwayScore Then
            If (iAwayShots >= 8 And iHomeShots = 1) Then
                lFlukeyHome = True
            ElseIf (iAwayScore = 0 And iHomeScore = 1 And iHomeOwnGoalScored > 0) Then
                lFlukeyHome = True
            End If

        End If

        lFlukeyAway = False
        ' This mirrors the home test for an away win. Each flag is later added to FlukeyFor for
        ' the winner and FlukeyAgainst for the loser.
        If iAwayScore > iHomeScore Then
            If (iHomeShots >= 8 And iAwayShots = 1) Then
                lFlukeyAway = True
            ElseIf (iHomeScore = 0 And iAwayScore = 1 And iAwayOwnGoalScored > 0) Then
                lFlukeyAway = True
            End If

        End If

        'One or more shots
        IsOnTargetHome = iHomeShots > 0 And iHomeShotsOnTarget = iHomeShots
        ' A side with zero shots counts as neither all on target nor all off target. With 4 shots
        ' and 4 on target only the on-target flag is set; with 4 shots and 0 on target only the
        ' off-target flag is set.
        IsOnTargetAway = iAwayShots > 0 And iAwayShotsOnTarget = iAwayShots

        IsOffTargetHome = iHomeShots > 0 And iHomeShotsOnTarget = 0
        IsOffTargetAway = iAwayShots > 0 And iAwayShotsOnTarget = 0

        ' Str puts a leading space before non-negative numbers, so Trim strips it before the value
        ' goes into the VALUES list. SeasonNo is always written as 1, matching the fixed "01" in
        ' the key, and Matches starts at 1.
        If lNewTeamRecord Then
            sql = "INSERT INTO TeamStats (ID, League, SeasonNo, SessionNo, NonLeague, TeamName, " & _
                                         "Matches, ShotsFor, ShotsAgainst, OnTargetFor, OnTargetAgainst, GoalsFor, GoalsAgainst, InjuriesReceived, InjuriesCaused, PenaltiesReceived, PenaltiesConceded, OwnGoalsReceived, OwnGoalsConceded, RedFor,  RedAgainst, YellowFor, YellowAgainst, " & _
                                         " FlukeyFor, FlukeyAgainst, AllShotsOnTarget, AllShotsOffTarget ) VALUES (@ID, @League, " & "1," + Trim(Str(iSessionNo)) + "," & IIf(lNonLeagueTeam, "True", "False") & "," & "@TeamName, " & _
                                          "1," & Trim(Str(iHomeShots)) & "," & Trim(Str(iAwayShots)) & "," & Trim(Str(iHomeShotsOnTarget)) & "," & Trim(Str(iAwayShotsOnTarget)) & "," & Trim(Str(iHomeScore)) & "," & Trim(Str(iAwayScore)) & "," & Trim(Str(iHomeInjured)) & "," & Trim(Str(iAwayInjured)) & "," & Trim(Str(iHomePenalty)) & "," & _
                                          Trim(Str(iAwayPenalty)) & "," & Trim(Str(iHomeOwnGoalScored)) & "," & Trim(Str(iAwayOwnGoalScored)) & "," & Trim(Str(iHomeRed)) & "," & Trim(Str(iAwayRed)) & "," & Trim(Str(iHomeYellow)) & "," & Trim(Str(iAwayYellow)) & "," & IIf(lFlukeyHome, "1", "0") & "," & IIf(lFlukeyAway, "1", "0") & "," & IIf(IsOnTargetHome, "1", "0") & "," & IIf(IsOffTargetHome, "1", "0") & ");"
        Else
            ' The UPDATE text does not depend on the row read, so the loop leaves the same
            ' statement however many rows match. Str's leading space is left in here; it sits
            ' harmlessly after the plus sign.
            Do While SqliteDatareader.Read
                sql = "UPDATE TeamStats SET Matches           = Matches + 1," & _
                                             "ShotsFor          = ShotsFor + " & Str(iHomeShots) & "," & _
                                             "ShotsAgainst      = ShotsAgainst + " & Str(iAwayShots) & "," & _
                                             "OnTargetFor       = OnTargetFor + " & Str(iHomeShotsOnTarget) & "," & _
                                             "OnTargetAgainst   = OnTargetAgainst + " & Str(iAwayShotsOnTarget) & "," & _
                                             "GoalsFor          = GoalsFor + " & Str(iHomeScore) & "," & _
                                             "GoalsAgainst      = GoalsAgainst + " & Str(iAwayScore) & "," & _
                                             "InjuriesReceived  = InjuriesReceived + " & Str(iHomeInjured) & "," & _
                                             "InjuriesCaused    = InjuriesCaused + " & Str(iAwayInjured) & "," & _
                                             "PenaltiesReceived = PenaltiesReceived + " & Str(iHomePenalty) & "," & _
                                             "PenaltiesConceded = PenaltiesConceded + " & Str(iAwayPenalty) & "," & _
                                             "OwnGoalsReceived  = OwnGoalsReceived + " & Str(iHomeOwnGoalScored) & "," & _
                                             "OwnGoalsConceded  = OwnGoalsConceded + " & Str(iAwayOwnGoalScored) & "," & _
                                             "RedFor            = RedFor + " & Str(iHomeRed) & "," & _
                                             "RedAgainst        = RedAgainst + " & Str(iAwayRed) & "," & _
                                             "YellowFor         = YellowFor + " & Str(iHomeYellow) & "," & _
                                             "YellowAgainst     = YellowAgainst + " & Str(iAwayYellow) & "," & _
                                             "FlukeyFor         = FlukeyFor + " & IIf(lFlukeyHome, "1", "0") & "," & _
                                             "FlukeyAgainst     = FlukeyAgainst + " & IIf(lFlukeyAway, "1", "0") & "," & _
                                             "AllShotsOnTarget  = AllShotsOnTarget + " & IIf(IsOnTargetHome, "1", "0") & "," & _
                                             "AllShotsOffTarget = AllShotsOffTarget + " & IIf(IsOffTargetHome, "1", "0") & " WHERE ID = @ID;"
            Loop
        End If
        ' The reader is closed and its command disposed before the write is sent on the same
        ' connection.
        SqliteDatareader.Close()
        SqliteCmd.Dispose()

        'replace existing Sqlite command object with fresh one
        SqliteCmd = sqlCon.CreateCommand()
        ' sql now holds either the INSERT or the UPDATE built above, and both use @ID.
        SqliteCmd.CommandText = sql
        SqliteCmd.Parameters.AddWithValue("@ID", UniqueRecordNumber)
        ' Only the INSERT text contains @League and @TeamName. The UPDATE uses just @ID, so these
        ' are added only for a new row.
        If lNewTeamRecord Then
            SqliteCmd.Parameters.AddWithValue("@League", sLeagueKey)
            SqliteCmd.Parameters.AddWithValue("@TeamName", sHomeName)
        End If
        SqliteCmd.ExecuteNonQuery()
        SqliteCmd.Dispose()

        ' Then away team
        UniqueRecordNumber = sLeagueKey & "01" + Format(iSessionNo, "00") & sAwayName
        sql = "SELECT * FROM TeamStats WHERE ID = @ID;"

        SqliteCmd = sqlCon.CreateCommand()
        SqliteCmd.CommandText = sql
        SqliteCmd.Parameters.AddWithValue("@ID", UniqueRecordNumber)

        SqliteDatareader = SqliteCmd.ExecuteReader()

        lNewTeamRecord = Not SqliteDatareader.HasRows
        lNonLeagueTeam = InStr(UCase(sAwayTeam), "(NL)", CompareMethod.Text)


        ' This is the home INSERT with every pair swapped. The away side's shots, goals, cards and
        ' so on go into the For and Received columns, and the home side's into Against, Conceded
        ' and Caused.
        If lNewTeamRecord Then
            sql = "INSERT INTO TeamStats (ID, League, SeasonNo, SessionNo, NonLeague, TeamName, " & _
                                         "Matches, ShotsFor, ShotsAgainst, OnTargetFor, " & _
                                         " OnTargetAgainst, GoalsFor, GoalsAgainst, InjuriesReceived, InjuriesCaused, PenaltiesReceived, PenaltiesConceded, OwnGoalsReceived, OwnGoalsConceded, RedFor, RedAgainst, YellowFor, YellowAgainst, FlukeyFor, FlukeyAgainst, AllShotsOnTarget, AllShotsOffTarget ) VALUES (@ID, @League, " & "1," + Trim(Str(iSessionNo)) + "," & IIf(lNonLeagueTeam, "True", "False") & "," & "@TeamName, " & _
                                          "1," & Trim(Str(iAwayShots)) & "," & Trim(Str(iHomeShots)) & "," & Trim(Str(iAwayShotsOnTarget)) & "," & Trim(Str(iHomeShotsOnTarget)) & "," & Trim(Str(iAwayScore)) & "," & Trim(Str(iHomeScore)) & "," & Trim(Str(iAwayInjured)) & "," & Trim(Str(iHomeInjured)) & "," & Trim(Str(iAwayPenalty)) & "," & _
                                          Trim(Str(iHomePenalty)) & "," & Trim(Str(iAwayOwnGoalScored)) & "," & Trim(Str(iHomeOwnGoalScored)) & "," & Trim(Str(iAwayRed)) & "," & Trim(Str(iHomeRed)) & "," & Trim(Str(iAwayYellow)) & "," & Trim(Str(iHomeYellow)) & "," & IIf(lFlukeyAway, "1", "0") & "," & IIf(lFlukeyHome, "1", "0") & "," & IIf(IsOnTargetAway, "1", "0") & "," & IIf(IsOffTargetAway, "1", "0") & ");"
        Else
            ' Swapped as in the INSERT, so the home side's figures land in this team's Against and
            ' Conceded columns.
            Do While SqliteDatareader.Read
                sql = "UPDATE TeamStats SET Matches           = Matches + 1," & _
                                             "ShotsFor          = ShotsFor + " & Str(iAwayShots) & "," & _
                                             "ShotsAgainst      = ShotsAgainst + " & Str(iHomeShots) & "," & _
                                             "OnTargetAgainst   = OnTargetAgainst + " & Str(iHomeShotsOnTarget) & "," & _
                                             "OnTargetFor       = OnTargetFor + " & Str(iAwayShotsOnTarget) & "," & _
                                             "GoalsFor          = GoalsFor + " & Str(iAwayScore) & "," & _
                                             "GoalsAgainst      = GoalsAgainst + " & Str(iHomeScore) & "," & _
                                             "InjuriesReceived  = InjuriesReceived + " & Str(iAwayInjured) & "," & _
                                             "InjuriesCaused    = InjuriesCaused + " & Str(iHomeInjured) & "," & _
                                             "PenaltiesReceived = PenaltiesReceived + " & Str(iAwayPenalty) & "," & _
                                             "PenaltiesConceded = PenaltiesConceded + " & Str(iHomePenalty) & "," & _
                                             "OwnGoalsReceived  = OwnGoalsReceived + " & Str(iAwayOwnGoalScored) & "," & _
                                             "OwnGoalsConceded  = OwnGoalsConceded + " & Str(iHomeOwnGoalScored) & "," & _
                                             "RedFor            = RedFor + " & Str(iAwayRed) & "," & _
                                             "RedAgainst        = RedAgainst + " & Str(iHomeRed) & "," & _
                                             "YellowFor         = YellowFor + " & Str(iAwayYellow) & "," & _
                                             "YellowAgainst     = YellowAgainst + " & Str(iHomeYellow) & "," & _
                                             "FlukeyFor         = FlukeyFor + " & IIf(lFlukeyAway, "1", "0") & "," & _
                                             "FlukeyAgainst     = FlukeyAgainst + " & IIf(lFlukeyHome, "1", "0") & "," & _
                                             "AllShotsOnTarget  = AllShotsOnTarget + " & IIf(IsOnTargetAway, "1", "0") & "," & _
                                             "AllShotsOffTarget = AllShotsOffTarget + " & IIf(IsOffTargetAway, "1", "0") & " WHERE ID = @ID;"
            Loop
        End If
        ' The reader must be finished with before the away write is sent, as with the home team.
        SqliteDatareader.Close()
        SqliteCmd.Dispose()

        SqliteCmd = sqlCon.CreateCommand()
        SqliteCmd.CommandText = sql
        SqliteCmd.Parameters.AddWithValue("@ID", UniqueRecordNumber)
        ' As for the home team, only an INSERT needs the league and name parameters. The name is
        ' the unescaped away name.
        If lNewTeamRecord Then
            SqliteCmd.Parameters.AddWithValue("@League", sLeagueKey)
            SqliteCmd.Parameters.AddWithValue("@TeamName", sAwayName)
        End If
        ' The home row has already been written by this point. If this call fails, the home row
        ' stays updated without its matching away row.
        SqliteCmd.ExecuteNonQuery()
        SqliteCmd.Dispose()

    End Sub


    ''' <summary>
    ''' lThisSessionOnly chooses between a per-session view and a sum over every session of the
    ''' league. lIgnoreNonLeague leaves out rows marked NonLeague. Which column set is produced
    ''' depends on the radio buttons on oStats.
    ''' </summary>
    Function dbgetgrid(ByRef lThisSessionOnly As Boolean, ByRef lIgnoreNonLeague As Boolean) As DataTable

        Dim dtStats As New DataTable

        Dim sSQL, SQLString As String

        ' In the per-session branch each team has at most one row, because the key includes the
        ' session.
        If lThisSessionOnly Then
            If oStats.rbAttackingStats.Checked Then
                ' The counters are stored as whole numbers, so SQLite divides as integers and the
                ' percentage is truncated. For example, 7 on target from 30 shots gives 700 / 30 =
                ' 23, not 23.33. A team with zero shots gets NULL, since SQLite returns NULL on
                ' division by zero.
                sSQL = "SELECT TeamName, Matches, ShotsFor as 'Total Shots', OnTargetFor as 'On target', cast (OnTargetFor * 100 / shotsfor as decimal (10,2))  as 'OnTarget (%)',  goalsfor As 'Goals',  cast (goalsFor * 100 / shotsfor as decimal (10,2)) as 'goals (%)' From TeamStats "
            ElseIf oStats.rbDefensiveStats.Checked Then
                ' Saved is shots on target against minus goals conceded; for example, 12 on target
                ' and 3 goals give 9 saved and 900 / 12 = 75. With no shots on target against,
                ' Saved (%) is NULL.
                sSQL = "SELECT TeamName, Matches, ShotsAgainst as 'Total Shots', OnTargetAgainst as 'On target', OnTargetAgainst - GoalsAgainst as 'Saved', cast ((OnTargetAgainst - GoalsAgainst) * 100 / OnTargetAgainst As Decimal (10,2))  As 'Saved (%)',  goalsagainst As 'Goals Conceded' From TeamStats "
            Else
                ' This is the view taken when neither the attacking nor the defensive button is
                ' checked. The DP columns weight a red card as 10 and a yellow as 4, so 1 red and
                ' 2 yellows give 18.
                sSQL = "SELECT TeamName, Matches, (RedFor * 10) + (YellowFor * 4 ) as 'DPs conceded', (RedAgainst * 10) + (YellowAgainst * 4 ) as 'Opponent DPs', RedFor as 'Reds conceded', RedAgainst as 'Opponent reds', YellowFor as 'Yellows conceded', YellowAgainst as 'Opponent yellows', InjuriesCaused as 'Injuries caused', InjuriesReceived as 'Injuries received', PenaltiesConceded as 'Penalties conceded', PenaltiesReceived as 'Penalties received', OwnGoalsConceded as 'Own goals conceded', OwnGoalsReceived as 'Own goals scored' From TeamStats "
            End If
            ' Each SELECT text ends with a space after TeamStats, which keeps the appended Where
            ' clause separate. Str's leading space before the session number is harmless in SQL.
            sSQL = sSQL & "Where League = @League AND SessionNo = " & Str(iSessionNo)
            If lIgnoreNonLeague Then
                ' The NonLeague value comes from the InStr test on "(NL)" made when the row was
                ' first inserted.
                sSQL = sSQL & " AND NonLeague = False"
            End If
            SQLString = sSQL & " ORDER BY teamName;"

        Else
            ' Here rows from every session of the league are summed per team name before the same
            ' ratios are computed. The truncation and NULL-on-zero rules therefore apply to the
            ' totals.
            If oStats.rbAttackingStats.Checked Then
                sSQL = "SELECT TeamName, SUM(Matches) as Matches, SUM(ShotsFor) as 'Total Shots', SUM(OnTargetFor) as 'On target', cast (SUM(OnTargetFor) * 100 / SUM(shotsfor) as decimal (10,2))  as 'OnTarget (%)',  SUM(goalsfor) As 'Goals',  cast (SUM(goalsFor) * 100 / SUM(shotsfor) as decimal (10,2)) as 'goals (%)' From TeamStats "
            ElseIf oStats.rbDefensiveStats.Checked Then
                sSQL = "SELECT TeamName, SUM(Matches) as Matches, SUM(ShotsAgainst) as 'Total Shots', SUM(OnTargetAgainst) as 'On target', SUM(OnTargetAgainst) - SUM(GoalsAgainst) as 'Saved', cast ((SUM(OnTargetAgainst) - SUM(GoalsAgainst)) * 100 / SUM(OnTargetAgainst) As Decimal (10,2))  As 'Saved (%)',  SUM(goalsagainst) As 'Goals Conceded' From TeamStats "
            Else
                sSQL = "SELECT TeamName, SUM(Matches) as Matches, (SUM(RedFor) * 10) + (SUM(YellowFor) * 4 ) as 'DPs conceded', (SUM(RedAgainst) * 10) + (SUM(YellowAgainst) * 4 ) as 'Opponent DPs', SUM(RedFor) as 'Reds conceded', SUM(RedAgainst) as 'Opponent reds', SUM(YellowFor) as 'Yellows conceded', SUM(YellowAgainst) as 'Opponent yellows', SUM(InjuriesCaused) as 'Injuries caused', SUM(InjuriesReceived) as 'Injuries received', SUM(PenaltiesConceded) as 'Penalties conceded', SUM(PenaltiesReceived) as 'Penalties received', SUM(OwnGoalsConceded) as 'Own goals conceded', SUM(OwnGoalsReceived) as 'Own goals scored' From TeamStats "
            End If
            sSQL = sSQL & "Where League = @League "
            If lIgnoreNonLeague Then
                sSQL = sSQL & " AND NonLeague = False"
            End If
            ' Grouping is by TeamName only, so a team's rows from different sessions add into one
            ' line. The NonLeague filter is applied to each row before grouping.
            SQLString = sSQL & " GROUP BY TeamName  ORDER BY teamName;"

        End If

        Dim SqliteCmd As SQLiteCommand
        SqliteCmd = sqlCon.CreateCommand()
        SqliteCmd.CommandText = SQLString
        ' League is the only parameter in either query, and the session number is written into the
        ' text.
        SqliteCmd.Parameters.AddWithValue("@League", sLeagueKey)

        Dim SqliteDatareader As SQLiteDataReader
        ' An error raised while running the query is outside the Try below and reaches the caller.
        SqliteDatareader = SqliteCmd.ExecuteReader()

        ' A load error is shown, so a partial or empty table is not taken for the full report.
        Try
            dtStats.Load(SqliteDatareader)
        Catch ex As Exception
            MsgBox("Error whilst loading the stats. " & ex.Message, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        SqliteDatareader.Close()
        SqliteCmd.Dispose()

        ' After a load error the message has already been shown, and the table returned may be
        ' partly filled or empty.
        Return dtStats

    End Function



End Module

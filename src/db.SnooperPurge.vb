' Counts and purges players in the current league who were last seen before a given season and
' session, optionally limited to one playing area, and deletes a whole team with its dependent
' rows. dbPurgeCheck applies the same area and date filters as ldbPurge and returns the player and
' team counts they match. All queries use the module-level sLeagueKey and the shared sqlCon
' connection. Deletions remove Events before Players, and dbDeleteTeam goes on to TeamStats and
' then Teams. Option Compare Text makes the sWhat and "ALL" string comparisons case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic

Partial Module db

    ''' <summary>
    ''' Results come back through iPlayers and iTeams; if a query fails, a message box is shown and
    ''' that output keeps whatever value the caller passed in.
    ''' </summary>
    Public Sub dbPurgeCheck(ByVal sWhat As String, ByVal iSeason As Integer, ByVal iSession As Integer, ByRef iPlayers As Integer, ByRef iTeams As Integer)

        Dim sSQL As String
        Dim command As SQLiteCommand
        Dim reader As SQLiteDataReader
        Dim sArea As String = "ALL"
        Dim sPurgeDate As String

        ' Any sWhat not listed here leaves sArea as "ALL", which drops both the area condition and
        ' its parameter from every query below.
        Select Case sWhat
            Case "all Goalkeepers" : sArea = "GK"
            Case "all Defenders" : sArea = "DF"
            Case "all Midfielders" : sArea = "MF"
            Case "all Forwards" : sArea = "FW"
        End Select
        ' Two-digit padding keeps the key four characters wide for values 0 to 99, e.g. season 5,
        ' session 3 gives "0503", so the string comparison with lastseen orders by season and then
        ' by session.
        sPurgeDate = Format(iSeason, "00") & Format(iSession, "00")

        sSQL = "SELECT COUNT(*) FROM Players " &
               "INNER Join Teams ON Players.teamID = Teams.teamID " &
               "WHERE teams.League = @league "
        ' The area clause and its parameter are both added under the same "ALL" test, which keeps
        ' the SQL placeholders and the bound parameters in step.
        If sArea <> "ALL" Then sSQL = sSQL & "AND Players.Area = @area "
        sSQL = sSQL & "AND players.lastseen < @purgedate;"

        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            command.Parameters.AddWithValue("@league", sLeagueKey)
            If sArea <> "ALL" Then command.Parameters.AddWithValue("@area", sArea)
            command.Parameters.AddWithValue("@purgedate", sPurgeDate)
            reader = command.ExecuteReader

            ' COUNT returns a single row, so the loop body runs once; the reader is closed only
            ' inside this branch.
            If reader.HasRows = True Then
                Do While reader.Read()
                    iPlayers = If(reader.IsDBNull(0), 0, reader.GetInt32(0))
                Loop
                reader.Close()
            End If
        Catch ex As Exception
            MsgBox("Error whilst trying to count players for purge function", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
        End Try

        ' Counting distinct team names gives the number of teams with at least one matching
        ' player, not a second player count.
        sSQL = "SELECT COUNT(DISTINCT teams.teamname) FROM Players " &
                   "INNER Join Teams ON Players.teamID = Teams.teamID " &
                   "WHERE teams.League = @league "
        If sArea <> "ALL" Then sSQL = sSQL & "AND Players.Area = @area "
        sSQL = sSQL & "AND players.lastseen < @purgedate;"

        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            command.Parameters.AddWithValue("@league", sLeagueKey)
            If sArea <> "ALL" Then command.Parameters.AddWithValue("@area", sArea)
            command.Parameters.AddWithValue("@purgedate", sPurgeDate)
            reader = command.ExecuteReader

            If reader.HasRows = True Then
                Do While reader.Read()
                    iTeams = If(reader.IsDBNull(0), 0, reader.GetInt32(0))
                Loop
                reader.Close()
            End If
        Catch ex As Exception
            MsgBox("Error whilst trying to count teams for purge function", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True once both deletes complete; nothing is caught here, so a database error
    ''' propagates to the caller. League scoping uses the first three characters of PlayerID rather
    ''' than the Teams join used by dbPurgeCheck, so rows match only when sLeagueKey is three
    ''' characters long.
    ''' </summary>
    Public Function ldbPurge(ByVal sWhat As String, ByVal iSeason As Integer, ByVal iSession As Integer) As Boolean

        Dim sSQL As String
        Dim command As SQLiteCommand
        Dim reader As SQLiteDataReader
        Dim sArea As String = "ALL"
        Dim sPurgeDate As String

        Select Case sWhat
            Case "all Goalkeepers" : sArea = "GK"
            Case "all Defenders" : sArea = "DF"
            Case "all Midfielders" : sArea = "MF"
            Case "all Forwards" : sArea = "FW"
        End Select
        sPurgeDate = Format(iSeason, "00") & Format(iSession, "00")

        ' Events go first because their subquery finds the stale players in Players; once those
        ' players are deleted, their events could no longer be selected this way.
        sSQL = "DELETE From Events WHERE PlayerID in (SELECT PlayerID from Players WHERE Players.lastseen < @purgedate " &
               "AND SUBSTR(Players.PLAYERID, 1, 3) = @league "
        If sArea <> "ALL" Then sSQL = sSQL & "AND Players.Area = @area "
        sSQL = sSQL & ");"

        command = sqlCon.CreateCommand
        command.CommandText = sSQL
        command.Parameters.AddWithValue("@purgedate", sPurgeDate)
        command.Parameters.AddWithValue("@league", sLeagueKey)
        If sArea <> "ALL" Then command.Parameters.AddWithValue("@area", sArea)
        ' ExecuteReader runs the DELETE; no rows are read, so the reader is closed straight away.
        reader = command.ExecuteReader
        reader.Close()
        ldbPurge = True

        sSQL = "DELETE FROM Players WHERE SUBSTR(Players.PLAYERID, 1, 3) = @league "
        If sArea <> "ALL" Then sSQL = sSQL & "AND Players.Area = @area "
        sSQL = sSQL & "AND players.lastseen < @purgedate;"

        command = sqlCon.CreateCommand
        command.CommandText = sSQL
        command.Parameters.AddWithValue("@league", sLeagueKey)
        If sArea <> "ALL" Then command.Parameters.AddWithValue("@area", sArea)
        command.Parameters.AddWithValue("@purgedate", sPurgeDate)
        reader = command.ExecuteReader
        reader.Close()
        ldbPurge = True

    End Function


    ''' <summary>
    ''' Removes a team and its dependent rows in the order events, players, team stats, team; any
    ''' failure shows a message and stops, leaving earlier deletions in place.
    ''' </summary>
    Public Sub dbDeleteTeam(ByVal sTeamName As String)

        Dim sSQL As String
        Dim command As SQLiteCommand
        Dim sMsg As String
        Dim iEvents As Integer
        Dim iPlayers As Integer
        Dim sTeamID As String

        'Add the region and league reference to the input teamname to get the unique identifier
        sTeamID = sLeagueKey & UCase(sTeamName)

        ' Sanitise the string
        sTeamID = CheckSqlString(sTeamID)

        'First delete all the events for all the players in the team
        sSQL = "DELETE from Events WHERE Events.PlayerID like '" & sTeamID & "%'"
        ' The LIKE prefix match relies on event PlayerIDs beginning with the team ID; iEvents
        ' receives the number of rows deleted for the summary.
        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            iEvents = command.ExecuteNonQuery
        Catch ex As Exception
            MsgBox("An Error occurred whilst trying to delete events for players from " & sTeamName, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
            Exit Sub
        End Try

        'Now player stats can be deleted for the team...
        sSQL = "DELETE from Players WHERE Players.TeamID = '" & sTeamID & "'"
        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            ' iPlayers receives the number of deleted player rows, reported in the summary below.
            iPlayers = command.ExecuteNonQuery
        Catch ex As Exception
            MsgBox("An Error occurred whilst trying to delete players from " & sTeamName, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
            Exit Sub
        End Try

        ' TeamStats is matched on sLeagueKey and the unpadded team name rather than on the
        ' combined team ID.
        sSQL = "DELETE from TeamStats WHERE TeamStats.league = @league AND TeamStats.teamname = @teamname"
        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            command.Parameters.AddWithValue("@league", sLeagueKey)
            command.Parameters.AddWithValue("@teamname", Trim(sTeamName))
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("An Error occurred whilst trying to delete teamstats for " & sTeamName, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
            Exit Sub
        End Try

        ' FINALLY! Time to delete the actual team itself :-(
        sSQL = "DELETE from Teams WHERE Teams.TeamID = '" & sTeamID & "'"
        ' The Teams row is removed last, so an earlier failure leaves the team itself still
        ' present.
        Try
            command = sqlCon.CreateCommand
            command.CommandText = sSQL
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("An Error occurred whilst trying to delete the team " & sTeamName, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, sProgTitle)
            Exit Sub
        End Try

        ' If we've got this far then all the resources have been removed. Inform the user... 
        sMsg = "The team '" & sTeamName & "' has been removed from the database." & vbCrLf & vbCrLf &
               "Deleted..." & vbCrLf &
               "  * " & Trim(Str(iEvents)) & " events" & vbCrLf &
               "  * " & Trim(Str(iPlayers)) & " players" & vbCrLf
        ' Str pads positive numbers with a leading space, which Trim removes, e.g. 12 events shows
        ' as "12" rather than " 12".
        MsgBox(sMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, sProgTitle)

    End Sub


End Module

Option Compare Text

Imports System.Data.SQLite

Partial Module db

    ''' <summary>
    ''' Returns False only when the write itself fails. A record that is skipped because it was
    ''' already updated this session still returns True.
    ''' </summary>
    Public Function DbSSAddPlayer(ByVal sPlayerName As String, ByVal sTeamName As String, ByVal sPlayertype As String, ByVal iPlayerAge As Integer, ByVal iPlayerLevel As Integer, ByVal sPlayerCategory As String, ByVal lIsStar As Boolean) As Boolean

        Dim sSql As String

        ' Pad keys out to 15 characters 
        If Len(sTeamName) > 15 Then sTeamName = Left(sTeamName, 15)
        If Len(sTeamName) < 15 Then sTeamName = sTeamName.PadRight(15, " ")

        ' This key could be in the form of team name or team UID
        ' since players always need to come with TEAM["name"] (and never UID)
        ' add the league key to the team name

        Dim sTeamKey As String = Functions.sLeagueKey & UCase(sTeamName)

        ' Pad key out to 15 charaters 
        If Len(sPlayerName) > 15 Then sPlayerName = Left(sPlayerName, 15)
        ' Like the team part, the player name is upper-cased inside PlayerID, as the events'
        ' keys are; PlayerName keeps the name as given.
        If Len(sPlayerName) < 15 Then sPlayerName = sPlayerName.PadRight(15)
        Dim sGivenName As String = sPlayerName
        sPlayerName = UCase(sPlayerName)

        ' Check if the player type is a substitute (according to new symbol definitions Versions 14.22)

        Dim sArea As String = "--"
        ' Option Compare Text makes these matches case-insensitive, so "gk" also maps to "GK". Any
        ' other type, including Nothing, leaves "--". Only these fixed values are placed straight
        ' into the SQL text.
        Select Case sPlayertype
            Case "GK" : sArea = "GK"
            Case "SW", "DF", "DF/A" : sArea = "DF"
            Case "MF", "UT", "MF/A", "MF/G", "MF/D", "MF/A/D" : sArea = "MF"
            Case "FW", "FWS", "FWT", "WG" : sArea = "FW"
        End Select

        ' Check if player is already in database (not just the team)
        Dim sLastUpdated As String
        Dim sLastSeen As String

        Dim cCmd As SQLiteCommand
        Dim dr As SQLiteDataReader

        ' Look for the player in the Players database - try various entries (unknown Starfikation)

        sSql = "SELECT PlayerID, LastUpdated, LastSeen FROM Players WHERE PlayerID = @PlayerID LIMIT 1;"

        cCmd = sqlCon.CreateCommand
        cCmd.CommandText = sSql
        cCmd.Parameters.AddWithValue("@PlayerID", sTeamKey & sPlayerName)
        dr = cCmd.ExecuteReader

        If dr.HasRows Then
            ' Get the first (and hopefully only) record
            sLastUpdated = "" : sLastSeen = ""
            ' LIMIT 1 means this loop reads at most one row.
            While dr.Read
                Try
                    sLastUpdated = dr.GetString(1)
                    sLastSeen = dr.GetString(2)
                Catch ex As Exception
                End Try
            End While
            dr.Close()

            ' check that both dates are not blank
            If Len(sLastUpdated) < 4 Then sLastUpdated = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
            If Len(sLastSeen) < 4 Then sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")

            ' if we've already updated the record then don't do it again!
            If Val(Left(sLastUpdated, 2)) <= Functions.iSeasonNo Then
                If Val(Left(sLastUpdated, 2)) < Functions.iSeasonNo Or Val(Mid(sLastUpdated, 3, 2)) <= Functions.iSessionNo Then
                    ' check if records need to be updated for LastSeen
                    If Val(Left(sLastSeen, 2)) <= Functions.iSeasonNo Then
                        If Val(Left(sLastSeen, 2)) < Functions.iSeasonNo Or Val(Mid(sLastSeen, 3, 2)) <= Functions.iSessionNo Then
                            sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
                        End If
                    End If
                    ' Str gives a leading space for non-negative numbers, for example " 25". That
                    ' space sits harmlessly inside the SQL. LastUpdated is set to the current
                    ' "SSss" string, for example season 3, session 7 gives "0307".
                    sSql = "UPDATE Players SET Area = '" & sArea & "', PlayerType = @PlayerType, PlayerAge = " & Str(iPlayerAge) & ", PlayerLevel = " & Str(iPlayerLevel) & ", PlayerCategory = @PlayerCategory, IsStar = " & IIf(lIsStar, "True", "False") & ", " &
                        "LastUpdated = '" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                        "LastSeen = @LastSeen " &
                        "WHERE PlayerID = @PlayerID;"
                    Try
                        cCmd = sqlCon.CreateCommand
                        cCmd.CommandText = sSql
                        cCmd.Parameters.AddWithValue("@LastSeen", sLastSeen)
                        cCmd.Parameters.AddWithValue("@PlayerID", sTeamKey & sPlayerName)
                        ' A Nothing type or category is stored as an empty string rather than
                        ' NULL.
                        cCmd.Parameters.AddWithValue("@PlayerType", If(sPlayertype, ""))
                        cCmd.Parameters.AddWithValue("@PlayerCategory", If(sPlayerCategory, ""))
                        dr = cCmd.ExecuteReader
                        Functions.iSSPlayerUpdated = Functions.iSSPlayerUpdated + 1
                    Catch ex As Exception
                        MsgBox("Error whilst trying to update record for '" & sPlayerName & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                        ' If the Try failed, dr still refers to the lookup reader, which was
                        ' closed above.
                        DbSSAddPlayer = False : dr.Close() : Functions.iSSErrors += 1 : Exit Function
                    End Try
                End If
            End If
        Else
            dr.Close()
            ' The player isn't in the Players database yet - so add them here
            sSql = "INSERT INTO Players (PlayerID, TeamID, PlayerName, Area, PlayerType, PlayerAge, PlayerLevel, PlayerCategory, IsStar, LastUpdated, LastSeen, Created, CreatedDate ) VALUES (" &
                "@PlayerID, @TeamID, @PlayerName, '" & sArea & "', @PlayerType, " & Str(iPlayerAge) & ", " & Str(iPlayerLevel) & ", @PlayerCategory, " & IIf(lIsStar, "True", "False") & ", " &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Date.Now, "dd/MM/yy") & "');"

            Try
                cCmd = sqlCon.CreateCommand
                cCmd.CommandText = sSql
                cCmd.Parameters.AddWithValue("@PlayerID", sTeamKey & sPlayerName)
                cCmd.Parameters.AddWithValue("@TeamID", sTeamKey)
                cCmd.Parameters.AddWithValue("@PlayerName", sGivenName)
                cCmd.Parameters.AddWithValue("@PlayerType", If(sPlayertype, ""))
                cCmd.Parameters.AddWithValue("@PlayerCategory", If(sPlayerCategory, ""))
                dr = cCmd.ExecuteReader
                ' The counters change only after the command runs without error. A failure adds to
                ' iSSErrors instead and returns False.
                Functions.iSSPlayerAdded = Functions.iSSPlayerAdded + 1
            Catch ex As Exception
                MsgBox("Error whilst trying to create record for '" & sPlayerName & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                DbSSAddPlayer = False : dr.Close() : Functions.iSSErrors += 1 : Exit Function
            End Try
        End If

        dr.Close()
        DbSSAddPlayer = True

    End Function

    ''' <summary>
    ''' Moves the player's row and Events from the old team key to the new one, then updates or
    ''' inserts the row under the new key. Errors are counted in iSSErrors and shown, but the Sub
    ''' carries on instead of stopping.
    ''' </summary>
    Private Sub DbSSMovePlayer(ByVal sPlayerName As String, ByVal sFromTeamName As String, ByVal sToTeamName As String, ByVal sPlayertype As String, ByVal iPlayerAge As Integer, ByVal iPlayerLevel As Integer, ByVal sPlayerCategory As String, ByVal lIsStar As Boolean)

        Dim sSql As String

        ' Pad keys out to 15 characters 
        If Len(sFromTeamName) > 15 Then sFromTeamName = Left(sFromTeamName, 15)
        If Len(sFromTeamName) < 15 Then sFromTeamName = sFromTeamName.PadRight(15, " ")
        Dim sFromTeamKey As String = Functions.sLeagueKey & UCase(sFromTeamName)

        If Len(sToTeamName) > 15 Then sToTeamName = Left(sToTeamName, 15)
        If Len(sToTeamName) < 15 Then sToTeamName = sToTeamName.PadRight(15, " ")
        Dim sToTeamKey As String = Functions.sLeagueKey & UCase(sToTeamName)

        ' Pad key out to 15 charaters 
        If Len(sPlayerName) > 15 Then sPlayerName = Left(sPlayerName, 15)
        If Len(sPlayerName) < 15 Then sPlayerName = sPlayerName.PadRight(15)
        Dim sGivenName As String = sPlayerName
        sPlayerName = UCase(sPlayerName)

        ' Check if the player type is a substitute (according to new symbol definitions Versions 14.22)

        Dim sArea As String = "--"
        Select Case sPlayertype
            Case "GK" : sArea = "GK"
            Case "SW", "DF", "DF/A" : sArea = "DF"
            Case "MF", "UT", "MF/A", "MF/G", "MF/D", "MF/A/D" : sArea = "MF"
            Case "FW", "FWS", "FWT", "WG" : sArea = "FW"
        End Select

        ' Check if player is already in database (not just the team)
        Dim sLastUpdated As String
        Dim sLastSeen As String

        Dim cCmd As SQLiteCommand
        Dim dr As SQLiteDataReader
        Dim lMoved As Boolean = False

        ' Move the player from the old team to the new team
        ' Look for the player in the Players database - try various entries (unknown Starfikation)
        sSql = "SELECT PlayerID, LastUpdated, LastSeen FROM Players WHERE PlayerID = @PlayerID LIMIT 1;"

        cCmd = sqlCon.CreateCommand
        cCmd.CommandText = sSql
        cCmd.Parameters.AddWithValue("@PlayerID", sFromTeamKey & sPlayerName)
        dr = cCmd.ExecuteReader

        If dr.HasRows Then
            ' Get the first (and hopefully only) record
            sLastUpdated = "" : sLastSeen = ""
            While dr.Read
                Try
                    sLastUpdated = dr.GetString(1)
                    sLastSeen = dr.GetString(2)
                Catch ex As Exception
                End Try
            End While
            dr.Close()

            ' check that both dates are not blank
            If Len(sLastUpdated) < 4 Then sLastUpdated = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
            If Len(sLastSeen) < 4 Then sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")

            ' if we've already updated the record then don't do it again!
            If Val(Left(sLastUpdated, 2)) <= Functions.iSeasonNo Then
                If Val(Left(sLastUpdated, 2)) < Functions.iSeasonNo Or Val(Mid(sLastUpdated, 3, 2)) <= Functions.iSessionNo Then
                    ' check if records need to be updated for LastSeen
                    If Val(Left(sLastSeen, 2)) <= Functions.iSeasonNo Then
                        If Val(Left(sLastSeen, 2)) < Functions.iSeasonNo Or Val(Mid(sLastSeen, 3, 2)) <= Functions.iSessionNo Then
                            sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
                        End If
                    End If

                    ' make damn sure that the sToTeamName does NOT have a record in the database
                    sSql = "SELECT PlayerID FROM Players WHERE PlayerID = @PlayerID LIMIT 1;"
                    cCmd = sqlCon.CreateCommand
                    cCmd.CommandText = sSql
                    cCmd.Parameters.AddWithValue("@PlayerID", sToTeamKey & sPlayerName)
                    dr = cCmd.ExecuteReader
                    If dr.HasRows Then
                        dr.Close()
                        ' delete the record
                        sSql = "DELETE FROM Players WHERE PlayerID = @PlayerID;"
                        Try
                            cCmd = sqlCon.CreateCommand
                            cCmd.CommandText = sSql
                            cCmd.Parameters.AddWithValue("@PlayerID", sToTeamKey & sPlayerName)
                            dr = cCmd.ExecuteReader
                        Catch ex As Exception
                            Functions.iSSErrors += 1
                            MsgBox("Error whilst trying to delete record for '" & Trim(sPlayerName) & "' in '" & Trim(sToTeamName) & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                        End Try
                    End If
                    dr.Close()

                    ' The existing row is renamed in place rather than copied, so it keeps its
                    ' Created and CreatedDate values.
                    sSql = "UPDATE Players SET PlayerID = @ToPlayerID, TeamID = @TeamID, Area = '" & sArea & "', PlayerType = @PlayerType, PlayerAge = " & Str(iPlayerAge) & ", PlayerLevel = " & Str(iPlayerLevel) & ", PlayerCategory = @PlayerCategory, IsStar = " & IIf(lIsStar, "True", "False") & ", " &
                        "LastUpdated = '" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                        "LastSeen = @LastSeen " &
                        "WHERE PlayerID = @FromPlayerID;"
                    Try
                        cCmd = sqlCon.CreateCommand
                        cCmd.CommandText = sSql
                        cCmd.Parameters.AddWithValue("@ToPlayerID", sToTeamKey & sPlayerName)
                        cCmd.Parameters.AddWithValue("@TeamID", sToTeamKey)
                        cCmd.Parameters.AddWithValue("@LastSeen", sLastSeen)
                        cCmd.Parameters.AddWithValue("@FromPlayerID", sFromTeamKey & sPlayerName)
                        cCmd.Parameters.AddWithValue("@PlayerType", If(sPlayertype, ""))
                        cCmd.Parameters.AddWithValue("@PlayerCategory", If(sPlayerCategory, ""))
                        dr = cCmd.ExecuteReader
                        dr.Close()
                        Functions.iSSPlayerUpdated = Functions.iSSPlayerUpdated + 1
                        lMoved = True
                    Catch ex As Exception
                        ' A failed rename does not stop the Events update below.
                        Functions.iSSErrors += 1
                        MsgBox("Error whilst trying to update record for '" & Trim(sPlayerName) & "' in '" & Trim(sToTeamName) & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                    End Try

                    ' move all the events from one player to the same player in the new team
                    sSql = "UPDATE Events SET PlayerID = @ToPlayerID WHERE PlayerID = @FromPlayerID;"
                    Try
                        cCmd = sqlCon.CreateCommand
                        cCmd.CommandText = sSql
                        cCmd.Parameters.AddWithValue("@ToPlayerID", sToTeamKey & sPlayerName)
                        cCmd.Parameters.AddWithValue("@FromPlayerID", sFromTeamKey & sPlayerName)
                        dr = cCmd.ExecuteReader
                        dr.Close()
                    Catch ex As Exception
                        MsgBox("Error whilst trying to update record for '" & Trim(sPlayerName) & "' in '" & Trim(sFromTeamName) & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                    End Try

                End If
            End If
        End If
        dr.Close()

        ' Update (or insert) the player record for the correct team

        ' Look for the player in the Players database - try various entries (unknown Starfikation)

        sSql = "SELECT PlayerID, LastUpdated, LastSeen FROM Players WHERE PlayerID = @PlayerID LIMIT 1;"

        ' This lookup always runs, whether or not the move above happened. A row just moved there
        ' is already up to date and counted, so it is not updated again. If the player was not
        ' found in the old team, a new row is inserted here instead.
        cCmd = sqlCon.CreateCommand
        cCmd.CommandText = sSql
        cCmd.Parameters.AddWithValue("@PlayerID", sToTeamKey & sPlayerName)
        dr = cCmd.ExecuteReader

        If dr.HasRows Then
            ' Get the first (and hopefully only) record
            sLastUpdated = "" : sLastSeen = ""
            While dr.Read
                Try
                    sLastUpdated = dr.GetString(1)
                    sLastSeen = dr.GetString(2)
                Catch ex As Exception
                End Try
            End While
            dr.Close()

            ' check that both dates are not blank
            If Len(sLastUpdated) < 4 Then sLastUpdated = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
            If Len(sLastSeen) < 4 Then sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")

            ' if we've already updated the record then don't do it again!
            If Not lMoved And Val(Left(sLastUpdated, 2)) <= Functions.iSeasonNo Then
                If Val(Left(sLastUpdated, 2)) < Functions.iSeasonNo Or Val(Mid(sLastUpdated, 3, 2)) <= Functions.iSessionNo Then
                    ' check if records need to be updated for LastSeen
                    If Val(Left(sLastSeen, 2)) <= Functions.iSeasonNo Then
                        If Val(Left(sLastSeen, 2)) < Functions.iSeasonNo Or Val(Mid(sLastSeen, 3, 2)) <= Functions.iSessionNo Then
                            sLastSeen = Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00")
                        End If
                    End If
                    sSql = "UPDATE Players SET TeamID = @TeamID, Area = '" & sArea & "', PlayerType = @PlayerType, PlayerAge = " & Str(iPlayerAge) & ", PlayerLevel = " & Str(iPlayerLevel) & ", PlayerCategory = @PlayerCategory, IsStar = " & IIf(lIsStar, "True", "False") & ", " &
                        "LastUpdated = '" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                        "LastSeen = @LastSeen " &
                        "WHERE PlayerID = @PlayerID;"
                    Try
                        cCmd = sqlCon.CreateCommand
                        cCmd.CommandText = sSql
                        cCmd.Parameters.AddWithValue("@TeamID", sToTeamKey)
                        cCmd.Parameters.AddWithValue("@LastSeen", sLastSeen)
                        cCmd.Parameters.AddWithValue("@PlayerID", sToTeamKey & sPlayerName)
                        cCmd.Parameters.AddWithValue("@PlayerType", If(sPlayertype, ""))
                        cCmd.Parameters.AddWithValue("@PlayerCategory", If(sPlayerCategory, ""))
                        dr = cCmd.ExecuteReader
                        Functions.iSSPlayerUpdated = Functions.iSSPlayerUpdated + 1
                    Catch ex As Exception
                        Functions.iSSErrors += 1
                        MsgBox("Error whilst trying to update record for '" & sPlayerName & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
                    End Try
                End If
            End If
        Else
            dr.Close()
            ' The player isn't in the Players database yet - so add them here
            sSql = "INSERT INTO Players (PlayerID, TeamID,  PlayerName, Area, PlayerType, PlayerAge, PlayerLevel, PlayerCategory, IsStar, LastUpdated, LastSeen, Created, CreatedDate ) VALUES (" &
                "@PlayerID, @TeamID, @PlayerName, '" & sArea & "', @PlayerType, " & Str(iPlayerAge) & ", " & Str(iPlayerLevel) & ", @PlayerCategory, " & IIf(lIsStar, "True", "False") & ", " &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Functions.iSeasonNo, "00") & Format(Functions.iSessionNo, "00") & "'," &
                "'" & Format(Date.Now, "dd/MM/yy") & "');"
            Try
                cCmd = sqlCon.CreateCommand
                cCmd.CommandText = sSql
                cCmd.Parameters.AddWithValue("@PlayerID", sToTeamKey & sPlayerName)
                cCmd.Parameters.AddWithValue("@TeamID", sToTeamKey)
                cCmd.Parameters.AddWithValue("@PlayerName", sGivenName)
                cCmd.Parameters.AddWithValue("@PlayerType", If(sPlayertype, ""))
                cCmd.Parameters.AddWithValue("@PlayerCategory", If(sPlayerCategory, ""))
                dr = cCmd.ExecuteReader
                Functions.iSSPlayerAdded = Functions.iSSPlayerAdded + 1
            Catch ex As Exception
                Functions.iSSErrors += 1
                MsgBox("Error whilst trying to create record for '" & sPlayerName & "'", MsgBoxStyle.Exclamation, Functions.sProgTitle)
            End Try
        End If

        dr.Close()

    End Sub

End Module

' Sets up and manages a local SQLite database holding team statistics and per-player tracking
' data, through one module-level connection shared by every routine here. dbCreate must run first:
' it creates the data folder and file if they are absent, replaces and opens the shared
' connection, then creates the tables and indexes. dbAddNotes, dbInitialise and dbClose then reuse
' that open connection, so calling them before dbCreate has succeeded means working on a
' connection that was never opened. Every CREATE statement uses IF NOT EXISTS, so dbCreate can run
' against an existing database without touching its data. Most failures are shown in message boxes
' and reported as a False return rather than raised.
Imports System.IO
Imports System.Data.SQLite
Partial Module db
    ''' <summary>
    ''' Built by dbCreate from the data folder path and kept for the module's lifetime.
    ''' </summary>
    Private sConnectionString As String
    Private iNextSSEvent As Integer
    ''' <summary>
    ''' Starts as a connection with no connection string; dbCreate replaces it before opening
    ''' anything.
    ''' </summary>
    Private sqlCon As SQLiteConnection = New SQLiteConnection()
    '---------------------------------------------------------------------------------------
    ' Procedure : dbCreate
    '---------------------------------------------------------------------------------------
    '
    Public Function dbCreate() As Boolean
        Dim sDbFile As String
        Dim lDBexists As Boolean
        ' Dir returns an empty string when nothing matches, so a zero length means the folder has
        ' to be created first.
        If Len(Dir(sDBFileLocation, vbDirectory)) = 0 Then
            Try
                My.Computer.FileSystem.CreateDirectory(sDBFileLocation)
            Catch ex As Exception
                ' Returning here happens before the connection is rebuilt, so sqlCon is still the
                ' initial unopened instance.
                Return False        ' Unable to create the directory to store the DB file 
                ' suspect won't be able to write to the data dir
            End Try
        End If
        sDbFile = Path.Combine(sDBFileLocation & "\ShowMatch2.db")
        sConnectionString = "Data Source=" & sDbFile & ";Version=3;"

        ' A new connection object is built on each call, but it is not opened until the table step
        ' below, after the file is known to exist.
        sqlCon = New SQLiteConnection(sConnectionString)

        ' lDBexists records whether the file was there before this call; only a newly created file
        ' triggers the first enable message.
        If Len(Dir(sDbFile, vbNormal)) = 0 Then
            lDBexists = False
            Try
                ' File does not exist. Create it in the first instance 
                SQLiteConnection.CreateFile(sDbFile)
            Catch ex As Exception
                MsgBox("Database creation failed. Application was unable to create the database required for recording statistical and player data. " _
                    & "You can still view ShowMacth files but additional functionality will not be available. ", MsgBoxStyle.Exclamation, sProgTitle)
                Return False
            End Try
        Else
            lDBexists = True
        End If


        Dim sSQL As String

        ' auto_vacuum only takes effect before the first table is created, so it is set here.
        sSQL = "PRAGMA auto_vacuum = FULL; CREATE TABLE IF NOT EXISTS TeamStats ( " & _
              "ID                VARCHAR (30)  PRIMARY KEY, " & _
              "League            VARCHAR (3)," & _
              "SeasonNo          INTEGER," & _
              "SessionNo         INTEGER," & _
              "NonLeague         BOOLEAN," & _
              "TeamName          VARCHAR (20)," & _
              "Matches           INTEGER," & _
              "ShotsFor          INTEGER," & _
              "ShotsAgainst      INTEGER," & _
              "OnTargetFor       INTEGER," & _
              "OnTargetAgainst   INTEGER," & _
              "GoalsFor          INTEGER," & _
              "GoalsAgainst      INTEGER," & _
              "InjuriesReceived  INTEGER," & _
              "InjuriesCaused    INTEGER," & _
              "PenaltiesReceived INTEGER," & _
              "PenaltiesConceded INTEGER," & _
              "OwnGoalsReceived  INTEGER," & _
              "OwnGoalsConceded  INTEGER," & _
              "RedFor            INTEGER," & _
              "RedAgainst        INTEGER," & _
              "YellowFor         INTEGER," & _
              "YellowAgainst     INTEGER," & _
              "FlukeyFor         INTEGER," & _
              "FlukeyAgainst     INTEGER," & _
              "AllShotsOnTarget  INTEGER," & _
              "AllShotsOffTarget INTEGER);"

        Dim sqlCommand As SQLiteCommand
        Dim sqlDR As SQLiteDataReader

        Try
            'open the DB connection
            sqlCon.Open()

            'create stats if necessary
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()

            ' An existing file skips this message, so it appears only on the run that created the
            ' database.
            If Not lDBexists Then
                MsgBox("StatPack enabled!", MsgBoxStyle.Information, sProgTitle)
            End If

        Catch ex As Exception
            MsgBox("Table creation failed. Application was unable to create the TeamStats table required for recording statistical and player data. " & _
                   "You can still view ShowMatch files but additional functionality will not be available. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            ' Without TeamStats the function gives up at once, and none of the later tables or
            ' indexes are attempted.
            Return False
        End Try

        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_ID On TeamStats (ID);"

        ' Index failures only show a message and the function carries on, because the table itself
        ' was already created.
        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating stats index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        ' Additional table for daily entries - table key created from the leagueID value + the date_time 
        ' DB table created but not populated until user runs first Super Snooper instance.


        sSQL = "CREATE TABLE IF NOT EXISTS Dates ( " & _
              "LeagueID          VARCHAR (7)  PRIMARY KEY, " & _
              "League            VARCHAR (3), " & _
              "Season            INTEGER, " & _
              "Session           INTEGER, " & _
              "CreatedDate       VARCHAR (8));"

        ' A failure here returns False even though TeamStats and its index already exist in the
        ' file.
        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Table creation failed. Application was unable to create the Events table which is required for Super-Snooper. You can still view ShowMatch files but Super-Snooper will not be active. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            Return False
        End Try

        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_Dates On Dates (LeagueID);"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating players index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        ' Additional tables for versions 3.x.x.x
        ' Check if table exists

        lSuperSnooperCreated = False
        ' The Events table, created after Teams and Players, is the marker for the Super-Snooper
        ' tables. If it exists, the function returns True here and skips the table and index
        ' steps, including their enable message.
        sSQL = "SELECT name FROM sqlite_master WHERE type='table' AND name='Events';"

        ' The Teams and Players tables are created before Events, so if either fails, Events is
        ' never written and the next run finds no marker and retries all three.
        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlDR = sqlCommand.ExecuteReader()

            ' HasRows is True only when sqlite_master lists a table named Events.
            If sqlDR.HasRows Then
                ' The reader is closed before leaving so the shared connection is not left holding
                ' an open reader.
                sqlDR.Close()
                dbCreate = True
                lSuperSnooperCreated = True
                lSuperSnooperAvailable = True
                Exit Function
            End If
            sqlDR.Close()
        Catch ex As Exception
            MsgBox("Error detecting SuperSnooper data tables", MsgBoxStyle.Exclamation, sProgTitle)
        End Try


        ' TeamID is the key that Players rows point back to through their own TeamID column.
        sSQL = "CREATE TABLE IF NOT EXISTS Teams ( " & _
              "TeamID            VARCHAR (18)  PRIMARY KEY, " & _
              "TeamName          VARCHAR (15), " & _
              "League            VARCHAR (3), " & _
              "Manager           VARCHAR (30), " & _
              "Created           VARCHAR (4), " & _
              "CreatedDate       VARCHAR (8));"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Table creation failed. Application was unable to create the Teams table which is required for Super-Snooper. You can still view ShowMatch files but Super-Snooper will not be active. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            ' Returning here leaves lSuperSnooperCreated False, as it was reset before the marker
            ' check.
            Return False
        End Try

        sSQL = "CREATE TABLE IF NOT EXISTS Players ( " & _
              "PLAYERID          VARCHAR (33)  PRIMARY KEY, " & _
              "TeamID            VARCHAR (18), " & _
              "PlayerName        VARCHAR (15), " & _
              "Area              VARCHAR (2), " & _
              "PlayerType        VARCHAR (6), " & _
              "PlayerAge         INTEGER, " & _
              "PlayerLevel       INTEGER, " & _
              "PlayerCategory    VARCHAR (3), " & _
              "IsStar            BOOLEAN, " & _
              "LastUpdated       VARCHAR (4), " & _
              "lastSeen          VARCHAR (4), " & _
              "Created           VARCHAR (4), " & _
              "CreatedDate       VARCHAR (8));"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Table creation failed. Application was unable to create the Players table which is required for Super-Snooper. You can still view ShowMatch files but Super-Snooper will not be active. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            Return False
        End Try

        ' Added revision 3.0.5.0 - BOOLEAN value - IsStar, acceptable values 0 or 1
        ' If invalid value generates "System.InvalidCastException" when loading team players


        sSQL = "CREATE TABLE IF NOT EXISTS Events ( " & _
              "EventID           INTEGER  PRIMARY KEY, " & _
              "PLAYERID          VARCHAR (33), " & _
              "Created           VARCHAR (4), " & _
              "CreatedDate       VARCHAR (8), " & _
              "ProgEvent         BOOLEAN, " & _
              "Comment           VARCHAR);"


        ' EventID is declared INTEGER PRIMARY KEY, which in SQLite makes it an alias of the rowid,
        ' so an insert that leaves it out gets the next free number automatically.
        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Table creation failed. Application was unable to create the Events table which is required for Super-Snooper. You can still view ShowMatch files but Super-Snooper will not be active. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            Return False
        End Try


        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_teamID On Teams (TeamID);"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating teams index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_playerID On Players (PlayerID);"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating players index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_eventsID On Events (EventID);"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating players index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        ' EventID is already unique on its own, so this pair is always unique; the index gives
        ' lookups by PlayerID an index whose leading column is PlayerID.
        sSQL = "CREATE UNIQUE INDEX IF NOT EXISTS idx_Event_PlayerID On Events (PlayerID, EventID);"

        Try
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error creating players index. " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
        End Try

        ' This point is reached only when the Events table was absent at the marker check, so the
        ' message shows once per database.
        MsgBox("SuperSnooper enabled!", MsgBoxStyle.Information, sProgTitle)

        ' Unlike the early return at the marker check, this path sets lSuperSnooperCreated but not
        ' lSuperSnooperAvailable.
        lSuperSnooperCreated = True
        dbCreate = True

    End Function
    ''' <summary>
    ''' Adds a Notes column to Teams on the shared connection and can be called on every start.
    ''' SQLite rejects ADD COLUMN for a column that already exists, so a repeat call just swallows
    ''' that error. Teams must already exist, so this belongs after a successful dbCreate.
    ''' </summary>
    Public Sub dbAddNotes()
        'Application adding new column to teamTable. Notes stored against a team

        Dim sSQL As String

        Try
            sSQL = "ALTER TABLE Teams ADD COLUMN Notes VARCHAR (200);"
            Dim sqlCommand As SQLiteCommand
            sqlCommand = sqlCon.CreateCommand()
            sqlCommand.CommandText = sSQL
            ' Only SQLiteException is caught below; exceptions of any other type pass on to the
            ' caller.
            sqlCommand.ExecuteNonQuery()
        Catch ex As SQLiteException
            Dim sErrorDetail As String
            sErrorDetail = ex.Message

            ' InStr returns 0 when the text is absent, and CompareMethod.Text makes the match
            ' case-insensitive, so any message containing "duplicate" or "Duplicate" is treated as
            ' the column already being present and stays silent.
            If InStr(sErrorDetail, "duplicate", CompareMethod.Text) = 0 Then
                ' Error not caused by field existing. Need to see what other issue
                MsgBox(sErrorDetail, MsgBoxStyle.Exclamation)

            End If
        End Try

    End Sub
    ''' <summary>
    ''' Ends the work begun by dbCreate; after this, the other routines need dbCreate to run again
    ''' before the connection is usable.
    ''' </summary>
    Public Sub dbClose()
        'Check connection is set and close it
        Try
            sqlCon.Close()
            ' Clearing the pools after Close drops pooled connections as well, so no handle on the
            ' database file stays open through the pool.
            SQLiteConnection.ClearAllPools()

        Catch ex As Exception
            ' Any failure in either call ends up here, and the routine returns normally.
            MsgBox("oops")
        End Try
    End Sub


    '---------------------------------------------------------------------------------------
    ' Procedure : dbInitialise
    ' Purpose   : Deletes any current statistic records in the DB encase re-running showMatch
    '---------------------------------------------------------------------------------------
    '
    Public Function dbInitialise() As Boolean
        ' Deletes any current statistic records in the DB encase re-running showMatch

        Dim sSQL As String

        ' When statistics are disabled, nothing is deleted and the caller gets False.
        If Not lStatsAvailable Then
            dbInitialise = False
        Else
            Try
                ' The session number is placed straight into the SQL text while the league is
                ' bound as a parameter. For example, with iSessionNo = 5 and league key "ABC",
                ' every ABC row for sessions 5, 6 and later is removed and earlier sessions stay.
                ' Str puts a leading space before non-negative numbers, which SQL ignores.
                sSQL = "DELETE FROM TeamStats WHERE SessionNo >= " & Str(iSessionNo) & " AND league = @league;"
                Dim sqlCommand As SQLiteCommand
                sqlCommand = sqlCon.CreateCommand()
                sqlCommand.CommandText = sSQL
                ' The league column is matched against sLeagueKey, so rows for other leagues in
                ' the same session are left alone.
                sqlCommand.Parameters.AddWithValue("@league", sLeagueKey)
                sqlCommand.ExecuteNonQuery()
                ' True only means the DELETE ran; it may have matched no rows at all.
                dbInitialise = True
            Catch ex As Exception
                MsgBox("There was an Error deleting the stats For the current session!", MsgBoxStyle.Exclamation, sProgTitle)
                ' A failed delete returns False, and the rows for the current session remain in
                ' TeamStats.
                dbInitialise = False
            End Try
        End If

    End Function


End Module

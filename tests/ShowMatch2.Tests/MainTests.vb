' Runs the main window's jobs end to end, each test against a database of its own. Each test first
' calls NewHome, which clears the queued answers and gives the test a new database folder. Most
' tests then build a session zip from tests/data with MakeZip and load it through LoadSession.
' Dialogs that the program opens are handled by queued Answer actions, so asserts inside an action
' run while that dialog is shown. Query reads the program's own SQLite connection, so stored
' results are checked in the tables. Tests run one at a time because they share the program's
' module-level state.
Imports System.Data.SQLite
Imports System.Reflection

''' <summary>The main window's jobs: start, load, watch, files and settings.</summary>
Public Class MainTests
    ''' <summary>
    ''' The five files a session needs. MakeZip gives Display.BRU the date passed to it, and its two
    ''' matches are the ones the load and watch tests replay.
    ''' </summary>
    Private ReadOnly aSession07() As String = {"Display.BRU", "table.cmp", "ascii07.txt", "trans07.txt", "aucres07.txt"}

    Friend Shared Function Query(sSql As String) As List(Of Object())
        ' Reads db's private shared sqlCon by reflection, so the query runs on the same database
        ' that NewHome or fMain opened.
        Dim oCon As SQLiteConnection = GetType(db).GetField("sqlCon", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim aRows As New List(Of Object())
        Using oCmd As SQLiteCommand = oCon.CreateCommand()
            oCmd.CommandText = sSql
            Using oReader = oCmd.ExecuteReader()
                While oReader.Read()
                    ' Each row comes back as an object array in column order, so the checks
                    ' convert with CStr or CLng.
                    Dim aRow(oReader.FieldCount - 1) As Object
                    oReader.GetValues(aRow)
                    aRows.Add(aRow)
                End While
            End Using
        End Using
        Return aRows
    End Function

    ''' <summary>Unzips a made session and runs the display parse, watching all matches.</summary>
    Friend Shared Sub LoadSession(sZip As String)
        Assert.True(UnzipLeagueFile(sZip))
        ' The answer is queued before the parse so that the timer clicks All Matches on the fLoad
        ' dialog the parse opens, instead of the test blocking.
        Answer(Of fLoad)(Sub(f) ClickOn(f.btnAllMatches))
        Assert.True(LIoOpenDisplay(False))
    End Sub

    <Fact>
    Public Sub Start_CreatesTheDatabaseAndItsTables()
        ' No database is opened here, so the fMain built below has to create one as the program
        ' does at start-up.
        NewHome(False)
        File.Delete(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "ShowMatch2", "ShowMatch2.db"))
        ' A new fMain rather than the shared one, so that its Load runs again for this test.
        Dim oMain As New fMain
        oMain.Show()
        oMain.Hide()
        Assert.True(lStatsAvailable)
        Assert.True(File.Exists(Path.Combine(sDBFileLocation, "ShowMatch2.db")))
        Dim aTables = Query("SELECT name FROM sqlite_master WHERE type = 'table'").Select(Function(r) CStr(r(0))).ToList()
        Assert.Contains("TeamStats", aTables)
        Assert.Contains("Events", aTables)
        Assert.Contains("Players", aTables)
    End Sub

    <Fact>
    Public Sub Load_ParsesTheMatchesAndStoresTeamStats()
        NewHome()
        LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07))
        Assert.Equal("BRU", sLeagueKey)
        Assert.Equal(7, iSessionNo)
        Assert.Equal(2, matches.Count)
        Assert.Equal("ROVERS", Trim(matches(0).sHomeTeam))
        ' Both matches, because LoadSession answers with All Matches.
        Assert.Equal({0, 1}, aMatchesToWatch)
        Dim aRows = Query("SELECT TeamName, GoalsFor FROM TeamStats WHERE League = 'BRU' AND SessionNo = 7 ORDER BY TeamName")
        Assert.Equal(4, aRows.Count)
        ' Rows are ordered by name so that the arrays compare position by position, and Trim drops
        ' the padding stored with the names.
        Assert.Equal({"ATHLETIC", "CITY", "ROVERS", "UNITED"}, aRows.Select(Function(r) Trim(CStr(r(0)))).ToArray())
        Assert.Equal({0L, 0L, 1L, 0L}, aRows.Select(Function(r) CLng(r(1))).ToArray())
    End Sub

    ''' <summary>Issue 11: the session number comes from the zip's own name, whatever folder it lies in.</summary>
    <Fact>
    Public Sub Load_TakesTheSessionFromTheZipsNameInAnyFolder()
        NewHome()
        ' The path holds other digits, in "s3-" and the GUID, so the 11 can only come from the
        ' name shomes11.zip.
        Dim sZip As String = "/tmp/s3-" & Guid.NewGuid().ToString("N") & "/in/shomes11.zip"
        Directory.CreateDirectory(Path.GetDirectoryName(sZip))
        File.Move(MakeZip("shomes11.zip", #2026-03-02#, aSession07), sZip)
        Assert.True(UnzipLeagueFile(sZip))
        Assert.Equal(11, iSessionNo)
    End Sub

    ''' <summary>Issue 10: Select offers My Matches when my teams are set, and it picks only their matches.</summary>
    <Fact>
    Public Sub Select_OffersMyMatchesAndPicksOnlyThem()
        NewHome()
        LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07))
        ' The flags that Select reads are set by hand. ATHLETIC plays only in match 1, CITY v
        ' ATHLETIC, so {1} is expected.
        lFileLoaded = True
        aMyTeams = {"ATHLETIC"}
        Answer(Of fLoad)(Sub(f)
                             Assert.True(f.btnMyMatches.Enabled)
                             ClickOn(f.btnMyMatches)
                         End Sub)
        ClickOn(MainForm().picSelect)
        Assert.Equal({1}, aMatchesToWatch)
    End Sub

    ''' <summary>Loads the two matches of Display.BRU, and shortens every wait of the replay.</summary>
    Private Function FastReplay() As fMain
        NewHome()
        LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07))
        ' Writes 1 into fMain's private delay fields and a short penalty delay, so that a replay
        ' ends in test time.
        Global.ShowMatch2.My.MySettings.Default.iPenaltyDelay = 20
        Dim oMain As fMain = MainForm()
        For Each sDelay As String In {"iLongDelay", "iShortDelay"}
            GetType(fMain).GetField(sDelay, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(oMain, 1)
        Next
        Return oMain
    End Function

    <Fact>
    Public Sub Watch_ReplaysTheMatchToItsFinalScore()
        Dim oMain As fMain = FastReplay()
        ' The checks below rely on this call returning only once the replay has ended.
        CallPrivate(oMain, "lWatchThisMatch", 0)
        Assert.Equal("ROVERS 1 : 0 UNITED", oMain.labScore.Text)
        Assert.Equal("J.SMITH (23)", oMain.labHomeScorers.Text)
        Assert.Equal("", oMain.labAwayScorers.Text)
        Assert.Contains("P.BROWN", oMain.labAwayBooking.Text)
        Assert.Contains("T.GREEN", oMain.labHomeInjured.Text)
        Assert.False(lWatchingMatch)
    End Sub

    ''' <summary>Issue 14: a Skip pressed in a shoot-out ends with that match, and the next match plays in full.</summary>
    <Fact>
    Public Sub Watch_SkipInAShootOutEndsWithThatMatch()
        Dim oMain As fMain = FastReplay()
        Dim oClicker As New Timer With {.Interval = 1}
        ' The timer stops itself before clicking, so Skip is pressed once, and only when the
        ' penalty text first shows.
        AddHandler oClicker.Tick, Sub()
                                      If oMain.Controls.OfType(Of Label)().Any(Function(l) l.Text.Contains("steps up to take a penalty")) Then
                                          oClicker.Stop()
                                          ClickOn(oMain.picSkip)
                                      End If
                                  End Sub
        oClicker.Start()
        CallPrivate(oMain, "lWatchThisMatch", 1)
        oClicker.Dispose()
        Assert.Equal("CITY 1 : 3 ATHLETIC", oMain.labScore.Text)
        ' Replaying match 0 next shows that the skip did not carry over into the following match.
        CallPrivate(oMain, "lWatchThisMatch", 0)
        Assert.Equal("ROVERS 1 : 0 UNITED", oMain.labScore.Text)
    End Sub

    <Fact>
    Public Sub Files_ShowATabPerFileAndTheLeagueTable()
        NewHome()
        ' The extra repsquad.txt must show up as a tab of its own, named in capitals.
        LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07.Concat({"repsquad.txt"}).ToArray()))
        Dim oFiles As New fFiles
        Assert.True(lIoGetTextFiles(oFiles))
        Assert.True(oFiles.tabTable.Enabled)
        Assert.True(oFiles.tabResults.Enabled)
        Assert.True(oFiles.tabShowmatch.Enabled)
        ' None of the zipped files fills the Expired tab, so it stays off.
        Assert.False(oFiles.tabExpired.Enabled)
        Assert.Contains("REPSQUAD", oFiles.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text))
        Assert.Contains("   DIVISION 1      PL WN DR LS GF GA", oFiles.txtTable.Text)
        Assert.Contains(" 1 ROVERS           7  3  1  0  9  3    2  1  0  6  2   19   10", oFiles.txtTable.Text)
        Assert.Contains("   DIVISION 2", oFiles.txtTable.Text)
        oFiles.Close()
    End Sub

    <Fact>
    Public Sub Settings_OkKeepsTeamsLinesAndWeekendMode()
        NewHome()
        MainForm()
        aMyTeams = {"ROVERS"}
        iNoLines = 5
        lWeekendMode = False
        Answer(Of fOptions)(Sub(f)
                                Assert.Equal("5", f.cboDisplayLines.Text)
                                f.lstTeams.Items.Add("CITY")
                                ' FindString picks the first entry starting with "7".
                                f.cboDisplayLines.SelectedIndex = f.cboDisplayLines.FindString("7")
                                f.chkWeekendMode.Checked = True
                                ClickOn(f.btnOK)
                            End Sub)
        ClickOn(MainForm().picSettings)
        ' CITY was added after ROVERS but comes first, so the teams come back sorted rather than
        ' in the order they were added.
        Assert.Equal({"CITY", "ROVERS"}, aMyTeams)
        Assert.Equal(7, iNoLines)
        Assert.True(lWeekendMode)
        ' The weekend mode is saved to the settings as well as kept in the global.
        Assert.True(Global.ShowMatch2.My.MySettings.Default.lWeekendMode)
    End Sub

    ''' <summary>Deleting a team takes the selection, and Edit and Delete go off with it.</summary>
    <Fact>
    Public Sub Settings_DeletingATeamTurnsEditAndDeleteOff()
        NewHome()
        aMyTeams = {"CITY", "ROVERS"}
        Dim aEnabled As New List(Of Boolean)
        Answer(Of fOptions)(Sub(f)
                                f.lstTeams.SelectedIndex = 0
                                ClickOn(f.lstTeams)
                                aEnabled.AddRange({f.btnEdit.Enabled, f.btnDelete.Enabled})
                                ' Set before Delete so that the harness answers its confirming
                                ' message box with Yes.
                                sMsgBoxAnswer = "Yes"
                                ClickOn(f.btnDelete)
                                aEnabled.AddRange({f.btnEdit.Enabled, f.btnDelete.Enabled})
                                ClickOn(f.btnOK)
                            End Sub)
        ClickOn(MainForm().picSettings)
        ' The first pair is read after selecting a team, the second after deleting it.
        Assert.Equal({True, True, False, False}, aEnabled)
        ' Index 0 was CITY, so only ROVERS is left.
        Assert.Equal({"ROVERS"}, aMyTeams)
    End Sub
End Class

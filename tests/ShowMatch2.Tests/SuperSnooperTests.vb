''' <summary>
''' SuperSnooper's jobs: the background import of a session's reports, and its window's teams,
''' players, events, notes and purge. The made league CHU has the teams ROVERS and City Wanderers
''' (a name not all in capitals) and the players A Jones and K Lee (likewise).
''' </summary>
Public Class SuperSnooperTests
    ''' <summary>Squads, an auction, a transfer and the results round-up (named ascii15.txt).</summary>
    Private ReadOnly aReports() As String = {"intsquad_eng.txt", "aucres07.txt", "trans15.txt", "ascii15.txt"}

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so NewHome runs before every test and no test
    ''' sees the rows or globals another left behind.
    ''' </summary>
    Public Sub New()
        NewHome()
    End Sub

    ''' <summary>Loads a made session of CHU in iSeason as fMain's Load does, with the background import.</summary>
    Private Shared Sub Import(sZipName As String, iSeason As Integer, ParamArray aFiles() As String)
        ' The zip always carries Display.CHU ahead of the reports passed in, so every import works
        ' in the made league CHU; LoadSession answers its own fLoad dialog unless a test has
        ' queued an answer first.
        MainTests.LoadSession(MakeZip(sZipName, #2026-03-02#, {"Display.CHU"}.Concat(aFiles).ToArray()))
        ' Set after LoadSession, so the import below runs with the season the test chose, whatever
        ' loading left in iSeasonNo.
        iSeasonNo = iSeason
        ' DbSSInitialise must report success before DbSSParseAllFiles reads the reports; a False
        ' here stops the test before any parsing.
        Assert.True(DbSSInitialise())
        DbSSParseAllFiles()
    End Sub

    ''' <summary>Opens SuperSnooper as fMain does, runs oSteps in it, then hides it.</summary>
    Private Shared Sub Snoop(oSteps As Action(Of fSuperSnooper))
        ' The answer is queued before ShowDialog because ShowDialog blocks until the window
        ' closes; the handler runs the test's steps and then presses OK, which ends ShowDialog.
        Answer(Of fSuperSnooper)(Sub(f)
                                     oSteps(f)
                                     ClickOn(f.cmdOK)
                                 End Sub)
        ' The window goes into the shared oSuperSnooper as fMain does, and it is set back to
        ' Nothing afterwards so the next test opens a fresh one.
        oSuperSnooper = New fSuperSnooper
        oSuperSnooper.ShowDialog()
        oSuperSnooper.Close()
        oSuperSnooper = Nothing
        ' "rror" matches both "Error" and "error", so any error message fails the test; a test
        ' that expects one must remove it from aMessages inside its steps.
        Assert.DoesNotContain(aMessages, Function(s) s.Contains("rror") OrElse s.StartsWith("answer failed"))
    End Sub

    ''' <summary>Keys sText into the next InputBox (a plain Form) and presses its OK.</summary>
    Private Shared Sub AnswerInputBox(sText As String)
        Answer(Of Form)(Sub(f)
                            ' Single throws if the box holds no TextBox or more than one, which
                            ' fails the test rather than typing into the wrong control.
                            f.Controls.OfType(Of TextBox)().Single().Text = sText
                            f.AcceptButton.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Keys the player into the next add/edit player dialog and presses OK.</summary>
    Private Shared Sub KeyPlayer(sName As String, sType As String, sAge As String, sLevel As String)
        Answer(Of fSSEditPlayer)(Sub(d)
                                     d.txtPlayerName.Text = sName
                                     ' FindStringExact gives -1 when no item matches, and setting
                                     ' SelectedIndex to -1 clears the choice instead of throwing,
                                     ' so a mistyped value shows up only in the later asserts.
                                     d.cboPlayerType.SelectedIndex = d.cboPlayerType.FindStringExact(sType)
                                     d.cboPlayerAge.SelectedIndex = d.cboPlayerAge.FindStringExact(sAge)
                                     d.cboPlayerLevel.SelectedIndex = d.cboPlayerLevel.FindStringExact(sLevel)
                                     ClickOn(d.cmdOk)
                                 End Sub)
    End Sub

    ''' <summary>The rows of sSql, each as its trimmed values joined by " | ".</summary>
    Private Shared Function Rows(sSql As String) As String()
        ' Only the ends are trimmed, so padding inside a value stays: a PlayerID such as
        ' "CHUROVERS         C WHITE" keeps its inner spaces.
        Return MainTests.Query(sSql).Select(Function(r) String.Join(" | ", r.Select(Function(v) Trim(v.ToString())))).ToArray()
    End Function

    ''' <summary>The events the window lists for the chosen player, sorted (it orders them by session only).</summary>
    Private Shared Function Events(f As fSuperSnooper) As String()
        ' Sorting makes the asserts independent of the order of events within one session.
        Return f.lstEvents.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub Import_AddsTeamsPlayersAndEventsAndCountsThem()
        Dim sOther As String = ""
        ' Taken before LoadSession's own answer, to see the news desk find the results report.
        Answer(Of fLoad)(Sub(f)
                             sOther = f.labOther.Text
                             ClickOn(f.btnAllMatches)
                         End Sub)
        Import("shomes15.zip", 2, aReports)
        Assert.Equal("1 other files", sOther)
        ' Five players are added (J SMITH, B BROWN, A Jones, E GREY, K Lee) with the seven events
        ' listed below, none updated and no errors.
        Assert.Equal({5, 0, 7, 0}, {iSSPlayerAdded, iSSPlayerUpdated, iSSEventAdded, iSSErrors})
        ' The team is stored as written, City Wanderers, even though the round-up's match lines
        ' spell it in capitals.
        Assert.Equal({"City Wanderers", "ROVERS"}, Rows("SELECT TeamName FROM Teams WHERE League = 'CHU' ORDER BY TeamName"))
        ' Every event is stored under the key its player is stored with.
        Assert.Equal({"A Jones | Scored 2 goal(s) in ROVERS vs CITY WANDERERS",
                      "A Jones | Selected for ENGLAND squad",
                      "B BROWN | Scored 1 goal(s) in ROVERS vs CITY WANDERERS",
                      "B BROWN | Selected for ENGLAND squad",
                      "E GREY | Auction win by ROVERS for 250K",
                      "J SMITH | Selected for ENGLAND squad",
                      "K Lee | Transferred from ROVERS to City Wanderers"},
                     Rows("SELECT PlayerName, Comment FROM Players JOIN Events USING (PlayerID) ORDER BY PlayerName, Comment"))
    End Sub

    ''' <summary>Issue 11: the reports are read in name order, so the transfer moves the player the squad report added.</summary>
    <Fact>
    Public Sub Import_ReadsTheReportsInNameOrder()
        Import("shomes11.zip", 2, "repsquad.txt", "trans11.txt")
        ' One row means the transfer found the player the squad report had made instead of adding
        ' a second; the key is the league, the team name padded to 15 characters (ROVERS plus nine
        ' spaces) and the player name.
        Assert.Equal({"CHUROVERS         C WHITE"}, Rows("SELECT PlayerID FROM Players"))
    End Sub

    ''' <summary>Issue 11: beside an empty home column, the away column of the results round-up is read as on any line.</summary>
    <Fact>
    Public Sub Import_ReadsTheAwayColumnBesideAnEmptyHomeColumn()
        Import("shomes07.zip", 2, "ascii07.txt")
        ' Here the team part is "CITY WANDERERS" plus one space, again 15 characters, and both the
        ' goal and the sending-off land under the same key.
        Assert.Equal({"CHUCITY WANDERERS C WHITE | Scored 1 goal(s) in ROVERS vs CITY WANDERERS", "CHUCITY WANDERERS C WHITE | Sent off in match ROVERS vs CITY WANDERERS"},
                     Rows("SELECT PlayerID, Comment FROM Events WHERE PlayerID LIKE '%C WHITE%' ORDER BY Comment"))
    End Sub

    <Fact>
    Public Sub ChoosingATeam_ListsItsPlayersByAreaWithTheirEvents()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  ' FindString matches the start of an item and ignores case, so it finds the
                  ' padded team entries.
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("ROVERS")
                  ' The card shows the name padded to 15 characters ("J SMITH" plus eight spaces),
                  ' a line break, then the area and age/level, here 24/11.
                  Assert.Equal("J SMITH        " & vbCrLf & "GK   24/11", f.labGKPlayer1.Text)
                  Assert.StartsWith("E GREY", f.labDFPlayer1.Text)
                  Assert.Equal("B BROWN        " & vbCrLf & "FW   27/14  STAR", f.labFWPlayer1.Text)
                  ' ROVERS has no midfielders, so the first MF card is hidden.
                  Assert.False(f.labMFPlayer1.Visible)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  Assert.False(f.labGKPlayer1.Visible)
                  Assert.Equal("A Jones        " & vbCrLf & "MF/A   P/S   19/9", f.labMFPlayer1.Text)
                  Assert.StartsWith("K Lee", f.labMFPlayer2.Text)
                  ' Clicking a player's panel chooses him and fills lstEvents with his events.
                  ClickOn(f.panMF1)
                  Assert.Equal({"0215 - Scored 2 goal(s) in ROVERS vs CITY WANDERERS", "0215 - Selected for ENGLAND squad"}, Events(f))
              End Sub)
    End Sub

    <Fact>
    Public Sub Player_IsAddedEditedAndDeletedInATeamNotInCapitals()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  KeyPlayer("Tom Dyer", "DF", "21", "7")
                  ' The dialog answer was queued first because picAdd opens the add dialog and
                  ' waits on it.
                  ClickOn(f.picAdd)
                  Assert.StartsWith("Tom Dyer", f.labDFPlayer1.Text)
                  ClickOn(f.panDF1)
                  ' Events made in the window end with a tab, unlike imported ones, so the
                  ' expected strings must include vbTab.
                  Assert.Equal({"0215 - Player manually created 21/7 ---" & vbTab}, Events(f))
                  ' A cancelled edit records nothing.
                  Answer(Of fSSEditPlayer)(Sub(d) ClickOn(d.cmdCancel))
                  ClickOn(f.picEdit)
                  ' Still only the created event: the cancelled edit left the list as it was.
                  Assert.Single(f.lstEvents.Items)
                  ClickOn(f.panDF1)
                  KeyPlayer("Tom Dyer", "FW", "21", "8")
                  ClickOn(f.picEdit)
                  ' Changing the area from DF to FW moves the card from the defenders' group to
                  ' the forwards'.
                  Assert.False(f.labDFPlayer1.Visible)
                  Assert.StartsWith("Tom Dyer", f.labFWPlayer1.Text)
                  ClickOn(f.panFW1)
                  Assert.Equal({"0215 - Player manually created 21/7 ---" & vbTab, "0215 - Player manually edited 21/8 ---" & vbTab}, Events(f))
                  ' The answer is set before the click so the delete confirmation gets Yes.
                  sMsgBoxAnswer = "Yes"
                  ClickOn(f.picTrash)
                  Assert.False(f.labFWPlayer1.Visible)
              End Sub)
        ' Deleting the player removes both his Players row and every event stored under his key.
        Assert.Empty(Rows("SELECT PlayerID FROM Players WHERE PlayerID LIKE '%Tom Dyer%'"))
        Assert.Empty(Rows("SELECT EventID FROM Events WHERE PlayerID LIKE '%Tom Dyer%'"))
    End Sub

    ''' <summary>An edit the database refuses (the name of a team mate) records no event and moves no events.</summary>
    <Fact>
    Public Sub Player_EditTheDatabaseRefusesRecordsNothing()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  ClickOn(f.panMF2)
                  ' Renaming K Lee (MF2) to his team mate's name gives a key that already exists,
                  ' so the database refuses the update.
                  KeyPlayer("A Jones", "MF", "19", "12")
                  ClickOn(f.picEdit)
                  ' The expected error message is removed so Snoop's check for error messages
                  ' still passes.
                  aMessages.RemoveAll(Function(s) s.StartsWith("An error occurred whilst updating the player"))
              End Sub)
        Assert.Empty(Rows("SELECT EventID FROM Events WHERE Comment LIKE 'Player manually edited%'"))
        ' K Lee's events stay under his own key; the refused rename moved none of them.
        Assert.Equal({"Transferred from ROVERS to City Wanderers"}, Rows("SELECT Comment FROM Events WHERE PlayerID LIKE '%K LEE%'"))
    End Sub

    ''' <summary>Issue 3: the add path stores and lists the player, the edit path changes his level.</summary>
    <Fact>
    Public Sub Player_AddedInAMadeLeagueAndTeam_ShowsTheLevelHeIsEditedTo()
        ' No import here: the globals are set by hand and a single team is added, so the league
        ' BRU starts with ROVERS and no players.
        sLeagueKey = "BRU"
        iSeasonNo = 4
        iSessionNo = 2
        DbSSAddTeam("ROVERS")
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("ROVERS")
                  KeyPlayer("P KING", "GK", "30", "5")
                  ClickOn(f.picAdd)
                  Assert.Equal("P KING         " & vbCrLf & "GK   30/5", f.labGKPlayer1.Text)
                  ' The add stores the key as league, padded team and name, along with the area
                  ' and level chosen in the dialog.
                  Assert.Equal({"BRUROVERS         P KING | GK | 5"}, Rows("SELECT PlayerID, Area, PlayerLevel FROM Players"))
                  ClickOn(f.panGK1)
                  KeyPlayer("P KING", "GK", "30", "9")
                  ClickOn(f.picEdit)
                  Assert.Equal("P KING         " & vbCrLf & "GK   30/9", f.labGKPlayer1.Text)
              End Sub)
        ' Checked after the window closes, to show the level 9 edit was written to the database
        ' and not only to the card.
        Assert.Equal({"BRUROVERS         P KING | GK | 9"}, Rows("SELECT PlayerID, Area, PlayerLevel FROM Players"))
    End Sub

    <Fact>
    Public Sub Event_IsAddedEditedAndDeletedForAPlayerNotInCapitals()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  ClickOn(f.panMF1)
                  ' The InputBox answer is queued before cmdAddEvent opens the box.
                  AnswerInputBox("Wants a move")
                  ClickOn(f.cmdAddEvent)
                  ' Clicking the panel again reloads the list so it shows the new event.
                  ClickOn(f.panMF1)
                  Assert.Contains("0215 - Wants a move" & vbTab, Events(f))
                  ' The selection must match the item exactly, trailing tab included, or nothing
                  ' is selected.
                  f.lstEvents.SelectedItem = "0215 - Wants a move" & vbTab
                  AnswerInputBox("Wants a move abroad")
                  ClickOn(f.cmdEditEvent)
                  ClickOn(f.panMF1)
                  ' The edit replaced the text of the added event while the two imported events
                  ' stay as they were.
                  Assert.Equal({"0215 - Scored 2 goal(s) in ROVERS vs CITY WANDERERS", "0215 - Selected for ENGLAND squad", "0215 - Wants a move abroad" & vbTab}, Events(f))
                  f.lstEvents.SelectedItem = "0215 - Wants a move abroad" & vbTab
                  sMsgBoxAnswer = "Yes"
                  ClickOn(f.cmdDeleteEvent)
                  ClickOn(f.panMF1)
                  Assert.Equal({"0215 - Scored 2 goal(s) in ROVERS vs CITY WANDERERS", "0215 - Selected for ENGLAND squad"}, Events(f))
              End Sub)
    End Sub

    <Fact>
    Public Sub Notes_OfATeamNotInCapitals_AreSavedAndReadBack()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  ' The notes dialog is answered with a manager and notes before cmdNotes opens
                  ' it.
                  Answer(Of fSSNotes)(Sub(d)
                                          d.txtManager.Text = "T.BOSS"
                                          d.txtNotes.Text = "Plays 4-4-2"
                                          ClickOn(d.cmdOk)
                                      End Sub)
                  ClickOn(f.cmdNotes)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("ROVERS")
                  ' Switching teams reloads the labels, and ROVERS has no notes, so only the
                  ' prefix shows.
                  Assert.Equal("Manager: ", f.labManager.Text)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  Assert.Equal("Manager: T.BOSS", f.labManager.Text)
                  Assert.Equal("Plays 4-4-2", f.labNotes.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub DeleteTeam_RemovesItWithItsPlayersEventsAndStats()
        Import("shomes15.zip", 2, aReports)
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  sMsgBoxAnswer = "Yes"
                  ClickOn(f.picDeleteTeam)
                  ' The combo's entries are padded, so they are trimmed before comparing.
                  Assert.Equal({"ROVERS"}, f.cboTeam.Items.Cast(Of String)().Select(Function(s) Trim(s)))
              End Sub)
        Assert.Equal({"ROVERS"}, Rows("SELECT TeamName FROM Teams"))
        ' City Wanderers' two players are gone, leaving three of the five imported.
        Assert.Equal({"B BROWN", "E GREY", "J SMITH"}, Rows("SELECT PlayerName FROM Players ORDER BY PlayerName"))
        ' Seven events less A Jones's two and K Lee's one leaves four.
        Assert.Equal({"4"}, Rows("SELECT COUNT(*) FROM Events"))
        Assert.Equal({"ROVERS"}, Rows("SELECT TeamName FROM TeamStats"))
    End Sub

    <Fact>
    Public Sub Purge_RemovesThePlayersNotSeenSinceTheChosenSession()
        Import("shomes15.zip", 2, aReports)
        ' The squads name three of the five players again in the next season.
        Import("shomes01.zip", 3, "intsquad_eng.txt")
        Snoop(Sub(f)
                  f.cboTeam.SelectedIndex = f.cboTeam.FindString("City Wanderers")
                  Answer(Of fSSPurge)(Sub(d)
                                          ' Players not seen since Season 3, Session 1 are the
                                          ' ones to purge.
                                          d.cboSeason.SelectedIndex = d.cboSeason.FindStringExact("Season 3")
                                          d.cboSession.SelectedIndex = d.cboSession.FindStringExact("Session 1")
                                          sMsgBoxAnswer = "Yes"
                                          ClickOn(d.cmdPurge)
                                      End Sub)
                  ClickOn(f.cmdPurge)
                  ' The purged K Lee's card goes at once.
                  Assert.StartsWith("A Jones", f.labMFPlayer1.Text)
                  Assert.False(f.labMFPlayer2.Visible)
              End Sub)
        ' The two purged players are E GREY of ROVERS and K Lee of City Wanderers, hence two
        ' teams.
        Assert.Contains(aMessages, Function(s) s.StartsWith("You are about to delete/purge 2 player(s) from 2 teams."))
        Assert.Equal({"A Jones", "B BROWN", "J SMITH"}, Rows("SELECT PlayerName FROM Players ORDER BY PlayerName"))
        ' No event is left whose key no longer has a player.
        Assert.Empty(Rows("SELECT EventID FROM Events WHERE PlayerID NOT IN (SELECT PlayerID FROM Players)"))
    End Sub
End Class

''' <summary>Loading a session through Load records its league, season and session in Dates.</summary>
Public Class SeasonTests
    Private ReadOnly aSession() As String = {"Display.BRU", "table.cmp"}

    Private Shared Sub LoadThroughButton(oMain As fMain, sZip As String)
        ChooseFile(sZip)
        Answer(Of fLoad)(Sub(f) ClickOn(f.btnAllMatches))
        ClickOn(oMain.picLoad)
        While oMain.BackgroundWorker1.IsBusy
            Application.DoEvents()
        End While
        Assert.True(oMain.Enabled)
    End Sub

    <Fact>
    Public Sub Load_AsksTheFirstSeasonAndFindsItForALaterSession()
        NewHome()
        Dim oMain As fMain = MainForm()
        lSuperSnooperQuestions = True
        Dim iAsked As Integer = 0
        Dim oAnswerSeason As Action(Of fSSGetSeason) = Sub(f)
                                                            iAsked += 1
                                                            Assert.False(f.txtSession.Visible)
                                                            f.txtSeason.Text = "3"
                                                            ClickOn(f.cmdOK)
                                                        End Sub
        Answer(oAnswerSeason)
        LoadThroughButton(oMain, MakeZip("shomes07.zip", #2026-03-14#, aSession))
        Assert.Equal(1, iAsked)
        Dim aLeagues(0) As String
        dbGetLeagues(aLeagues)
        Assert.Equal({Nothing, "BRU"}, aLeagues)
        Assert.True(ldbGetLastSessionNo("BRU"))
        Assert.Equal({3, 7}, {iSeasonNo, iSessionNo})

        sMsgBoxAnswer = "Yes"
        Answer(oAnswerSeason)
        LoadThroughButton(oMain, MakeZip("shomes08.zip", #2026-03-21#, aSession))
        Assert.Equal(1, iAsked)
        Assert.True(ldbGetLastSessionNo("BRU"))
        Assert.Equal({3, 8}, {iSeasonNo, iSessionNo})
    End Sub

    <Fact>
    Public Sub Load_AsksTheSessionTooAndCanBeToldToStopAsking()
        NewHome()
        Dim oMain As fMain = MainForm()
        lSuperSnooperQuestions = True
        lFileLoaded = False
        Answer(Of fSSGetSeason)(Sub(f)
                                    Assert.True(f.txtSession.Visible)
                                    f.txtSeason.Text = "2"
                                    f.txtSession.Text = "5"
                                    f.chkGoAway.Checked = True
                                    ClickOn(f.cmdOK)
                                End Sub)
        LoadThroughButton(oMain, MakeZip("league.zip", #2026-03-02#, aSession))
        Assert.False(lSuperSnooperQuestions)
        Assert.False(Global.ShowMatch2.My.MySettings.Default.lSuperSnooperQuestions)
        Assert.True(ldbGetLastSessionNo("BRU"))
        Assert.Equal({2, 5}, {iSeasonNo, iSessionNo})
    End Sub
End Class

Imports System.Drawing

''' <summary>Settings moving and backing up the database, and the news desk's pictures and text.</summary>
Public Class SettingsTests
    Private ReadOnly aSession07() As String = {"Display.BRU", "table.cmp", "ascii07.txt", "trans07.txt", "aucres07.txt"}

    <Fact>
    Public Sub Settings_MovesTheDatabaseForThisRunAndTheNextAndBacksItUp()
        NewHome()
        MainTests.LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07))
        Dim sNewFolder As String = Path.Combine(Path.GetTempPath(), "sm2-moved-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sNewFolder)
        Dim sOpenAfterMove As String = ""
        Answer(Of fOptions)(Sub(f)
                                Answer(Of Form)(Sub(d)
                                                    f.FolderBrowserDialog1.SelectedPath = sNewFolder
                                                    d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                End Sub)
                                ClickOn(f.labDbFileLocation)
                                sOpenAfterMove = MainTests.Query("PRAGMA database_list")(0)(2)
                                ClickOn(f.cmdBackup)
                                ClickOn(f.btnOK)
                            End Sub)
        ClickOn(MainForm().picSettings)
        Assert.Equal(sNewFolder, sDBFileLocation)
        Assert.Equal(Path.Combine(sNewFolder, "ShowMatch2.db"), sOpenAfterMove)
        Assert.Equal(4L, MainTests.Query("SELECT COUNT(*) FROM TeamStats")(0)(0))
        Assert.Single(Directory.GetFiles(Path.Combine(sNewFolder, "dbBackup"), "Showmatch*.db"))

        dbClose()
        Dim oRestarted As New fMain
        oRestarted.Show()
        oRestarted.Hide()
        Assert.Equal(sNewFolder, sDBFileLocation)
        Assert.Equal(4L, MainTests.Query("SELECT COUNT(*) FROM TeamStats")(0)(0))
    End Sub

    ''' <summary>A move to a folder that cannot take the copy leaves the database open where it was.</summary>
    <Fact>
    Public Sub Settings_AFailedMoveKeepsTheDatabaseOpen()
        Dim sFolder As String = NewHome()
        MainTests.LoadSession(MakeZip("shomes07.zip", #2026-03-02#, aSession07))
        Answer(Of fOptions)(Sub(f)
                                Answer(Of Form)(Sub(d)
                                                    f.FolderBrowserDialog1.SelectedPath = Path.Combine(sFolder, "gone")
                                                    d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                End Sub)
                                ClickOn(f.labDbFileLocation)
                                ClickOn(f.btnOK)
                            End Sub)
        ClickOn(MainForm().picSettings)
        Assert.StartsWith("An error occurred", aMessages.Last())
        Assert.Equal(sFolder, sDBFileLocation)
        Assert.True(lStatsAvailable)
        Assert.Equal(4L, MainTests.Query("SELECT COUNT(*) FROM TeamStats")(0)(0))
    End Sub

    <Fact>
    Public Sub NewsDesk_ShowsItsPictureTheBestMatchAndNoOtherFiles()
        NewHome()
        Dim sPicture As String = Path.Combine(sDBFileLocation, "newsroom.png")
        Using oPicture As New Bitmap(7, 5)
            oPicture.Save(sPicture, Imaging.ImageFormat.Png)
        End Using
        Global.ShowMatch2.My.MySettings.Default.sMyBackground = ""
        Global.ShowMatch2.My.MySettings.Default.sMyNewsroom = sPicture
        Assert.True(UnzipLeagueFile(MakeZip("shomes07.zip", #2026-03-02#, aSession07)))
        Dim oDesk As fLoad = Nothing, oPictureSize As Size
        Answer(Of fLoad)(Sub(f)
                             oDesk = f
                             oPictureSize = f.BackgroundImage.Size
                             ClickOn(f.btnAllMatches)
                         End Sub)
        LIoOpenDisplay(False)
        Global.ShowMatch2.My.MySettings.Default.sMyNewsroom = ""
        Assert.Equal(New Size(7, 5), oPictureSize)
        Assert.Equal("Best Match : ROVERS vs UNITED", oDesk.labBestMatch.Text)
        Assert.Equal("0 other files", oDesk.labOther.Text)
        Assert.Equal(Color.FromArgb(200, 60, 60), CType(oDesk.picOther.BackgroundImage, Bitmap).GetPixel(0, 0))
        Assert.NotEqual(Color.FromArgb(200, 60, 60), CType(oDesk.picAuction.BackgroundImage, Bitmap).GetPixel(0, 0))
    End Sub
End Class

Option Compare Text

Imports System.Data.SQLite
Imports System.IO.Compression
Imports System.Text.RegularExpressions

''' <summary>
''' Shared state for the whole program. These flags and lists are read and written by the forms as
''' well as by the routines below.
''' </summary>
Module Functions

    ''' <summary>
    ''' Position in this list is the match number that aMatchesToWatch stores.
    ''' </summary>
    Public matches As New List(Of Match)
    Public lWatchingMatch As Boolean
    Public lPauseRequested As Boolean
    Public lSkipRequested As Boolean
    Public lStopRequested As Boolean
    Public lMatchPaused As Boolean
    Public iNoLines As Integer
    Public lWeekendMode As Boolean
    Public lFileLoaded As Boolean
    Public sLeagueLoaded As String '*** Used when saving stats (should be same as the League text on fMain)
    Public sLeagueKey As String '*** The short name (2-3 char) for the league, which corresponds to the keys from the GetDataLeagues List as well as the keys used in Matches to identify each match and the database primary keys.
    Public iSessionNo As Integer '*** When a TF file is loaded, we look in tblSessions for a Session record with this File & Date. If found, we take the iSessionNo from there. If not found, we add a new Session record and save the SessionNo returned by the database.
    Public iSeasonNo As Integer
    Public lStatsAvailable As Boolean '*** If this is true, we have a database set up to hold stats (a default database if StatsApp is being run stand-alone, or a database selected by TouchFlo before we were called).
    '*** SuperSnooper handlers are similar to the ones for StatsApp, but different names because:
    ' - they need saving on a per-league basis, whereas we do (expect) a database with StatsApp data per League with no knowledge of League
    ' - we have other SSDBs to use as well
    Public sDBFileLocation As String
    Public oStats As fStats
    Public oSuperSnooper As fSuperSnooper
    Public lSuperSnooperLoaded As Boolean
    Public lSuperSnooperAvailable As Boolean
    Public lSuperSnooperCreated As Boolean
    Public lSuperSnooperQuestions As Boolean
    Public iSSPlayerUpdated As Integer
    Public iSSPlayerAdded As Integer
    Public iSSEventAdded As Integer
    Public iSSErrors As Integer

    Public sProgTitle As String
    Public aMyTeams() As String
    Public aDisplay() As String '*** As of v.1.2.2, array used to hold previously diplayed screens, used for Faster/Slower.
    Public aMatchesToWatch() As Integer
    Public lProgControl As Boolean

    Public Sub FuncDrawCard(ByRef frm As Form, ByVal nX As Single, ByVal nY As Single, ByVal sColour As String)

        ' This draws straight onto the form through CreateGraphics. Nothing is kept, so a repaint
        ' of the form erases it, and the caller must redraw.
        Dim graphicsObj As Graphics = frm.CreateGraphics
        Dim aBrushC As Brush
        Dim colDash As Pen
        Dim rRectangle As Rectangle

        ' The 10x10 box sits 20 px left of nX. The 5 px pen is centred on the edge, so the card
        ' shows about 15 px square.
        rRectangle = New Rectangle(nX - 20, nY + 2, 10, 10)

        ' Option Compare Text makes this test case-insensitive. Any value other than "Red" draws a
        ' yellow card.
        If sColour = "Red" Then
            colDash = New Pen(Color.Red, 5)
            aBrushC = New SolidBrush(Color.Red)
        Else
            colDash = New Pen(Color.Yellow, 5)
            aBrushC = New SolidBrush(Color.Yellow)
        End If
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)
        colDash.Dispose() : aBrushC.Dispose() : graphicsObj.Dispose()

    End Sub

    Public Sub FuncDrawCross(ByRef frm As Form, ByVal nX As Single, ByVal nY As Single)

        Dim graphicsObj As Graphics = frm.CreateGraphics
        Dim aBrushC As Brush
        Dim colDash As Pen
        Dim rRectangle As Rectangle

        colDash = New Pen(Color.White, 1)
        aBrushC = New SolidBrush(Color.White)

        ' A white 12x12 square with two red 2 px bars drawn over it. The bars sit at rows 5-7 and
        ' columns 5-7, which centres the cross.
        rRectangle = New Rectangle(nX - 20, nY, 12, 12)
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)
        colDash.Dispose() : aBrushC.Dispose()

        colDash = New Pen(Color.Red, 1)
        aBrushC = New SolidBrush(Color.Red)

        rRectangle = New Rectangle(nX - 20, nY + 5, 12, 2)
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)

        rRectangle = New Rectangle(nX - 15, nY, 2, 12)
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)
        colDash.Dispose() : aBrushC.Dispose() : graphicsObj.Dispose()

    End Sub

    Public Sub FuncUpdatePosessionBar(ByRef frm As Form, ByVal iHomePosession As Integer, ByVal iAwayPosession As Integer)

        Dim graphicsObj As Graphics = frm.CreateGraphics
        Dim aBrushC As Brush
        Dim colDash As Pen
        Dim rRectangle As Rectangle
        Dim nHomeShare As Single

        ' Initialise if necessary
        If iHomePosession = 0 And iAwayPosession = 0 Then iHomePosession = 1 : iAwayPosession = 1

        ' Home share of the bar. Both zero is treated as 1:1, so nothing divides by zero and the
        ' bar splits 50/50. For example, 30 home and 10 away gives 0.75, so red covers three
        ' quarters of the width.
        nHomeShare = iHomePosession / (iHomePosession + iAwayPosession)

        colDash = New Pen(Color.Red, 1)
        aBrushC = New SolidBrush(Color.Red)
        ' The red home section starts at the left edge, 70 px above the bottom of the form. Its
        ' height reaches past the form and is clipped.
        rRectangle = New Rectangle(0, frm.Height - 70, frm.Width * nHomeShare, frm.Height)
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)
        colDash.Dispose() : aBrushC.Dispose()

        colDash = New Pen(Color.Blue, 1)
        aBrushC = New SolidBrush(Color.Blue)
        ' Blue starts where red ends and runs past the right edge, where it is clipped. Blue is
        ' drawn second, so it owns the boundary pixel.
        rRectangle = New Rectangle(frm.Width * nHomeShare, frm.Height - 70, frm.Width, frm.Height)
        graphicsObj.DrawRectangle(colDash, rRectangle)
        graphicsObj.FillRectangle(aBrushC, rRectangle)
        colDash.Dispose() : aBrushC.Dispose() : graphicsObj.Dispose()

    End Sub

    Public Sub FuncStats(ByRef labStat1 As Control, ByRef labStat2 As Control, ByVal iHomescore As Integer, ByVal iAwayScore As Integer, _
        ByVal iHomeShots As Integer, ByVal iAwayShots As Integer, ByVal iHomeShotsOnTarget As Integer, ByVal iAwayShotsOnTarget As Integer, _
        ByVal iHomePossession As Integer, ByVal iAwayPossession As Integer)

        Dim sText As String
        Dim sPadChar As Char
        Dim iMisses As Integer

        '*** Statistics panel set up in two sections so that one label could use bold font while the other was normal.
        ' Both panels use same border line style so, as of v.1.2.2, they are shown as a single unit.
        sPadChar = System.Convert.ToChar(" ")
        ' labStat1 holds raw counts in four rows: shots, on target, off target and goals. "#0"
        ' shows 0 rather than blank. PadLeft(5) right-aligns up to two digits: "3 | " becomes " 3
        ' | ". Three digits push that row out of line.
        sText = Format(iHomeShots, "#0") & " | "
        sText = sText.PadLeft(5, sPadChar)
        labStat1.Text = sText

        sText = Format(iAwayShots, "#0")
        sText = sText.PadRight(2, sPadChar)
        labStat1.Text = labStat1.Text & sText & vbCrLf

        sText = Format(iHomeShotsOnTarget, "#0") & " | "
        sText = sText.PadLeft(5, sPadChar)
        labStat1.Text = labStat1.Text & sText

        sText = Format(iAwayShotsOnTarget, "#0")
        sText = sText.PadRight(2, sPadChar)
        labStat1.Text = labStat1.Text & sText & vbCrLf

        iMisses = iHomeShots - iHomeShotsOnTarget
        sText = Format(iMisses, "#0") & " | "
        sText = sText.PadLeft(5, sPadChar)
        labStat1.Text = labStat1.Text & sText

        iMisses = iAwayShots - iAwayShotsOnTarget
        sText = Format(iMisses, "#0")
        sText = sText.PadRight(2, sPadChar)
        labStat1.Text = labStat1.Text & sText & vbCrLf

        sText = Format(iHomescore, "#0") & " | "
        sText = sText.PadLeft(5, sPadChar)
        labStat1.Text = labStat1.Text & sText

        sText = Format(iAwayScore, "#0")
        sText = sText.PadRight(2, sPadChar)
        labStat1.Text = labStat1.Text & sText


        ' labStat2 starts with a blank line so its first percentage lines up with the on-target
        ' row of labStat1. The shots row has no percentage. IIf evaluates both branches, so the
        ' division still runs when shots are 0. It does not throw, because / gives a Double.
        ' Integer division (\) would throw here.
        sText = IIf(iHomeShots = 0, "0% | ", Format((iHomeShotsOnTarget / iHomeShots) * 100, "##0") & "% | ")
        ' "##0" rounds to whole percent. For example, 2 on target from 3 shots is 66.67, shown as
        ' "67% | ".
        sText = sText.PadLeft(7, sPadChar)
        labStat2.Text = vbCrLf & sText

        sText = IIf(iAwayShots = 0, "0%", Format((iAwayShotsOnTarget / iAwayShots) * 100, "##0") & "%")
        sText = sText.PadRight(4, sPadChar)
        labStat2.Text = labStat2.Text & sText

        iMisses = iHomeShots - iHomeShotsOnTarget
        sText = IIf(iHomeShots = 0, "0% | ", Format((iMisses / iHomeShots) * 100, "##0") & "% | ")
        sText = sText.PadLeft(7, sPadChar)
        labStat2.Text = labStat2.Text & vbCrLf & sText

        iMisses = iAwayShots - iAwayShotsOnTarget
        sText = IIf(iAwayShots = 0, "0%", Format((iMisses / iAwayShots) * 100, "##0") & "%")
        sText = sText.PadRight(4, sPadChar)
        labStat2.Text = labStat2.Text & sText


        ' Conversion rate: goals as a share of all shots, not of shots on target.
        sText = IIf(iHomeShots = 0, "0% | ", Format((iHomescore / iHomeShots) * 100, "##0") & "% | ")
        sText = sText.PadLeft(7, sPadChar)
        labStat2.Text = labStat2.Text & vbCrLf & sText

        sText = IIf(iAwayShots = 0, "0%", Format((iAwayScore / iAwayShots) * 100, "##0") & "%")
        sText = sText.PadRight(4, sPadChar)
        labStat2.Text = labStat2.Text & sText & vbCrLf

        '*** Away team with on-target but missed
        Dim iMisses2 As Integer
        iMisses2 = iAwayShotsOnTarget - iAwayScore
        ' With no goals, every on-target shot counts as missed, so 100% is set without dividing.
        If iAwayScore = 0 And iAwayShotsOnTarget > 0 Then
            sText = "100% | "
        Else
            sText = IIf(iAwayShotsOnTarget = 0, "0% | ", Format((iMisses2 / iAwayShotsOnTarget) * 100, "##0") & "% | ")
            sText = sText.PadLeft(7, sPadChar)
        End If

        labStat2.Text = labStat2.Text & vbCrLf & sText
        '*** Home team with on-target but missed
        If iHomescore = 0 And iHomeShotsOnTarget > 0 Then
            sText = "100%"
        Else
            iMisses2 = iHomeShotsOnTarget - iHomescore
            sText = IIf(iHomeShotsOnTarget = 0, "0%", Format((iMisses2 / iHomeShotsOnTarget) * 100, "##0") & "%")
            sText = sText.PadRight(4, sPadChar)
        End If

        labStat2.Text = labStat2.Text & sText & vbCrLf

        ' The division only runs when home possession is above zero, so the sum is never zero
        ' here. For example, 60 and 40 give "60% | " and "40%".
        sText = IIf(iHomePossession = 0, "0% | ", Format((iHomePossession / (iHomePossession + iAwayPossession)) * 100, "##0") & "% | ")
        sText = sText.PadLeft(7, sPadChar)
        labStat2.Text = labStat2.Text & vbCrLf & sText

        sText = IIf(iAwayPossession = 0, "0%", Format((iAwayPossession / (iHomePossession + iAwayPossession)) * 100, "##0") & "%")
        sText = sText.PadRight(4, sPadChar)
        labStat2.Text = labStat2.Text & sText

    End Sub

    Public Sub FuncTogglePlayControls(ByRef picPause As Control, ByRef picPlay As Control, ByRef picSkip As Control, ByRef picStop As Control, _
        ByRef picFaster As Control, ByRef picSlower As Control, ByVal sRequest As String)

        ' UCase makes the request case-insensitive. An unknown request changes no control but
        ' still pumps messages.
        Select Case UCase(sRequest)
            Case "LOADING"
                '*** Hide them while loading
                picPause.Visible = False
                picPlay.Visible = False
                picSkip.Visible = False
                picStop.Visible = False
                picFaster.Visible = False
                picSlower.Visible = False
            Case "WAITING"
                '*** Controls being toggled to waiting mode before watching
                picPause.BackgroundImage = My.Resources.Disabled_Pause_icon
                picPlay.BackgroundImage = My.Resources.Button_Play_icon
                picSkip.BackgroundImage = My.Resources.Button_Forward_icon
                picPause.Visible = False
                picPlay.Visible = True
                picSkip.Visible = True
                picStop.Visible = False
                picFaster.Visible = False
                picSlower.Visible = False
                picPause.Enabled = True
                picPlay.Enabled = True
                picSkip.Enabled = True
                picStop.Enabled = False
            Case "PLAYING"
                '*** Controls being toggled to Watching Mode
                picPause.BackgroundImage = My.Resources.Button_Pause_icon
                picPlay.BackgroundImage = My.Resources.Disabled_Play_icon
                picSkip.BackgroundImage = My.Resources.Button_Forward_icon
                picPause.Visible = True
                picPlay.Visible = True
                picSkip.Visible = True
                picStop.Visible = True
                picFaster.Visible = True
                picSlower.Visible = True
                picPause.Enabled = True
                picPlay.Enabled = False
                picSkip.Enabled = True
                picStop.Enabled = True
            ' Faster and Slower are not touched here, so they keep whatever visibility the
            ' previous state gave them.
            Case "SKIPPING"
                '*** Controls being toggled to Skipping Mode
                picPause.BackgroundImage = My.Resources.Button_Pause_icon
                picPlay.BackgroundImage = My.Resources.Button_Play_icon
                picSkip.BackgroundImage = My.Resources.Disabled_Forward_icon
                picPause.Visible = True
                picPlay.Visible = True
                picSkip.Visible = True
                picStop.Visible = True
                picPause.Enabled = True
                picPlay.Enabled = True
                picSkip.Enabled = False
                picStop.Enabled = True
            Case "PAUSED"
                '*** Controls being toggled to Pause Mode after a Pause Request is executed
                picPause.BackgroundImage = My.Resources.Disabled_Pause_icon
                picPlay.BackgroundImage = My.Resources.Button_Play_icon
                picSkip.BackgroundImage = My.Resources.Button_Forward_icon
                picPause.Visible = True
                picPlay.Visible = True
                picSkip.Visible = True
                picStop.Visible = True
                picFaster.Visible = False
                picSlower.Visible = False
                picPause.Enabled = False
                picPlay.Enabled = True
                picSkip.Enabled = True
                picStop.Enabled = True
        End Select

        ' DoEvents lets the changed buttons paint at once, even when the caller goes on to keep
        ' the UI thread busy.
        My.Application.DoEvents()

    End Sub

    Public Sub FuncToggleMainControls(ByRef picLoad As Control, ByRef picSelect As Control, ByRef picFiles As Control, ByRef picStats As Control, _
        ByRef picSettings As Control, ByRef picSuperSnooper As Control, ByVal sRequest As String)

        Select Case UCase(sRequest)
            Case "NOTLOADED"
                '*** Controls to be toggled to no File loaded
                picLoad.Visible = True
                picSelect.Visible = True
                picFiles.Visible = False
                picStats.Visible = lStatsAvailable '*** Dependant on whether the Stats database could be found or not
                picSuperSnooper.Visible = lSuperSnooperAvailable
                picSettings.Visible = True
            Case "LOADED"
                '*** Controls to be toggled to State when a file is loaded
                picLoad.Visible = True
                picSelect.Visible = True
                picFiles.Visible = True
                picStats.Visible = True
                picSuperSnooper.Visible = True
                picSettings.Visible = True
            Case "OFF"
                '*** Control to be switched OFF
                picLoad.Visible = False
                picSelect.Visible = False
                picFiles.Visible = False
                picStats.Visible = False
                picSuperSnooper.Visible = False
                picSettings.Visible = False
        End Select

        My.Application.DoEvents()

    End Sub

    Public Function CheckSqlString(ByRef sInstr As String) As String

        '*** Checks string prior to it being saved in the database as FAR as I know it only affects player names so for now,
        ' not used on any other fields
        Dim iPos As Integer
        ' InStr returns 0 when there is no quote, so the input comes back as is.
        iPos = InStr(sInstr, "'", CompareMethod.Text)
        If iPos > 0 Then
            '*** May be other character that cause problem but will need testing
            Return Replace(sInstr, "'", "''")
        Else
            Return sInstr
        End If

    End Function

    Public Sub FuncSetColours()

        '***************************************************************************************************************************
        '
        ' FUNC:     Sets the colours on fMain when loaded by the user in the program settings
        '           Also updates the unhighlighted & highlighted text fonts
        '
        ' INPUT:    None
        ' RETURNS:  None
        '
        '***************************************************************************************************************************
        With fMain
            .labScore.BackColor = My.Settings.ScoreboardColour
            .labScore.ForeColor = My.Settings.ScoreboardFontColour
            .labMins.ForeColor = My.Settings.ClockFontColour
            .labView1.ForeColor = My.Settings.UnHighlightedFontColour
            .labView2.ForeColor = My.Settings.UnHighlightedFontColour
            .labView3.ForeColor = My.Settings.UnHighlightedFontColour
            .labView4.ForeColor = My.Settings.UnHighlightedFontColour
            .labView5.ForeColor = My.Settings.UnHighlightedFontColour
            .labView6.ForeColor = My.Settings.UnHighlightedFontColour
            .labView7.ForeColor = My.Settings.UnHighlightedFontColour
            ' All seven view labels were reset first, so only one highlight is left. The line
            ' count picks the label: 3 gives labView3, 5 gives labView2 and 7 gives labView1. Any
            ' other count leaves none highlighted.
            Select Case iNoLines
                Case 3
                    .labView3.ForeColor = My.Settings.HighlightedFontColour
                Case 5
                    .labView2.ForeColor = My.Settings.HighlightedFontColour
                Case 7
                    .labView1.ForeColor = My.Settings.HighlightedFontColour
            End Select
            .labStats.BackColor = My.Settings.StatBoxColour
            .labStat1.BackColor = My.Settings.StatBoxColour
            .labStat2.BackColor = My.Settings.StatBoxColour
            .labStats.ForeColor = My.Settings.StatBoxFontColour
            .labStat1.ForeColor = My.Settings.StatBoxFontColour
            .labStat2.ForeColor = My.Settings.StatBoxFontColour
        End With
        My.Application.DoEvents()

    End Sub

    Public Sub funcReadyToWatch(ByVal imatch As Integer)

        '*** Updates status bar to show which match will be watched next
        If imatch - 1 <= UBound(aMatchesToWatch) Then
            ' Entries of aMatchesToWatch are indexes into matches, so each must be below
            ' matches.Count.
            Dim imatchNo = aMatchesToWatch(imatch - 1)
            ' Trim drops any padding around the team names.
            fMain.ToolStripStatusLabel1.Text = "Ready to watch - Match #" & Format(imatch, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0") & " - " & Trim(matches(imatchNo).sHomeTeam) & " vs " & Trim(matches(imatchNo).sAwayTeam)
        Else
            '*** Only reached if by accident not all matches have been processed
            fMain.ToolStripStatusLabel1.Text = "Ready to watch - Match #" & Format(imatch, "#0") & " of " & Format(UBound(aMatchesToWatch) + 1, "#0")
        End If

    End Sub

End Module

Public Class Match
    Public Property iMatch As Integer
    Public Property sHomeTeam As String
    Public Property sAwayTeam As String
    Public Property iLine As Integer
    Public Property iExcitementIndex As Integer

    ''' <summary>
    ''' The arguments are only copied into the properties. Being passed ByRef changes nothing for
    ''' the caller.
    ''' </summary>
    Public Sub New(ByRef iNumber As Integer, ByRef sTeam1 As String, ByRef sTeam2 As String, ByRef iStartLine As Integer, _
                   ByRef iExcitement As Integer)
        iMatch = iNumber
        sHomeTeam = sTeam1
        sAwayTeam = sTeam2
        iLine = iStartLine
        iExcitementIndex = iExcitement
    End Sub
End Class

Public Class Goal
    Public Property sMins As String
    Public Property sTeam As String
    Public Property sPlayer As String
    Public Sub New(sInMins As String, sInTeam As String, sInPlayer As String)
        sMins = sInMins
        sTeam = sInTeam
        sPlayer = sInPlayer
    End Sub
End Class

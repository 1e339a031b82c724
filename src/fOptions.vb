Option Compare Text

Imports System.IO

Public Class fOptions

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        '//-----------------------------------------------------------------
        '//  Save the settings to the settings file
        '//-----------------------------------------------------------------

        '//	Set the colours
        My.Settings.ScoreboardColour = LabScoreboard.BackColor
        My.Settings.ScoreboardFontColour = LabScoreboard.ForeColor
        My.Settings.ClockFontColour = labClock.ForeColor
        My.Settings.UnHighlightedFontColour = labUnhighlighted.ForeColor
        My.Settings.HighlightedFontColour = labHighlighted.ForeColor
        My.Settings.StatBoxColour = labStatBox.BackColor
        My.Settings.StatBoxFontColour = labStatBox.ForeColor

        '//	Set the delays
        My.Settings.iLongDelay = Val(txtLongDelay.Text)
        My.Settings.iShortDelay = Val(txtShortDelay.Text)
        My.Settings.iPenaltyDelay = Val(txtPenaltyDelay.Text)

        '//  Set the Weekend mode
        ' The running program reads lWeekendMode directly, so it is set as well as the stored
        ' setting.
        lWeekendMode = chkWeekendMode.Checked
        My.Settings.lWeekendMode = lWeekendMode

        '//	Set the lines to display
        iNoLines = Val(cboDisplayLines.Text)
        My.Settings.iNoLines = iNoLines

        '//	Set the NewsDesk playing delay
        My.Settings.iNewsDelay = Val(txtNewsDeskDelay.Text)
        My.Settings.lShowStats = chkShowStats.Checked

        ' Kept in step with the setting in the same way as weekend mode.
        lSuperSnooperQuestions = chkSuperSnooperQuestions.Checked
        My.Settings.lSuperSnooperQuestions = chkSuperSnooperQuestions.Checked

        ' The database is moved as soon as the label is clicked, but the new folder is only
        ' written to the settings file here.
        My.Settings.sDbFileLocation = sDBFileLocation

        '//	Set the teams
        aMyTeams = Nothing
        Dim l As Boolean = True

        For Each item As Object In lstTeams.Items
            If l = True Then
                ReDim aMyTeams(0)
                aMyTeams(0) = CStr(item)
                l = False
            Else
                ReDim Preserve aMyTeams(UBound(aMyTeams) + 1)
                aMyTeams(UBound(aMyTeams)) = CStr(item)
            End If
        Next
        ' Cleared first so that teams deleted from the list also vanish from the saved settings.
        My.Settings.aMyTeams.Clear()
        If aMyTeams Is Nothing Then
        Else
            If UBound(aMyTeams) > -1 Then My.Settings.aMyTeams.AddRange(aMyTeams)
        End If

        '//	Save and close
        My.Settings.Save()
        ' Hidden rather than closed, so the form and its control values survive for the next time
        ' it is shown.
        My.Application.DoEvents()
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        '/*
        '//-----------------------------------------------------------------
        '//  Proc: PictureBox2_Click
        '//  Date: November 2003
        '//
        '//  Desc: Resets the settings to default values
        '//-----------------------------------------------------------------
        '*/


        LabScoreboard.BackColor = System.Drawing.Color.FromArgb((255), (192), (128))
        LabScoreboard.ForeColor = System.Drawing.Color.Black
        labClock.ForeColor = System.Drawing.Color.White
        labUnhighlighted.ForeColor = System.Drawing.Color.Gray
        labHighlighted.ForeColor = System.Drawing.Color.White
        labStatBox.BackColor = System.Drawing.Color.FromArgb((255), (192), (128))
        labStatBox.ForeColor = System.Drawing.Color.Black

        ' Assigning a number to Text converts it to a string. It raises TextChanged, which keeps
        ' it because it is numeric.
        txtShortDelay.Text = 350
        txtLongDelay.Text = 1000
        txtPenaltyDelay.Text = 3000

        picDemo.BackgroundImage = My.Resources.Netting
        picDemo.BackgroundImageLayout = ImageLayout.None

        picDemo2.BackgroundImage = My.Resources.STUDIO_WIDE
        picDemo2.BackgroundImageLayout = ImageLayout.Stretch

        My.Settings.sMyBackground = ""
        My.Settings.sMyNewsroom = ""
        My.Settings.Save()
        My.Application.DoEvents()

        '//  Reset the background image of the main screen
        fMain.BackgroundImage = My.Resources.Netting
        fMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None


    End Sub

    Private Sub btnScoreboardBackground_Click(sender As Object, e As EventArgs) Handles btnScoreboardBackground.Click

        With ColorDialog1
            ' Only OK takes the colour, so Cancel leaves the preview, and any earlier unsaved pick,
            ' as it was.
            .Color = My.Settings.ScoreboardColour()
            If .ShowDialog() = DialogResult.OK Then LabScoreboard.BackColor = .Color
        End With

    End Sub

    Private Sub btnScoreboardFont_Click(sender As Object, e As EventArgs) Handles btnScoreboardFont.Click
        With ColorDialog1
            .Color = My.Settings.ScoreboardFontColour
            If .ShowDialog() = DialogResult.OK Then LabScoreboard.ForeColor = .Color
        End With
    End Sub

    Private Sub btnClockFont_Click(sender As Object, e As EventArgs) Handles btnClockFont.Click
        With ColorDialog1
            .Color = My.Settings.ClockFontColour
            If .ShowDialog() = DialogResult.OK Then labClock.ForeColor = .Color
        End With
    End Sub

    Private Sub btnUnhighlightedEvent_Click(sender As Object, e As EventArgs) Handles btnUnhighlightedEvent.Click
        With ColorDialog1
            .Color = My.Settings.UnHighlightedFontColour
            If .ShowDialog() = DialogResult.OK Then labUnhighlighted.ForeColor = .Color
        End With
    End Sub

    Private Sub btnHighlightedEvent_Click(sender As Object, e As EventArgs) Handles btnHighlightedEvent.Click
        With ColorDialog1
            .Color = My.Settings.HighlightedFontColour
            If .ShowDialog() = DialogResult.OK Then labHighlighted.ForeColor = .Color
        End With
    End Sub

    Private Sub btnStatBoxColour_Click(sender As Object, e As EventArgs) Handles btnStatBoxColour.Click
        With ColorDialog1
            .Color = My.Settings.StatBoxColour
            If .ShowDialog() = DialogResult.OK Then labStatBox.BackColor = .Color
        End With
    End Sub

    Private Sub btnStatBoxFont_Click(sender As Object, e As EventArgs) Handles btnStatBoxFont.Click
        With ColorDialog1
            .Color = My.Settings.StatBoxFontColour
            If .ShowDialog() = DialogResult.OK Then labStatBox.ForeColor = .Color
        End With
    End Sub

    Private Sub txtShortDelay_TextChanged(sender As Object, e As EventArgs) Handles txtShortDelay.TextChanged

        ' Anything non-numeric empties the box rather than being corrected. IsNumeric is also
        ' false for an empty box, and Val of an empty box saves 0 ms on OK.
        If IsNumeric(txtShortDelay.Text) Then
        Else
            txtShortDelay.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Shared by all four delay boxes. Any key that is not a digit or Backspace is swallowed, so
    ''' typing only ever adds or removes digits. Pasted text skips KeyPress and is caught by the
    ''' TextChanged handlers instead.
    ''' </summary>
    Private Sub txtShortDelay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLongDelay.KeyPress, txtShortDelay.KeyPress, txtPenaltyDelay.KeyPress, txtNewsDeskDelay.KeyPress
        'This event should precede the TextChanged 
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back)


    End Sub

    Private Sub txtPenaltyDelay_TextChanged(sender As Object, e As EventArgs) Handles txtPenaltyDelay.TextChanged

        If IsNumeric(txtPenaltyDelay.Text) Then
        Else
            txtPenaltyDelay.Text = ""
        End If

    End Sub

    Private Sub txtLongDelay_TextChanged(sender As Object, e As EventArgs) Handles txtLongDelay.TextChanged

        If IsNumeric(txtLongDelay.Text) Then
        Else
            txtLongDelay.Text = ""
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Nothing is saved here. Colour picks stay in the hidden form's labels.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim Tempvar As String
        Dim i As Object

        '/*
        '//-----------------------------------------------------------------
        '//  sub: btnAdd_Click   (MyTeams form)
        '//
        '//  Date: 18th May 2003.
        '//
        '//  Desc: Adds a team to the MyTeams list
        '//-----------------------------------------------------------------
        '*/

        Tempvar = InputBox("Please enter the name of your team." & vbCrLf & vbCrLf & "Please ensure that you enter your team name exactly as it appears on your turnsheet,", "ShowMatch2")
        '//	Truncate to 15 characters
        Tempvar = UCase(Microsoft.VisualBasic.Left(Tempvar, 15))
        If Len(Tempvar) = 0 Then Exit Sub

        For Each i In lstTeams.Items
            ' Option Compare Text makes this comparison ignore case.
            If i = Tempvar Then
                MsgBox("ERROR: That team is already in the list", MsgBoxStyle.Exclamation, sProgTitle)
                Exit Sub
            End If
        Next

        lstTeams.Items.Add(Tempvar)

    End Sub

    ''' <summary>
    ''' Enabled while a team is selected in the list.
    ''' </summary>
    Private Sub lstTeams_Click(sender As Object, e As EventArgs) Handles lstTeams.Click

        '//  Allow buttons depending on status of list
        '//  If the list has some items selected then allowdeletes etc.
        btnEdit.Enabled = If(lstTeams.SelectedIndex > -1, True, False)
        btnDelete.Enabled = If(lstTeams.SelectedIndex > -1, True, False)

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim Tempvar As String

        '/*
        '//-----------------------------------------------------------------
        '//  sub: btnEdit_Click   (MyTeams form)
        '//
        '//  Date: 18th May 2003.
        '//
        '//  Desc: Allows you to edit MyTeams list
        '//-----------------------------------------------------------------
        '*/

        Tempvar = InputBox("Please enter the name of your team." & vbCrLf & vbCrLf & "Please ensure that you enter your team name exactly as it appears on your turnsheet,", sProgTitle, lstTeams.SelectedItem)
        '//	Truncate to 15 characters
        Tempvar = UCase(Microsoft.VisualBasic.Left(Tempvar, 15))
        If Len(Tempvar) = 0 Then Exit Sub

        lstTeams.Items(lstTeams.SelectedIndex) = Tempvar

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        '/*
        '//-----------------------------------------------------------------
        '//  sub: btnDelete_Click   (MyTeams form)
        '//
        '//  Date: 18th May 2003.
        '//
        '//  Desc: Deletes from MyTeams list
        '//-----------------------------------------------------------------
        '*/
        Dim Resp As MsgBoxResult

        '//-----------------------------------------------------------------
        Resp = MsgBox("Are you sure you want to delete the team '" & lstTeams.SelectedItem & "'?", MsgBoxStyle.YesNo, sProgTitle)
        If Resp = vbYes Then lstTeams.Items.RemoveAt(lstTeams.SelectedIndex)
        ' Edit and Delete follow the selection, which a deleted team takes with it.
        lstTeams_Click(sender, e)

    End Sub

    Private Sub txtNewsDeskDelay_TextChanged(sender As Object, e As EventArgs) Handles txtNewsDeskDelay.TextChanged

        If IsNumeric(txtNewsDeskDelay.Text) Then
        Else
            txtNewsDeskDelay.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Applies a chosen picture to the preview and the main screen, and saves its path straight
    ''' away rather than waiting for OK.
    ''' </summary>
    Private Sub picMainScreen_Click(sender As Object, e As EventArgs) Handles picMainScreen.Click
        Dim sFileName As String

        '/*
        '//-----------------------------------------------------------------
        '//  Proc: picMainScreen_Click
        '//  Date: January 2022
        '//
        '//  Desc: Let us upload a background image.
        '//-----------------------------------------------------------------
        '*/

        With OpenFileDialog1
            .Filter = "Jpg files (*.jpg)|*.jpg|Png (*.png)|*.png"
            .FileName = ""
            .Title = "Please select background file"
            ' Any result other than Cancel takes the chosen file name.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                sFileName = .FileName
            End If

        End With

        '//  Update the picDemo image.
        picDemo.BackgroundImage = Image.FromFile(sFileName)
        picDemo.BackgroundImageLayout = ImageLayout.Stretch

        '//  Save the background as sMyBackground in the settings file
        '//  This will get automatically loaded if it exists.
        My.Settings.sMyBackground = sFileName
        My.Settings.Save()

        '//  The main screen shows the picture already read for picDemo.
        fMain.BackgroundImage = picDemo.BackgroundImage
        fMain.BackgroundImageLayout = ImageLayout.Stretch


    End Sub

    ''' <summary>
    ''' Stores the NewsRoom background path straight away. The main screen is not changed here.
    ''' </summary>
    Private Sub picNewsDesk_Click(sender As Object, e As EventArgs) Handles picNewsDesk.Click
        Dim sFileName As String

        '/*
        '//-----------------------------------------------------------------
        '//  Proc: picNewsDesk_Click
        '//  Date: January 2022
        '//
        '//  Desc: Let us upload a background image.
        '//-----------------------------------------------------------------
        '*/


        With OpenFileDialog1
            .Filter = "Jpg files (*.jpg)|*.jpg|Png (*.png)|*.png"
            .FileName = ""
            .Title = "Please select background file for NewsRoom"
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                sFileName = .FileName
            End If

        End With

        '//  Update the picDemo2 image.
        picDemo2.BackgroundImage = Image.FromFile(sFileName)
        picDemo2.BackgroundImageLayout = ImageLayout.Stretch

        '//  Save the background as sMyNewsroom in the settings file
        '//  This will get automatically loaded if it exists.
        My.Settings.sMyNewsroom = sFileName
        My.Settings.Save()


    End Sub

    ''' <summary>
    ''' Copies the database file to a chosen folder and reopens it. The old file is left where it
    ''' was.
    ''' </summary>
    Private Sub labDbFileLocation_Click(sender As Object, e As EventArgs) Handles labDbFileLocation.Click
        Dim SelectedPath As String
        Dim sSourceFileName As String
        Dim sDestinationFileName As String

        '//-----------------------------------------------------------------
        '//  Get the new file location from the user
        With FolderBrowserDialog1
            .Description = "Please select the folder where database will be located "
            .ShowNewFolderButton = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                SelectedPath = .SelectedPath()
                ' Closed first so the file is not held open while it is copied.
                dbClose()
                Try

                    ' The database file is always named sProgTitle plus ".db" inside the folder.
                    sSourceFileName = Path.Combine(sDBFileLocation, sProgTitle) & ".db"
                    sDestinationFileName = Path.Combine(SelectedPath, sProgTitle) & ".db"
                    FileCopy(sSourceFileName, sDestinationFileName)

                    MsgBox("File location changed to '" & SelectedPath & "'. I am going to try to reopen database.", MsgBoxStyle.Information, sProgTitle)
                    ' dbCreate opens the file in sDBFileLocation, so it takes the new folder first.
                    sDBFileLocation = SelectedPath
                    lStatsAvailable = dbCreate()
                    If lStatsAvailable Then
                        MsgBox("Database file relocated and opened successfully...", MsgBoxStyle.Information, sProgTitle)
                        ' The label only takes the new folder after dbCreate reports success.
                        labDbFileLocation.Text = SelectedPath
                    Else
                        MsgBox("An error occurred whilst trying to re-open/recreate the database. Operation failed.", MsgBoxStyle.Exclamation, sProgTitle)
                    End If
                Catch ex As Exception
                    MsgBox("An error occurred whilst trying to re-open/recreate the database. The error was (" & Str(Err.Number) & ") " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
                    ' The copy failed, so the database is opened again where it was.
                    lStatsAvailable = dbCreate()
                End Try

            End If
        End With

    End Sub

    ''' <summary>
    ''' Copies the database into a dbBackup folder beside it and then reopens it.
    ''' </summary>
    Private Sub cmdBackup_Click(sender As Object, e As EventArgs) Handles cmdBackup.Click
        Dim sSource As String
        Dim sDest As String

        ' Closed so the copy is taken from a file no longer in use.
        dbClose()

        sSource = Path.Combine(sDBFileLocation, sProgTitle) & ".db"
        sDest = Path.Combine(sDBFileLocation, "dbBackup")
        If Len(Dir(sDest, FileAttribute.Directory)) = 0 Then
            Try
                My.Computer.FileSystem.CreateDirectory(sDest)
            Catch ex As Exception
                MsgBox("Unable to make backup folder. Error (" & Trim(Str(Err.Number)) & " ) " & Err.Description, MsgBoxStyle.OkOnly)
                lStatsAvailable = dbCreate()
                Exit Sub
            End Try
        End If
        ' One backup name per day, so a second backup on the same day replaces the first.
        sDest = Path.Combine(sDest, "Showmatch" & Format(Now(), "yyyMMdd")) & ".db"

        ' Dir with the Directory attribute also matches ordinary files, so an existing backup file
        ' for the same day is found here.
        If Len(Dir(sDest, FileAttribute.Directory)) > 0 Then
            Try
                Kill(sDest)
            Catch ex As Exception
                MsgBox("Unable to make delete old backup file. Error (" & Trim(Str(Err.Number)) & " ) " & Err.Description, MsgBoxStyle.OkOnly)
                lStatsAvailable = dbCreate()
                Exit Sub
            End Try
        End If

        Try
            FileCopy(sSource, sDest)
        Catch ex As Exception
            MsgBox("An error occurred whilst creatng backup of database. The error was (" & Str(Err.Number) & ") " & Err.Description, MsgBoxStyle.Exclamation, sProgTitle)
            lStatsAvailable = dbCreate()
            Exit Sub
        End Try

        ' Reopened after the copy.
        lStatsAvailable = dbCreate()

        MsgBox("Back file created ('" & Path.GetFileName(sDest) & "')", MsgBoxStyle.Information, sProgTitle)

    End Sub
End Class

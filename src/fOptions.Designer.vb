<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.labPath = New System.Windows.Forms.Label()
        Me.labVersionNo = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lstTeams = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPenaltyDelay = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkWeekendMode = New System.Windows.Forms.CheckBox()
        Me.cboDisplayLines = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnStatBoxFont = New System.Windows.Forms.Button()
        Me.btnStatBoxColour = New System.Windows.Forms.Button()
        Me.btnHighlightedEvent = New System.Windows.Forms.Button()
        Me.btnUnhighlightedEvent = New System.Windows.Forms.Button()
        Me.btnClockFont = New System.Windows.Forms.Button()
        Me.btnScoreboardFont = New System.Windows.Forms.Button()
        Me.btnScoreboardBackground = New System.Windows.Forms.Button()
        Me.labStatBox = New System.Windows.Forms.Label()
        Me.labHighlighted = New System.Windows.Forms.Label()
        Me.labUnhighlighted = New System.Windows.Forms.Label()
        Me.labClock = New System.Windows.Forms.Label()
        Me.LabScoreboard = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLongDelay = New System.Windows.Forms.TextBox()
        Me.txtShortDelay = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picMainScreen = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picDemo = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.picNewsDesk = New System.Windows.Forms.PictureBox()
        Me.chkShowStats = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNewsDeskDelay = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.picDemo2 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmdBackup = New System.Windows.Forms.Button()
        Me.labDbFileLocation = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkSuperSnooperQuestions = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.MyToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.picMainScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.picNewsDesk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDemo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(16, 15)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1035, 524)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.labPath)
        Me.TabPage4.Controls.Add(Me.labVersionNo)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1027, 495)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "About"
        '
        'labPath
        '
        Me.labPath.AutoSize = True
        Me.labPath.Location = New System.Drawing.Point(149, 92)
        Me.labPath.Name = "labPath"
        Me.labPath.Size = New System.Drawing.Size(54, 16)
        Me.labPath.TabIndex = 4
        Me.labPath.Text = "C:\temp"
        '
        'labVersionNo
        '
        Me.labVersionNo.AutoSize = True
        Me.labVersionNo.Location = New System.Drawing.Point(149, 51)
        Me.labVersionNo.Name = "labVersionNo"
        Me.labVersionNo.Size = New System.Drawing.Size(25, 16)
        Me.labVersionNo.TabIndex = 3
        Me.labVersionNo.Text = "1.0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Application path:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Version Number:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Spellbinder
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(755, 245)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(225, 206)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.btnDelete)
        Me.TabPage1.Controls.Add(Me.btnEdit)
        Me.TabPage1.Controls.Add(Me.btnAdd)
        Me.TabPage1.Controls.Add(Me.lstTeams)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1027, 495)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "MyTeams"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(41, 353)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(572, 40)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "TIP: If you enter a list of the teams that you manage then these will be automati" &
    "cally selected when you load a new showmatch file - makes life easier in the lon" &
    "g run."
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(404, 260)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(209, 71)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "&Delete  Selected Team"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.Location = New System.Drawing.Point(404, 149)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(209, 71)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit Selected Team"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(404, 39)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(209, 71)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "&Add New Team"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lstTeams
        '
        Me.lstTeams.FormattingEnabled = True
        Me.lstTeams.ItemHeight = 16
        Me.lstTeams.Location = New System.Drawing.Point(41, 38)
        Me.lstTeams.Margin = New System.Windows.Forms.Padding(4)
        Me.lstTeams.Name = "lstTeams"
        Me.lstTeams.Size = New System.Drawing.Size(295, 292)
        Me.lstTeams.Sorted = True
        Me.lstTeams.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtPenaltyDelay)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.chkWeekendMode)
        Me.TabPage2.Controls.Add(Me.cboDisplayLines)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.btnStatBoxFont)
        Me.TabPage2.Controls.Add(Me.btnStatBoxColour)
        Me.TabPage2.Controls.Add(Me.btnHighlightedEvent)
        Me.TabPage2.Controls.Add(Me.btnUnhighlightedEvent)
        Me.TabPage2.Controls.Add(Me.btnClockFont)
        Me.TabPage2.Controls.Add(Me.btnScoreboardFont)
        Me.TabPage2.Controls.Add(Me.btnScoreboardBackground)
        Me.TabPage2.Controls.Add(Me.labStatBox)
        Me.TabPage2.Controls.Add(Me.labHighlighted)
        Me.TabPage2.Controls.Add(Me.labUnhighlighted)
        Me.TabPage2.Controls.Add(Me.labClock)
        Me.TabPage2.Controls.Add(Me.LabScoreboard)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtLongDelay)
        Me.TabPage2.Controls.Add(Me.txtShortDelay)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.picMainScreen)
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.picDemo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1027, 495)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Display Settings"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(238, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 16)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "ms"
        '
        'txtPenaltyDelay
        '
        Me.txtPenaltyDelay.Location = New System.Drawing.Point(180, 104)
        Me.txtPenaltyDelay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPenaltyDelay.Name = "txtPenaltyDelay"
        Me.txtPenaltyDelay.Size = New System.Drawing.Size(51, 22)
        Me.txtPenaltyDelay.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(35, 107)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 16)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Penalty delay:"
        '
        'chkWeekendMode
        '
        Me.chkWeekendMode.AutoSize = True
        Me.chkWeekendMode.Location = New System.Drawing.Point(38, 168)
        Me.chkWeekendMode.Name = "chkWeekendMode"
        Me.chkWeekendMode.Size = New System.Drawing.Size(236, 20)
        Me.chkWeekendMode.TabIndex = 25
        Me.chkWeekendMode.Text = "Run application in weekend mode?"
        Me.MyToolTip.SetToolTip(Me.chkWeekendMode, "ie. show all the selected matches one after another without stopping")
        Me.chkWeekendMode.UseVisualStyleBackColor = True
        '
        'cboDisplayLines
        '
        Me.cboDisplayLines.FormattingEnabled = True
        Me.cboDisplayLines.Items.AddRange(New Object() {"3", "5", "7"})
        Me.cboDisplayLines.Location = New System.Drawing.Point(179, 133)
        Me.cboDisplayLines.Name = "cboDisplayLines"
        Me.cboDisplayLines.Size = New System.Drawing.Size(52, 24)
        Me.cboDisplayLines.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 138)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Display lines:"
        '
        'btnStatBoxFont
        '
        Me.btnStatBoxFont.Location = New System.Drawing.Point(38, 452)
        Me.btnStatBoxFont.Name = "btnStatBoxFont"
        Me.btnStatBoxFont.Size = New System.Drawing.Size(226, 27)
        Me.btnStatBoxFont.TabIndex = 8
        Me.btnStatBoxFont.Text = "Choose statbox font Colour"
        Me.MyToolTip.SetToolTip(Me.btnStatBoxFont, "This set's the font colour for the stats box in the bottom left hand corner")
        Me.btnStatBoxFont.UseVisualStyleBackColor = True
        '
        'btnStatBoxColour
        '
        Me.btnStatBoxColour.Location = New System.Drawing.Point(38, 419)
        Me.btnStatBoxColour.Name = "btnStatBoxColour"
        Me.btnStatBoxColour.Size = New System.Drawing.Size(226, 27)
        Me.btnStatBoxColour.TabIndex = 7
        Me.btnStatBoxColour.Text = "Choose statbox colour"
        Me.MyToolTip.SetToolTip(Me.btnStatBoxColour, "This set's the background colour for the stats box in the bottom left hand corner" &
        "")
        Me.btnStatBoxColour.UseVisualStyleBackColor = True
        '
        'btnHighlightedEvent
        '
        Me.btnHighlightedEvent.Location = New System.Drawing.Point(38, 361)
        Me.btnHighlightedEvent.Name = "btnHighlightedEvent"
        Me.btnHighlightedEvent.Size = New System.Drawing.Size(226, 27)
        Me.btnHighlightedEvent.TabIndex = 6
        Me.btnHighlightedEvent.Text = "Choose highlighted event colour"
        Me.MyToolTip.SetToolTip(Me.btnHighlightedEvent, "This sets the colour of the font for current event being displayed")
        Me.btnHighlightedEvent.UseVisualStyleBackColor = True
        '
        'btnUnhighlightedEvent
        '
        Me.btnUnhighlightedEvent.Location = New System.Drawing.Point(38, 328)
        Me.btnUnhighlightedEvent.Name = "btnUnhighlightedEvent"
        Me.btnUnhighlightedEvent.Size = New System.Drawing.Size(226, 27)
        Me.btnUnhighlightedEvent.TabIndex = 5
        Me.btnUnhighlightedEvent.Text = "Choose unhighlighted event colour"
        Me.MyToolTip.SetToolTip(Me.btnUnhighlightedEvent, "This sets the colour of the font for old events (not the current event)")
        Me.btnUnhighlightedEvent.UseVisualStyleBackColor = True
        '
        'btnClockFont
        '
        Me.btnClockFont.Location = New System.Drawing.Point(38, 280)
        Me.btnClockFont.Name = "btnClockFont"
        Me.btnClockFont.Size = New System.Drawing.Size(226, 27)
        Me.btnClockFont.TabIndex = 4
        Me.btnClockFont.Text = "Choose clock font colour"
        Me.MyToolTip.SetToolTip(Me.btnClockFont, "This set's the colour of the clock font")
        Me.btnClockFont.UseVisualStyleBackColor = True
        '
        'btnScoreboardFont
        '
        Me.btnScoreboardFont.Location = New System.Drawing.Point(38, 247)
        Me.btnScoreboardFont.Name = "btnScoreboardFont"
        Me.btnScoreboardFont.Size = New System.Drawing.Size(226, 27)
        Me.btnScoreboardFont.TabIndex = 3
        Me.btnScoreboardFont.Text = "Choose scoreboard font colour"
        Me.MyToolTip.SetToolTip(Me.btnScoreboardFont, "This set's the font colour of the main scoreboard at the top of the screen")
        Me.btnScoreboardFont.UseVisualStyleBackColor = True
        '
        'btnScoreboardBackground
        '
        Me.btnScoreboardBackground.Location = New System.Drawing.Point(38, 214)
        Me.btnScoreboardBackground.Name = "btnScoreboardBackground"
        Me.btnScoreboardBackground.Size = New System.Drawing.Size(226, 27)
        Me.btnScoreboardBackground.TabIndex = 2
        Me.btnScoreboardBackground.Text = "Choose scoreboard background"
        Me.MyToolTip.SetToolTip(Me.btnScoreboardBackground, "This set's the background colour of the main scoreboard at the top of the screen")
        Me.btnScoreboardBackground.UseVisualStyleBackColor = True
        '
        'labStatBox
        '
        Me.labStatBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatBox.Location = New System.Drawing.Point(520, 402)
        Me.labStatBox.Name = "labStatBox"
        Me.labStatBox.Size = New System.Drawing.Size(136, 63)
        Me.labStatBox.TabIndex = 14
        Me.labStatBox.Text = "Stat Box"
        '
        'labHighlighted
        '
        Me.labHighlighted.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighlighted.ForeColor = System.Drawing.Color.Red
        Me.labHighlighted.Location = New System.Drawing.Point(609, 244)
        Me.labHighlighted.Name = "labHighlighted"
        Me.labHighlighted.Size = New System.Drawing.Size(304, 26)
        Me.labHighlighted.TabIndex = 11
        Me.labHighlighted.Text = "MyPlayer Scores..."
        '
        'labUnhighlighted
        '
        Me.labUnhighlighted.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labUnhighlighted.ForeColor = System.Drawing.Color.Red
        Me.labUnhighlighted.Location = New System.Drawing.Point(609, 195)
        Me.labUnhighlighted.Name = "labUnhighlighted"
        Me.labUnhighlighted.Size = New System.Drawing.Size(304, 26)
        Me.labUnhighlighted.TabIndex = 10
        Me.labUnhighlighted.Text = "MyPlayer Shoots..."
        '
        'labClock
        '
        Me.labClock.BackColor = System.Drawing.Color.Transparent
        Me.labClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labClock.ForeColor = System.Drawing.Color.White
        Me.labClock.Location = New System.Drawing.Point(929, 72)
        Me.labClock.Name = "labClock"
        Me.labClock.Size = New System.Drawing.Size(58, 21)
        Me.labClock.TabIndex = 9
        Me.labClock.Text = "Clock"
        '
        'LabScoreboard
        '
        Me.LabScoreboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabScoreboard.Location = New System.Drawing.Point(606, 74)
        Me.LabScoreboard.Name = "LabScoreboard"
        Me.LabScoreboard.Size = New System.Drawing.Size(307, 39)
        Me.LabScoreboard.TabIndex = 8
        Me.LabScoreboard.Text = "MyTeam vs YourTeam"
        Me.LabScoreboard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(308, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 59)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "TIP: There are 1000ms in a second. So 750ms is a 3/4 second delay."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(238, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "ms"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(238, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ms"
        '
        'txtLongDelay
        '
        Me.txtLongDelay.Location = New System.Drawing.Point(180, 71)
        Me.txtLongDelay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLongDelay.Name = "txtLongDelay"
        Me.txtLongDelay.Size = New System.Drawing.Size(51, 22)
        Me.txtLongDelay.TabIndex = 1
        '
        'txtShortDelay
        '
        Me.txtShortDelay.Location = New System.Drawing.Point(180, 41)
        Me.txtShortDelay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtShortDelay.Name = "txtShortDelay"
        Me.txtShortDelay.Size = New System.Drawing.Size(51, 22)
        Me.txtShortDelay.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 74)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Long delay:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Short Delay:"
        '
        'picMainScreen
        '
        Me.picMainScreen.BackgroundImage = My.Resources.Resources.pictures_icon
        Me.picMainScreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMainScreen.Location = New System.Drawing.Point(394, 402)
        Me.picMainScreen.Name = "picMainScreen"
        Me.picMainScreen.Size = New System.Drawing.Size(81, 77)
        Me.picMainScreen.TabIndex = 24
        Me.picMainScreen.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picMainScreen, "Upload new background picture")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Button_Refresh_icon
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(291, 402)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(81, 76)
        Me.PictureBox2.TabIndex = 22
        Me.PictureBox2.TabStop = False
        Me.MyToolTip.SetToolTip(Me.PictureBox2, "Reset all colours to recommended...")
        '
        'picDemo
        '
        Me.picDemo.BackgroundImage = My.Resources.Resources.Netting
        Me.picDemo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picDemo.Location = New System.Drawing.Point(504, 41)
        Me.picDemo.Name = "picDemo"
        Me.picDemo.Size = New System.Drawing.Size(497, 438)
        Me.picDemo.TabIndex = 7
        Me.picDemo.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.picNewsDesk)
        Me.TabPage3.Controls.Add(Me.chkShowStats)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtNewsDeskDelay)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.picDemo2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1027, 495)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "NewsDesk Settings"
        '
        'picNewsDesk
        '
        Me.picNewsDesk.BackgroundImage = My.Resources.Resources.pictures_icon
        Me.picNewsDesk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picNewsDesk.Location = New System.Drawing.Point(394, 271)
        Me.picNewsDesk.Name = "picNewsDesk"
        Me.picNewsDesk.Size = New System.Drawing.Size(81, 77)
        Me.picNewsDesk.TabIndex = 25
        Me.picNewsDesk.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picNewsDesk, "Upload new background picture")
        '
        'chkShowStats
        '
        Me.chkShowStats.AutoSize = True
        Me.chkShowStats.Location = New System.Drawing.Point(38, 80)
        Me.chkShowStats.Name = "chkShowStats"
        Me.chkShowStats.Size = New System.Drawing.Size(204, 20)
        Me.chkShowStats.TabIndex = 15
        Me.chkShowStats.Text = "Show league stats at start-up?"
        Me.chkShowStats.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(308, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 59)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "TIP: There are 1000ms in a second. So 750ms is a 3/4 second delay."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(238, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "ms"
        '
        'txtNewsDeskDelay
        '
        Me.txtNewsDeskDelay.Location = New System.Drawing.Point(180, 41)
        Me.txtNewsDeskDelay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewsDeskDelay.Name = "txtNewsDeskDelay"
        Me.txtNewsDeskDelay.Size = New System.Drawing.Size(51, 22)
        Me.txtNewsDeskDelay.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(35, 44)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(107, 16)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Message Delay:"
        '
        'picDemo2
        '
        Me.picDemo2.BackgroundImage = My.Resources.Resources.STUDIO_WIDE
        Me.picDemo2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picDemo2.Location = New System.Drawing.Point(501, 41)
        Me.picDemo2.Name = "picDemo2"
        Me.picDemo2.Size = New System.Drawing.Size(497, 307)
        Me.picDemo2.TabIndex = 14
        Me.picDemo2.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.cmdBackup)
        Me.TabPage5.Controls.Add(Me.labDbFileLocation)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.chkSuperSnooperQuestions)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1027, 495)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Database Maintenance"
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(38, 86)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(499, 29)
        Me.cmdBackup.TabIndex = 48
        Me.cmdBackup.Text = "&Backup your database"
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'labDbFileLocation
        '
        Me.labDbFileLocation.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.labDbFileLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDbFileLocation.Location = New System.Drawing.Point(162, 43)
        Me.labDbFileLocation.Name = "labDbFileLocation"
        Me.labDbFileLocation.Size = New System.Drawing.Size(373, 26)
        Me.labDbFileLocation.TabIndex = 47
        Me.labDbFileLocation.Text = "C:\Temp"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(35, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 16)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Database location:"
        '
        'chkSuperSnooperQuestions
        '
        Me.chkSuperSnooperQuestions.AutoSize = True
        Me.chkSuperSnooperQuestions.Location = New System.Drawing.Point(38, 132)
        Me.chkSuperSnooperQuestions.Name = "chkSuperSnooperQuestions"
        Me.chkSuperSnooperQuestions.Size = New System.Drawing.Size(492, 20)
        Me.chkSuperSnooperQuestions.TabIndex = 45
        Me.chkSuperSnooperQuestions.Text = "Allow SuperSnooper to ask for your help if he can't work out the season number"
        Me.chkSuperSnooperQuestions.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(819, 551)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(228, 78)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(16, 551)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(228, 78)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'fOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 641)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.picMainScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.picNewsDesk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDemo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents lstTeams As ListBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents btnOK As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtLongDelay As TextBox
    Friend WithEvents txtShortDelay As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents labClock As Label
    Friend WithEvents LabScoreboard As Label
    Friend WithEvents picDemo As PictureBox
    Friend WithEvents labUnhighlighted As Label
    Friend WithEvents labStatBox As Label
    Friend WithEvents labHighlighted As Label
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents btnStatBoxColour As Button
    Friend WithEvents btnHighlightedEvent As Button
    Friend WithEvents btnUnhighlightedEvent As Button
    Friend WithEvents btnClockFont As Button
    Friend WithEvents btnScoreboardFont As Button
    Friend WithEvents btnScoreboardBackground As Button
    Friend WithEvents btnStatBoxFont As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents MyToolTip As ToolTip
    Friend WithEvents chkShowStats As CheckBox
    Friend WithEvents picDemo2 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtNewsDeskDelay As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cboDisplayLines As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents picMainScreen As PictureBox
    Friend WithEvents picNewsDesk As PictureBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents chkWeekendMode As CheckBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents labPath As Label
    Friend WithEvents labVersionNo As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents chkSuperSnooperQuestions As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents labDbFileLocation As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents cmdBackup As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents txtPenaltyDelay As TextBox
    Friend WithEvents Label15 As Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labView3 = New System.Windows.Forms.Label()
        Me.labView2 = New System.Windows.Forms.Label()
        Me.labView1 = New System.Windows.Forms.Label()
        Me.labMins = New System.Windows.Forms.Label()
        Me.labScore = New System.Windows.Forms.Label()
        Me.labHomeScorers = New System.Windows.Forms.Label()
        Me.labAwayScorers = New System.Windows.Forms.Label()
        Me.labAwayBooking = New System.Windows.Forms.Label()
        Me.labHomeBooking = New System.Windows.Forms.Label()
        Me.labAwayOff = New System.Windows.Forms.Label()
        Me.labHomeOff = New System.Windows.Forms.Label()
        Me.labAwayInjured = New System.Windows.Forms.Label()
        Me.labHomeInjured = New System.Windows.Forms.Label()
        Me.labStats = New System.Windows.Forms.Label()
        Me.labStat1 = New System.Windows.Forms.Label()
        Me.labStat2 = New System.Windows.Forms.Label()
        Me.picSkip = New System.Windows.Forms.PictureBox()
        Me.picPlay = New System.Windows.Forms.PictureBox()
        Me.picPause = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picStop = New System.Windows.Forms.PictureBox()
        Me.MyToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picSelect = New System.Windows.Forms.PictureBox()
        Me.picSettings = New System.Windows.Forms.PictureBox()
        Me.picLoad = New System.Windows.Forms.PictureBox()
        Me.picFiles = New System.Windows.Forms.PictureBox()
        Me.picSlower = New System.Windows.Forms.PictureBox()
        Me.picFaster = New System.Windows.Forms.PictureBox()
        Me.picStats = New System.Windows.Forms.PictureBox()
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.labView4 = New System.Windows.Forms.Label()
        Me.labView5 = New System.Windows.Forms.Label()
        Me.labView6 = New System.Windows.Forms.Label()
        Me.labView7 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.picSkip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSlower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'labView3
        '
        Me.labView3.BackColor = System.Drawing.Color.Transparent
        Me.labView3.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView3.ForeColor = System.Drawing.Color.Gray
        Me.labView3.Location = New System.Drawing.Point(146, 458)
        Me.labView3.Name = "labView3"
        Me.labView3.Size = New System.Drawing.Size(1137, 35)
        Me.labView3.TabIndex = 5
        Me.labView3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labView2
        '
        Me.labView2.BackColor = System.Drawing.Color.Transparent
        Me.labView2.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView2.ForeColor = System.Drawing.Color.Gray
        Me.labView2.Location = New System.Drawing.Point(146, 502)
        Me.labView2.Name = "labView2"
        Me.labView2.Size = New System.Drawing.Size(1137, 35)
        Me.labView2.TabIndex = 6
        Me.labView2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labView1
        '
        Me.labView1.BackColor = System.Drawing.Color.Transparent
        Me.labView1.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView1.ForeColor = System.Drawing.Color.Silver
        Me.labView1.Location = New System.Drawing.Point(146, 546)
        Me.labView1.Name = "labView1"
        Me.labView1.Size = New System.Drawing.Size(1137, 35)
        Me.labView1.TabIndex = 7
        Me.labView1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labMins
        '
        Me.labMins.BackColor = System.Drawing.Color.Transparent
        Me.labMins.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMins.ForeColor = System.Drawing.Color.White
        Me.labMins.Location = New System.Drawing.Point(1215, 26)
        Me.labMins.Name = "labMins"
        Me.labMins.Size = New System.Drawing.Size(124, 31)
        Me.labMins.TabIndex = 8
        Me.labMins.Text = "00 Mins"
        Me.labMins.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMins.Visible = False
        '
        'labScore
        '
        Me.labScore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labScore.Font = New System.Drawing.Font("Lucida Sans Unicode", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore.Location = New System.Drawing.Point(202, 17)
        Me.labScore.Name = "labScore"
        Me.labScore.Size = New System.Drawing.Size(965, 59)
        Me.labScore.TabIndex = 9
        Me.labScore.Text = "HOME TEAM  0:0  AWAY TEAM"
        Me.labScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labScore.Visible = False
        '
        'labHomeScorers
        '
        Me.labHomeScorers.BackColor = System.Drawing.Color.Transparent
        Me.labHomeScorers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeScorers.ForeColor = System.Drawing.Color.White
        Me.labHomeScorers.Location = New System.Drawing.Point(206, 88)
        Me.labHomeScorers.Name = "labHomeScorers"
        Me.labHomeScorers.Size = New System.Drawing.Size(437, 33)
        Me.labHomeScorers.TabIndex = 10
        '
        'labAwayScorers
        '
        Me.labAwayScorers.BackColor = System.Drawing.Color.Transparent
        Me.labAwayScorers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayScorers.ForeColor = System.Drawing.Color.White
        Me.labAwayScorers.Location = New System.Drawing.Point(734, 88)
        Me.labAwayScorers.Name = "labAwayScorers"
        Me.labAwayScorers.Size = New System.Drawing.Size(433, 33)
        Me.labAwayScorers.TabIndex = 11
        '
        'labAwayBooking
        '
        Me.labAwayBooking.BackColor = System.Drawing.Color.Transparent
        Me.labAwayBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayBooking.ForeColor = System.Drawing.Color.White
        Me.labAwayBooking.Location = New System.Drawing.Point(759, 134)
        Me.labAwayBooking.Name = "labAwayBooking"
        Me.labAwayBooking.Size = New System.Drawing.Size(408, 33)
        Me.labAwayBooking.TabIndex = 13
        '
        'labHomeBooking
        '
        Me.labHomeBooking.BackColor = System.Drawing.Color.Transparent
        Me.labHomeBooking.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeBooking.ForeColor = System.Drawing.Color.White
        Me.labHomeBooking.Location = New System.Drawing.Point(231, 134)
        Me.labHomeBooking.Name = "labHomeBooking"
        Me.labHomeBooking.Size = New System.Drawing.Size(412, 33)
        Me.labHomeBooking.TabIndex = 12
        '
        'labAwayOff
        '
        Me.labAwayOff.BackColor = System.Drawing.Color.Transparent
        Me.labAwayOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayOff.ForeColor = System.Drawing.Color.White
        Me.labAwayOff.Location = New System.Drawing.Point(759, 180)
        Me.labAwayOff.Name = "labAwayOff"
        Me.labAwayOff.Size = New System.Drawing.Size(408, 33)
        Me.labAwayOff.TabIndex = 15
        '
        'labHomeOff
        '
        Me.labHomeOff.BackColor = System.Drawing.Color.Transparent
        Me.labHomeOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeOff.ForeColor = System.Drawing.Color.White
        Me.labHomeOff.Location = New System.Drawing.Point(231, 180)
        Me.labHomeOff.Name = "labHomeOff"
        Me.labHomeOff.Size = New System.Drawing.Size(412, 33)
        Me.labHomeOff.TabIndex = 14
        '
        'labAwayInjured
        '
        Me.labAwayInjured.BackColor = System.Drawing.Color.Transparent
        Me.labAwayInjured.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayInjured.ForeColor = System.Drawing.Color.White
        Me.labAwayInjured.Location = New System.Drawing.Point(759, 226)
        Me.labAwayInjured.Name = "labAwayInjured"
        Me.labAwayInjured.Size = New System.Drawing.Size(408, 33)
        Me.labAwayInjured.TabIndex = 17
        '
        'labHomeInjured
        '
        Me.labHomeInjured.BackColor = System.Drawing.Color.Transparent
        Me.labHomeInjured.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeInjured.ForeColor = System.Drawing.Color.White
        Me.labHomeInjured.Location = New System.Drawing.Point(231, 226)
        Me.labHomeInjured.Name = "labHomeInjured"
        Me.labHomeInjured.Size = New System.Drawing.Size(412, 33)
        Me.labHomeInjured.TabIndex = 16
        '
        'labStats
        '
        Me.labStats.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labStats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStats.Location = New System.Drawing.Point(55, 623)
        Me.labStats.Name = "labStats"
        Me.labStats.Size = New System.Drawing.Size(288, 143)
        Me.labStats.TabIndex = 18
        Me.labStats.Text = "Shots:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " On-Target:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Off-Target:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Goals:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "K" &
    "eeper:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Possession:"
        Me.labStats.Visible = False
        '
        'labStat1
        '
        Me.labStat1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labStat1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStat1.Location = New System.Drawing.Point(149, 625)
        Me.labStat1.Name = "labStat1"
        Me.labStat1.Size = New System.Drawing.Size(72, 139)
        Me.labStat1.TabIndex = 22
        Me.labStat1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labStat1.Visible = False
        '
        'labStat2
        '
        Me.labStat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.labStat2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStat2.Location = New System.Drawing.Point(227, 625)
        Me.labStat2.Name = "labStat2"
        Me.labStat2.Size = New System.Drawing.Size(104, 139)
        Me.labStat2.TabIndex = 23
        Me.labStat2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labStat2.Visible = False
        '
        'picSkip
        '
        Me.picSkip.BackColor = System.Drawing.Color.Transparent
        Me.picSkip.BackgroundImage = My.Resources.Resources.Button_Forward_icon
        Me.picSkip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSkip.Location = New System.Drawing.Point(760, 706)
        Me.picSkip.Name = "picSkip"
        Me.picSkip.Size = New System.Drawing.Size(60, 60)
        Me.picSkip.TabIndex = 25
        Me.picSkip.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picSkip, "Skip this match")
        Me.picSkip.Visible = False
        '
        'picPlay
        '
        Me.picPlay.BackColor = System.Drawing.Color.Transparent
        Me.picPlay.BackgroundImage = My.Resources.Resources.Button_Play_icon
        Me.picPlay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPlay.Location = New System.Drawing.Point(600, 706)
        Me.picPlay.Name = "picPlay"
        Me.picPlay.Size = New System.Drawing.Size(60, 60)
        Me.picPlay.TabIndex = 26
        Me.picPlay.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picPlay, "Watch the next match")
        Me.picPlay.Visible = False
        '
        'picPause
        '
        Me.picPause.BackColor = System.Drawing.Color.Transparent
        Me.picPause.BackgroundImage = My.Resources.Resources.Button_Pause_icon
        Me.picPause.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPause.Location = New System.Drawing.Point(680, 706)
        Me.picPause.Name = "picPause"
        Me.picPause.Size = New System.Drawing.Size(60, 60)
        Me.picPause.TabIndex = 27
        Me.picPause.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picPause, "Temporaily pause the match")
        Me.picPause.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 819)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1394, 22)
        Me.StatusStrip1.TabIndex = 29
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'picStop
        '
        Me.picStop.BackColor = System.Drawing.Color.Transparent
        Me.picStop.BackgroundImage = My.Resources.Resources.Button_stop_icon
        Me.picStop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picStop.Location = New System.Drawing.Point(840, 706)
        Me.picStop.Name = "picStop"
        Me.picStop.Size = New System.Drawing.Size(60, 60)
        Me.picStop.TabIndex = 30
        Me.picStop.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picStop, "Stop all matches")
        Me.picStop.Visible = False
        '
        'picSelect
        '
        Me.picSelect.BackColor = System.Drawing.Color.Transparent
        Me.picSelect.BackgroundImage = My.Resources.Resources.Tickets_icon
        Me.picSelect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSelect.Location = New System.Drawing.Point(1000, 706)
        Me.picSelect.Name = "picSelect"
        Me.picSelect.Size = New System.Drawing.Size(60, 60)
        Me.picSelect.TabIndex = 31
        Me.picSelect.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picSelect, "Choose which matches to watch")
        Me.picSelect.Visible = False
        '
        'picSettings
        '
        Me.picSettings.BackColor = System.Drawing.Color.Transparent
        Me.picSettings.BackgroundImage = CType(resources.GetObject("picSettings.BackgroundImage"), System.Drawing.Image)
        Me.picSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSettings.Location = New System.Drawing.Point(1320, 706)
        Me.picSettings.Name = "picSettings"
        Me.picSettings.Size = New System.Drawing.Size(60, 60)
        Me.picSettings.TabIndex = 32
        Me.picSettings.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picSettings, "Program settings")
        Me.picSettings.Visible = False
        '
        'picLoad
        '
        Me.picLoad.BackColor = System.Drawing.Color.Transparent
        Me.picLoad.BackgroundImage = My.Resources.Resources.Open_icon
        Me.picLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLoad.Location = New System.Drawing.Point(920, 706)
        Me.picLoad.Name = "picLoad"
        Me.picLoad.Size = New System.Drawing.Size(60, 60)
        Me.picLoad.TabIndex = 33
        Me.picLoad.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picLoad, "Load a new ShowMatch ZIP file")
        Me.picLoad.Visible = False
        '
        'picFiles
        '
        Me.picFiles.BackColor = System.Drawing.Color.Transparent
        Me.picFiles.BackgroundImage = My.Resources.Resources.files_icon
        Me.picFiles.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFiles.Location = New System.Drawing.Point(1080, 706)
        Me.picFiles.Name = "picFiles"
        Me.picFiles.Size = New System.Drawing.Size(60, 60)
        Me.picFiles.TabIndex = 34
        Me.picFiles.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picFiles, "View the supplied text files")
        Me.picFiles.Visible = False
        '
        'picSlower
        '
        Me.picSlower.BackColor = System.Drawing.Color.Transparent
        Me.picSlower.BackgroundImage = My.Resources.Resources.Minus_icon
        Me.picSlower.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSlower.Location = New System.Drawing.Point(12, 17)
        Me.picSlower.Name = "picSlower"
        Me.picSlower.Size = New System.Drawing.Size(59, 59)
        Me.picSlower.TabIndex = 39
        Me.picSlower.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picSlower, "Slower display")
        Me.picSlower.Visible = False
        '
        'picFaster
        '
        Me.picFaster.BackColor = System.Drawing.Color.Transparent
        Me.picFaster.BackgroundImage = My.Resources.Resources.Plus_icon
        Me.picFaster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picFaster.Location = New System.Drawing.Point(77, 17)
        Me.picFaster.Name = "picFaster"
        Me.picFaster.Size = New System.Drawing.Size(59, 59)
        Me.picFaster.TabIndex = 40
        Me.picFaster.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picFaster, "Faster Display")
        Me.picFaster.Visible = False
        '
        'picStats
        '
        Me.picStats.BackColor = System.Drawing.Color.Transparent
        Me.picStats.BackgroundImage = CType(resources.GetObject("picStats.BackgroundImage"), System.Drawing.Image)
        Me.picStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picStats.InitialImage = CType(resources.GetObject("picStats.InitialImage"), System.Drawing.Image)
        Me.picStats.Location = New System.Drawing.Point(1160, 706)
        Me.picStats.Name = "picStats"
        Me.picStats.Size = New System.Drawing.Size(60, 60)
        Me.picStats.TabIndex = 41
        Me.picStats.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picStats, "View stats")
        Me.picStats.Visible = False
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackColor = System.Drawing.Color.Transparent
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(1240, 706)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(60, 60)
        Me.picSuperSnooper.TabIndex = 42
        Me.picSuperSnooper.TabStop = False
        Me.MyToolTip.SetToolTip(Me.picSuperSnooper, "SuperSnooper")
        Me.picSuperSnooper.Visible = False
        '
        'labView4
        '
        Me.labView4.BackColor = System.Drawing.Color.Transparent
        Me.labView4.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView4.ForeColor = System.Drawing.Color.Silver
        Me.labView4.Location = New System.Drawing.Point(146, 415)
        Me.labView4.Name = "labView4"
        Me.labView4.Size = New System.Drawing.Size(1137, 35)
        Me.labView4.TabIndex = 37
        Me.labView4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labView5
        '
        Me.labView5.BackColor = System.Drawing.Color.Transparent
        Me.labView5.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView5.ForeColor = System.Drawing.Color.Gray
        Me.labView5.Location = New System.Drawing.Point(146, 371)
        Me.labView5.Name = "labView5"
        Me.labView5.Size = New System.Drawing.Size(1137, 35)
        Me.labView5.TabIndex = 36
        Me.labView5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labView6
        '
        Me.labView6.BackColor = System.Drawing.Color.Transparent
        Me.labView6.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView6.ForeColor = System.Drawing.Color.Gray
        Me.labView6.Location = New System.Drawing.Point(146, 327)
        Me.labView6.Name = "labView6"
        Me.labView6.Size = New System.Drawing.Size(1137, 35)
        Me.labView6.TabIndex = 35
        Me.labView6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labView7
        '
        Me.labView7.BackColor = System.Drawing.Color.Transparent
        Me.labView7.Font = New System.Drawing.Font("Lucida Sans Typewriter", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labView7.ForeColor = System.Drawing.Color.Gray
        Me.labView7.Location = New System.Drawing.Point(146, 282)
        Me.labView7.Name = "labView7"
        Me.labView7.Size = New System.Drawing.Size(1137, 35)
        Me.labView7.TabIndex = 38
        Me.labView7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BackgroundWorker1
        '
        '
        'fMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BackgroundImage = My.Resources.Resources.Netting
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1394, 841)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Controls.Add(Me.picStats)
        Me.Controls.Add(Me.picFaster)
        Me.Controls.Add(Me.picSlower)
        Me.Controls.Add(Me.labView7)
        Me.Controls.Add(Me.labView4)
        Me.Controls.Add(Me.labView5)
        Me.Controls.Add(Me.labView6)
        Me.Controls.Add(Me.picFiles)
        Me.Controls.Add(Me.picLoad)
        Me.Controls.Add(Me.picSettings)
        Me.Controls.Add(Me.picSelect)
        Me.Controls.Add(Me.picStop)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.picPause)
        Me.Controls.Add(Me.picPlay)
        Me.Controls.Add(Me.picSkip)
        Me.Controls.Add(Me.labStat2)
        Me.Controls.Add(Me.labStat1)
        Me.Controls.Add(Me.labStats)
        Me.Controls.Add(Me.labAwayInjured)
        Me.Controls.Add(Me.labHomeInjured)
        Me.Controls.Add(Me.labAwayOff)
        Me.Controls.Add(Me.labHomeOff)
        Me.Controls.Add(Me.labAwayBooking)
        Me.Controls.Add(Me.labHomeBooking)
        Me.Controls.Add(Me.labAwayScorers)
        Me.Controls.Add(Me.labHomeScorers)
        Me.Controls.Add(Me.labScore)
        Me.Controls.Add(Me.labMins)
        Me.Controls.Add(Me.labView1)
        Me.Controls.Add(Me.labView2)
        Me.Controls.Add(Me.labView3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMain"
        Me.Text = "ShowMatch2"
        CType(Me.picSkip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSlower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Timer1 As Timer
    Friend WithEvents labView3 As Label
    Friend WithEvents labView2 As Label
    Friend WithEvents labView1 As Label
    Friend WithEvents labMins As Label
    Friend WithEvents labScore As Label
    Friend WithEvents labHomeScorers As Label
    Friend WithEvents labAwayScorers As Label
    Friend WithEvents labAwayBooking As Label
    Friend WithEvents labHomeBooking As Label
    Friend WithEvents labAwayOff As Label
    Friend WithEvents labHomeOff As Label
    Friend WithEvents labAwayInjured As Label
    Friend WithEvents labHomeInjured As Label
    Friend WithEvents labStats As Label
    Friend WithEvents labStat1 As Label
    Friend WithEvents labStat2 As Label
    Friend WithEvents picSkip As PictureBox
    Friend WithEvents picPlay As PictureBox
    Friend WithEvents picPause As PictureBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents picStop As PictureBox
    Friend WithEvents MyToolTip As ToolTip
    Friend WithEvents picSelect As PictureBox
    Friend WithEvents picSettings As PictureBox
    Friend WithEvents picLoad As PictureBox
    Friend WithEvents picFiles As PictureBox
    Friend WithEvents labView4 As Label
    Friend WithEvents labView5 As Label
    Friend WithEvents labView6 As Label
    Friend WithEvents labView7 As Label
    Friend WithEvents picSlower As PictureBox
    Friend WithEvents picFaster As PictureBox
    Friend WithEvents picStats As PictureBox
    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class

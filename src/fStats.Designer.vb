<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fStats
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title5 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fStats))
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabAttack = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbGoals = New System.Windows.Forms.RadioButton()
        Me.rbShotsOnTarget = New System.Windows.Forms.RadioButton()
        Me.rbTotalShots = New System.Windows.Forms.RadioButton()
        Me.chtSharpshooter = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chtAttack = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabDefence = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbGoalsConceded = New System.Windows.Forms.RadioButton()
        Me.rbShotsSaved = New System.Windows.Forms.RadioButton()
        Me.rbShotsConceded = New System.Windows.Forms.RadioButton()
        Me.ChtBestKeeper = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.chtDefence = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabAggressor = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbInjuriesCaused = New System.Windows.Forms.RadioButton()
        Me.rbPenaltiesConceded = New System.Windows.Forms.RadioButton()
        Me.rbYellowCards = New System.Windows.Forms.RadioButton()
        Me.rbRedCards = New System.Windows.Forms.RadioButton()
        Me.rbDPs = New System.Windows.Forms.RadioButton()
        Me.chtBadBoys = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.tabVictim = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbVictimInjuries = New System.Windows.Forms.RadioButton()
        Me.rbVictimPenalties = New System.Windows.Forms.RadioButton()
        Me.rbVictimYellowCards = New System.Windows.Forms.RadioButton()
        Me.rbVictimRedCards = New System.Windows.Forms.RadioButton()
        Me.rbVictimDP = New System.Windows.Forms.RadioButton()
        Me.chtVictims = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabLucky = New System.Windows.Forms.TabPage()
        Me.chtLuck = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbLuckOnTarget = New System.Windows.Forms.RadioButton()
        Me.rbLuckOwnGoals = New System.Windows.Forms.RadioButton()
        Me.rbLuckFlukey = New System.Windows.Forms.RadioButton()
        Me.TabStats = New System.Windows.Forms.TabPage()
        Me.dataGridStats = New System.Windows.Forms.DataGridView()
        Me.tabDataCheck = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chtDataCheck = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbWholeSeason = New System.Windows.Forms.RadioButton()
        Me.rbThisSession = New System.Windows.Forms.RadioButton()
        Me.chkIgnoreNL = New System.Windows.Forms.CheckBox()
        Me.fmeBestWorst = New System.Windows.Forms.GroupBox()
        Me.rbWorst = New System.Windows.Forms.RadioButton()
        Me.rbBest = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbOtherStats = New System.Windows.Forms.RadioButton()
        Me.rbDefensiveStats = New System.Windows.Forms.RadioButton()
        Me.rbAttackingStats = New System.Windows.Forms.RadioButton()
        Me.TabControl1.SuspendLayout()
        Me.tabAttack.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.chtSharpshooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtAttack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDefence.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ChtBestKeeper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtDefence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAggressor.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.chtBadBoys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabVictim.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.chtVictims, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLucky.SuspendLayout()
        CType(Me.chtLuck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabStats.SuspendLayout()
        CType(Me.dataGridStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDataCheck.SuspendLayout()
        CType(Me.chtDataCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.fmeBestWorst.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.tabAttack)
        Me.TabControl1.Controls.Add(Me.tabDefence)
        Me.TabControl1.Controls.Add(Me.tabAggressor)
        Me.TabControl1.Controls.Add(Me.tabVictim)
        Me.TabControl1.Controls.Add(Me.TabLucky)
        Me.TabControl1.Controls.Add(Me.TabStats)
        Me.TabControl1.Controls.Add(Me.tabDataCheck)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(30, 120)
        Me.TabControl1.Location = New System.Drawing.Point(20, 15)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1361, 745)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1
        '
        'tabAttack
        '
        Me.tabAttack.Controls.Add(Me.GroupBox2)
        Me.tabAttack.Controls.Add(Me.chtSharpshooter)
        Me.tabAttack.Controls.Add(Me.chtAttack)
        Me.tabAttack.Location = New System.Drawing.Point(124, 4)
        Me.tabAttack.Margin = New System.Windows.Forms.Padding(4)
        Me.tabAttack.Name = "tabAttack"
        Me.tabAttack.Padding = New System.Windows.Forms.Padding(4)
        Me.tabAttack.Size = New System.Drawing.Size(1233, 737)
        Me.tabAttack.TabIndex = 0
        Me.tabAttack.Text = "Attacking"
        Me.tabAttack.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbGoals)
        Me.GroupBox2.Controls.Add(Me.rbShotsOnTarget)
        Me.GroupBox2.Controls.Add(Me.rbTotalShots)
        Me.GroupBox2.Location = New System.Drawing.Point(712, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(508, 55)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Attacking stats ordered by..."
        '
        'rbGoals
        '
        Me.rbGoals.AutoSize = True
        Me.rbGoals.Location = New System.Drawing.Point(358, 21)
        Me.rbGoals.Name = "rbGoals"
        Me.rbGoals.Size = New System.Drawing.Size(107, 20)
        Me.rbGoals.TabIndex = 2
        Me.rbGoals.Text = "Goals scored"
        Me.rbGoals.UseVisualStyleBackColor = True
        '
        'rbShotsOnTarget
        '
        Me.rbShotsOnTarget.AutoSize = True
        Me.rbShotsOnTarget.Location = New System.Drawing.Point(175, 21)
        Me.rbShotsOnTarget.Name = "rbShotsOnTarget"
        Me.rbShotsOnTarget.Size = New System.Drawing.Size(115, 20)
        Me.rbShotsOnTarget.TabIndex = 1
        Me.rbShotsOnTarget.Text = "Shots on target"
        Me.rbShotsOnTarget.UseVisualStyleBackColor = True
        '
        'rbTotalShots
        '
        Me.rbTotalShots.AutoSize = True
        Me.rbTotalShots.Checked = True
        Me.rbTotalShots.Location = New System.Drawing.Point(20, 21)
        Me.rbTotalShots.Name = "rbTotalShots"
        Me.rbTotalShots.Size = New System.Drawing.Size(92, 20)
        Me.rbTotalShots.TabIndex = 0
        Me.rbTotalShots.TabStop = True
        Me.rbTotalShots.Text = "Total shots"
        Me.rbTotalShots.UseVisualStyleBackColor = True
        '
        'chtSharpshooter
        '
        ChartArea1.Name = "ChartArea1"
        Me.chtSharpshooter.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.chtSharpshooter.Legends.Add(Legend1)
        Me.chtSharpshooter.Location = New System.Drawing.Point(67, 459)
        Me.chtSharpshooter.Name = "chtSharpshooter"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chtSharpshooter.Series.Add(Series1)
        Me.chtSharpshooter.Size = New System.Drawing.Size(1022, 260)
        Me.chtSharpshooter.TabIndex = 1
        Title1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.Name = "Title1"
        Title1.Text = "Sharpshooters (Conversion of shots to goals)"
        Me.chtSharpshooter.Titles.Add(Title1)
        '
        'chtAttack
        '
        Me.chtAttack.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtAttack.BorderlineWidth = 2
        ChartArea2.Name = "ChartArea1"
        Me.chtAttack.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.chtAttack.Legends.Add(Legend2)
        Me.chtAttack.Location = New System.Drawing.Point(32, 57)
        Me.chtAttack.Name = "chtAttack"
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.chtAttack.Series.Add(Series2)
        Me.chtAttack.Size = New System.Drawing.Size(1183, 346)
        Me.chtAttack.TabIndex = 0
        Me.chtAttack.Text = "Chart1"
        '
        'tabDefence
        '
        Me.tabDefence.Controls.Add(Me.GroupBox3)
        Me.tabDefence.Controls.Add(Me.ChtBestKeeper)
        Me.tabDefence.Controls.Add(Me.chtDefence)
        Me.tabDefence.Location = New System.Drawing.Point(124, 4)
        Me.tabDefence.Margin = New System.Windows.Forms.Padding(4)
        Me.tabDefence.Name = "tabDefence"
        Me.tabDefence.Padding = New System.Windows.Forms.Padding(4)
        Me.tabDefence.Size = New System.Drawing.Size(1233, 737)
        Me.tabDefence.TabIndex = 1
        Me.tabDefence.Text = "Defensive"
        Me.tabDefence.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbGoalsConceded)
        Me.GroupBox3.Controls.Add(Me.rbShotsSaved)
        Me.GroupBox3.Controls.Add(Me.rbShotsConceded)
        Me.GroupBox3.Location = New System.Drawing.Point(712, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(508, 55)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Defensive stats ordered by..."
        '
        'rbGoalsConceded
        '
        Me.rbGoalsConceded.AutoSize = True
        Me.rbGoalsConceded.Location = New System.Drawing.Point(358, 21)
        Me.rbGoalsConceded.Name = "rbGoalsConceded"
        Me.rbGoalsConceded.Size = New System.Drawing.Size(126, 20)
        Me.rbGoalsConceded.TabIndex = 2
        Me.rbGoalsConceded.Text = "Goals conceded"
        Me.rbGoalsConceded.UseVisualStyleBackColor = True
        '
        'rbShotsSaved
        '
        Me.rbShotsSaved.AutoSize = True
        Me.rbShotsSaved.Location = New System.Drawing.Point(175, 21)
        Me.rbShotsSaved.Name = "rbShotsSaved"
        Me.rbShotsSaved.Size = New System.Drawing.Size(151, 20)
        Me.rbShotsSaved.TabIndex = 1
        Me.rbShotsSaved.Text = "On-Target conceded"
        Me.rbShotsSaved.UseVisualStyleBackColor = True
        '
        'rbShotsConceded
        '
        Me.rbShotsConceded.AutoSize = True
        Me.rbShotsConceded.Checked = True
        Me.rbShotsConceded.Location = New System.Drawing.Point(19, 21)
        Me.rbShotsConceded.Name = "rbShotsConceded"
        Me.rbShotsConceded.Size = New System.Drawing.Size(124, 20)
        Me.rbShotsConceded.TabIndex = 0
        Me.rbShotsConceded.TabStop = True
        Me.rbShotsConceded.Text = "Shots conceded"
        Me.rbShotsConceded.UseVisualStyleBackColor = True
        '
        'ChtBestKeeper
        '
        ChartArea3.Name = "ChartArea1"
        Me.ChtBestKeeper.ChartAreas.Add(ChartArea3)
        Legend3.Enabled = False
        Legend3.Name = "Legend1"
        Me.ChtBestKeeper.Legends.Add(Legend3)
        Me.ChtBestKeeper.Location = New System.Drawing.Point(67, 459)
        Me.ChtBestKeeper.Name = "ChtBestKeeper"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.ChtBestKeeper.Series.Add(Series3)
        Me.ChtBestKeeper.Size = New System.Drawing.Size(1017, 260)
        Me.ChtBestKeeper.TabIndex = 5
        Title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Title1"
        Title2.Text = "Goalkeeper Save Percentage"
        Me.ChtBestKeeper.Titles.Add(Title2)
        '
        'chtDefence
        '
        Me.chtDefence.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtDefence.BorderlineWidth = 2
        ChartArea4.Name = "ChartArea1"
        Me.chtDefence.ChartAreas.Add(ChartArea4)
        Legend4.Name = "Legend1"
        Me.chtDefence.Legends.Add(Legend4)
        Me.chtDefence.Location = New System.Drawing.Point(32, 57)
        Me.chtDefence.Name = "chtDefence"
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.chtDefence.Series.Add(Series4)
        Me.chtDefence.Size = New System.Drawing.Size(1183, 346)
        Me.chtDefence.TabIndex = 4
        Me.chtDefence.Text = "Chart1"
        '
        'tabAggressor
        '
        Me.tabAggressor.Controls.Add(Me.GroupBox5)
        Me.tabAggressor.Controls.Add(Me.chtBadBoys)
        Me.tabAggressor.Location = New System.Drawing.Point(124, 4)
        Me.tabAggressor.Margin = New System.Windows.Forms.Padding(4)
        Me.tabAggressor.Name = "tabAggressor"
        Me.tabAggressor.Size = New System.Drawing.Size(1233, 737)
        Me.tabAggressor.TabIndex = 8
        Me.tabAggressor.Text = "Dirty boys!"
        Me.tabAggressor.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbInjuriesCaused)
        Me.GroupBox5.Controls.Add(Me.rbPenaltiesConceded)
        Me.GroupBox5.Controls.Add(Me.rbYellowCards)
        Me.GroupBox5.Controls.Add(Me.rbRedCards)
        Me.GroupBox5.Controls.Add(Me.rbDPs)
        Me.GroupBox5.Location = New System.Drawing.Point(515, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(705, 55)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bad-boy stats ordered by..."
        '
        'rbInjuriesCaused
        '
        Me.rbInjuriesCaused.AutoSize = True
        Me.rbInjuriesCaused.Location = New System.Drawing.Point(576, 21)
        Me.rbInjuriesCaused.Name = "rbInjuriesCaused"
        Me.rbInjuriesCaused.Size = New System.Drawing.Size(116, 20)
        Me.rbInjuriesCaused.TabIndex = 4
        Me.rbInjuriesCaused.Text = "Injuries caused"
        Me.rbInjuriesCaused.UseVisualStyleBackColor = True
        '
        'rbPenaltiesConceded
        '
        Me.rbPenaltiesConceded.AutoSize = True
        Me.rbPenaltiesConceded.Location = New System.Drawing.Point(395, 21)
        Me.rbPenaltiesConceded.Name = "rbPenaltiesConceded"
        Me.rbPenaltiesConceded.Size = New System.Drawing.Size(146, 20)
        Me.rbPenaltiesConceded.TabIndex = 3
        Me.rbPenaltiesConceded.Text = "Penalties conceded"
        Me.rbPenaltiesConceded.UseVisualStyleBackColor = True
        '
        'rbYellowCards
        '
        Me.rbYellowCards.AutoSize = True
        Me.rbYellowCards.Location = New System.Drawing.Point(262, 21)
        Me.rbYellowCards.Name = "rbYellowCards"
        Me.rbYellowCards.Size = New System.Drawing.Size(103, 20)
        Me.rbYellowCards.TabIndex = 2
        Me.rbYellowCards.Text = "Yellow cards"
        Me.rbYellowCards.UseVisualStyleBackColor = True
        '
        'rbRedCards
        '
        Me.rbRedCards.AutoSize = True
        Me.rbRedCards.Location = New System.Drawing.Point(130, 21)
        Me.rbRedCards.Name = "rbRedCards"
        Me.rbRedCards.Size = New System.Drawing.Size(89, 20)
        Me.rbRedCards.TabIndex = 1
        Me.rbRedCards.Text = "Red cards"
        Me.rbRedCards.UseVisualStyleBackColor = True
        '
        'rbDPs
        '
        Me.rbDPs.AutoSize = True
        Me.rbDPs.Checked = True
        Me.rbDPs.Location = New System.Drawing.Point(19, 21)
        Me.rbDPs.Name = "rbDPs"
        Me.rbDPs.Size = New System.Drawing.Size(55, 20)
        Me.rbDPs.TabIndex = 0
        Me.rbDPs.TabStop = True
        Me.rbDPs.Text = "DP's"
        Me.rbDPs.UseVisualStyleBackColor = True
        '
        'chtBadBoys
        '
        Me.chtBadBoys.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtBadBoys.BorderlineWidth = 2
        ChartArea5.Area3DStyle.Enable3D = True
        ChartArea5.Name = "ChartArea1"
        Me.chtBadBoys.ChartAreas.Add(ChartArea5)
        Me.chtBadBoys.Location = New System.Drawing.Point(21, 122)
        Me.chtBadBoys.Name = "chtBadBoys"
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series5.Name = "Series1"
        Me.chtBadBoys.Series.Add(Series5)
        Me.chtBadBoys.Size = New System.Drawing.Size(1189, 594)
        Me.chtBadBoys.TabIndex = 3
        Me.chtBadBoys.Text = "Chart1"
        Title3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.Name = "Title1"
        Title3.Text = "DP's"
        Me.chtBadBoys.Titles.Add(Title3)
        '
        'tabVictim
        '
        Me.tabVictim.Controls.Add(Me.GroupBox4)
        Me.tabVictim.Controls.Add(Me.chtVictims)
        Me.tabVictim.Location = New System.Drawing.Point(124, 4)
        Me.tabVictim.Name = "tabVictim"
        Me.tabVictim.Size = New System.Drawing.Size(1233, 737)
        Me.tabVictim.TabIndex = 9
        Me.tabVictim.Text = "Victims"
        Me.tabVictim.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbVictimInjuries)
        Me.GroupBox4.Controls.Add(Me.rbVictimPenalties)
        Me.GroupBox4.Controls.Add(Me.rbVictimYellowCards)
        Me.GroupBox4.Controls.Add(Me.rbVictimRedCards)
        Me.GroupBox4.Controls.Add(Me.rbVictimDP)
        Me.GroupBox4.Location = New System.Drawing.Point(515, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(705, 55)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sinned against - ordered by..."
        '
        'rbVictimInjuries
        '
        Me.rbVictimInjuries.AutoSize = True
        Me.rbVictimInjuries.Location = New System.Drawing.Point(576, 21)
        Me.rbVictimInjuries.Name = "rbVictimInjuries"
        Me.rbVictimInjuries.Size = New System.Drawing.Size(124, 20)
        Me.rbVictimInjuries.TabIndex = 4
        Me.rbVictimInjuries.Text = "Injuries received"
        Me.rbVictimInjuries.UseVisualStyleBackColor = True
        '
        'rbVictimPenalties
        '
        Me.rbVictimPenalties.AutoSize = True
        Me.rbVictimPenalties.Location = New System.Drawing.Point(395, 21)
        Me.rbVictimPenalties.Name = "rbVictimPenalties"
        Me.rbVictimPenalties.Size = New System.Drawing.Size(146, 20)
        Me.rbVictimPenalties.TabIndex = 3
        Me.rbVictimPenalties.Text = "Penalties conceded"
        Me.rbVictimPenalties.UseVisualStyleBackColor = True
        '
        'rbVictimYellowCards
        '
        Me.rbVictimYellowCards.AutoSize = True
        Me.rbVictimYellowCards.Location = New System.Drawing.Point(262, 21)
        Me.rbVictimYellowCards.Name = "rbVictimYellowCards"
        Me.rbVictimYellowCards.Size = New System.Drawing.Size(103, 20)
        Me.rbVictimYellowCards.TabIndex = 2
        Me.rbVictimYellowCards.Text = "Yellow cards"
        Me.rbVictimYellowCards.UseVisualStyleBackColor = True
        '
        'rbVictimRedCards
        '
        Me.rbVictimRedCards.AutoSize = True
        Me.rbVictimRedCards.Location = New System.Drawing.Point(130, 21)
        Me.rbVictimRedCards.Name = "rbVictimRedCards"
        Me.rbVictimRedCards.Size = New System.Drawing.Size(89, 20)
        Me.rbVictimRedCards.TabIndex = 1
        Me.rbVictimRedCards.Text = "Red cards"
        Me.rbVictimRedCards.UseVisualStyleBackColor = True
        '
        'rbVictimDP
        '
        Me.rbVictimDP.AutoSize = True
        Me.rbVictimDP.Checked = True
        Me.rbVictimDP.Location = New System.Drawing.Point(19, 21)
        Me.rbVictimDP.Name = "rbVictimDP"
        Me.rbVictimDP.Size = New System.Drawing.Size(55, 20)
        Me.rbVictimDP.TabIndex = 0
        Me.rbVictimDP.TabStop = True
        Me.rbVictimDP.Text = "DP's"
        Me.rbVictimDP.UseVisualStyleBackColor = True
        '
        'chtVictims
        '
        Me.chtVictims.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtVictims.BorderlineWidth = 2
        ChartArea6.Area3DStyle.Enable3D = True
        ChartArea6.Name = "ChartArea1"
        Me.chtVictims.ChartAreas.Add(ChartArea6)
        Me.chtVictims.Location = New System.Drawing.Point(21, 122)
        Me.chtVictims.Name = "chtVictims"
        Series6.ChartArea = "ChartArea1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series6.Name = "Series1"
        Me.chtVictims.Series.Add(Series6)
        Me.chtVictims.Size = New System.Drawing.Size(1189, 594)
        Me.chtVictims.TabIndex = 8
        Me.chtVictims.Text = "Chart1"
        Title4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title4.Name = "Title1"
        Title4.Text = "DP's"
        Me.chtVictims.Titles.Add(Title4)
        '
        'TabLucky
        '
        Me.TabLucky.Controls.Add(Me.chtLuck)
        Me.TabLucky.Controls.Add(Me.GroupBox6)
        Me.TabLucky.Location = New System.Drawing.Point(124, 4)
        Me.TabLucky.Name = "TabLucky"
        Me.TabLucky.Size = New System.Drawing.Size(1233, 737)
        Me.TabLucky.TabIndex = 10
        Me.TabLucky.Text = "Luck!!"
        Me.TabLucky.UseVisualStyleBackColor = True
        '
        'chtLuck
        '
        Me.chtLuck.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtLuck.BorderlineWidth = 2
        ChartArea7.Area3DStyle.Enable3D = True
        ChartArea7.Name = "ChartArea1"
        Me.chtLuck.ChartAreas.Add(ChartArea7)
        Me.chtLuck.Location = New System.Drawing.Point(21, 122)
        Me.chtLuck.Name = "chtLuck"
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series7.Name = "Series1"
        Me.chtLuck.Series.Add(Series7)
        Me.chtLuck.Size = New System.Drawing.Size(1189, 594)
        Me.chtLuck.TabIndex = 8
        Me.chtLuck.Text = "Chart1"
        Title5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.Name = "Title1"
        Title5.Text = "Luck!!"
        Me.chtLuck.Titles.Add(Title5)
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbLuckOnTarget)
        Me.GroupBox6.Controls.Add(Me.rbLuckOwnGoals)
        Me.GroupBox6.Controls.Add(Me.rbLuckFlukey)
        Me.GroupBox6.Location = New System.Drawing.Point(712, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(508, 55)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Lucky stats ordered by..."
        '
        'rbLuckOnTarget
        '
        Me.rbLuckOnTarget.AutoSize = True
        Me.rbLuckOnTarget.Location = New System.Drawing.Point(328, 21)
        Me.rbLuckOnTarget.Name = "rbLuckOnTarget"
        Me.rbLuckOnTarget.Size = New System.Drawing.Size(131, 20)
        Me.rbLuckOnTarget.TabIndex = 2
        Me.rbLuckOnTarget.Text = "All shots on target"
        Me.rbLuckOnTarget.UseVisualStyleBackColor = True
        '
        'rbLuckOwnGoals
        '
        Me.rbLuckOwnGoals.AutoSize = True
        Me.rbLuckOwnGoals.Location = New System.Drawing.Point(175, 21)
        Me.rbLuckOwnGoals.Name = "rbLuckOwnGoals"
        Me.rbLuckOwnGoals.Size = New System.Drawing.Size(138, 20)
        Me.rbLuckOwnGoals.TabIndex = 1
        Me.rbLuckOwnGoals.Text = "Own Goals Scored"
        Me.rbLuckOwnGoals.UseVisualStyleBackColor = True
        '
        'rbLuckFlukey
        '
        Me.rbLuckFlukey.AutoSize = True
        Me.rbLuckFlukey.Checked = True
        Me.rbLuckFlukey.Location = New System.Drawing.Point(19, 21)
        Me.rbLuckFlukey.Name = "rbLuckFlukey"
        Me.rbLuckFlukey.Size = New System.Drawing.Size(95, 20)
        Me.rbLuckFlukey.TabIndex = 0
        Me.rbLuckFlukey.TabStop = True
        Me.rbLuckFlukey.Text = "Flukey wins"
        Me.rbLuckFlukey.UseVisualStyleBackColor = True
        '
        'TabStats
        '
        Me.TabStats.Controls.Add(Me.GroupBox7)
        Me.TabStats.Controls.Add(Me.dataGridStats)
        Me.TabStats.Location = New System.Drawing.Point(124, 4)
        Me.TabStats.Name = "TabStats"
        Me.TabStats.Size = New System.Drawing.Size(1233, 737)
        Me.TabStats.TabIndex = 11
        Me.TabStats.Text = "All Stats"
        Me.TabStats.UseVisualStyleBackColor = True
        '
        'dataGridStats
        '
        Me.dataGridStats.AllowUserToAddRows = False
        Me.dataGridStats.AllowUserToDeleteRows = False
        Me.dataGridStats.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dataGridStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridStats.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dataGridStats.Location = New System.Drawing.Point(29, 74)
        Me.dataGridStats.MultiSelect = False
        Me.dataGridStats.Name = "dataGridStats"
        Me.dataGridStats.ReadOnly = True
        Me.dataGridStats.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridStats.Size = New System.Drawing.Size(1174, 647)
        Me.dataGridStats.TabIndex = 7
        '
        'tabDataCheck
        '
        Me.tabDataCheck.Controls.Add(Me.Label3)
        Me.tabDataCheck.Controls.Add(Me.chtDataCheck)
        Me.tabDataCheck.Location = New System.Drawing.Point(124, 4)
        Me.tabDataCheck.Name = "tabDataCheck"
        Me.tabDataCheck.Size = New System.Drawing.Size(1233, 737)
        Me.tabDataCheck.TabIndex = 12
        Me.tabDataCheck.Text = "Data Check"
        Me.tabDataCheck.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Location = New System.Drawing.Point(63, 362)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1092, 44)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'chtDataCheck
        '
        Me.chtDataCheck.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chtDataCheck.BorderlineWidth = 2
        ChartArea8.Name = "ChartArea1"
        Me.chtDataCheck.ChartAreas.Add(ChartArea8)
        Me.chtDataCheck.Location = New System.Drawing.Point(21, 39)
        Me.chtDataCheck.Name = "chtDataCheck"
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Bar
        Series8.Name = "Series1"
        Me.chtDataCheck.Series.Add(Series8)
        Me.chtDataCheck.Size = New System.Drawing.Size(1183, 324)
        Me.chtDataCheck.TabIndex = 9
        Me.chtDataCheck.Text = "Chart1"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1197, 768)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(184, 60)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbWholeSeason)
        Me.GroupBox1.Controls.Add(Me.rbThisSession)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(437, 768)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 55)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "View stats for..."
        '
        'rbWholeSeason
        '
        Me.rbWholeSeason.AutoSize = True
        Me.rbWholeSeason.Location = New System.Drawing.Point(195, 21)
        Me.rbWholeSeason.Name = "rbWholeSeason"
        Me.rbWholeSeason.Size = New System.Drawing.Size(115, 20)
        Me.rbWholeSeason.TabIndex = 9
        Me.rbWholeSeason.Text = "Whole Season"
        Me.rbWholeSeason.UseVisualStyleBackColor = True
        '
        'rbThisSession
        '
        Me.rbThisSession.AutoSize = True
        Me.rbThisSession.Checked = True
        Me.rbThisSession.Location = New System.Drawing.Point(32, 21)
        Me.rbThisSession.Name = "rbThisSession"
        Me.rbThisSession.Size = New System.Drawing.Size(125, 20)
        Me.rbThisSession.TabIndex = 8
        Me.rbThisSession.TabStop = True
        Me.rbThisSession.Text = "Just this Session"
        Me.rbThisSession.UseVisualStyleBackColor = True
        '
        'chkIgnoreNL
        '
        Me.chkIgnoreNL.AutoSize = True
        Me.chkIgnoreNL.Checked = True
        Me.chkIgnoreNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreNL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnoreNL.Location = New System.Drawing.Point(812, 789)
        Me.chkIgnoreNL.Name = "chkIgnoreNL"
        Me.chkIgnoreNL.Size = New System.Drawing.Size(153, 20)
        Me.chkIgnoreNL.TabIndex = 4
        Me.chkIgnoreNL.Text = "Exclude Non-League"
        Me.chkIgnoreNL.UseVisualStyleBackColor = True
        '
        'fmeBestWorst
        '
        Me.fmeBestWorst.Controls.Add(Me.rbWorst)
        Me.fmeBestWorst.Controls.Add(Me.rbBest)
        Me.fmeBestWorst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmeBestWorst.Location = New System.Drawing.Point(144, 768)
        Me.fmeBestWorst.Name = "fmeBestWorst"
        Me.fmeBestWorst.Size = New System.Drawing.Size(277, 54)
        Me.fmeBestWorst.TabIndex = 5
        Me.fmeBestWorst.TabStop = False
        Me.fmeBestWorst.Text = "Best/Worst"
        '
        'rbWorst
        '
        Me.rbWorst.AutoSize = True
        Me.rbWorst.Location = New System.Drawing.Point(147, 21)
        Me.rbWorst.Name = "rbWorst"
        Me.rbWorst.Size = New System.Drawing.Size(61, 20)
        Me.rbWorst.TabIndex = 1
        Me.rbWorst.Text = "Worst"
        Me.rbWorst.UseVisualStyleBackColor = True
        '
        'rbBest
        '
        Me.rbBest.AutoSize = True
        Me.rbBest.Checked = True
        Me.rbBest.Location = New System.Drawing.Point(21, 21)
        Me.rbBest.Name = "rbBest"
        Me.rbBest.Size = New System.Drawing.Size(53, 20)
        Me.rbBest.TabIndex = 0
        Me.rbBest.TabStop = True
        Me.rbBest.Text = "Best"
        Me.rbBest.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbOtherStats)
        Me.GroupBox7.Controls.Add(Me.rbDefensiveStats)
        Me.GroupBox7.Controls.Add(Me.rbAttackingStats)
        Me.GroupBox7.Location = New System.Drawing.Point(695, 13)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(508, 55)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Display these stats..."
        '
        'rbOtherStats
        '
        Me.rbOtherStats.AutoSize = True
        Me.rbOtherStats.Location = New System.Drawing.Point(358, 21)
        Me.rbOtherStats.Name = "rbOtherStats"
        Me.rbOtherStats.Size = New System.Drawing.Size(89, 20)
        Me.rbOtherStats.TabIndex = 2
        Me.rbOtherStats.Text = "Other stats"
        Me.rbOtherStats.UseVisualStyleBackColor = True
        '
        'rbDefensiveStats
        '
        Me.rbDefensiveStats.AutoSize = True
        Me.rbDefensiveStats.Location = New System.Drawing.Point(175, 21)
        Me.rbDefensiveStats.Name = "rbDefensiveStats"
        Me.rbDefensiveStats.Size = New System.Drawing.Size(118, 20)
        Me.rbDefensiveStats.TabIndex = 1
        Me.rbDefensiveStats.Text = "Defensive stats"
        Me.rbDefensiveStats.UseVisualStyleBackColor = True
        '
        'rbAttackingStats
        '
        Me.rbAttackingStats.AutoSize = True
        Me.rbAttackingStats.Checked = True
        Me.rbAttackingStats.Location = New System.Drawing.Point(19, 21)
        Me.rbAttackingStats.Name = "rbAttackingStats"
        Me.rbAttackingStats.Size = New System.Drawing.Size(112, 20)
        Me.rbAttackingStats.TabIndex = 0
        Me.rbAttackingStats.TabStop = True
        Me.rbAttackingStats.Text = "Attacking stats"
        Me.rbAttackingStats.UseVisualStyleBackColor = True
        '
        'fStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1394, 841)
        Me.Controls.Add(Me.fmeBestWorst)
        Me.Controls.Add(Me.chkIgnoreNL)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View Stats"
        Me.TabControl1.ResumeLayout(False)
        Me.tabAttack.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.chtSharpshooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtAttack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDefence.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ChtBestKeeper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtDefence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAggressor.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.chtBadBoys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVictim.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.chtVictims, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLucky.ResumeLayout(False)
        CType(Me.chtLuck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabStats.ResumeLayout(False)
        CType(Me.dataGridStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDataCheck.ResumeLayout(False)
        CType(Me.chtDataCheck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fmeBestWorst.ResumeLayout(False)
        Me.fmeBestWorst.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabAttack As TabPage
    Friend WithEvents tabDefence As TabPage
    Friend WithEvents tabAggressor As TabPage
    Friend WithEvents btnClose As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbWholeSeason As RadioButton
    Friend WithEvents rbThisSession As RadioButton
    Friend WithEvents chtAttack As DataVisualization.Charting.Chart
    Friend WithEvents chtSharpshooter As DataVisualization.Charting.Chart
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbGoals As RadioButton
    Friend WithEvents rbShotsOnTarget As RadioButton
    Friend WithEvents rbTotalShots As RadioButton
    Friend WithEvents tabVictim As TabPage
    Friend WithEvents TabLucky As TabPage
    Friend WithEvents TabStats As TabPage
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents rbGoalsConceded As RadioButton
    Friend WithEvents rbShotsSaved As RadioButton
    Friend WithEvents rbShotsConceded As RadioButton
    Friend WithEvents ChtBestKeeper As DataVisualization.Charting.Chart
    Friend WithEvents chtDefence As DataVisualization.Charting.Chart
    Friend WithEvents chkIgnoreNL As CheckBox
    Friend WithEvents fmeBestWorst As GroupBox
    Friend WithEvents rbWorst As RadioButton
    Friend WithEvents rbBest As RadioButton
    Friend WithEvents chtBadBoys As DataVisualization.Charting.Chart
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents rbInjuriesCaused As RadioButton
    Friend WithEvents rbPenaltiesConceded As RadioButton
    Friend WithEvents rbYellowCards As RadioButton
    Friend WithEvents rbRedCards As RadioButton
    Friend WithEvents rbDPs As RadioButton
    Friend WithEvents tabDataCheck As TabPage
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents rbVictimInjuries As RadioButton
    Friend WithEvents rbVictimPenalties As RadioButton
    Friend WithEvents rbVictimYellowCards As RadioButton
    Friend WithEvents rbVictimRedCards As RadioButton
    Friend WithEvents rbVictimDP As RadioButton
    Friend WithEvents chtVictims As DataVisualization.Charting.Chart
    Friend WithEvents chtLuck As DataVisualization.Charting.Chart
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents rbLuckOnTarget As RadioButton
    Friend WithEvents rbLuckOwnGoals As RadioButton
    Friend WithEvents rbLuckFlukey As RadioButton
    Friend WithEvents dataGridStats As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents chtDataCheck As DataVisualization.Charting.Chart
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents rbOtherStats As RadioButton
    Friend WithEvents rbDefensiveStats As RadioButton
    Friend WithEvents rbAttackingStats As RadioButton
End Class

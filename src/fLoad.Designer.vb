<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fLoad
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
        Me.btnAllMatches = New System.Windows.Forms.Button()
        Me.btnMyMatches = New System.Windows.Forms.Button()
        Me.btnSelectedMatches = New System.Windows.Forms.Button()
        Me.lstMatches = New System.Windows.Forms.ListBox()
        Me.picDisplay = New System.Windows.Forms.PictureBox()
        Me.labDisplay = New System.Windows.Forms.Label()
        Me.labResult = New System.Windows.Forms.Label()
        Me.picResult = New System.Windows.Forms.PictureBox()
        Me.labTable = New System.Windows.Forms.Label()
        Me.picTable = New System.Windows.Forms.PictureBox()
        Me.labTransfer = New System.Windows.Forms.Label()
        Me.picTransfer = New System.Windows.Forms.PictureBox()
        Me.labAuction = New System.Windows.Forms.Label()
        Me.picAuction = New System.Windows.Forms.PictureBox()
        Me.labOther = New System.Windows.Forms.Label()
        Me.picOther = New System.Windows.Forms.PictureBox()
        Me.labWelcome1 = New System.Windows.Forms.Label()
        Me.labWelcome2 = New System.Windows.Forms.Label()
        Me.labWelcome3 = New System.Windows.Forms.Label()
        Me.labWelcome4 = New System.Windows.Forms.Label()
        Me.labWelcome5 = New System.Windows.Forms.Label()
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.myTooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.picStatsDB = New System.Windows.Forms.PictureBox()
        Me.labStatsDB = New System.Windows.Forms.Label()
        Me.ssTimer = New System.Windows.Forms.Timer(Me.components)
        Me.labBestMatch = New System.Windows.Forms.Label()
        CType(Me.picDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStatsDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAllMatches
        '
        Me.btnAllMatches.Enabled = False
        Me.btnAllMatches.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAllMatches.Location = New System.Drawing.Point(21, 602)
        Me.btnAllMatches.Name = "btnAllMatches"
        Me.btnAllMatches.Size = New System.Drawing.Size(335, 60)
        Me.btnAllMatches.TabIndex = 7
        Me.btnAllMatches.Text = "Watch &All Matches"
        Me.btnAllMatches.UseVisualStyleBackColor = True
        '
        'btnMyMatches
        '
        Me.btnMyMatches.Enabled = False
        Me.btnMyMatches.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMyMatches.Location = New System.Drawing.Point(432, 602)
        Me.btnMyMatches.Name = "btnMyMatches"
        Me.btnMyMatches.Size = New System.Drawing.Size(337, 60)
        Me.btnMyMatches.TabIndex = 8
        Me.btnMyMatches.Text = "Watch &My Matches"
        Me.btnMyMatches.UseVisualStyleBackColor = True
        '
        'btnSelectedMatches
        '
        Me.btnSelectedMatches.Enabled = False
        Me.btnSelectedMatches.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectedMatches.Location = New System.Drawing.Point(851, 602)
        Me.btnSelectedMatches.Name = "btnSelectedMatches"
        Me.btnSelectedMatches.Size = New System.Drawing.Size(337, 60)
        Me.btnSelectedMatches.TabIndex = 9
        Me.btnSelectedMatches.Text = "Watch &Selected Matches"
        Me.btnSelectedMatches.UseVisualStyleBackColor = True
        '
        'lstMatches
        '
        Me.lstMatches.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstMatches.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMatches.FormattingEnabled = True
        Me.lstMatches.ItemHeight = 16
        Me.lstMatches.Location = New System.Drawing.Point(851, 16)
        Me.lstMatches.Name = "lstMatches"
        Me.lstMatches.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMatches.Size = New System.Drawing.Size(337, 580)
        Me.lstMatches.TabIndex = 10
        Me.myTooltip.SetToolTip(Me.lstMatches, "Click to select individual matches")
        Me.lstMatches.Visible = False
        '
        'picDisplay
        '
        Me.picDisplay.BackColor = System.Drawing.Color.Transparent
        Me.picDisplay.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picDisplay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picDisplay.Location = New System.Drawing.Point(6, 49)
        Me.picDisplay.Name = "picDisplay"
        Me.picDisplay.Size = New System.Drawing.Size(30, 32)
        Me.picDisplay.TabIndex = 11
        Me.picDisplay.TabStop = False
        '
        'labDisplay
        '
        Me.labDisplay.AutoSize = True
        Me.labDisplay.BackColor = System.Drawing.Color.Transparent
        Me.labDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDisplay.ForeColor = System.Drawing.Color.White
        Me.labDisplay.Location = New System.Drawing.Point(42, 53)
        Me.labDisplay.Name = "labDisplay"
        Me.labDisplay.Size = New System.Drawing.Size(84, 20)
        Me.labDisplay.TabIndex = 12
        Me.labDisplay.Text = "Display file"
        '
        'labResult
        '
        Me.labResult.AutoSize = True
        Me.labResult.BackColor = System.Drawing.Color.Transparent
        Me.labResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResult.ForeColor = System.Drawing.Color.White
        Me.labResult.Location = New System.Drawing.Point(42, 91)
        Me.labResult.Name = "labResult"
        Me.labResult.Size = New System.Drawing.Size(87, 20)
        Me.labResult.TabIndex = 14
        Me.labResult.Text = "Results file"
        '
        'picResult
        '
        Me.picResult.BackColor = System.Drawing.Color.Transparent
        Me.picResult.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picResult.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picResult.Location = New System.Drawing.Point(6, 87)
        Me.picResult.Name = "picResult"
        Me.picResult.Size = New System.Drawing.Size(30, 32)
        Me.picResult.TabIndex = 13
        Me.picResult.TabStop = False
        '
        'labTable
        '
        Me.labTable.AutoSize = True
        Me.labTable.BackColor = System.Drawing.Color.Transparent
        Me.labTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTable.ForeColor = System.Drawing.Color.White
        Me.labTable.Location = New System.Drawing.Point(42, 129)
        Me.labTable.Name = "labTable"
        Me.labTable.Size = New System.Drawing.Size(72, 20)
        Me.labTable.TabIndex = 16
        Me.labTable.Text = "Table file"
        '
        'picTable
        '
        Me.picTable.BackColor = System.Drawing.Color.Transparent
        Me.picTable.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picTable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTable.Location = New System.Drawing.Point(6, 125)
        Me.picTable.Name = "picTable"
        Me.picTable.Size = New System.Drawing.Size(30, 32)
        Me.picTable.TabIndex = 15
        Me.picTable.TabStop = False
        '
        'labTransfer
        '
        Me.labTransfer.AutoSize = True
        Me.labTransfer.BackColor = System.Drawing.Color.Transparent
        Me.labTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTransfer.ForeColor = System.Drawing.Color.White
        Me.labTransfer.Location = New System.Drawing.Point(42, 167)
        Me.labTransfer.Name = "labTransfer"
        Me.labTransfer.Size = New System.Drawing.Size(97, 20)
        Me.labTransfer.TabIndex = 18
        Me.labTransfer.Text = "Transfer File"
        '
        'picTransfer
        '
        Me.picTransfer.BackColor = System.Drawing.Color.Transparent
        Me.picTransfer.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picTransfer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTransfer.Location = New System.Drawing.Point(6, 163)
        Me.picTransfer.Name = "picTransfer"
        Me.picTransfer.Size = New System.Drawing.Size(30, 32)
        Me.picTransfer.TabIndex = 17
        Me.picTransfer.TabStop = False
        '
        'labAuction
        '
        Me.labAuction.AutoSize = True
        Me.labAuction.BackColor = System.Drawing.Color.Transparent
        Me.labAuction.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAuction.ForeColor = System.Drawing.Color.White
        Me.labAuction.Location = New System.Drawing.Point(42, 205)
        Me.labAuction.Name = "labAuction"
        Me.labAuction.Size = New System.Drawing.Size(87, 20)
        Me.labAuction.TabIndex = 20
        Me.labAuction.Text = "Auction file"
        '
        'picAuction
        '
        Me.picAuction.BackColor = System.Drawing.Color.Transparent
        Me.picAuction.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picAuction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAuction.Location = New System.Drawing.Point(6, 201)
        Me.picAuction.Name = "picAuction"
        Me.picAuction.Size = New System.Drawing.Size(30, 32)
        Me.picAuction.TabIndex = 19
        Me.picAuction.TabStop = False
        '
        'labOther
        '
        Me.labOther.AutoSize = True
        Me.labOther.BackColor = System.Drawing.Color.Transparent
        Me.labOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOther.ForeColor = System.Drawing.Color.White
        Me.labOther.Location = New System.Drawing.Point(42, 243)
        Me.labOther.Name = "labOther"
        Me.labOther.Size = New System.Drawing.Size(81, 20)
        Me.labOther.TabIndex = 23
        Me.labOther.Text = "Other files"
        '
        'picOther
        '
        Me.picOther.BackColor = System.Drawing.Color.Transparent
        Me.picOther.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picOther.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picOther.Location = New System.Drawing.Point(6, 239)
        Me.picOther.Name = "picOther"
        Me.picOther.Size = New System.Drawing.Size(30, 32)
        Me.picOther.TabIndex = 22
        Me.picOther.TabStop = False
        '
        'labWelcome1
        '
        Me.labWelcome1.BackColor = System.Drawing.Color.Transparent
        Me.labWelcome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWelcome1.ForeColor = System.Drawing.Color.White
        Me.labWelcome1.Location = New System.Drawing.Point(250, 411)
        Me.labWelcome1.Name = "labWelcome1"
        Me.labWelcome1.Size = New System.Drawing.Size(595, 174)
        Me.labWelcome1.TabIndex = 24
        Me.labWelcome1.Text = "Welcome to ShowMatch"
        Me.labWelcome1.Visible = False
        '
        'labWelcome2
        '
        Me.labWelcome2.BackColor = System.Drawing.Color.Transparent
        Me.labWelcome2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWelcome2.ForeColor = System.Drawing.Color.White
        Me.labWelcome2.Location = New System.Drawing.Point(250, 411)
        Me.labWelcome2.Name = "labWelcome2"
        Me.labWelcome2.Size = New System.Drawing.Size(595, 174)
        Me.labWelcome2.TabIndex = 25
        Me.labWelcome2.Text = "Welcome to ShowMatch"
        Me.labWelcome2.Visible = False
        '
        'labWelcome3
        '
        Me.labWelcome3.BackColor = System.Drawing.Color.Transparent
        Me.labWelcome3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWelcome3.ForeColor = System.Drawing.Color.White
        Me.labWelcome3.Location = New System.Drawing.Point(250, 411)
        Me.labWelcome3.Name = "labWelcome3"
        Me.labWelcome3.Size = New System.Drawing.Size(595, 174)
        Me.labWelcome3.TabIndex = 26
        Me.labWelcome3.Text = "Welcome to ShowMatch"
        Me.labWelcome3.Visible = False
        '
        'labWelcome4
        '
        Me.labWelcome4.BackColor = System.Drawing.Color.Transparent
        Me.labWelcome4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWelcome4.ForeColor = System.Drawing.Color.White
        Me.labWelcome4.Location = New System.Drawing.Point(250, 411)
        Me.labWelcome4.Name = "labWelcome4"
        Me.labWelcome4.Size = New System.Drawing.Size(595, 174)
        Me.labWelcome4.TabIndex = 27
        Me.labWelcome4.Text = "Welcome to ShowMatch"
        Me.labWelcome4.Visible = False
        '
        'labWelcome5
        '
        Me.labWelcome5.BackColor = System.Drawing.Color.Transparent
        Me.labWelcome5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWelcome5.ForeColor = System.Drawing.Color.White
        Me.labWelcome5.Location = New System.Drawing.Point(250, 411)
        Me.labWelcome5.Name = "labWelcome5"
        Me.labWelcome5.Size = New System.Drawing.Size(595, 174)
        Me.labWelcome5.TabIndex = 28
        Me.labWelcome5.Text = "Welcome to ShowMatch"
        Me.labWelcome5.Visible = False
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackColor = System.Drawing.Color.Transparent
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(67, 561)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(60, 60)
        Me.picSuperSnooper.TabIndex = 43
        Me.picSuperSnooper.TabStop = False
        Me.myTooltip.SetToolTip(Me.picSuperSnooper, "SuperSnooper Stats")
        Me.picSuperSnooper.Visible = False
        '
        'picStatsDB
        '
        Me.picStatsDB.BackColor = System.Drawing.Color.Transparent
        Me.picStatsDB.BackgroundImage = My.Resources.Resources.tick_icon
        Me.picStatsDB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picStatsDB.Location = New System.Drawing.Point(6, 11)
        Me.picStatsDB.Name = "picStatsDB"
        Me.picStatsDB.Size = New System.Drawing.Size(30, 32)
        Me.picStatsDB.TabIndex = 29
        Me.picStatsDB.TabStop = False
        '
        'labStatsDB
        '
        Me.labStatsDB.AutoSize = True
        Me.labStatsDB.BackColor = System.Drawing.Color.Transparent
        Me.labStatsDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatsDB.ForeColor = System.Drawing.Color.White
        Me.labStatsDB.Location = New System.Drawing.Point(42, 16)
        Me.labStatsDB.Name = "labStatsDB"
        Me.labStatsDB.Size = New System.Drawing.Size(121, 20)
        Me.labStatsDB.TabIndex = 30
        Me.labStatsDB.Text = "Stats Database"
        '
        'ssTimer
        '
        Me.ssTimer.Enabled = True
        Me.ssTimer.Interval = 1000
        '
        'labBestMatch
        '
        Me.labBestMatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labBestMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBestMatch.Location = New System.Drawing.Point(423, 16)
        Me.labBestMatch.Name = "labBestMatch"
        Me.labBestMatch.Size = New System.Drawing.Size(362, 20)
        Me.labBestMatch.TabIndex = 44
        Me.labBestMatch.Text = "Best Match : Trump Dumped vs Fubar"
        Me.labBestMatch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labBestMatch.Visible = False
        '
        'fLoad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.STUDIO_WIDE
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1200, 669)
        Me.Controls.Add(Me.labBestMatch)
        Me.Controls.Add(Me.labStatsDB)
        Me.Controls.Add(Me.picStatsDB)
        Me.Controls.Add(Me.labWelcome5)
        Me.Controls.Add(Me.labWelcome4)
        Me.Controls.Add(Me.labWelcome3)
        Me.Controls.Add(Me.labWelcome2)
        Me.Controls.Add(Me.labWelcome1)
        Me.Controls.Add(Me.labOther)
        Me.Controls.Add(Me.picOther)
        Me.Controls.Add(Me.labAuction)
        Me.Controls.Add(Me.picAuction)
        Me.Controls.Add(Me.labTransfer)
        Me.Controls.Add(Me.picTransfer)
        Me.Controls.Add(Me.labTable)
        Me.Controls.Add(Me.picTable)
        Me.Controls.Add(Me.labResult)
        Me.Controls.Add(Me.picResult)
        Me.Controls.Add(Me.labDisplay)
        Me.Controls.Add(Me.picDisplay)
        Me.Controls.Add(Me.lstMatches)
        Me.Controls.Add(Me.btnSelectedMatches)
        Me.Controls.Add(Me.btnMyMatches)
        Me.Controls.Add(Me.btnAllMatches)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fLoad"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "KickAbout Newsroom"
        CType(Me.picDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStatsDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnAllMatches As Button
    Friend WithEvents btnMyMatches As Button
    Friend WithEvents btnSelectedMatches As Button
    Friend WithEvents lstMatches As ListBox
    Friend WithEvents picDisplay As PictureBox
    Friend WithEvents labDisplay As Label
    Friend WithEvents labResult As Label
    Friend WithEvents picResult As PictureBox
    Friend WithEvents labTable As Label
    Friend WithEvents picTable As PictureBox
    Friend WithEvents labTransfer As Label
    Friend WithEvents picTransfer As PictureBox
    Friend WithEvents labAuction As Label
    Friend WithEvents picAuction As PictureBox
    Friend WithEvents labOther As Label
    Friend WithEvents picOther As PictureBox
    Friend WithEvents labWelcome1 As Label
    Friend WithEvents labWelcome2 As Label
    Friend WithEvents labWelcome3 As Label
    Friend WithEvents labWelcome4 As Label
    Friend WithEvents labWelcome5 As Label
    Friend WithEvents myTimer As Timer
    Friend WithEvents myTooltip As ToolTip
    Friend WithEvents picStatsDB As PictureBox
    Friend WithEvents labStatsDB As Label
    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents ssTimer As Timer
    Friend WithEvents labBestMatch As Label
End Class

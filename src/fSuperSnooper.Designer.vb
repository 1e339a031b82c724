Partial Class fSuperSnooper
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSuperSnooper))
        Me.panGK1 = New System.Windows.Forms.Panel()
        Me.labGKPlayer1 = New System.Windows.Forms.Label()
        Me.labGKLastSeen1 = New System.Windows.Forms.Label()
        Me.labGKUpdate1 = New System.Windows.Forms.Label()
        Me.labGKNo1 = New System.Windows.Forms.Label()
        Me.panGK2 = New System.Windows.Forms.Panel()
        Me.labGKPlayer2 = New System.Windows.Forms.Label()
        Me.labGKLastSeen2 = New System.Windows.Forms.Label()
        Me.labGKUpdate2 = New System.Windows.Forms.Label()
        Me.labGKNo2 = New System.Windows.Forms.Label()
        Me.panGK3 = New System.Windows.Forms.Panel()
        Me.labGKPlayer3 = New System.Windows.Forms.Label()
        Me.labGKLastSeen3 = New System.Windows.Forms.Label()
        Me.labGKUpdate3 = New System.Windows.Forms.Label()
        Me.labGKNo3 = New System.Windows.Forms.Label()
        Me.panGK4 = New System.Windows.Forms.Panel()
        Me.labGKPlayer4 = New System.Windows.Forms.Label()
        Me.labGKLastSeen4 = New System.Windows.Forms.Label()
        Me.labGKUpdate4 = New System.Windows.Forms.Label()
        Me.labGKNo4 = New System.Windows.Forms.Label()
        Me.panGK5 = New System.Windows.Forms.Panel()
        Me.labGKPlayer5 = New System.Windows.Forms.Label()
        Me.labGKLastSeen5 = New System.Windows.Forms.Label()
        Me.labGKUpdate5 = New System.Windows.Forms.Label()
        Me.labGKNo5 = New System.Windows.Forms.Label()
        Me.labGoalkeepers = New System.Windows.Forms.Label()
        Me.labDefenders = New System.Windows.Forms.Label()
        Me.panDF5 = New System.Windows.Forms.Panel()
        Me.labDFPlayer5 = New System.Windows.Forms.Label()
        Me.labDFLastSeen5 = New System.Windows.Forms.Label()
        Me.labDFUpdate5 = New System.Windows.Forms.Label()
        Me.labDFNo5 = New System.Windows.Forms.Label()
        Me.panDF4 = New System.Windows.Forms.Panel()
        Me.labDFPlayer4 = New System.Windows.Forms.Label()
        Me.labDFLastSeen4 = New System.Windows.Forms.Label()
        Me.labDFUpdate4 = New System.Windows.Forms.Label()
        Me.labDFNo4 = New System.Windows.Forms.Label()
        Me.panDF3 = New System.Windows.Forms.Panel()
        Me.labDFPlayer3 = New System.Windows.Forms.Label()
        Me.labDFLastSeen3 = New System.Windows.Forms.Label()
        Me.labDFUpdate3 = New System.Windows.Forms.Label()
        Me.labDFNo3 = New System.Windows.Forms.Label()
        Me.panDF2 = New System.Windows.Forms.Panel()
        Me.labDFPlayer2 = New System.Windows.Forms.Label()
        Me.labDFLastSeen2 = New System.Windows.Forms.Label()
        Me.labDFUpdate2 = New System.Windows.Forms.Label()
        Me.labDFNo2 = New System.Windows.Forms.Label()
        Me.labMidfielders = New System.Windows.Forms.Label()
        Me.panMF5 = New System.Windows.Forms.Panel()
        Me.labMFPlayer5 = New System.Windows.Forms.Label()
        Me.labMFLastSeen5 = New System.Windows.Forms.Label()
        Me.labMFUpdate5 = New System.Windows.Forms.Label()
        Me.labMFNo5 = New System.Windows.Forms.Label()
        Me.panMF4 = New System.Windows.Forms.Panel()
        Me.labMFPlayer4 = New System.Windows.Forms.Label()
        Me.labMFLastSeen4 = New System.Windows.Forms.Label()
        Me.labMFUpdate4 = New System.Windows.Forms.Label()
        Me.labMFNo4 = New System.Windows.Forms.Label()
        Me.panMF3 = New System.Windows.Forms.Panel()
        Me.labMFPlayer3 = New System.Windows.Forms.Label()
        Me.labMFLastSeen3 = New System.Windows.Forms.Label()
        Me.labMFUpdate3 = New System.Windows.Forms.Label()
        Me.labMFNo3 = New System.Windows.Forms.Label()
        Me.panMF2 = New System.Windows.Forms.Panel()
        Me.labMFPlayer2 = New System.Windows.Forms.Label()
        Me.labMFLastSeen2 = New System.Windows.Forms.Label()
        Me.labMFUpdate2 = New System.Windows.Forms.Label()
        Me.labMFNo2 = New System.Windows.Forms.Label()
        Me.panMF1 = New System.Windows.Forms.Panel()
        Me.labMFPlayer1 = New System.Windows.Forms.Label()
        Me.labMFLastSeen1 = New System.Windows.Forms.Label()
        Me.labMFUpdate1 = New System.Windows.Forms.Label()
        Me.labMFNo1 = New System.Windows.Forms.Label()
        Me.labForwards = New System.Windows.Forms.Label()
        Me.panFW5 = New System.Windows.Forms.Panel()
        Me.labFWPlayer5 = New System.Windows.Forms.Label()
        Me.labFWLastSeen5 = New System.Windows.Forms.Label()
        Me.labFWUpdate5 = New System.Windows.Forms.Label()
        Me.labFWNo5 = New System.Windows.Forms.Label()
        Me.panFW4 = New System.Windows.Forms.Panel()
        Me.labFWPlayer4 = New System.Windows.Forms.Label()
        Me.labFWLastSeen4 = New System.Windows.Forms.Label()
        Me.labFWUpdate4 = New System.Windows.Forms.Label()
        Me.labFWNo4 = New System.Windows.Forms.Label()
        Me.panFW3 = New System.Windows.Forms.Panel()
        Me.labFWPlayer3 = New System.Windows.Forms.Label()
        Me.labFWLastSeen3 = New System.Windows.Forms.Label()
        Me.labFWUpdate3 = New System.Windows.Forms.Label()
        Me.labFWNo3 = New System.Windows.Forms.Label()
        Me.panFW2 = New System.Windows.Forms.Panel()
        Me.labFWPlayer2 = New System.Windows.Forms.Label()
        Me.labFWLastSeen2 = New System.Windows.Forms.Label()
        Me.labFWUpdate2 = New System.Windows.Forms.Label()
        Me.labFWNo2 = New System.Windows.Forms.Label()
        Me.panFW1 = New System.Windows.Forms.Panel()
        Me.labFWPlayer1 = New System.Windows.Forms.Label()
        Me.labFWLastSeen1 = New System.Windows.Forms.Label()
        Me.labFWUpdate1 = New System.Windows.Forms.Label()
        Me.labFWNo1 = New System.Windows.Forms.Label()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.labSelectTeam = New System.Windows.Forms.Label()
        Me.labDFNo1 = New System.Windows.Forms.Label()
        Me.labDFUpdate1 = New System.Windows.Forms.Label()
        Me.labDFLastSeen1 = New System.Windows.Forms.Label()
        Me.labDFPlayer1 = New System.Windows.Forms.Label()
        Me.panDF1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picDeleteTeam = New System.Windows.Forms.PictureBox()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.picEdit = New System.Windows.Forms.PictureBox()
        Me.picAdd = New System.Windows.Forms.PictureBox()
        Me.picTrash = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdNotes = New System.Windows.Forms.Button()
        Me.labNotes = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.labManager = New System.Windows.Forms.Label()
        Me.labInstructions = New System.Windows.Forms.Label()
        Me.cmdDeleteEvent = New System.Windows.Forms.Button()
        Me.cmdEditEvent = New System.Windows.Forms.Button()
        Me.cmdAddEvent = New System.Windows.Forms.Button()
        Me.lstEvents = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labCurrent = New System.Windows.Forms.Label()
        Me.chkThisSeason = New System.Windows.Forms.CheckBox()
        Me.cmdPurge = New System.Windows.Forms.Button()
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.picBackFW = New System.Windows.Forms.PictureBox()
        Me.picForwardFW = New System.Windows.Forms.PictureBox()
        Me.picBackMF = New System.Windows.Forms.PictureBox()
        Me.picForwardMF = New System.Windows.Forms.PictureBox()
        Me.picBackDF = New System.Windows.Forms.PictureBox()
        Me.picForwardDF = New System.Windows.Forms.PictureBox()
        Me.picBackGK = New System.Windows.Forms.PictureBox()
        Me.picForwardGK = New System.Windows.Forms.PictureBox()
        Me.panGK1.SuspendLayout()
        Me.panGK2.SuspendLayout()
        Me.panGK3.SuspendLayout()
        Me.panGK4.SuspendLayout()
        Me.panGK5.SuspendLayout()
        Me.panDF5.SuspendLayout()
        Me.panDF4.SuspendLayout()
        Me.panDF3.SuspendLayout()
        Me.panDF2.SuspendLayout()
        Me.panMF5.SuspendLayout()
        Me.panMF4.SuspendLayout()
        Me.panMF3.SuspendLayout()
        Me.panMF2.SuspendLayout()
        Me.panMF1.SuspendLayout()
        Me.panFW5.SuspendLayout()
        Me.panFW4.SuspendLayout()
        Me.panFW3.SuspendLayout()
        Me.panFW2.SuspendLayout()
        Me.panFW1.SuspendLayout()
        Me.panDF1.SuspendLayout()
        CType(Me.picDeleteTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTrash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBackFW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForwardFW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBackMF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForwardMF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBackDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForwardDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBackGK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picForwardGK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panGK1
        '
        Me.panGK1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panGK1.Controls.Add(Me.labGKPlayer1)
        Me.panGK1.Controls.Add(Me.labGKLastSeen1)
        Me.panGK1.Controls.Add(Me.labGKUpdate1)
        Me.panGK1.Controls.Add(Me.labGKNo1)
        Me.panGK1.Location = New System.Drawing.Point(86, 96)
        Me.panGK1.Margin = New System.Windows.Forms.Padding(4)
        Me.panGK1.Name = "panGK1"
        Me.panGK1.Size = New System.Drawing.Size(197, 100)
        Me.panGK1.TabIndex = 0
        '
        'labGKPlayer1
        '
        Me.labGKPlayer1.BackColor = System.Drawing.Color.White
        Me.labGKPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labGKPlayer1.Location = New System.Drawing.Point(3, 7)
        Me.labGKPlayer1.Name = "labGKPlayer1"
        Me.labGKPlayer1.Size = New System.Drawing.Size(184, 40)
        Me.labGKPlayer1.TabIndex = 7
        Me.labGKPlayer1.Text = "PlayerName"
        Me.labGKPlayer1.Visible = False
        '
        'labGKLastSeen1
        '
        Me.labGKLastSeen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKLastSeen1.Location = New System.Drawing.Point(71, 73)
        Me.labGKLastSeen1.Name = "labGKLastSeen1"
        Me.labGKLastSeen1.Size = New System.Drawing.Size(116, 20)
        Me.labGKLastSeen1.TabIndex = 6
        Me.labGKLastSeen1.Text = "Last seen : xx/xx"
        Me.labGKLastSeen1.Visible = False
        '
        'labGKUpdate1
        '
        Me.labGKUpdate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKUpdate1.Location = New System.Drawing.Point(71, 53)
        Me.labGKUpdate1.Name = "labGKUpdate1"
        Me.labGKUpdate1.Size = New System.Drawing.Size(116, 20)
        Me.labGKUpdate1.TabIndex = 5
        Me.labGKUpdate1.Text = "Updated: xx/xx"
        Me.labGKUpdate1.Visible = False
        '
        'labGKNo1
        '
        Me.labGKNo1.BackColor = System.Drawing.SystemColors.Control
        Me.labGKNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGKNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKNo1.Location = New System.Drawing.Point(3, 53)
        Me.labGKNo1.Name = "labGKNo1"
        Me.labGKNo1.Size = New System.Drawing.Size(62, 37)
        Me.labGKNo1.TabIndex = 3
        Me.labGKNo1.Text = "10/10"
        Me.labGKNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGKNo1.Visible = False
        '
        'panGK2
        '
        Me.panGK2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panGK2.Controls.Add(Me.labGKPlayer2)
        Me.panGK2.Controls.Add(Me.labGKLastSeen2)
        Me.panGK2.Controls.Add(Me.labGKUpdate2)
        Me.panGK2.Controls.Add(Me.labGKNo2)
        Me.panGK2.Location = New System.Drawing.Point(282, 96)
        Me.panGK2.Margin = New System.Windows.Forms.Padding(4)
        Me.panGK2.Name = "panGK2"
        Me.panGK2.Size = New System.Drawing.Size(197, 100)
        Me.panGK2.TabIndex = 1
        '
        'labGKPlayer2
        '
        Me.labGKPlayer2.BackColor = System.Drawing.Color.White
        Me.labGKPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labGKPlayer2.Location = New System.Drawing.Point(3, 7)
        Me.labGKPlayer2.Name = "labGKPlayer2"
        Me.labGKPlayer2.Size = New System.Drawing.Size(184, 40)
        Me.labGKPlayer2.TabIndex = 8
        Me.labGKPlayer2.Text = "PlayerName"
        Me.labGKPlayer2.Visible = False
        '
        'labGKLastSeen2
        '
        Me.labGKLastSeen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKLastSeen2.Location = New System.Drawing.Point(71, 73)
        Me.labGKLastSeen2.Name = "labGKLastSeen2"
        Me.labGKLastSeen2.Size = New System.Drawing.Size(116, 20)
        Me.labGKLastSeen2.TabIndex = 6
        Me.labGKLastSeen2.Text = "Last seen : xx/xx"
        Me.labGKLastSeen2.Visible = False
        '
        'labGKUpdate2
        '
        Me.labGKUpdate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKUpdate2.Location = New System.Drawing.Point(71, 53)
        Me.labGKUpdate2.Name = "labGKUpdate2"
        Me.labGKUpdate2.Size = New System.Drawing.Size(116, 20)
        Me.labGKUpdate2.TabIndex = 5
        Me.labGKUpdate2.Text = "Updated: xx/xx"
        Me.labGKUpdate2.Visible = False
        '
        'labGKNo2
        '
        Me.labGKNo2.BackColor = System.Drawing.SystemColors.Control
        Me.labGKNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGKNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKNo2.Location = New System.Drawing.Point(3, 53)
        Me.labGKNo2.Name = "labGKNo2"
        Me.labGKNo2.Size = New System.Drawing.Size(62, 37)
        Me.labGKNo2.TabIndex = 3
        Me.labGKNo2.Text = "10/10"
        Me.labGKNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGKNo2.Visible = False
        '
        'panGK3
        '
        Me.panGK3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panGK3.Controls.Add(Me.labGKPlayer3)
        Me.panGK3.Controls.Add(Me.labGKLastSeen3)
        Me.panGK3.Controls.Add(Me.labGKUpdate3)
        Me.panGK3.Controls.Add(Me.labGKNo3)
        Me.panGK3.Location = New System.Drawing.Point(478, 96)
        Me.panGK3.Margin = New System.Windows.Forms.Padding(4)
        Me.panGK3.Name = "panGK3"
        Me.panGK3.Size = New System.Drawing.Size(197, 100)
        Me.panGK3.TabIndex = 2
        '
        'labGKPlayer3
        '
        Me.labGKPlayer3.BackColor = System.Drawing.Color.White
        Me.labGKPlayer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labGKPlayer3.Location = New System.Drawing.Point(3, 7)
        Me.labGKPlayer3.Name = "labGKPlayer3"
        Me.labGKPlayer3.Size = New System.Drawing.Size(184, 40)
        Me.labGKPlayer3.TabIndex = 9
        Me.labGKPlayer3.Text = "PlayerName"
        Me.labGKPlayer3.Visible = False
        '
        'labGKLastSeen3
        '
        Me.labGKLastSeen3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKLastSeen3.Location = New System.Drawing.Point(71, 73)
        Me.labGKLastSeen3.Name = "labGKLastSeen3"
        Me.labGKLastSeen3.Size = New System.Drawing.Size(116, 20)
        Me.labGKLastSeen3.TabIndex = 6
        Me.labGKLastSeen3.Text = "Last seen : xx/xx"
        Me.labGKLastSeen3.Visible = False
        '
        'labGKUpdate3
        '
        Me.labGKUpdate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKUpdate3.Location = New System.Drawing.Point(71, 53)
        Me.labGKUpdate3.Name = "labGKUpdate3"
        Me.labGKUpdate3.Size = New System.Drawing.Size(116, 20)
        Me.labGKUpdate3.TabIndex = 5
        Me.labGKUpdate3.Text = "Updated: xx/xx"
        Me.labGKUpdate3.Visible = False
        '
        'labGKNo3
        '
        Me.labGKNo3.BackColor = System.Drawing.SystemColors.Control
        Me.labGKNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGKNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKNo3.Location = New System.Drawing.Point(3, 53)
        Me.labGKNo3.Name = "labGKNo3"
        Me.labGKNo3.Size = New System.Drawing.Size(62, 37)
        Me.labGKNo3.TabIndex = 3
        Me.labGKNo3.Text = "10/10"
        Me.labGKNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGKNo3.Visible = False
        '
        'panGK4
        '
        Me.panGK4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panGK4.Controls.Add(Me.labGKPlayer4)
        Me.panGK4.Controls.Add(Me.labGKLastSeen4)
        Me.panGK4.Controls.Add(Me.labGKUpdate4)
        Me.panGK4.Controls.Add(Me.labGKNo4)
        Me.panGK4.Location = New System.Drawing.Point(674, 96)
        Me.panGK4.Margin = New System.Windows.Forms.Padding(4)
        Me.panGK4.Name = "panGK4"
        Me.panGK4.Size = New System.Drawing.Size(197, 100)
        Me.panGK4.TabIndex = 3
        '
        'labGKPlayer4
        '
        Me.labGKPlayer4.BackColor = System.Drawing.Color.White
        Me.labGKPlayer4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labGKPlayer4.Location = New System.Drawing.Point(3, 7)
        Me.labGKPlayer4.Name = "labGKPlayer4"
        Me.labGKPlayer4.Size = New System.Drawing.Size(184, 40)
        Me.labGKPlayer4.TabIndex = 8
        Me.labGKPlayer4.Text = "PlayerName"
        Me.labGKPlayer4.Visible = False
        '
        'labGKLastSeen4
        '
        Me.labGKLastSeen4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKLastSeen4.Location = New System.Drawing.Point(71, 73)
        Me.labGKLastSeen4.Name = "labGKLastSeen4"
        Me.labGKLastSeen4.Size = New System.Drawing.Size(116, 20)
        Me.labGKLastSeen4.TabIndex = 6
        Me.labGKLastSeen4.Text = "Last seen : xx/xx"
        Me.labGKLastSeen4.Visible = False
        '
        'labGKUpdate4
        '
        Me.labGKUpdate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKUpdate4.Location = New System.Drawing.Point(71, 53)
        Me.labGKUpdate4.Name = "labGKUpdate4"
        Me.labGKUpdate4.Size = New System.Drawing.Size(116, 20)
        Me.labGKUpdate4.TabIndex = 5
        Me.labGKUpdate4.Text = "Updated: xx/xx"
        Me.labGKUpdate4.Visible = False
        '
        'labGKNo4
        '
        Me.labGKNo4.BackColor = System.Drawing.SystemColors.Control
        Me.labGKNo4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGKNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKNo4.Location = New System.Drawing.Point(3, 53)
        Me.labGKNo4.Name = "labGKNo4"
        Me.labGKNo4.Size = New System.Drawing.Size(62, 37)
        Me.labGKNo4.TabIndex = 3
        Me.labGKNo4.Text = "10/10"
        Me.labGKNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGKNo4.Visible = False
        '
        'panGK5
        '
        Me.panGK5.BackColor = System.Drawing.SystemColors.Control
        Me.panGK5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panGK5.Controls.Add(Me.labGKPlayer5)
        Me.panGK5.Controls.Add(Me.labGKLastSeen5)
        Me.panGK5.Controls.Add(Me.labGKUpdate5)
        Me.panGK5.Controls.Add(Me.labGKNo5)
        Me.panGK5.Location = New System.Drawing.Point(870, 96)
        Me.panGK5.Margin = New System.Windows.Forms.Padding(4)
        Me.panGK5.Name = "panGK5"
        Me.panGK5.Size = New System.Drawing.Size(197, 100)
        Me.panGK5.TabIndex = 4
        '
        'labGKPlayer5
        '
        Me.labGKPlayer5.BackColor = System.Drawing.Color.White
        Me.labGKPlayer5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labGKPlayer5.Location = New System.Drawing.Point(3, 7)
        Me.labGKPlayer5.Name = "labGKPlayer5"
        Me.labGKPlayer5.Size = New System.Drawing.Size(184, 40)
        Me.labGKPlayer5.TabIndex = 8
        Me.labGKPlayer5.Text = "PlayerName"
        Me.labGKPlayer5.Visible = False
        '
        'labGKLastSeen5
        '
        Me.labGKLastSeen5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKLastSeen5.Location = New System.Drawing.Point(71, 73)
        Me.labGKLastSeen5.Name = "labGKLastSeen5"
        Me.labGKLastSeen5.Size = New System.Drawing.Size(116, 20)
        Me.labGKLastSeen5.TabIndex = 6
        Me.labGKLastSeen5.Text = "Last seen : xx/xx"
        Me.labGKLastSeen5.Visible = False
        '
        'labGKUpdate5
        '
        Me.labGKUpdate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKUpdate5.Location = New System.Drawing.Point(71, 53)
        Me.labGKUpdate5.Name = "labGKUpdate5"
        Me.labGKUpdate5.Size = New System.Drawing.Size(116, 20)
        Me.labGKUpdate5.TabIndex = 5
        Me.labGKUpdate5.Text = "Updated: xx/xx"
        Me.labGKUpdate5.Visible = False
        '
        'labGKNo5
        '
        Me.labGKNo5.BackColor = System.Drawing.SystemColors.Control
        Me.labGKNo5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGKNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGKNo5.Location = New System.Drawing.Point(3, 53)
        Me.labGKNo5.Name = "labGKNo5"
        Me.labGKNo5.Size = New System.Drawing.Size(62, 37)
        Me.labGKNo5.TabIndex = 3
        Me.labGKNo5.Text = "10/10"
        Me.labGKNo5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labGKNo5.Visible = False
        '
        'labGoalkeepers
        '
        Me.labGoalkeepers.BackColor = System.Drawing.SystemColors.Control
        Me.labGoalkeepers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labGoalkeepers.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoalkeepers.Location = New System.Drawing.Point(86, 60)
        Me.labGoalkeepers.Name = "labGoalkeepers"
        Me.labGoalkeepers.Size = New System.Drawing.Size(981, 32)
        Me.labGoalkeepers.TabIndex = 7
        Me.labGoalkeepers.Text = "Goalkeepers..."
        '
        'labDefenders
        '
        Me.labDefenders.BackColor = System.Drawing.SystemColors.Control
        Me.labDefenders.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDefenders.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefenders.Location = New System.Drawing.Point(86, 200)
        Me.labDefenders.Name = "labDefenders"
        Me.labDefenders.Size = New System.Drawing.Size(981, 32)
        Me.labDefenders.TabIndex = 15
        Me.labDefenders.Text = "Defenders..."
        '
        'panDF5
        '
        Me.panDF5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDF5.Controls.Add(Me.labDFPlayer5)
        Me.panDF5.Controls.Add(Me.labDFLastSeen5)
        Me.panDF5.Controls.Add(Me.labDFUpdate5)
        Me.panDF5.Controls.Add(Me.labDFNo5)
        Me.panDF5.Location = New System.Drawing.Point(870, 236)
        Me.panDF5.Margin = New System.Windows.Forms.Padding(4)
        Me.panDF5.Name = "panDF5"
        Me.panDF5.Size = New System.Drawing.Size(197, 100)
        Me.panDF5.TabIndex = 12
        '
        'labDFPlayer5
        '
        Me.labDFPlayer5.BackColor = System.Drawing.Color.White
        Me.labDFPlayer5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDFPlayer5.Location = New System.Drawing.Point(3, 7)
        Me.labDFPlayer5.Name = "labDFPlayer5"
        Me.labDFPlayer5.Size = New System.Drawing.Size(184, 40)
        Me.labDFPlayer5.TabIndex = 46
        Me.labDFPlayer5.Text = "PlayerName"
        Me.labDFPlayer5.Visible = False
        '
        'labDFLastSeen5
        '
        Me.labDFLastSeen5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFLastSeen5.Location = New System.Drawing.Point(71, 73)
        Me.labDFLastSeen5.Name = "labDFLastSeen5"
        Me.labDFLastSeen5.Size = New System.Drawing.Size(116, 20)
        Me.labDFLastSeen5.TabIndex = 6
        Me.labDFLastSeen5.Text = "Last seen : xx/xx"
        Me.labDFLastSeen5.Visible = False
        '
        'labDFUpdate5
        '
        Me.labDFUpdate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFUpdate5.Location = New System.Drawing.Point(71, 53)
        Me.labDFUpdate5.Name = "labDFUpdate5"
        Me.labDFUpdate5.Size = New System.Drawing.Size(116, 20)
        Me.labDFUpdate5.TabIndex = 5
        Me.labDFUpdate5.Text = "Updated: xx/xx"
        Me.labDFUpdate5.Visible = False
        '
        'labDFNo5
        '
        Me.labDFNo5.BackColor = System.Drawing.SystemColors.Control
        Me.labDFNo5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDFNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFNo5.Location = New System.Drawing.Point(3, 53)
        Me.labDFNo5.Name = "labDFNo5"
        Me.labDFNo5.Size = New System.Drawing.Size(62, 37)
        Me.labDFNo5.TabIndex = 3
        Me.labDFNo5.Text = "10/10"
        Me.labDFNo5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDFNo5.Visible = False
        '
        'panDF4
        '
        Me.panDF4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDF4.Controls.Add(Me.labDFPlayer4)
        Me.panDF4.Controls.Add(Me.labDFLastSeen4)
        Me.panDF4.Controls.Add(Me.labDFUpdate4)
        Me.panDF4.Controls.Add(Me.labDFNo4)
        Me.panDF4.Location = New System.Drawing.Point(674, 236)
        Me.panDF4.Margin = New System.Windows.Forms.Padding(4)
        Me.panDF4.Name = "panDF4"
        Me.panDF4.Size = New System.Drawing.Size(197, 100)
        Me.panDF4.TabIndex = 11
        '
        'labDFPlayer4
        '
        Me.labDFPlayer4.BackColor = System.Drawing.Color.White
        Me.labDFPlayer4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDFPlayer4.Location = New System.Drawing.Point(3, 7)
        Me.labDFPlayer4.Name = "labDFPlayer4"
        Me.labDFPlayer4.Size = New System.Drawing.Size(184, 40)
        Me.labDFPlayer4.TabIndex = 46
        Me.labDFPlayer4.Text = "PlayerName"
        Me.labDFPlayer4.Visible = False
        '
        'labDFLastSeen4
        '
        Me.labDFLastSeen4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFLastSeen4.Location = New System.Drawing.Point(71, 73)
        Me.labDFLastSeen4.Name = "labDFLastSeen4"
        Me.labDFLastSeen4.Size = New System.Drawing.Size(116, 20)
        Me.labDFLastSeen4.TabIndex = 6
        Me.labDFLastSeen4.Text = "Last seen : xx/xx"
        Me.labDFLastSeen4.Visible = False
        '
        'labDFUpdate4
        '
        Me.labDFUpdate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFUpdate4.Location = New System.Drawing.Point(71, 53)
        Me.labDFUpdate4.Name = "labDFUpdate4"
        Me.labDFUpdate4.Size = New System.Drawing.Size(116, 20)
        Me.labDFUpdate4.TabIndex = 5
        Me.labDFUpdate4.Text = "Updated: xx/xx"
        Me.labDFUpdate4.Visible = False
        '
        'labDFNo4
        '
        Me.labDFNo4.BackColor = System.Drawing.SystemColors.Control
        Me.labDFNo4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDFNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFNo4.Location = New System.Drawing.Point(3, 53)
        Me.labDFNo4.Name = "labDFNo4"
        Me.labDFNo4.Size = New System.Drawing.Size(62, 37)
        Me.labDFNo4.TabIndex = 3
        Me.labDFNo4.Text = "10/10"
        Me.labDFNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDFNo4.Visible = False
        '
        'panDF3
        '
        Me.panDF3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDF3.Controls.Add(Me.labDFPlayer3)
        Me.panDF3.Controls.Add(Me.labDFLastSeen3)
        Me.panDF3.Controls.Add(Me.labDFUpdate3)
        Me.panDF3.Controls.Add(Me.labDFNo3)
        Me.panDF3.Location = New System.Drawing.Point(478, 236)
        Me.panDF3.Margin = New System.Windows.Forms.Padding(4)
        Me.panDF3.Name = "panDF3"
        Me.panDF3.Size = New System.Drawing.Size(197, 100)
        Me.panDF3.TabIndex = 10
        '
        'labDFPlayer3
        '
        Me.labDFPlayer3.BackColor = System.Drawing.Color.White
        Me.labDFPlayer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDFPlayer3.Location = New System.Drawing.Point(3, 7)
        Me.labDFPlayer3.Name = "labDFPlayer3"
        Me.labDFPlayer3.Size = New System.Drawing.Size(184, 40)
        Me.labDFPlayer3.TabIndex = 46
        Me.labDFPlayer3.Text = "PlayerName"
        Me.labDFPlayer3.Visible = False
        '
        'labDFLastSeen3
        '
        Me.labDFLastSeen3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFLastSeen3.Location = New System.Drawing.Point(71, 73)
        Me.labDFLastSeen3.Name = "labDFLastSeen3"
        Me.labDFLastSeen3.Size = New System.Drawing.Size(116, 20)
        Me.labDFLastSeen3.TabIndex = 6
        Me.labDFLastSeen3.Text = "Last seen : xx/xx"
        Me.labDFLastSeen3.Visible = False
        '
        'labDFUpdate3
        '
        Me.labDFUpdate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFUpdate3.Location = New System.Drawing.Point(71, 53)
        Me.labDFUpdate3.Name = "labDFUpdate3"
        Me.labDFUpdate3.Size = New System.Drawing.Size(116, 20)
        Me.labDFUpdate3.TabIndex = 5
        Me.labDFUpdate3.Text = "Updated: xx/xx"
        Me.labDFUpdate3.Visible = False
        '
        'labDFNo3
        '
        Me.labDFNo3.BackColor = System.Drawing.SystemColors.Control
        Me.labDFNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDFNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFNo3.Location = New System.Drawing.Point(3, 53)
        Me.labDFNo3.Name = "labDFNo3"
        Me.labDFNo3.Size = New System.Drawing.Size(62, 37)
        Me.labDFNo3.TabIndex = 3
        Me.labDFNo3.Text = "10/10"
        Me.labDFNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDFNo3.Visible = False
        '
        'panDF2
        '
        Me.panDF2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDF2.Controls.Add(Me.labDFPlayer2)
        Me.panDF2.Controls.Add(Me.labDFLastSeen2)
        Me.panDF2.Controls.Add(Me.labDFUpdate2)
        Me.panDF2.Controls.Add(Me.labDFNo2)
        Me.panDF2.Location = New System.Drawing.Point(282, 236)
        Me.panDF2.Margin = New System.Windows.Forms.Padding(4)
        Me.panDF2.Name = "panDF2"
        Me.panDF2.Size = New System.Drawing.Size(197, 100)
        Me.panDF2.TabIndex = 9
        '
        'labDFPlayer2
        '
        Me.labDFPlayer2.BackColor = System.Drawing.Color.White
        Me.labDFPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDFPlayer2.Location = New System.Drawing.Point(3, 7)
        Me.labDFPlayer2.Name = "labDFPlayer2"
        Me.labDFPlayer2.Size = New System.Drawing.Size(184, 40)
        Me.labDFPlayer2.TabIndex = 45
        Me.labDFPlayer2.Text = "PlayerName"
        Me.labDFPlayer2.Visible = False
        '
        'labDFLastSeen2
        '
        Me.labDFLastSeen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFLastSeen2.Location = New System.Drawing.Point(71, 73)
        Me.labDFLastSeen2.Name = "labDFLastSeen2"
        Me.labDFLastSeen2.Size = New System.Drawing.Size(116, 20)
        Me.labDFLastSeen2.TabIndex = 6
        Me.labDFLastSeen2.Text = "Last seen : xx/xx"
        Me.labDFLastSeen2.Visible = False
        '
        'labDFUpdate2
        '
        Me.labDFUpdate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFUpdate2.Location = New System.Drawing.Point(71, 53)
        Me.labDFUpdate2.Name = "labDFUpdate2"
        Me.labDFUpdate2.Size = New System.Drawing.Size(116, 20)
        Me.labDFUpdate2.TabIndex = 5
        Me.labDFUpdate2.Text = "Updated: xx/xx"
        Me.labDFUpdate2.Visible = False
        '
        'labDFNo2
        '
        Me.labDFNo2.BackColor = System.Drawing.SystemColors.Control
        Me.labDFNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDFNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFNo2.Location = New System.Drawing.Point(3, 53)
        Me.labDFNo2.Name = "labDFNo2"
        Me.labDFNo2.Size = New System.Drawing.Size(62, 37)
        Me.labDFNo2.TabIndex = 3
        Me.labDFNo2.Text = "10/10"
        Me.labDFNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDFNo2.Visible = False
        '
        'labMidfielders
        '
        Me.labMidfielders.BackColor = System.Drawing.SystemColors.Control
        Me.labMidfielders.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMidfielders.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMidfielders.Location = New System.Drawing.Point(86, 340)
        Me.labMidfielders.Name = "labMidfielders"
        Me.labMidfielders.Size = New System.Drawing.Size(981, 32)
        Me.labMidfielders.TabIndex = 23
        Me.labMidfielders.Text = "Midfielders..."
        '
        'panMF5
        '
        Me.panMF5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMF5.Controls.Add(Me.labMFPlayer5)
        Me.panMF5.Controls.Add(Me.labMFLastSeen5)
        Me.panMF5.Controls.Add(Me.labMFUpdate5)
        Me.panMF5.Controls.Add(Me.labMFNo5)
        Me.panMF5.Location = New System.Drawing.Point(870, 376)
        Me.panMF5.Margin = New System.Windows.Forms.Padding(4)
        Me.panMF5.Name = "panMF5"
        Me.panMF5.Size = New System.Drawing.Size(197, 100)
        Me.panMF5.TabIndex = 20
        '
        'labMFPlayer5
        '
        Me.labMFPlayer5.BackColor = System.Drawing.Color.White
        Me.labMFPlayer5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMFPlayer5.Location = New System.Drawing.Point(3, 7)
        Me.labMFPlayer5.Name = "labMFPlayer5"
        Me.labMFPlayer5.Size = New System.Drawing.Size(184, 40)
        Me.labMFPlayer5.TabIndex = 47
        Me.labMFPlayer5.Text = "PlayerName"
        Me.labMFPlayer5.Visible = False
        '
        'labMFLastSeen5
        '
        Me.labMFLastSeen5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFLastSeen5.Location = New System.Drawing.Point(71, 73)
        Me.labMFLastSeen5.Name = "labMFLastSeen5"
        Me.labMFLastSeen5.Size = New System.Drawing.Size(116, 20)
        Me.labMFLastSeen5.TabIndex = 6
        Me.labMFLastSeen5.Text = "Last seen : xx/xx"
        Me.labMFLastSeen5.Visible = False
        '
        'labMFUpdate5
        '
        Me.labMFUpdate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFUpdate5.Location = New System.Drawing.Point(71, 53)
        Me.labMFUpdate5.Name = "labMFUpdate5"
        Me.labMFUpdate5.Size = New System.Drawing.Size(116, 20)
        Me.labMFUpdate5.TabIndex = 5
        Me.labMFUpdate5.Text = "Updated: xx/xx"
        Me.labMFUpdate5.Visible = False
        '
        'labMFNo5
        '
        Me.labMFNo5.BackColor = System.Drawing.SystemColors.Control
        Me.labMFNo5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMFNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFNo5.Location = New System.Drawing.Point(3, 53)
        Me.labMFNo5.Name = "labMFNo5"
        Me.labMFNo5.Size = New System.Drawing.Size(62, 37)
        Me.labMFNo5.TabIndex = 3
        Me.labMFNo5.Text = "10/10"
        Me.labMFNo5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMFNo5.Visible = False
        '
        'panMF4
        '
        Me.panMF4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMF4.Controls.Add(Me.labMFPlayer4)
        Me.panMF4.Controls.Add(Me.labMFLastSeen4)
        Me.panMF4.Controls.Add(Me.labMFUpdate4)
        Me.panMF4.Controls.Add(Me.labMFNo4)
        Me.panMF4.Location = New System.Drawing.Point(674, 376)
        Me.panMF4.Margin = New System.Windows.Forms.Padding(4)
        Me.panMF4.Name = "panMF4"
        Me.panMF4.Size = New System.Drawing.Size(197, 100)
        Me.panMF4.TabIndex = 19
        '
        'labMFPlayer4
        '
        Me.labMFPlayer4.BackColor = System.Drawing.Color.White
        Me.labMFPlayer4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMFPlayer4.Location = New System.Drawing.Point(3, 7)
        Me.labMFPlayer4.Name = "labMFPlayer4"
        Me.labMFPlayer4.Size = New System.Drawing.Size(184, 40)
        Me.labMFPlayer4.TabIndex = 47
        Me.labMFPlayer4.Text = "PlayerName"
        Me.labMFPlayer4.Visible = False
        '
        'labMFLastSeen4
        '
        Me.labMFLastSeen4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFLastSeen4.Location = New System.Drawing.Point(71, 73)
        Me.labMFLastSeen4.Name = "labMFLastSeen4"
        Me.labMFLastSeen4.Size = New System.Drawing.Size(116, 20)
        Me.labMFLastSeen4.TabIndex = 6
        Me.labMFLastSeen4.Text = "Last seen : xx/xx"
        Me.labMFLastSeen4.Visible = False
        '
        'labMFUpdate4
        '
        Me.labMFUpdate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFUpdate4.Location = New System.Drawing.Point(71, 53)
        Me.labMFUpdate4.Name = "labMFUpdate4"
        Me.labMFUpdate4.Size = New System.Drawing.Size(116, 20)
        Me.labMFUpdate4.TabIndex = 5
        Me.labMFUpdate4.Text = "Updated: xx/xx"
        Me.labMFUpdate4.Visible = False
        '
        'labMFNo4
        '
        Me.labMFNo4.BackColor = System.Drawing.SystemColors.Control
        Me.labMFNo4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMFNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFNo4.Location = New System.Drawing.Point(3, 53)
        Me.labMFNo4.Name = "labMFNo4"
        Me.labMFNo4.Size = New System.Drawing.Size(62, 37)
        Me.labMFNo4.TabIndex = 3
        Me.labMFNo4.Text = "10/10"
        Me.labMFNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMFNo4.Visible = False
        '
        'panMF3
        '
        Me.panMF3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMF3.Controls.Add(Me.labMFPlayer3)
        Me.panMF3.Controls.Add(Me.labMFLastSeen3)
        Me.panMF3.Controls.Add(Me.labMFUpdate3)
        Me.panMF3.Controls.Add(Me.labMFNo3)
        Me.panMF3.Location = New System.Drawing.Point(478, 376)
        Me.panMF3.Margin = New System.Windows.Forms.Padding(4)
        Me.panMF3.Name = "panMF3"
        Me.panMF3.Size = New System.Drawing.Size(197, 100)
        Me.panMF3.TabIndex = 18
        '
        'labMFPlayer3
        '
        Me.labMFPlayer3.BackColor = System.Drawing.Color.White
        Me.labMFPlayer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMFPlayer3.Location = New System.Drawing.Point(3, 7)
        Me.labMFPlayer3.Name = "labMFPlayer3"
        Me.labMFPlayer3.Size = New System.Drawing.Size(184, 40)
        Me.labMFPlayer3.TabIndex = 47
        Me.labMFPlayer3.Text = "PlayerName"
        Me.labMFPlayer3.Visible = False
        '
        'labMFLastSeen3
        '
        Me.labMFLastSeen3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFLastSeen3.Location = New System.Drawing.Point(71, 73)
        Me.labMFLastSeen3.Name = "labMFLastSeen3"
        Me.labMFLastSeen3.Size = New System.Drawing.Size(116, 20)
        Me.labMFLastSeen3.TabIndex = 6
        Me.labMFLastSeen3.Text = "Last seen : xx/xx"
        Me.labMFLastSeen3.Visible = False
        '
        'labMFUpdate3
        '
        Me.labMFUpdate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFUpdate3.Location = New System.Drawing.Point(71, 53)
        Me.labMFUpdate3.Name = "labMFUpdate3"
        Me.labMFUpdate3.Size = New System.Drawing.Size(116, 20)
        Me.labMFUpdate3.TabIndex = 5
        Me.labMFUpdate3.Text = "Updated: xx/xx"
        Me.labMFUpdate3.Visible = False
        '
        'labMFNo3
        '
        Me.labMFNo3.BackColor = System.Drawing.SystemColors.Control
        Me.labMFNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMFNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFNo3.Location = New System.Drawing.Point(3, 53)
        Me.labMFNo3.Name = "labMFNo3"
        Me.labMFNo3.Size = New System.Drawing.Size(62, 37)
        Me.labMFNo3.TabIndex = 3
        Me.labMFNo3.Text = "10/10"
        Me.labMFNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMFNo3.Visible = False
        '
        'panMF2
        '
        Me.panMF2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMF2.Controls.Add(Me.labMFPlayer2)
        Me.panMF2.Controls.Add(Me.labMFLastSeen2)
        Me.panMF2.Controls.Add(Me.labMFUpdate2)
        Me.panMF2.Controls.Add(Me.labMFNo2)
        Me.panMF2.Location = New System.Drawing.Point(282, 376)
        Me.panMF2.Margin = New System.Windows.Forms.Padding(4)
        Me.panMF2.Name = "panMF2"
        Me.panMF2.Size = New System.Drawing.Size(197, 100)
        Me.panMF2.TabIndex = 17
        '
        'labMFPlayer2
        '
        Me.labMFPlayer2.BackColor = System.Drawing.Color.White
        Me.labMFPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMFPlayer2.Location = New System.Drawing.Point(3, 7)
        Me.labMFPlayer2.Name = "labMFPlayer2"
        Me.labMFPlayer2.Size = New System.Drawing.Size(184, 40)
        Me.labMFPlayer2.TabIndex = 47
        Me.labMFPlayer2.Text = "PlayerName"
        Me.labMFPlayer2.Visible = False
        '
        'labMFLastSeen2
        '
        Me.labMFLastSeen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFLastSeen2.Location = New System.Drawing.Point(71, 73)
        Me.labMFLastSeen2.Name = "labMFLastSeen2"
        Me.labMFLastSeen2.Size = New System.Drawing.Size(116, 20)
        Me.labMFLastSeen2.TabIndex = 6
        Me.labMFLastSeen2.Text = "Last seen : xx/xx"
        Me.labMFLastSeen2.Visible = False
        '
        'labMFUpdate2
        '
        Me.labMFUpdate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFUpdate2.Location = New System.Drawing.Point(71, 53)
        Me.labMFUpdate2.Name = "labMFUpdate2"
        Me.labMFUpdate2.Size = New System.Drawing.Size(116, 20)
        Me.labMFUpdate2.TabIndex = 5
        Me.labMFUpdate2.Text = "Updated: xx/xx"
        Me.labMFUpdate2.Visible = False
        '
        'labMFNo2
        '
        Me.labMFNo2.BackColor = System.Drawing.SystemColors.Control
        Me.labMFNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMFNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFNo2.Location = New System.Drawing.Point(3, 53)
        Me.labMFNo2.Name = "labMFNo2"
        Me.labMFNo2.Size = New System.Drawing.Size(62, 37)
        Me.labMFNo2.TabIndex = 3
        Me.labMFNo2.Text = "10/10"
        Me.labMFNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMFNo2.Visible = False
        '
        'panMF1
        '
        Me.panMF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panMF1.Controls.Add(Me.labMFPlayer1)
        Me.panMF1.Controls.Add(Me.labMFLastSeen1)
        Me.panMF1.Controls.Add(Me.labMFUpdate1)
        Me.panMF1.Controls.Add(Me.labMFNo1)
        Me.panMF1.Location = New System.Drawing.Point(86, 376)
        Me.panMF1.Margin = New System.Windows.Forms.Padding(4)
        Me.panMF1.Name = "panMF1"
        Me.panMF1.Size = New System.Drawing.Size(197, 100)
        Me.panMF1.TabIndex = 16
        '
        'labMFPlayer1
        '
        Me.labMFPlayer1.BackColor = System.Drawing.Color.White
        Me.labMFPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labMFPlayer1.Location = New System.Drawing.Point(3, 7)
        Me.labMFPlayer1.Name = "labMFPlayer1"
        Me.labMFPlayer1.Size = New System.Drawing.Size(184, 40)
        Me.labMFPlayer1.TabIndex = 46
        Me.labMFPlayer1.Text = "PlayerName"
        Me.labMFPlayer1.Visible = False
        '
        'labMFLastSeen1
        '
        Me.labMFLastSeen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFLastSeen1.Location = New System.Drawing.Point(71, 73)
        Me.labMFLastSeen1.Name = "labMFLastSeen1"
        Me.labMFLastSeen1.Size = New System.Drawing.Size(116, 20)
        Me.labMFLastSeen1.TabIndex = 6
        Me.labMFLastSeen1.Text = "Last seen : xx/xx"
        Me.labMFLastSeen1.Visible = False
        '
        'labMFUpdate1
        '
        Me.labMFUpdate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFUpdate1.Location = New System.Drawing.Point(71, 53)
        Me.labMFUpdate1.Name = "labMFUpdate1"
        Me.labMFUpdate1.Size = New System.Drawing.Size(116, 20)
        Me.labMFUpdate1.TabIndex = 5
        Me.labMFUpdate1.Text = "Updated: xx/xx"
        Me.labMFUpdate1.Visible = False
        '
        'labMFNo1
        '
        Me.labMFNo1.BackColor = System.Drawing.SystemColors.Control
        Me.labMFNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labMFNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMFNo1.Location = New System.Drawing.Point(3, 53)
        Me.labMFNo1.Name = "labMFNo1"
        Me.labMFNo1.Size = New System.Drawing.Size(62, 37)
        Me.labMFNo1.TabIndex = 3
        Me.labMFNo1.Text = "10/10"
        Me.labMFNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labMFNo1.Visible = False
        '
        'labForwards
        '
        Me.labForwards.BackColor = System.Drawing.SystemColors.Control
        Me.labForwards.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labForwards.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labForwards.Location = New System.Drawing.Point(86, 480)
        Me.labForwards.Name = "labForwards"
        Me.labForwards.Size = New System.Drawing.Size(981, 32)
        Me.labForwards.TabIndex = 31
        Me.labForwards.Text = "Forwards..."
        '
        'panFW5
        '
        Me.panFW5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFW5.Controls.Add(Me.labFWPlayer5)
        Me.panFW5.Controls.Add(Me.labFWLastSeen5)
        Me.panFW5.Controls.Add(Me.labFWUpdate5)
        Me.panFW5.Controls.Add(Me.labFWNo5)
        Me.panFW5.Location = New System.Drawing.Point(870, 516)
        Me.panFW5.Margin = New System.Windows.Forms.Padding(4)
        Me.panFW5.Name = "panFW5"
        Me.panFW5.Size = New System.Drawing.Size(197, 100)
        Me.panFW5.TabIndex = 28
        '
        'labFWPlayer5
        '
        Me.labFWPlayer5.BackColor = System.Drawing.Color.White
        Me.labFWPlayer5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFWPlayer5.Location = New System.Drawing.Point(3, 7)
        Me.labFWPlayer5.Name = "labFWPlayer5"
        Me.labFWPlayer5.Size = New System.Drawing.Size(184, 40)
        Me.labFWPlayer5.TabIndex = 47
        Me.labFWPlayer5.Text = "PlayerName"
        Me.labFWPlayer5.Visible = False
        '
        'labFWLastSeen5
        '
        Me.labFWLastSeen5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWLastSeen5.Location = New System.Drawing.Point(71, 73)
        Me.labFWLastSeen5.Name = "labFWLastSeen5"
        Me.labFWLastSeen5.Size = New System.Drawing.Size(116, 20)
        Me.labFWLastSeen5.TabIndex = 6
        Me.labFWLastSeen5.Text = "Last seen : xx/xx"
        Me.labFWLastSeen5.Visible = False
        '
        'labFWUpdate5
        '
        Me.labFWUpdate5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWUpdate5.Location = New System.Drawing.Point(71, 53)
        Me.labFWUpdate5.Name = "labFWUpdate5"
        Me.labFWUpdate5.Size = New System.Drawing.Size(116, 20)
        Me.labFWUpdate5.TabIndex = 5
        Me.labFWUpdate5.Text = "Updated: xx/xx"
        Me.labFWUpdate5.Visible = False
        '
        'labFWNo5
        '
        Me.labFWNo5.BackColor = System.Drawing.SystemColors.Control
        Me.labFWNo5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFWNo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWNo5.Location = New System.Drawing.Point(3, 53)
        Me.labFWNo5.Name = "labFWNo5"
        Me.labFWNo5.Size = New System.Drawing.Size(62, 37)
        Me.labFWNo5.TabIndex = 3
        Me.labFWNo5.Text = "10/10"
        Me.labFWNo5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFWNo5.Visible = False
        '
        'panFW4
        '
        Me.panFW4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFW4.Controls.Add(Me.labFWPlayer4)
        Me.panFW4.Controls.Add(Me.labFWLastSeen4)
        Me.panFW4.Controls.Add(Me.labFWUpdate4)
        Me.panFW4.Controls.Add(Me.labFWNo4)
        Me.panFW4.Location = New System.Drawing.Point(674, 516)
        Me.panFW4.Margin = New System.Windows.Forms.Padding(4)
        Me.panFW4.Name = "panFW4"
        Me.panFW4.Size = New System.Drawing.Size(197, 100)
        Me.panFW4.TabIndex = 27
        '
        'labFWPlayer4
        '
        Me.labFWPlayer4.BackColor = System.Drawing.Color.White
        Me.labFWPlayer4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFWPlayer4.Location = New System.Drawing.Point(3, 7)
        Me.labFWPlayer4.Name = "labFWPlayer4"
        Me.labFWPlayer4.Size = New System.Drawing.Size(184, 40)
        Me.labFWPlayer4.TabIndex = 47
        Me.labFWPlayer4.Text = "PlayerName"
        Me.labFWPlayer4.Visible = False
        '
        'labFWLastSeen4
        '
        Me.labFWLastSeen4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWLastSeen4.Location = New System.Drawing.Point(71, 73)
        Me.labFWLastSeen4.Name = "labFWLastSeen4"
        Me.labFWLastSeen4.Size = New System.Drawing.Size(116, 20)
        Me.labFWLastSeen4.TabIndex = 6
        Me.labFWLastSeen4.Text = "Last seen : xx/xx"
        Me.labFWLastSeen4.Visible = False
        '
        'labFWUpdate4
        '
        Me.labFWUpdate4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWUpdate4.Location = New System.Drawing.Point(71, 53)
        Me.labFWUpdate4.Name = "labFWUpdate4"
        Me.labFWUpdate4.Size = New System.Drawing.Size(116, 20)
        Me.labFWUpdate4.TabIndex = 5
        Me.labFWUpdate4.Text = "Updated: xx/xx"
        Me.labFWUpdate4.Visible = False
        '
        'labFWNo4
        '
        Me.labFWNo4.BackColor = System.Drawing.SystemColors.Control
        Me.labFWNo4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFWNo4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWNo4.Location = New System.Drawing.Point(3, 53)
        Me.labFWNo4.Name = "labFWNo4"
        Me.labFWNo4.Size = New System.Drawing.Size(62, 37)
        Me.labFWNo4.TabIndex = 3
        Me.labFWNo4.Text = "10/10"
        Me.labFWNo4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFWNo4.Visible = False
        '
        'panFW3
        '
        Me.panFW3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFW3.Controls.Add(Me.labFWPlayer3)
        Me.panFW3.Controls.Add(Me.labFWLastSeen3)
        Me.panFW3.Controls.Add(Me.labFWUpdate3)
        Me.panFW3.Controls.Add(Me.labFWNo3)
        Me.panFW3.Location = New System.Drawing.Point(478, 516)
        Me.panFW3.Margin = New System.Windows.Forms.Padding(4)
        Me.panFW3.Name = "panFW3"
        Me.panFW3.Size = New System.Drawing.Size(197, 100)
        Me.panFW3.TabIndex = 26
        '
        'labFWPlayer3
        '
        Me.labFWPlayer3.BackColor = System.Drawing.Color.White
        Me.labFWPlayer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFWPlayer3.Location = New System.Drawing.Point(3, 7)
        Me.labFWPlayer3.Name = "labFWPlayer3"
        Me.labFWPlayer3.Size = New System.Drawing.Size(184, 40)
        Me.labFWPlayer3.TabIndex = 47
        Me.labFWPlayer3.Text = "PlayerName"
        Me.labFWPlayer3.Visible = False
        '
        'labFWLastSeen3
        '
        Me.labFWLastSeen3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWLastSeen3.Location = New System.Drawing.Point(71, 73)
        Me.labFWLastSeen3.Name = "labFWLastSeen3"
        Me.labFWLastSeen3.Size = New System.Drawing.Size(116, 20)
        Me.labFWLastSeen3.TabIndex = 6
        Me.labFWLastSeen3.Text = "Last seen : xx/xx"
        Me.labFWLastSeen3.Visible = False
        '
        'labFWUpdate3
        '
        Me.labFWUpdate3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWUpdate3.Location = New System.Drawing.Point(71, 53)
        Me.labFWUpdate3.Name = "labFWUpdate3"
        Me.labFWUpdate3.Size = New System.Drawing.Size(116, 20)
        Me.labFWUpdate3.TabIndex = 5
        Me.labFWUpdate3.Text = "Updated: xx/xx"
        Me.labFWUpdate3.Visible = False
        '
        'labFWNo3
        '
        Me.labFWNo3.BackColor = System.Drawing.SystemColors.Control
        Me.labFWNo3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFWNo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWNo3.Location = New System.Drawing.Point(3, 53)
        Me.labFWNo3.Name = "labFWNo3"
        Me.labFWNo3.Size = New System.Drawing.Size(62, 37)
        Me.labFWNo3.TabIndex = 3
        Me.labFWNo3.Text = "10/10"
        Me.labFWNo3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFWNo3.Visible = False
        '
        'panFW2
        '
        Me.panFW2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFW2.Controls.Add(Me.labFWPlayer2)
        Me.panFW2.Controls.Add(Me.labFWLastSeen2)
        Me.panFW2.Controls.Add(Me.labFWUpdate2)
        Me.panFW2.Controls.Add(Me.labFWNo2)
        Me.panFW2.Location = New System.Drawing.Point(282, 516)
        Me.panFW2.Margin = New System.Windows.Forms.Padding(4)
        Me.panFW2.Name = "panFW2"
        Me.panFW2.Size = New System.Drawing.Size(197, 100)
        Me.panFW2.TabIndex = 25
        '
        'labFWPlayer2
        '
        Me.labFWPlayer2.BackColor = System.Drawing.Color.White
        Me.labFWPlayer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFWPlayer2.Location = New System.Drawing.Point(3, 7)
        Me.labFWPlayer2.Name = "labFWPlayer2"
        Me.labFWPlayer2.Size = New System.Drawing.Size(184, 40)
        Me.labFWPlayer2.TabIndex = 47
        Me.labFWPlayer2.Text = "PlayerName"
        Me.labFWPlayer2.Visible = False
        '
        'labFWLastSeen2
        '
        Me.labFWLastSeen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWLastSeen2.Location = New System.Drawing.Point(71, 73)
        Me.labFWLastSeen2.Name = "labFWLastSeen2"
        Me.labFWLastSeen2.Size = New System.Drawing.Size(116, 20)
        Me.labFWLastSeen2.TabIndex = 6
        Me.labFWLastSeen2.Text = "Last seen : xx/xx"
        Me.labFWLastSeen2.Visible = False
        '
        'labFWUpdate2
        '
        Me.labFWUpdate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWUpdate2.Location = New System.Drawing.Point(71, 53)
        Me.labFWUpdate2.Name = "labFWUpdate2"
        Me.labFWUpdate2.Size = New System.Drawing.Size(116, 20)
        Me.labFWUpdate2.TabIndex = 5
        Me.labFWUpdate2.Text = "Updated: xx/xx"
        Me.labFWUpdate2.Visible = False
        '
        'labFWNo2
        '
        Me.labFWNo2.BackColor = System.Drawing.SystemColors.Control
        Me.labFWNo2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFWNo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWNo2.Location = New System.Drawing.Point(3, 53)
        Me.labFWNo2.Name = "labFWNo2"
        Me.labFWNo2.Size = New System.Drawing.Size(62, 37)
        Me.labFWNo2.TabIndex = 3
        Me.labFWNo2.Text = "10/10"
        Me.labFWNo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFWNo2.Visible = False
        '
        'panFW1
        '
        Me.panFW1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panFW1.Controls.Add(Me.labFWPlayer1)
        Me.panFW1.Controls.Add(Me.labFWLastSeen1)
        Me.panFW1.Controls.Add(Me.labFWUpdate1)
        Me.panFW1.Controls.Add(Me.labFWNo1)
        Me.panFW1.Location = New System.Drawing.Point(86, 516)
        Me.panFW1.Margin = New System.Windows.Forms.Padding(4)
        Me.panFW1.Name = "panFW1"
        Me.panFW1.Size = New System.Drawing.Size(197, 100)
        Me.panFW1.TabIndex = 24
        '
        'labFWPlayer1
        '
        Me.labFWPlayer1.BackColor = System.Drawing.Color.White
        Me.labFWPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labFWPlayer1.Location = New System.Drawing.Point(3, 7)
        Me.labFWPlayer1.Name = "labFWPlayer1"
        Me.labFWPlayer1.Size = New System.Drawing.Size(184, 40)
        Me.labFWPlayer1.TabIndex = 47
        Me.labFWPlayer1.Text = "PlayerName"
        Me.labFWPlayer1.Visible = False
        '
        'labFWLastSeen1
        '
        Me.labFWLastSeen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWLastSeen1.Location = New System.Drawing.Point(71, 73)
        Me.labFWLastSeen1.Name = "labFWLastSeen1"
        Me.labFWLastSeen1.Size = New System.Drawing.Size(116, 20)
        Me.labFWLastSeen1.TabIndex = 6
        Me.labFWLastSeen1.Text = "Last seen : xx/xx"
        Me.labFWLastSeen1.Visible = False
        '
        'labFWUpdate1
        '
        Me.labFWUpdate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWUpdate1.Location = New System.Drawing.Point(71, 53)
        Me.labFWUpdate1.Name = "labFWUpdate1"
        Me.labFWUpdate1.Size = New System.Drawing.Size(116, 20)
        Me.labFWUpdate1.TabIndex = 5
        Me.labFWUpdate1.Text = "Updated: xx/xx"
        Me.labFWUpdate1.Visible = False
        '
        'labFWNo1
        '
        Me.labFWNo1.BackColor = System.Drawing.SystemColors.Control
        Me.labFWNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labFWNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFWNo1.Location = New System.Drawing.Point(3, 53)
        Me.labFWNo1.Name = "labFWNo1"
        Me.labFWNo1.Size = New System.Drawing.Size(62, 37)
        Me.labFWNo1.TabIndex = 3
        Me.labFWNo1.Text = "10/10"
        Me.labFWNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labFWNo1.Visible = False
        '
        'cboTeam
        '
        Me.cboTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(266, 12)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(264, 32)
        Me.cboTeam.TabIndex = 32
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(284, 616)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(182, 50)
        Me.cmdOK.TabIndex = 33
        Me.cmdOK.Text = "&Leave SuperSnooper"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'labSelectTeam
        '
        Me.labSelectTeam.AutoSize = True
        Me.labSelectTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSelectTeam.Location = New System.Drawing.Point(90, 12)
        Me.labSelectTeam.Name = "labSelectTeam"
        Me.labSelectTeam.Size = New System.Drawing.Size(161, 24)
        Me.labSelectTeam.TabIndex = 38
        Me.labSelectTeam.Text = "Select team >>>"
        '
        'labDFNo1
        '
        Me.labDFNo1.BackColor = System.Drawing.SystemColors.Control
        Me.labDFNo1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDFNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFNo1.Location = New System.Drawing.Point(3, 53)
        Me.labDFNo1.Name = "labDFNo1"
        Me.labDFNo1.Size = New System.Drawing.Size(62, 37)
        Me.labDFNo1.TabIndex = 3
        Me.labDFNo1.Text = "10/10"
        Me.labDFNo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDFNo1.Visible = False
        '
        'labDFUpdate1
        '
        Me.labDFUpdate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFUpdate1.Location = New System.Drawing.Point(71, 53)
        Me.labDFUpdate1.Name = "labDFUpdate1"
        Me.labDFUpdate1.Size = New System.Drawing.Size(116, 20)
        Me.labDFUpdate1.TabIndex = 5
        Me.labDFUpdate1.Text = "Updated: xx/xx"
        Me.labDFUpdate1.Visible = False
        '
        'labDFLastSeen1
        '
        Me.labDFLastSeen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDFLastSeen1.Location = New System.Drawing.Point(71, 73)
        Me.labDFLastSeen1.Name = "labDFLastSeen1"
        Me.labDFLastSeen1.Size = New System.Drawing.Size(116, 20)
        Me.labDFLastSeen1.TabIndex = 6
        Me.labDFLastSeen1.Text = "Last seen : xx/xx"
        Me.labDFLastSeen1.Visible = False
        '
        'labDFPlayer1
        '
        Me.labDFPlayer1.BackColor = System.Drawing.Color.White
        Me.labDFPlayer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labDFPlayer1.Location = New System.Drawing.Point(3, 7)
        Me.labDFPlayer1.Name = "labDFPlayer1"
        Me.labDFPlayer1.Size = New System.Drawing.Size(184, 40)
        Me.labDFPlayer1.TabIndex = 40
        Me.labDFPlayer1.Text = "PlayerName"
        Me.labDFPlayer1.Visible = False
        '
        'panDF1
        '
        Me.panDF1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panDF1.Controls.Add(Me.labDFPlayer1)
        Me.panDF1.Controls.Add(Me.labDFLastSeen1)
        Me.panDF1.Controls.Add(Me.labDFUpdate1)
        Me.panDF1.Controls.Add(Me.labDFNo1)
        Me.panDF1.Location = New System.Drawing.Point(86, 236)
        Me.panDF1.Margin = New System.Windows.Forms.Padding(4)
        Me.panDF1.Name = "panDF1"
        Me.panDF1.Size = New System.Drawing.Size(197, 100)
        Me.panDF1.TabIndex = 8
        '
        'picDeleteTeam
        '
        Me.picDeleteTeam.BackgroundImage = My.Resources.Resources.Trash2
        Me.picDeleteTeam.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picDeleteTeam.Location = New System.Drawing.Point(228, 616)
        Me.picDeleteTeam.Name = "picDeleteTeam"
        Me.picDeleteTeam.Size = New System.Drawing.Size(50, 50)
        Me.picDeleteTeam.TabIndex = 51
        Me.picDeleteTeam.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDeleteTeam, "Delete this team and all it's players from the SuperSnooper database...")
        '
        'picHelp
        '
        Me.picHelp.BackgroundImage = CType(resources.GetObject("picHelp.BackgroundImage"), System.Drawing.Image)
        Me.picHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picHelp.Location = New System.Drawing.Point(172, 616)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(50, 50)
        Me.picHelp.TabIndex = 47
        Me.picHelp.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHelp, "Fennonor's will explain how it works...")
        '
        'picEdit
        '
        Me.picEdit.BackgroundImage = My.Resources.Resources.edit_player
        Me.picEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picEdit.Location = New System.Drawing.Point(60, 616)
        Me.picEdit.Name = "picEdit"
        Me.picEdit.Size = New System.Drawing.Size(50, 50)
        Me.picEdit.TabIndex = 46
        Me.picEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picEdit, "Edit selected player")
        '
        'picAdd
        '
        Me.picAdd.BackgroundImage = My.Resources.Resources.add_player
        Me.picAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAdd.Location = New System.Drawing.Point(116, 616)
        Me.picAdd.Name = "picAdd"
        Me.picAdd.Size = New System.Drawing.Size(50, 50)
        Me.picAdd.TabIndex = 45
        Me.picAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picAdd, "Add a new player to this team")
        '
        'picTrash
        '
        Me.picTrash.BackgroundImage = My.Resources.Resources.delete_player
        Me.picTrash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTrash.Location = New System.Drawing.Point(4, 616)
        Me.picTrash.Name = "picTrash"
        Me.picTrash.Size = New System.Drawing.Size(50, 50)
        Me.picTrash.TabIndex = 44
        Me.picTrash.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picTrash, "Delete selected player")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.picDeleteTeam)
        Me.Panel1.Controls.Add(Me.cmdNotes)
        Me.Panel1.Controls.Add(Me.labNotes)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.labManager)
        Me.Panel1.Controls.Add(Me.picHelp)
        Me.Panel1.Controls.Add(Me.picEdit)
        Me.Panel1.Controls.Add(Me.picAdd)
        Me.Panel1.Controls.Add(Me.picTrash)
        Me.Panel1.Controls.Add(Me.labInstructions)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.cmdDeleteEvent)
        Me.Panel1.Controls.Add(Me.cmdEditEvent)
        Me.Panel1.Controls.Add(Me.cmdAddEvent)
        Me.Panel1.Controls.Add(Me.lstEvents)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(1146, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(474, 676)
        Me.Panel1.TabIndex = 40
        '
        'cmdNotes
        '
        Me.cmdNotes.Enabled = False
        Me.cmdNotes.Location = New System.Drawing.Point(349, 5)
        Me.cmdNotes.Name = "cmdNotes"
        Me.cmdNotes.Size = New System.Drawing.Size(116, 24)
        Me.cmdNotes.TabIndex = 50
        Me.cmdNotes.Text = "Manager/Notes"
        Me.cmdNotes.UseVisualStyleBackColor = True
        '
        'labNotes
        '
        Me.labNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labNotes.Location = New System.Drawing.Point(4, 33)
        Me.labNotes.Name = "labNotes"
        Me.labNotes.Size = New System.Drawing.Size(460, 113)
        Me.labNotes.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(399, -506)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(407, 31)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Manager: "
        '
        'labManager
        '
        Me.labManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labManager.Location = New System.Drawing.Point(3, 2)
        Me.labManager.Name = "labManager"
        Me.labManager.Size = New System.Drawing.Size(407, 31)
        Me.labManager.TabIndex = 48
        Me.labManager.Text = "Manager: "
        '
        'labInstructions
        '
        Me.labInstructions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labInstructions.Location = New System.Drawing.Point(-2, 577)
        Me.labInstructions.Name = "labInstructions"
        Me.labInstructions.Size = New System.Drawing.Size(468, 27)
        Me.labInstructions.TabIndex = 43
        Me.labInstructions.Text = "To delete or edit a player. Click the player's card then click appropriate icon."
        '
        'cmdDeleteEvent
        '
        Me.cmdDeleteEvent.Enabled = False
        Me.cmdDeleteEvent.Location = New System.Drawing.Point(320, 540)
        Me.cmdDeleteEvent.Name = "cmdDeleteEvent"
        Me.cmdDeleteEvent.Size = New System.Drawing.Size(146, 32)
        Me.cmdDeleteEvent.TabIndex = 42
        Me.cmdDeleteEvent.Text = "Delete Event"
        Me.cmdDeleteEvent.UseVisualStyleBackColor = True
        '
        'cmdEditEvent
        '
        Me.cmdEditEvent.Enabled = False
        Me.cmdEditEvent.Location = New System.Drawing.Point(158, 540)
        Me.cmdEditEvent.Name = "cmdEditEvent"
        Me.cmdEditEvent.Size = New System.Drawing.Size(146, 32)
        Me.cmdEditEvent.TabIndex = 41
        Me.cmdEditEvent.Text = "Edit Event"
        Me.cmdEditEvent.UseVisualStyleBackColor = True
        '
        'cmdAddEvent
        '
        Me.cmdAddEvent.Enabled = False
        Me.cmdAddEvent.Location = New System.Drawing.Point(3, 540)
        Me.cmdAddEvent.Name = "cmdAddEvent"
        Me.cmdAddEvent.Size = New System.Drawing.Size(142, 32)
        Me.cmdAddEvent.TabIndex = 40
        Me.cmdAddEvent.Text = "Add Event"
        Me.cmdAddEvent.UseVisualStyleBackColor = True
        '
        'lstEvents
        '
        Me.lstEvents.FormattingEnabled = True
        Me.lstEvents.ItemHeight = 16
        Me.lstEvents.Location = New System.Drawing.Point(3, 222)
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.Size = New System.Drawing.Size(463, 308)
        Me.lstEvents.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(-2, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(468, 22)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Click on a player card (left) to view events..."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 39)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Events..."
        '
        'labCurrent
        '
        Me.labCurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labCurrent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrent.Location = New System.Drawing.Point(554, 12)
        Me.labCurrent.Name = "labCurrent"
        Me.labCurrent.Size = New System.Drawing.Size(513, 32)
        Me.labCurrent.TabIndex = 41
        Me.labCurrent.Text = "Current Session = Season X Session Y (xx/yy)"
        Me.labCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkThisSeason
        '
        Me.chkThisSeason.AutoSize = True
        Me.chkThisSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThisSeason.Location = New System.Drawing.Point(86, 642)
        Me.chkThisSeason.Name = "chkThisSeason"
        Me.chkThisSeason.Size = New System.Drawing.Size(458, 28)
        Me.chkThisSeason.TabIndex = 42
        Me.chkThisSeason.Text = "Only view players who have been seen this season"
        Me.chkThisSeason.UseVisualStyleBackColor = True
        '
        'cmdPurge
        '
        Me.cmdPurge.Location = New System.Drawing.Point(676, 640)
        Me.cmdPurge.Name = "cmdPurge"
        Me.cmdPurge.Size = New System.Drawing.Size(391, 30)
        Me.cmdPurge.TabIndex = 43
        Me.cmdPurge.Text = "Purge Old Players"
        Me.cmdPurge.UseVisualStyleBackColor = True
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(12, 12)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(72, 80)
        Me.picSuperSnooper.TabIndex = 39
        Me.picSuperSnooper.TabStop = False
        '
        'picBackFW
        '
        Me.picBackFW.BackgroundImage = My.Resources.Resources.Disabled_Backward_icon
        Me.picBackFW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBackFW.Location = New System.Drawing.Point(13, 531)
        Me.picBackFW.Name = "picBackFW"
        Me.picBackFW.Size = New System.Drawing.Size(66, 66)
        Me.picBackFW.TabIndex = 30
        Me.picBackFW.TabStop = False
        '
        'picForwardFW
        '
        Me.picForwardFW.BackgroundImage = My.Resources.Resources.Disabled_Forward_icon
        Me.picForwardFW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picForwardFW.Location = New System.Drawing.Point(1074, 531)
        Me.picForwardFW.Name = "picForwardFW"
        Me.picForwardFW.Size = New System.Drawing.Size(66, 66)
        Me.picForwardFW.TabIndex = 29
        Me.picForwardFW.TabStop = False
        '
        'picBackMF
        '
        Me.picBackMF.BackgroundImage = My.Resources.Resources.Disabled_Backward_icon
        Me.picBackMF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBackMF.Location = New System.Drawing.Point(13, 391)
        Me.picBackMF.Name = "picBackMF"
        Me.picBackMF.Size = New System.Drawing.Size(66, 66)
        Me.picBackMF.TabIndex = 22
        Me.picBackMF.TabStop = False
        '
        'picForwardMF
        '
        Me.picForwardMF.BackgroundImage = My.Resources.Resources.Disabled_Forward_icon
        Me.picForwardMF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picForwardMF.Location = New System.Drawing.Point(1074, 391)
        Me.picForwardMF.Name = "picForwardMF"
        Me.picForwardMF.Size = New System.Drawing.Size(66, 66)
        Me.picForwardMF.TabIndex = 21
        Me.picForwardMF.TabStop = False
        '
        'picBackDF
        '
        Me.picBackDF.BackgroundImage = My.Resources.Resources.Disabled_Backward_icon
        Me.picBackDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBackDF.Location = New System.Drawing.Point(13, 251)
        Me.picBackDF.Name = "picBackDF"
        Me.picBackDF.Size = New System.Drawing.Size(66, 66)
        Me.picBackDF.TabIndex = 14
        Me.picBackDF.TabStop = False
        '
        'picForwardDF
        '
        Me.picForwardDF.BackgroundImage = My.Resources.Resources.Disabled_Forward_icon
        Me.picForwardDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picForwardDF.Location = New System.Drawing.Point(1074, 251)
        Me.picForwardDF.Name = "picForwardDF"
        Me.picForwardDF.Size = New System.Drawing.Size(66, 66)
        Me.picForwardDF.TabIndex = 13
        Me.picForwardDF.TabStop = False
        '
        'picBackGK
        '
        Me.picBackGK.BackgroundImage = My.Resources.Resources.Disabled_Backward_icon
        Me.picBackGK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBackGK.Location = New System.Drawing.Point(13, 111)
        Me.picBackGK.Name = "picBackGK"
        Me.picBackGK.Size = New System.Drawing.Size(66, 66)
        Me.picBackGK.TabIndex = 6
        Me.picBackGK.TabStop = False
        '
        'picForwardGK
        '
        Me.picForwardGK.BackgroundImage = My.Resources.Resources.Disabled_Forward_icon
        Me.picForwardGK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picForwardGK.Location = New System.Drawing.Point(1074, 111)
        Me.picForwardGK.Name = "picForwardGK"
        Me.picForwardGK.Size = New System.Drawing.Size(66, 66)
        Me.picForwardGK.TabIndex = 5
        Me.picForwardGK.TabStop = False
        '
        'fSuperSnooper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1624, 700)
        Me.Controls.Add(Me.cmdPurge)
        Me.Controls.Add(Me.chkThisSeason)
        Me.Controls.Add(Me.labCurrent)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Controls.Add(Me.labSelectTeam)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.labForwards)
        Me.Controls.Add(Me.picBackFW)
        Me.Controls.Add(Me.picForwardFW)
        Me.Controls.Add(Me.panFW5)
        Me.Controls.Add(Me.panFW4)
        Me.Controls.Add(Me.panFW3)
        Me.Controls.Add(Me.panFW2)
        Me.Controls.Add(Me.panFW1)
        Me.Controls.Add(Me.labMidfielders)
        Me.Controls.Add(Me.picBackMF)
        Me.Controls.Add(Me.picForwardMF)
        Me.Controls.Add(Me.panMF5)
        Me.Controls.Add(Me.panMF4)
        Me.Controls.Add(Me.panMF3)
        Me.Controls.Add(Me.panMF2)
        Me.Controls.Add(Me.panMF1)
        Me.Controls.Add(Me.labDefenders)
        Me.Controls.Add(Me.picBackDF)
        Me.Controls.Add(Me.picForwardDF)
        Me.Controls.Add(Me.panDF5)
        Me.Controls.Add(Me.panDF4)
        Me.Controls.Add(Me.panDF3)
        Me.Controls.Add(Me.panDF2)
        Me.Controls.Add(Me.panDF1)
        Me.Controls.Add(Me.labGoalkeepers)
        Me.Controls.Add(Me.picBackGK)
        Me.Controls.Add(Me.picForwardGK)
        Me.Controls.Add(Me.panGK5)
        Me.Controls.Add(Me.panGK4)
        Me.Controls.Add(Me.panGK3)
        Me.Controls.Add(Me.panGK2)
        Me.Controls.Add(Me.panGK1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fSuperSnooper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SuperSnooper"
        Me.panGK1.ResumeLayout(False)
        Me.panGK2.ResumeLayout(False)
        Me.panGK3.ResumeLayout(False)
        Me.panGK4.ResumeLayout(False)
        Me.panGK5.ResumeLayout(False)
        Me.panDF5.ResumeLayout(False)
        Me.panDF4.ResumeLayout(False)
        Me.panDF3.ResumeLayout(False)
        Me.panDF2.ResumeLayout(False)
        Me.panMF5.ResumeLayout(False)
        Me.panMF4.ResumeLayout(False)
        Me.panMF3.ResumeLayout(False)
        Me.panMF2.ResumeLayout(False)
        Me.panMF1.ResumeLayout(False)
        Me.panFW5.ResumeLayout(False)
        Me.panFW4.ResumeLayout(False)
        Me.panFW3.ResumeLayout(False)
        Me.panFW2.ResumeLayout(False)
        Me.panFW1.ResumeLayout(False)
        Me.panDF1.ResumeLayout(False)
        CType(Me.picDeleteTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTrash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBackFW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForwardFW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBackMF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForwardMF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBackDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForwardDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBackGK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForwardGK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

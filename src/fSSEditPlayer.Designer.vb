<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSSEditPlayer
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
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.labTeam = New System.Windows.Forms.Label()
        Me.cboTeam = New System.Windows.Forms.ComboBox()
        Me.labPlayerName = New System.Windows.Forms.Label()
        Me.txtPlayerName = New System.Windows.Forms.TextBox()
        Me.labPlayerType = New System.Windows.Forms.Label()
        Me.cboPlayerType = New System.Windows.Forms.ComboBox()
        Me.labPlayerCategory = New System.Windows.Forms.Label()
        Me.cboPlayerCategory = New System.Windows.Forms.ComboBox()
        Me.labPlayerAge = New System.Windows.Forms.Label()
        Me.cboPlayerAge = New System.Windows.Forms.ComboBox()
        Me.labPlayerLevel = New System.Windows.Forms.Label()
        Me.cboPlayerLevel = New System.Windows.Forms.ComboBox()
        Me.chkStar = New System.Windows.Forms.CheckBox()
        Me.labLastUpdated = New System.Windows.Forms.Label()
        Me.txtLastUpdated = New System.Windows.Forms.TextBox()
        Me.labLastSeen = New System.Windows.Forms.Label()
        Me.txtLastSeen = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = Global.ShowMatch2.My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(16, 15)
        Me.picSuperSnooper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(65, 66)
        Me.picSuperSnooper.TabIndex = 40
        Me.picSuperSnooper.TabStop = False
        '
        'labTeam
        '
        Me.labTeam.AutoSize = True
        Me.labTeam.Location = New System.Drawing.Point(128, 15)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(47, 16)
        Me.labTeam.TabIndex = 41
        Me.labTeam.Text = "Team:"
        '
        'cboTeam
        '
        Me.cboTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeam.Location = New System.Drawing.Point(230, 12)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(263, 24)
        Me.cboTeam.TabIndex = 0
        '
        'labPlayerName
        '
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.Location = New System.Drawing.Point(128, 45)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(48, 16)
        Me.labPlayerName.TabIndex = 42
        Me.labPlayerName.Text = "Name:"
        '
        'txtPlayerName
        '
        Me.txtPlayerName.Location = New System.Drawing.Point(230, 42)
        Me.txtPlayerName.MaxLength = 15
        Me.txtPlayerName.Name = "txtPlayerName"
        Me.txtPlayerName.Size = New System.Drawing.Size(263, 22)
        Me.txtPlayerName.TabIndex = 1
        '
        'labPlayerType
        '
        Me.labPlayerType.AutoSize = True
        Me.labPlayerType.Location = New System.Drawing.Point(128, 75)
        Me.labPlayerType.Name = "labPlayerType"
        Me.labPlayerType.Size = New System.Drawing.Size(43, 16)
        Me.labPlayerType.TabIndex = 43
        Me.labPlayerType.Text = "Type:"
        '
        'cboPlayerType
        '
        Me.cboPlayerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlayerType.Items.AddRange(New Object() {"GK", "SW", "DF", "DF/A", "MF", "MF/A", "MF/D", "MF/G", "MF/A/D", "UT", "FW", "FWS", "FWT", "WG"})
        Me.cboPlayerType.Location = New System.Drawing.Point(230, 72)
        Me.cboPlayerType.Name = "cboPlayerType"
        Me.cboPlayerType.Size = New System.Drawing.Size(100, 24)
        Me.cboPlayerType.TabIndex = 2
        '
        'labPlayerCategory
        '
        Me.labPlayerCategory.AutoSize = True
        Me.labPlayerCategory.Location = New System.Drawing.Point(128, 105)
        Me.labPlayerCategory.Name = "labPlayerCategory"
        Me.labPlayerCategory.Size = New System.Drawing.Size(66, 16)
        Me.labPlayerCategory.TabIndex = 44
        Me.labPlayerCategory.Text = "Category:"
        '
        'cboPlayerCategory
        '
        Me.cboPlayerCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlayerCategory.Items.AddRange(New Object() {"---", "P/S"})
        Me.cboPlayerCategory.Location = New System.Drawing.Point(230, 102)
        Me.cboPlayerCategory.Name = "cboPlayerCategory"
        Me.cboPlayerCategory.Size = New System.Drawing.Size(100, 24)
        Me.cboPlayerCategory.TabIndex = 3
        '
        'labPlayerAge
        '
        Me.labPlayerAge.AutoSize = True
        Me.labPlayerAge.Location = New System.Drawing.Point(128, 135)
        Me.labPlayerAge.Name = "labPlayerAge"
        Me.labPlayerAge.Size = New System.Drawing.Size(36, 16)
        Me.labPlayerAge.TabIndex = 45
        Me.labPlayerAge.Text = "Age:"
        '
        'cboPlayerAge
        '
        Me.cboPlayerAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlayerAge.Location = New System.Drawing.Point(230, 132)
        Me.cboPlayerAge.Name = "cboPlayerAge"
        Me.cboPlayerAge.Size = New System.Drawing.Size(60, 24)
        Me.cboPlayerAge.TabIndex = 4
        '
        'labPlayerLevel
        '
        Me.labPlayerLevel.AutoSize = True
        Me.labPlayerLevel.Location = New System.Drawing.Point(323, 135)
        Me.labPlayerLevel.Name = "labPlayerLevel"
        Me.labPlayerLevel.Size = New System.Drawing.Size(45, 16)
        Me.labPlayerLevel.TabIndex = 46
        Me.labPlayerLevel.Text = "Level:"
        '
        'cboPlayerLevel
        '
        Me.cboPlayerLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlayerLevel.Location = New System.Drawing.Point(433, 132)
        Me.cboPlayerLevel.Name = "cboPlayerLevel"
        Me.cboPlayerLevel.Size = New System.Drawing.Size(60, 24)
        Me.cboPlayerLevel.TabIndex = 5
        '
        'chkStar
        '
        Me.chkStar.AutoSize = True
        Me.chkStar.Location = New System.Drawing.Point(230, 165)
        Me.chkStar.Name = "chkStar"
        Me.chkStar.Size = New System.Drawing.Size(52, 20)
        Me.chkStar.TabIndex = 6
        Me.chkStar.Text = "Star"
        Me.chkStar.UseVisualStyleBackColor = True
        '
        'labLastUpdated
        '
        Me.labLastUpdated.AutoSize = True
        Me.labLastUpdated.Location = New System.Drawing.Point(128, 195)
        Me.labLastUpdated.Name = "labLastUpdated"
        Me.labLastUpdated.Size = New System.Drawing.Size(88, 16)
        Me.labLastUpdated.TabIndex = 47
        Me.labLastUpdated.Text = "Last updated:"
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.Location = New System.Drawing.Point(230, 192)
        Me.txtLastUpdated.MaxLength = 4
        Me.txtLastUpdated.Name = "txtLastUpdated"
        Me.txtLastUpdated.Size = New System.Drawing.Size(60, 22)
        Me.txtLastUpdated.TabIndex = 7
        '
        'labLastSeen
        '
        Me.labLastSeen.AutoSize = True
        Me.labLastSeen.Location = New System.Drawing.Point(323, 195)
        Me.labLastSeen.Name = "labLastSeen"
        Me.labLastSeen.Size = New System.Drawing.Size(71, 16)
        Me.labLastSeen.TabIndex = 48
        Me.labLastSeen.Text = "Last seen:"
        '
        'txtLastSeen
        '
        Me.txtLastSeen.Location = New System.Drawing.Point(433, 192)
        Me.txtLastSeen.MaxLength = 4
        Me.txtLastSeen.Name = "txtLastSeen"
        Me.txtLastSeen.Size = New System.Drawing.Size(60, 22)
        Me.txtLastSeen.TabIndex = 8
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(16, 235)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(170, 60)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(323, 235)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(170, 60)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'fSSEditPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 307)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtLastSeen)
        Me.Controls.Add(Me.labLastSeen)
        Me.Controls.Add(Me.txtLastUpdated)
        Me.Controls.Add(Me.labLastUpdated)
        Me.Controls.Add(Me.chkStar)
        Me.Controls.Add(Me.cboPlayerLevel)
        Me.Controls.Add(Me.labPlayerLevel)
        Me.Controls.Add(Me.cboPlayerAge)
        Me.Controls.Add(Me.labPlayerAge)
        Me.Controls.Add(Me.cboPlayerCategory)
        Me.Controls.Add(Me.labPlayerCategory)
        Me.Controls.Add(Me.cboPlayerType)
        Me.Controls.Add(Me.labPlayerType)
        Me.Controls.Add(Me.txtPlayerName)
        Me.Controls.Add(Me.labPlayerName)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fSSEditPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fSSEditPlayer"
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents labTeam As Label
    Friend WithEvents cboTeam As ComboBox
    Friend WithEvents labPlayerName As Label
    Friend WithEvents txtPlayerName As TextBox
    Friend WithEvents labPlayerType As Label
    Friend WithEvents cboPlayerType As ComboBox
    Friend WithEvents labPlayerCategory As Label
    Friend WithEvents cboPlayerCategory As ComboBox
    Friend WithEvents labPlayerAge As Label
    Friend WithEvents cboPlayerAge As ComboBox
    Friend WithEvents labPlayerLevel As Label
    Friend WithEvents cboPlayerLevel As ComboBox
    Friend WithEvents chkStar As CheckBox
    Friend WithEvents labLastUpdated As Label
    Friend WithEvents txtLastUpdated As TextBox
    Friend WithEvents labLastSeen As Label
    Friend WithEvents txtLastSeen As TextBox
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdOk As Button
End Class

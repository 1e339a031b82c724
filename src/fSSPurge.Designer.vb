<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSSPurge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSSPurge))
        Me.cmdPurge = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labSession = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboWhat = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSeason = New System.Windows.Forms.ComboBox()
        Me.cboSession = New System.Windows.Forms.ComboBox()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPurge
        '
        Me.cmdPurge.Location = New System.Drawing.Point(461, 294)
        Me.cmdPurge.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPurge.Name = "cmdPurge"
        Me.cmdPurge.Size = New System.Drawing.Size(227, 74)
        Me.cmdPurge.TabIndex = 48
        Me.cmdPurge.Text = "&Purge"
        Me.cmdPurge.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(13, 294)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(227, 74)
        Me.cmdCancel.TabIndex = 47
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(138, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(550, 69)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(138, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(550, 29)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "CAUTION: This action cannot be undone."
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(14, 16)
        Me.picSuperSnooper.Margin = New System.Windows.Forms.Padding(5)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(116, 150)
        Me.picSuperSnooper.TabIndex = 46
        Me.picSuperSnooper.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(138, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(550, 28)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "CAUTION: Action will be applied to ALL teams in this LEAGUE."
        '
        'labSession
        '
        Me.labSession.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.labSession.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSession.Location = New System.Drawing.Point(12, 171)
        Me.labSession.Name = "labSession"
        Me.labSession.Size = New System.Drawing.Size(676, 27)
        Me.labSession.TabIndex = 50
        Me.labSession.Text = "Current Season/Session is xx/yy"
        Me.labSession.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Purge "
        '
        'cboWhat
        '
        Me.cboWhat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWhat.FormattingEnabled = True
        Me.cboWhat.Items.AddRange(New Object() {"all Players", "all Goalkeepers", "all Defenders", "all Midfielders", "all Forwards"})
        Me.cboWhat.Location = New System.Drawing.Point(65, 209)
        Me.cboWhat.Name = "cboWhat"
        Me.cboWhat.Size = New System.Drawing.Size(165, 24)
        Me.cboWhat.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(236, 212)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 16)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "who haven't been seen since "
        '
        'cboSeason
        '
        Me.cboSeason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeason.FormattingEnabled = True
        Me.cboSeason.Location = New System.Drawing.Point(425, 209)
        Me.cboSeason.Name = "cboSeason"
        Me.cboSeason.Size = New System.Drawing.Size(129, 24)
        Me.cboSeason.TabIndex = 54
        '
        'cboSession
        '
        Me.cboSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSession.FormattingEnabled = True
        Me.cboSession.Items.AddRange(New Object() {"Session 16", "Session 15", "Session 14", "Session 13", "Session 12", "Session 11", "Session 10", "Session 9", "Session 8", "Session 7", "Session 6", "Session 5", "Session 4", "Session 3", "Session 2", "Session 1", "Session 0"})
        Me.cboSession.Location = New System.Drawing.Point(560, 209)
        Me.cboSession.Name = "cboSession"
        Me.cboSession.Size = New System.Drawing.Size(129, 24)
        Me.cboSession.TabIndex = 55
        '
        'fSSPurge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 375)
        Me.Controls.Add(Me.cboSession)
        Me.Controls.Add(Me.cboSeason)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboWhat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.labSession)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdPurge)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fSSPurge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Purge Old Players"
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPurge As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents picSuperSnooper As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labSession As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboWhat As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSeason As System.Windows.Forms.ComboBox
    Friend WithEvents cboSession As System.Windows.Forms.ComboBox
End Class

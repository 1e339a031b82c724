<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSSGetSeason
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSSGetSeason))
        Me.labProblem = New System.Windows.Forms.Label
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox
        Me.labSeason = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.chkGoAway = New System.Windows.Forms.CheckBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtSession = New System.Windows.Forms.TextBox
        Me.labSession = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labProblem
        '
        Me.labProblem.Location = New System.Drawing.Point(117, 15)
        Me.labProblem.Name = "labProblem"
        Me.labProblem.Size = New System.Drawing.Size(254, 55)
        Me.labProblem.TabIndex = 45
        Me.labProblem.Text = "You have just loaded a new ShowMatch file and, unfortunately, I can't work out wh" & _
            "at season it is."
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackColor = System.Drawing.Color.Transparent
        Me.picSuperSnooper.BackgroundImage = Global.ShowMatch2.My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(16, 15)
        Me.picSuperSnooper.Margin = New System.Windows.Forms.Padding(4)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(94, 122)
        Me.picSuperSnooper.TabIndex = 43
        Me.picSuperSnooper.TabStop = False
        '
        'labSeason
        '
        Me.labSeason.AutoSize = True
        Me.labSeason.Location = New System.Drawing.Point(124, 115)
        Me.labSeason.Name = "labSeason"
        Me.labSeason.Size = New System.Drawing.Size(61, 16)
        Me.labSeason.TabIndex = 46
        Me.labSeason.Text = "Season: "
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(191, 115)
        Me.txtSeason.MaxLength = 2
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(81, 22)
        Me.txtSeason.TabIndex = 0
        '
        'chkGoAway
        '
        Me.chkGoAway.AutoSize = True
        Me.chkGoAway.Location = New System.Drawing.Point(16, 159)
        Me.chkGoAway.Name = "chkGoAway"
        Me.chkGoAway.Size = New System.Drawing.Size(315, 20)
        Me.chkGoAway.TabIndex = 1
        Me.chkGoAway.Text = "Just go away and stop asking me silly questions."
        Me.chkGoAway.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(239, 331)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(133, 52)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "Ok"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtSession
        '
        Me.txtSession.Location = New System.Drawing.Point(191, 87)
        Me.txtSession.MaxLength = 2
        Me.txtSession.Name = "txtSession"
        Me.txtSession.Size = New System.Drawing.Size(81, 22)
        Me.txtSession.TabIndex = 0
        Me.txtSession.Visible = False
        '
        'labSession
        '
        Me.labSession.AutoSize = True
        Me.labSession.Location = New System.Drawing.Point(124, 87)
        Me.labSession.Name = "labSession"
        Me.labSession.Size = New System.Drawing.Size(60, 16)
        Me.labSession.TabIndex = 48
        Me.labSession.Text = "Session:"
        Me.labSession.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(16, 194)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 123)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'fSSGetSeason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 395)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSession)
        Me.Controls.Add(Me.labSession)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkGoAway)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.labSeason)
        Me.Controls.Add(Me.labProblem)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fSSGetSeason"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SuperSnooper needs your help"
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSuperSnooper As System.Windows.Forms.PictureBox
    Friend WithEvents labProblem As System.Windows.Forms.Label
    Friend WithEvents labSeason As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents chkGoAway As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents txtSession As System.Windows.Forms.TextBox
    Friend WithEvents labSession As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

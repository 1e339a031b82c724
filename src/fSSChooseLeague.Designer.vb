<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fSSChooseLeague
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSSChooseLeague))
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.cboLeague = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.picStats = New System.Windows.Forms.PictureBox()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(16, 15)
        Me.picSuperSnooper.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(141, 130)
        Me.picSuperSnooper.TabIndex = 40
        Me.picSuperSnooper.TabStop = False
        Me.picSuperSnooper.Visible = False
        '
        'cboLeague
        '
        Me.cboLeague.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeague.FormattingEnabled = True
        Me.cboLeague.Location = New System.Drawing.Point(177, 50)
        Me.cboLeague.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboLeague.Name = "cboLeague"
        Me.cboLeague.Size = New System.Drawing.Size(325, 24)
        Me.cboLeague.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(174, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 16)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Please choose league..."
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(332, 99)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(170, 47)
        Me.cmdOk.TabIndex = 43
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'picStats
        '
        Me.picStats.BackColor = System.Drawing.Color.Transparent
        Me.picStats.BackgroundImage = CType(resources.GetObject("picStats.BackgroundImage"), System.Drawing.Image)
        Me.picStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picStats.InitialImage = CType(resources.GetObject("picStats.InitialImage"), System.Drawing.Image)
        Me.picStats.Location = New System.Drawing.Point(12, 15)
        Me.picStats.Name = "picStats"
        Me.picStats.Size = New System.Drawing.Size(144, 131)
        Me.picStats.TabIndex = 44
        Me.picStats.TabStop = False
        Me.picStats.Visible = False
        '
        'fSSChooseLeague
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 158)
        Me.Controls.Add(Me.picStats)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLeague)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "fSSChooseLeague"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose league..."
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents cboLeague As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdOk As Button
    Friend WithEvents picStats As PictureBox
End Class

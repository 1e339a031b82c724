<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSSNotes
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtManager = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Supersnooper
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Manager:"
        '
        'txtManager
        '
        Me.txtManager.Location = New System.Drawing.Point(199, 51)
        Me.txtManager.Name = "txtManager"
        Me.txtManager.Size = New System.Drawing.Size(294, 22)
        Me.txtManager.TabIndex = 42
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(16, 115)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(477, 144)
        Me.txtNotes.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 16)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Notes..."
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(16, 299)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(170, 60)
        Me.cmdCancel.TabIndex = 45
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(323, 299)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(170, 60)
        Me.cmdOk.TabIndex = 45
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(19, 266)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 20)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Note: Press <Ctrl> <Enter> to create new lines"
        '
        'fSSNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 364)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtManager)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fSSNotes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fSSNotes"
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents labTeam As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtManager As TextBox
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdOk As Button
    Friend WithEvents Label1 As Label
End Class

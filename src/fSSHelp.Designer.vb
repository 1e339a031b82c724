<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSSHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fSSHelp))
        Me.picSuperSnooper = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSuperSnooper
        '
        Me.picSuperSnooper.BackgroundImage = My.Resources.Resources.Wadders
        Me.picSuperSnooper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSuperSnooper.Location = New System.Drawing.Point(18, 18)
        Me.picSuperSnooper.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.picSuperSnooper.Name = "picSuperSnooper"
        Me.picSuperSnooper.Size = New System.Drawing.Size(77, 75)
        Me.picSuperSnooper.TabIndex = 40
        Me.picSuperSnooper.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(103, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(937, 51)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "SuperSnooper is the new addition to your management team. He will carefully read " &
    "every file in the ShowMatch zip and record all the details he finds about your op" &
    "ponents' players. "
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(107, 69)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(933, 24)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "There are five ways that SuperSnooper can discover a player..."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(149, 93)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(887, 24)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "1) The player appears in an international Squad"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(149, 117)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(891, 24)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "2) The player appears in a REP Squad"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(149, 141)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(891, 24)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "3) A team wins the player in an auction"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(149, 165)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(891, 24)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "4) A player is transferred between teams"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(149, 189)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(891, 24)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "5) You manually enter a player details"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(14, 222)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1026, 67)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(14, 299)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1026, 48)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "If you scout an opponent then you can add players manually so that  SuperSnooper " &
    "is alerted to these players. Additionally, you can also add your own notes to fl" &
    "ag that a player is still active."
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 360)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1026, 87)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(14, 458)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1026, 90)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = resources.GetString("Label11.Text")
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(894, 624)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(146, 52)
        Me.cmdOK.TabIndex = 52
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(15, 559)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1026, 48)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'fSSHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1053, 688)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSuperSnooper)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "fSSHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SuperSnooper Help"
        CType(Me.picSuperSnooper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picSuperSnooper As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmdOK As Button
    Friend WithEvents Label12 As Label
End Class

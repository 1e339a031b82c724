<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fFiles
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabResults = New System.Windows.Forms.TabPage()
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.labResults = New System.Windows.Forms.Label()
        Me.tabTable = New System.Windows.Forms.TabPage()
        Me.txtTable = New System.Windows.Forms.TextBox()
        Me.tabShowmatch = New System.Windows.Forms.TabPage()
        Me.txtShowMatch = New System.Windows.Forms.TextBox()
        Me.tabTransfers = New System.Windows.Forms.TabPage()
        Me.txtTransfers = New System.Windows.Forms.TextBox()
        Me.tabAuction = New System.Windows.Forms.TabPage()
        Me.txtAuction = New System.Windows.Forms.TextBox()
        Me.tabRoller = New System.Windows.Forms.TabPage()
        Me.txtRoller = New System.Windows.Forms.TextBox()
        Me.tabUnsold = New System.Windows.Forms.TabPage()
        Me.txtUnsold = New System.Windows.Forms.TextBox()
        Me.tabStats = New System.Windows.Forms.TabPage()
        Me.txtStats = New System.Windows.Forms.TextBox()
        Me.tabSuspensions = New System.Windows.Forms.TabPage()
        Me.txtSuspensions = New System.Windows.Forms.TextBox()
        Me.tabHighScorers = New System.Windows.Forms.TabPage()
        Me.txtHighScorers = New System.Windows.Forms.TextBox()
        Me.tabExpired = New System.Windows.Forms.TabPage()
        Me.txtExpired = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tabResults.SuspendLayout()
        Me.tabTable.SuspendLayout()
        Me.tabShowmatch.SuspendLayout()
        Me.tabTransfers.SuspendLayout()
        Me.tabAuction.SuspendLayout()
        Me.tabRoller.SuspendLayout()
        Me.tabUnsold.SuspendLayout()
        Me.tabStats.SuspendLayout()
        Me.tabSuspensions.SuspendLayout()
        Me.tabHighScorers.SuspendLayout()
        Me.tabExpired.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Controls.Add(Me.tabResults)
        Me.TabControl1.Controls.Add(Me.tabTable)
        Me.TabControl1.Controls.Add(Me.tabShowmatch)
        Me.TabControl1.Controls.Add(Me.tabTransfers)
        Me.TabControl1.Controls.Add(Me.tabAuction)
        Me.TabControl1.Controls.Add(Me.tabRoller)
        Me.TabControl1.Controls.Add(Me.tabUnsold)
        Me.TabControl1.Controls.Add(Me.tabStats)
        Me.TabControl1.Controls.Add(Me.tabSuspensions)
        Me.TabControl1.Controls.Add(Me.tabHighScorers)
        Me.TabControl1.Controls.Add(Me.tabExpired)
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
        Me.TabControl1.TabIndex = 0
        '
        'tabResults
        '
        Me.tabResults.Controls.Add(Me.txtResults)
        Me.tabResults.Controls.Add(Me.labResults)
        Me.tabResults.Location = New System.Drawing.Point(124, 4)
        Me.tabResults.Margin = New System.Windows.Forms.Padding(4)
        Me.tabResults.Name = "tabResults"
        Me.tabResults.Padding = New System.Windows.Forms.Padding(4)
        Me.tabResults.Size = New System.Drawing.Size(1233, 737)
        Me.tabResults.TabIndex = 0
        Me.tabResults.Text = "Results"
        Me.tabResults.UseVisualStyleBackColor = True
        '
        'txtResults
        '
        Me.txtResults.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.Location = New System.Drawing.Point(7, 7)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(1219, 723)
        Me.txtResults.TabIndex = 3
        '
        'labResults
        '
        Me.labResults.Location = New System.Drawing.Point(17, 16)
        Me.labResults.Name = "labResults"
        Me.labResults.Size = New System.Drawing.Size(20, 23)
        Me.labResults.TabIndex = 0
        '
        'tabTable
        '
        Me.tabTable.Controls.Add(Me.txtTable)
        Me.tabTable.Location = New System.Drawing.Point(124, 4)
        Me.tabTable.Margin = New System.Windows.Forms.Padding(4)
        Me.tabTable.Name = "tabTable"
        Me.tabTable.Padding = New System.Windows.Forms.Padding(4)
        Me.tabTable.Size = New System.Drawing.Size(1233, 737)
        Me.tabTable.TabIndex = 1
        Me.tabTable.Text = "League Tables"
        Me.tabTable.UseVisualStyleBackColor = True
        '
        'txtTable
        '
        Me.txtTable.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTable.Location = New System.Drawing.Point(7, 7)
        Me.txtTable.Multiline = True
        Me.txtTable.Name = "txtTable"
        Me.txtTable.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTable.Size = New System.Drawing.Size(1219, 723)
        Me.txtTable.TabIndex = 4
        '
        'tabShowmatch
        '
        Me.tabShowmatch.Controls.Add(Me.txtShowMatch)
        Me.tabShowmatch.Location = New System.Drawing.Point(124, 4)
        Me.tabShowmatch.Margin = New System.Windows.Forms.Padding(4)
        Me.tabShowmatch.Name = "tabShowmatch"
        Me.tabShowmatch.Size = New System.Drawing.Size(1233, 737)
        Me.tabShowmatch.TabIndex = 8
        Me.tabShowmatch.Text = "Raw ShowMatch"
        Me.tabShowmatch.UseVisualStyleBackColor = True
        '
        'txtShowMatch
        '
        Me.txtShowMatch.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowMatch.Location = New System.Drawing.Point(7, 7)
        Me.txtShowMatch.Multiline = True
        Me.txtShowMatch.Name = "txtShowMatch"
        Me.txtShowMatch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShowMatch.Size = New System.Drawing.Size(1219, 723)
        Me.txtShowMatch.TabIndex = 4
        '
        'tabTransfers
        '
        Me.tabTransfers.Controls.Add(Me.txtTransfers)
        Me.tabTransfers.Location = New System.Drawing.Point(124, 4)
        Me.tabTransfers.Margin = New System.Windows.Forms.Padding(4)
        Me.tabTransfers.Name = "tabTransfers"
        Me.tabTransfers.Size = New System.Drawing.Size(1233, 737)
        Me.tabTransfers.TabIndex = 2
        Me.tabTransfers.Text = "Transfer News"
        Me.tabTransfers.UseVisualStyleBackColor = True
        '
        'txtTransfers
        '
        Me.txtTransfers.Location = New System.Drawing.Point(7, 7)
        Me.txtTransfers.Multiline = True
        Me.txtTransfers.Name = "txtTransfers"
        Me.txtTransfers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransfers.Size = New System.Drawing.Size(1219, 723)
        Me.txtTransfers.TabIndex = 4
        '
        'tabAuction
        '
        Me.tabAuction.Controls.Add(Me.txtAuction)
        Me.tabAuction.Location = New System.Drawing.Point(124, 4)
        Me.tabAuction.Margin = New System.Windows.Forms.Padding(4)
        Me.tabAuction.Name = "tabAuction"
        Me.tabAuction.Size = New System.Drawing.Size(1233, 737)
        Me.tabAuction.TabIndex = 3
        Me.tabAuction.Text = "Auction results"
        Me.tabAuction.UseVisualStyleBackColor = True
        '
        'txtAuction
        '
        Me.txtAuction.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuction.Location = New System.Drawing.Point(7, 7)
        Me.txtAuction.Multiline = True
        Me.txtAuction.Name = "txtAuction"
        Me.txtAuction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAuction.Size = New System.Drawing.Size(1219, 723)
        Me.txtAuction.TabIndex = 4
        '
        'tabRoller
        '
        Me.tabRoller.Controls.Add(Me.txtRoller)
        Me.tabRoller.Location = New System.Drawing.Point(124, 4)
        Me.tabRoller.Name = "tabRoller"
        Me.tabRoller.Size = New System.Drawing.Size(1233, 737)
        Me.tabRoller.TabIndex = 9
        Me.tabRoller.Text = "Rolling Auction"
        Me.tabRoller.UseVisualStyleBackColor = True
        '
        'txtRoller
        '
        Me.txtRoller.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoller.Location = New System.Drawing.Point(7, 7)
        Me.txtRoller.Multiline = True
        Me.txtRoller.Name = "txtRoller"
        Me.txtRoller.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRoller.Size = New System.Drawing.Size(1219, 723)
        Me.txtRoller.TabIndex = 4
        '
        'tabUnsold
        '
        Me.tabUnsold.Controls.Add(Me.txtUnsold)
        Me.tabUnsold.Location = New System.Drawing.Point(124, 4)
        Me.tabUnsold.Name = "tabUnsold"
        Me.tabUnsold.Size = New System.Drawing.Size(1233, 737)
        Me.tabUnsold.TabIndex = 10
        Me.tabUnsold.Text = "Auction Unsold"
        Me.tabUnsold.UseVisualStyleBackColor = True
        '
        'txtUnsold
        '
        Me.txtUnsold.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnsold.Location = New System.Drawing.Point(7, 7)
        Me.txtUnsold.Multiline = True
        Me.txtUnsold.Name = "txtUnsold"
        Me.txtUnsold.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUnsold.Size = New System.Drawing.Size(1219, 723)
        Me.txtUnsold.TabIndex = 5
        '
        'tabStats
        '
        Me.tabStats.Controls.Add(Me.txtStats)
        Me.tabStats.Location = New System.Drawing.Point(124, 4)
        Me.tabStats.Margin = New System.Windows.Forms.Padding(4)
        Me.tabStats.Name = "tabStats"
        Me.tabStats.Size = New System.Drawing.Size(1233, 737)
        Me.tabStats.TabIndex = 4
        Me.tabStats.Text = "Manager Stats"
        Me.tabStats.UseVisualStyleBackColor = True
        '
        'txtStats
        '
        Me.txtStats.Location = New System.Drawing.Point(7, 7)
        Me.txtStats.Multiline = True
        Me.txtStats.Name = "txtStats"
        Me.txtStats.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStats.Size = New System.Drawing.Size(1219, 723)
        Me.txtStats.TabIndex = 4
        '
        'tabSuspensions
        '
        Me.tabSuspensions.Controls.Add(Me.txtSuspensions)
        Me.tabSuspensions.Location = New System.Drawing.Point(124, 4)
        Me.tabSuspensions.Margin = New System.Windows.Forms.Padding(4)
        Me.tabSuspensions.Name = "tabSuspensions"
        Me.tabSuspensions.Size = New System.Drawing.Size(1233, 737)
        Me.tabSuspensions.TabIndex = 5
        Me.tabSuspensions.Text = "Suspensions"
        Me.tabSuspensions.UseVisualStyleBackColor = True
        '
        'txtSuspensions
        '
        Me.txtSuspensions.Location = New System.Drawing.Point(7, 7)
        Me.txtSuspensions.Multiline = True
        Me.txtSuspensions.Name = "txtSuspensions"
        Me.txtSuspensions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSuspensions.Size = New System.Drawing.Size(1219, 723)
        Me.txtSuspensions.TabIndex = 4
        '
        'tabHighScorers
        '
        Me.tabHighScorers.Controls.Add(Me.txtHighScorers)
        Me.tabHighScorers.Location = New System.Drawing.Point(124, 4)
        Me.tabHighScorers.Margin = New System.Windows.Forms.Padding(4)
        Me.tabHighScorers.Name = "tabHighScorers"
        Me.tabHighScorers.Size = New System.Drawing.Size(1233, 737)
        Me.tabHighScorers.TabIndex = 6
        Me.tabHighScorers.Text = "High Scorers"
        Me.tabHighScorers.UseVisualStyleBackColor = True
        '
        'txtHighScorers
        '
        Me.txtHighScorers.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighScorers.Location = New System.Drawing.Point(7, 7)
        Me.txtHighScorers.Multiline = True
        Me.txtHighScorers.Name = "txtHighScorers"
        Me.txtHighScorers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHighScorers.Size = New System.Drawing.Size(1219, 723)
        Me.txtHighScorers.TabIndex = 4
        '
        'tabExpired
        '
        Me.tabExpired.Controls.Add(Me.txtExpired)
        Me.tabExpired.Location = New System.Drawing.Point(124, 4)
        Me.tabExpired.Margin = New System.Windows.Forms.Padding(4)
        Me.tabExpired.Name = "tabExpired"
        Me.tabExpired.Size = New System.Drawing.Size(1233, 737)
        Me.tabExpired.TabIndex = 7
        Me.tabExpired.Text = "Expired Contracts"
        Me.tabExpired.UseVisualStyleBackColor = True
        '
        'txtExpired
        '
        Me.txtExpired.Location = New System.Drawing.Point(7, 7)
        Me.txtExpired.Multiline = True
        Me.txtExpired.Name = "txtExpired"
        Me.txtExpired.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExpired.Size = New System.Drawing.Size(1219, 723)
        Me.txtExpired.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1197, 768)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(184, 60)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'fFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1394, 841)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View Text Files"
        Me.TabControl1.ResumeLayout(False)
        Me.tabResults.ResumeLayout(False)
        Me.tabResults.PerformLayout()
        Me.tabTable.ResumeLayout(False)
        Me.tabTable.PerformLayout()
        Me.tabShowmatch.ResumeLayout(False)
        Me.tabShowmatch.PerformLayout()
        Me.tabTransfers.ResumeLayout(False)
        Me.tabTransfers.PerformLayout()
        Me.tabAuction.ResumeLayout(False)
        Me.tabAuction.PerformLayout()
        Me.tabRoller.ResumeLayout(False)
        Me.tabRoller.PerformLayout()
        Me.tabUnsold.ResumeLayout(False)
        Me.tabUnsold.PerformLayout()
        Me.tabStats.ResumeLayout(False)
        Me.tabStats.PerformLayout()
        Me.tabSuspensions.ResumeLayout(False)
        Me.tabSuspensions.PerformLayout()
        Me.tabHighScorers.ResumeLayout(False)
        Me.tabHighScorers.PerformLayout()
        Me.tabExpired.ResumeLayout(False)
        Me.tabExpired.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents tabResults As TabPage
    Friend WithEvents tabTable As TabPage
    Friend WithEvents tabShowmatch As TabPage
    Friend WithEvents tabTransfers As TabPage
    Friend WithEvents tabAuction As TabPage
    Friend WithEvents tabStats As TabPage
    Friend WithEvents tabSuspensions As TabPage
    Friend WithEvents tabHighScorers As TabPage
    Friend WithEvents tabExpired As TabPage
    Friend WithEvents btnClose As Button
    Friend WithEvents labResults As Label
    Friend WithEvents txtResults As TextBox
    Friend WithEvents txtTable As TextBox
    Friend WithEvents txtShowMatch As TextBox
    Friend WithEvents txtTransfers As TextBox
    Friend WithEvents txtAuction As TextBox
    Friend WithEvents txtStats As TextBox
    Friend WithEvents txtSuspensions As TextBox
    Friend WithEvents txtHighScorers As TextBox
    Friend WithEvents txtExpired As TextBox
    Friend WithEvents tabRoller As TabPage
    Friend WithEvents txtRoller As TextBox
    Friend WithEvents tabUnsold As TabPage
    Friend WithEvents txtUnsold As TextBox
End Class

''' <summary>
''' Add/edit player dialog. The callers fill the boxes before ShowDialog and read them after it,
''' so the age and level lists are filled here, before their FindString runs.
''' </summary>
Public Class fSSEditPlayer

    Public Sub New()
        InitializeComponent()
        ' Numbers of up to two digits, unpadded and ascending, so that the callers' FindString of
        ' "5" finds "5" before "50". The parsers read age from two characters and treat 0 and 99
        ' as no age; a level of 0 is what a row without a rating leaves, and one over 12 makes a
        ' star.
        For iCount As Integer = 1 To 98
            cboPlayerAge.Items.Add(Format(iCount, "0"))
        Next
        For iCount As Integer = 0 To 99
            cboPlayerLevel.Items.Add(Format(iCount, "0"))
        Next
        ' "---" is what the parsers store for no category, so a new player starts with it.
        cboPlayerCategory.SelectedIndex = 0
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Tag = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' The callers save what they read without checking it, so a blank name or a list left
        ' without a choice is refused here rather than stored as an empty text or a 0.
        txtPlayerName.Text = Trim(txtPlayerName.Text)
        If Len(txtPlayerName.Text) = 0 Then
            MsgBox("Please key the player's name.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
            txtPlayerName.Focus()
            Exit Sub
        End If
        For Each cboList As ComboBox In {cboTeam, cboPlayerType, cboPlayerCategory, cboPlayerAge, cboPlayerLevel}
            If cboList.SelectedIndex = -1 Then
                MsgBox("Please choose an entry in every list.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Functions.sProgTitle)
                cboList.Focus()
                Exit Sub
            End If
        Next

        ' DialogResult ends the dialog without disposing it, so the caller can still read Tag and the
        ' fields.
        Me.Tag = "OK"
        Me.DialogResult = DialogResult.OK
    End Sub
End Class

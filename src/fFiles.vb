Public Class fFiles

    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim g As Graphics
        Dim tabCtl As TabControl
        Dim tstr As String
        Dim xPos As Integer
        Dim yPos As Integer
        Dim sz As SizeF

        tabCtl = DirectCast(sender, TabControl)
        g = e.Graphics
        tstr = tabCtl.TabPages(e.Index).Text

        sz = g.MeasureString(tstr, tabCtl.Font)
        xPos = e.Bounds.Left + 6
        ' Centres the text vertically: a 30-pixel tab with 16-pixel text draws at Top + 7.
        yPos = CInt(e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2)
        ' Selection is checked before Enabled, so a selected tab is drawn blue even if it is
        ' disabled.
        If tabCtl.SelectedIndex = e.Index Then
            g.DrawString(tstr, tabCtl.Font, Brushes.Blue, xPos, yPos)
        Else
            If tabCtl.TabPages(e.Index).Enabled Then
                g.DrawString(tstr, tabCtl.Font, Brushes.Black, xPos, yPos)
            Else
                g.DrawString(tstr, tabCtl.Font, Brushes.Silver, xPos, yPos)
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Ending the dialog through DialogResult hides it without disposing it, so this instance and
        ' its text stay for the next Show (Hide would leave its owner disabled under Mono).
        Me.DialogResult = DialogResult.OK
    End Sub
End Class

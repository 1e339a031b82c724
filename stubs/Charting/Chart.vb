' Stand-in for the framework's Chart control (Mono ships only a shell of it). It keeps the chart
' areas, series, legends and titles that are set and paints them plainly: titles at the top, a
' line of legend names, and in each chart area one bar per point with its label and its value.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly cBarColour As Color = Color.SteelBlue
        Private lInitialising As Boolean

        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Titles As ChartNamedElementCollection(Of Title)
        ''' <summary>Solid draws a black border BorderlineWidth wide round the chart.</summary>
        Public Property BorderlineDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderlineWidth As Integer = 1

        Public Sub New()
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Series = New SeriesCollection(Me)
            Titles = New ChartNamedElementCollection(Of Title)(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        ''' <summary>The designer's settings between BeginInit and EndInit cause one repaint.</summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            lInitialising = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            lInitialising = False
            Invalidate()
        End Sub

        ''' <summary>Called by the collections whenever series or points change.</summary>
        Friend Sub Repaint()
            If Not lInitialising Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gGraphics As Graphics = e.Graphics
            Dim rChart As Rectangle = ClientRectangle

            If BorderlineDashStyle = ChartDashStyle.Solid AndAlso BorderlineWidth > 0 Then
                Using pBorder As New Pen(Color.Black, BorderlineWidth)
                    pBorder.Alignment = Drawing2D.PenAlignment.Inset
                    gGraphics.DrawRectangle(pBorder, rChart.X, rChart.Y, rChart.Width - 1, rChart.Height - 1)
                End Using
                rChart.Inflate(-BorderlineWidth, -BorderlineWidth)
            End If
            rChart.Inflate(-4, -4)

            Dim sngTop As Single = rChart.Top
            For Each oTitle As Title In Titles
                Dim fTitle As Font = If(oTitle.Font, Font)
                Dim szTitle As SizeF = gGraphics.MeasureString(oTitle.Text, fTitle)
                gGraphics.DrawString(oTitle.Text, fTitle, Brushes.Black, rChart.Left + (rChart.Width - szTitle.Width) / 2, sngTop)
                sngTop += szTitle.Height
            Next

            ' A series with no legend named belongs to the first legend.
            For Each oLegend As Legend In Legends
                If oLegend.Enabled Then
                    Dim sngLeft As Single = rChart.Left
                    For Each oSeries As Charting.Series In Series
                        If oSeries.Legend = oLegend.Name OrElse (oSeries.Legend = "" AndAlso oLegend Is Legends(0)) Then
                            Using bSeries As New SolidBrush(SeriesColour(oSeries))
                                gGraphics.FillRectangle(bSeries, sngLeft, sngTop + (Font.Height - 10) / 2.0F, 10.0F, 10.0F)
                            End Using
                            gGraphics.DrawString(oSeries.Name, Font, Brushes.Black, sngLeft + 12, sngTop)
                            sngLeft += 12 + gGraphics.MeasureString(oSeries.Name, Font).Width + 12
                        End If
                    Next
                    sngTop += Font.Height + 2
                End If
            Next

            ' Chart areas share what is left, one under the other.
            If ChartAreas.Count = 0 Then Exit Sub
            Dim sngAreaHeight As Single = (rChart.Bottom - sngTop) / ChartAreas.Count
            For iArea As Integer = 0 To ChartAreas.Count - 1
                PaintArea(gGraphics, ChartAreas(iArea), New RectangleF(rChart.Left, sngTop + iArea * sngAreaHeight, rChart.Width, sngAreaHeight))
            Next
        End Sub

        ''' <summary>
        ''' Draws the series of one chart area as bars: across the area for Bar and Doughnut, with
        ''' the first point at the bottom, and upwards for Column, with the first point at the left.
        ''' The first series' type decides. Points with the same index share a row or column, one bar
        ''' per series, e.g. a team's shots, shots on target and goals side by side. The bars are
        ''' scaled to the largest value, and each has its value written at its end.
        ''' </summary>
        Private Sub PaintArea(gGraphics As Graphics, oArea As ChartArea, rArea As RectangleF)
            If oArea.BackColor.A > 0 Then
                Using bBack As New SolidBrush(oArea.BackColor)
                    gGraphics.FillRectangle(bBack, rArea)
                End Using
            End If

            ' A series with no chart area named is drawn in the first one.
            Dim lstSeries As New List(Of Charting.Series)
            Dim iPoints As Integer = 0
            Dim dMax As Double = 0
            For Each oSeries As Charting.Series In Series
                If oSeries.ChartArea = oArea.Name OrElse (oSeries.ChartArea = "" AndAlso oArea Is ChartAreas(0)) Then
                    lstSeries.Add(oSeries)
                    iPoints = Math.Max(iPoints, oSeries.Points.lstPoints.Count)
                    For Each oPoint As DataPoint In oSeries.Points.lstPoints
                        dMax = Math.Max(dMax, oPoint.dValue)
                    Next
                End If
            Next
            If dMax <= 0 Then dMax = 1
            Dim lColumns As Boolean = lstSeries.Count > 0 AndAlso lstSeries(0).ChartType = SeriesChartType.Column

            ' The axis along the bottom has its title under the bars, the one at the left has its
            ' title written upwards beside them.
            Dim oBottomAxis As Axis = If(lColumns, oArea.AxisX, oArea.AxisY)
            Dim oLeftAxis As Axis = If(lColumns, oArea.AxisY, oArea.AxisX)
            Dim rPlot As RectangleF = rArea
            If oBottomAxis.Title <> "" Then
                Dim fAxis As Font = If(oBottomAxis.TitleFont, Font)
                Dim szAxis As SizeF = gGraphics.MeasureString(oBottomAxis.Title, fAxis)
                gGraphics.DrawString(oBottomAxis.Title, fAxis, Brushes.Black, rPlot.Left + (rPlot.Width - szAxis.Width) / 2, rPlot.Bottom - szAxis.Height)
                rPlot.Height -= szAxis.Height + 2
            End If
            If oLeftAxis.Title <> "" Then
                Dim fAxis As Font = If(oLeftAxis.TitleFont, Font)
                Dim szAxis As SizeF = gGraphics.MeasureString(oLeftAxis.Title, fAxis)
                DrawTurned(gGraphics, oLeftAxis.Title, fAxis, rPlot.Left + szAxis.Height / 2, rPlot.Top + rPlot.Height / 2, -90)
                rPlot.X += szAxis.Height + 2
                rPlot.Width -= szAxis.Height + 2
            End If
            If iPoints = 0 Then Exit Sub

            ' Each point is labelled with the first label found at its index.
            Dim fLabel As Font = If(oArea.AxisX.LabelStyle.Font, Font)
            Dim iAngle As Integer = oArea.AxisX.LabelStyle.Angle
            Dim asLabels(iPoints - 1) As String
            Dim sngLabelSize As Single = 0
            Dim sngValueSize As Single = 0
            For iPoint As Integer = 0 To iPoints - 1
                For Each oSeries As Charting.Series In lstSeries
                    If iPoint < oSeries.Points.lstPoints.Count Then
                        If asLabels(iPoint) Is Nothing Then asLabels(iPoint) = oSeries.Points.lstPoints(iPoint).sLabel
                        Dim szValue As SizeF = gGraphics.MeasureString(oSeries.Points.lstPoints(iPoint).dValue.ToString, If(oSeries.Font, Font))
                        sngValueSize = Math.Max(sngValueSize, If(lColumns, szValue.Height, szValue.Width))
                    End If
                Next
                sngLabelSize = Math.Max(sngLabelSize, LabelExtent(gGraphics, asLabels(iPoint), fLabel, If(lColumns, iAngle, 90)))
            Next

            Dim sngBand As Single = If(lColumns, rPlot.Width, rPlot.Height) / iPoints
            Dim sngSlot As Single = sngBand / lstSeries.Count
            If lColumns Then
                Dim sngBase As Single = rPlot.Bottom - sngLabelSize - 2
                Dim sngLength As Single = sngBase - rPlot.Top - sngValueSize
                gGraphics.DrawLine(Pens.Black, rPlot.Left, sngBase, rPlot.Right, sngBase)
                For iPoint As Integer = 0 To iPoints - 1
                    Dim sngBandStart As Single = rPlot.Left + iPoint * sngBand
                    DrawTurned(gGraphics, asLabels(iPoint), fLabel, sngBandStart + sngBand / 2, sngBase + 2 + LabelExtent(gGraphics, asLabels(iPoint), fLabel, iAngle) / 2, iAngle)
                    For iSeries As Integer = 0 To lstSeries.Count - 1
                        If iPoint < lstSeries(iSeries).Points.lstPoints.Count Then
                            Dim oPoint As DataPoint = lstSeries(iSeries).Points.lstPoints(iPoint)
                            Dim sngBar As Single = CSng(Math.Max(0, oPoint.dValue) / dMax * sngLength)
                            Dim sngSlotStart As Single = sngBandStart + iSeries * sngSlot
                            Using bSeries As New SolidBrush(SeriesColour(lstSeries(iSeries)))
                                gGraphics.FillRectangle(bSeries, sngSlotStart + sngSlot * 0.1F, sngBase - sngBar, sngSlot * 0.8F, sngBar)
                            End Using
                            Dim fValue As Font = If(lstSeries(iSeries).Font, Font)
                            Dim szValue As SizeF = gGraphics.MeasureString(oPoint.dValue.ToString, fValue)
                            gGraphics.DrawString(oPoint.dValue.ToString, fValue, Brushes.Black, sngSlotStart + (sngSlot - szValue.Width) / 2, sngBase - sngBar - szValue.Height)
                        End If
                    Next
                Next
            Else
                Dim sngBase As Single = rPlot.Left + sngLabelSize + 2
                Dim sngLength As Single = rPlot.Right - sngBase - sngValueSize - 1
                gGraphics.DrawLine(Pens.Black, sngBase, rPlot.Top, sngBase, rPlot.Bottom)
                For iPoint As Integer = 0 To iPoints - 1
                    Dim sngBandStart As Single = rPlot.Bottom - (iPoint + 1) * sngBand
                    Dim szLabel As SizeF = gGraphics.MeasureString(asLabels(iPoint), fLabel)
                    gGraphics.DrawString(asLabels(iPoint), fLabel, Brushes.Black, sngBase - 2 - szLabel.Width, sngBandStart + (sngBand - szLabel.Height) / 2)
                    For iSeries As Integer = 0 To lstSeries.Count - 1
                        If iPoint < lstSeries(iSeries).Points.lstPoints.Count Then
                            Dim oPoint As DataPoint = lstSeries(iSeries).Points.lstPoints(iPoint)
                            Dim sngBar As Single = CSng(Math.Max(0, oPoint.dValue) / dMax * sngLength)
                            Dim sngSlotStart As Single = sngBandStart + iSeries * sngSlot
                            Using bSeries As New SolidBrush(SeriesColour(lstSeries(iSeries)))
                                gGraphics.FillRectangle(bSeries, sngBase, sngSlotStart + sngSlot * 0.1F, sngBar, sngSlot * 0.8F)
                            End Using
                            Dim fValue As Font = If(lstSeries(iSeries).Font, Font)
                            Dim szValue As SizeF = gGraphics.MeasureString(oPoint.dValue.ToString, fValue)
                            gGraphics.DrawString(oPoint.dValue.ToString, fValue, Brushes.Black, sngBase + sngBar + 1, sngSlotStart + (sngSlot - szValue.Height) / 2)
                        End If
                    Next
                Next
            End If
        End Sub

        Private Function SeriesColour(oSeries As Charting.Series) As Color
            If oSeries.Color.IsEmpty Then Return cBarColour
            Return oSeries.Color
        End Function

        ''' <summary>
        ''' Room a label takes across the axis when turned by iAngle degrees, e.g. its full width
        ''' at -90 and its height at 0.
        ''' </summary>
        Private Function LabelExtent(gGraphics As Graphics, sText As String, fFont As Font, iAngle As Integer) As Single
            Dim szText As SizeF = gGraphics.MeasureString(sText, fFont)
            Dim dRadians As Double = iAngle * Math.PI / 180
            Return CSng(Math.Abs(szText.Width * Math.Sin(dRadians)) + Math.Abs(szText.Height * Math.Cos(dRadians)))
        End Function

        ''' <summary>Writes sText turned by iAngle degrees with its middle at (sngX, sngY).</summary>
        Private Sub DrawTurned(gGraphics As Graphics, sText As String, fFont As Font, sngX As Single, sngY As Single, iAngle As Integer)
            Dim oState As Drawing2D.GraphicsState = gGraphics.Save()
            Dim szText As SizeF = gGraphics.MeasureString(sText, fFont)
            gGraphics.TranslateTransform(sngX, sngY)
            gGraphics.RotateTransform(iAngle)
            gGraphics.DrawString(sText, fFont, Brushes.Black, -szText.Width / 2, -szText.Height / 2)
            gGraphics.Restore(oState)
        End Sub
    End Class

End Namespace

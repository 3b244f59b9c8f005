' Part of the stand-in for System.Windows.Forms.DataVisualization.Charting (see Chart.vb): the plain
' painting. Titles go on top, a legend (the series shown in it) on the right, and each chart area gets an
' equal band below. Lines, points and columns put the categories (X) along the bottom; bars put them up the
' left side, the first point lowest, as the real chart does. Text X values are placed at 1, 2, 3 …; a point whose
' Y value is not a finite number is an empty point, left out of the value range and not drawn.
Namespace System.Windows.Forms.DataVisualization.Charting

    Friend Module ChartPainter
        ' The real chart's default palette (BrightPastel), first colours.
        Private ReadOnly Palette As Color() = {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105)}

        Sub Paint(chart As Chart, g As Graphics, bounds As Rectangle)
            Dim font = chart.Font
            Dim area = bounds
            area.Inflate(-4, -4)

            For Each t In chart.Titles
                If t.Text = "" Then Continue For
                Dim h = CInt(Math.Ceiling(g.MeasureString(t.Text, font, area.Width).Height))
                Dim sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                g.DrawString(t.Text, font, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, h), sf)
                area.Y += h + 2 : area.Height -= h + 2
            Next

            Dim legendSeries = chart.Series.Where(Function(s) s.IsVisibleInLegend).ToList()
            If chart.Legends.Count > 0 AndAlso legendSeries.Count > 0 Then
                Dim w = CInt(legendSeries.Max(Function(s) g.MeasureString(s.Name, font).Width)) + 24
                Dim y = area.Y + 4
                For Each s In legendSeries
                    Using b As New SolidBrush(ColorOf(chart, s))
                        g.FillRectangle(b, area.Right - w, y + 3, 12, 8)
                    End Using
                    g.DrawString(s.Name, font, Brushes.Black, area.Right - w + 16, y)
                    y += font.Height + 2
                Next
                area.Width -= w + 4
            End If

            If chart.ChartAreas.Count = 0 OrElse area.Width <= 0 OrElse area.Height <= 0 Then Return
            Dim bandHeight = area.Height \ chart.ChartAreas.Count
            For i = 0 To chart.ChartAreas.Count - 1
                Dim ca = chart.ChartAreas(i)
                Dim isFirst = (i = 0)
                Dim series = chart.Series.Where(Function(s) s.ChartArea = ca.Name OrElse (s.ChartArea = "" AndAlso isFirst)).ToList()
                PaintArea(chart, g, ca, series, New Rectangle(area.X, area.Y + i * bandHeight, area.Width, bandHeight), font)
            Next
        End Sub

        Private Function ColorOf(chart As Chart, s As Series) As Color
            Return Palette(Math.Max(0, chart.Series.IndexOf(s)) Mod Palette.Length)
        End Function

        Private Sub PaintArea(chart As Chart, g As Graphics, ca As ChartArea, series As List(Of Series), band As Rectangle, font As Font)
            Dim horizontal = series.Count > 0 AndAlso series.All(Function(s) s.ChartType = SeriesChartType.Bar)
            Dim points = series.SelectMany(Function(s) s.Points).ToList()
            Dim indexed = points.All(Function(p) p.XValue = 0)
            Dim count = If(series.Count = 0, 0, series.Max(Function(s) s.Points.Count))
            Dim pos = Function(s As Series, k As Integer) If(indexed, k + 1.0, s.Points(k).XValue)

            ' The category (X) range and the value (Y) range.
            Dim xMin = ca.AxisX.Minimum, xMax = ca.AxisX.Maximum
            If Double.IsNaN(xMin) Then xMin = If(indexed OrElse points.Count = 0, 0, points.Min(Function(p) p.XValue) - 1)
            If Double.IsNaN(xMax) Then xMax = If(indexed OrElse points.Count = 0, count + 1, points.Max(Function(p) p.XValue) + 1)
            If xMax <= xMin Then xMax = xMin + 1
            Dim ys = points.Where(Function(p) Not IsEmpty(p)).Select(Function(p) p.YValues(0)).ToList()
            Dim yMin = ca.AxisY.Minimum, yMax = ca.AxisY.Maximum
            Dim yStep As Double
            If Double.IsNaN(yMin) OrElse Double.IsNaN(yMax) Then
                Dim lo = Math.Min(0, If(ys.Count = 0, 0, ys.Min())), hi = Math.Max(0, If(ys.Count = 0, 0, ys.Max()))
                If hi = lo Then hi = lo + 1
                yStep = NiceStep((hi - lo) / 5)
                If Double.IsNaN(yMin) Then yMin = Math.Floor(lo / yStep) * yStep
                If Double.IsNaN(yMax) Then yMax = Math.Ceiling(hi / yStep) * yStep
            End If
            If yMax <= yMin Then yMax = yMin + 1
            yStep = NiceStep((yMax - yMin) / 5)

            ' Room for the value labels, the category labels and the axis titles.
            Dim valueLabelWidth = CInt(Math.Max(g.MeasureString(FormatValue(yMin), font).Width, g.MeasureString(FormatValue(yMax), font).Width)) + 6
            Dim categoryLabelWidth = 20
            For Each s In series
                For Each p In s.Points
                    categoryLabelWidth = Math.Max(categoryLabelWidth, CInt(g.MeasureString(LabelOf(p), font).Width) + 6)
                Next
            Next
            Dim lineH = font.Height
            Dim plot = band
            Dim xTitle = ca.AxisX.Title, yTitle = ca.AxisY.Title
            If horizontal Then
                plot = New Rectangle(band.X + categoryLabelWidth, band.Y + lineH \ 2 + 2, band.Width - categoryLabelWidth - valueLabelWidth \ 2 - 4, band.Height - lineH * 2 - 6)
                If yTitle <> "" Then plot.Height -= lineH
                If xTitle <> "" Then plot.X += lineH : plot.Width -= lineH
            Else
                plot = New Rectangle(band.X + valueLabelWidth, band.Y + 6, band.Width - valueLabelWidth - Math.Max(10, categoryLabelWidth \ 2), band.Height - lineH - 12)
                If xTitle <> "" Then plot.Height -= lineH
                If yTitle <> "" Then plot.X += lineH : plot.Width -= lineH
            End If
            If plot.Width <= 4 OrElse plot.Height <= 4 Then Return

            ' Maps a category position and a value to a pixel.
            Dim catPix = Function(x As Double) If(horizontal,
                CSng(plot.Bottom - (x - xMin) / (xMax - xMin) * plot.Height),
                CSng(plot.Left + (x - xMin) / (xMax - xMin) * plot.Width))
            Dim valPix = Function(y As Double) If(horizontal,
                CSng(plot.Left + (y - yMin) / (yMax - yMin) * plot.Width),
                CSng(plot.Bottom - (y - yMin) / (yMax - yMin) * plot.Height))

            ' Value grid lines and labels.
            Dim center As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Dim right As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
            Dim v = yMin
            While v <= yMax + yStep / 1000
                Dim px = valPix(v)
                If horizontal Then
                    g.DrawLine(Pens.Gainsboro, px, plot.Top, px, plot.Bottom)
                    g.DrawString(FormatValue(v), font, Brushes.Black, px, plot.Bottom + 2 + lineH / 2.0F, center)
                Else
                    g.DrawLine(Pens.Gainsboro, plot.Left, px, plot.Right, px)
                    g.DrawString(FormatValue(v), font, Brushes.Black, plot.Left - 3, px, right)
                End If
                v += yStep
            End While

            ' Category labels, thinned out where they would overlap.
            Dim unit = If(horizontal, plot.Height, plot.Width) / (xMax - xMin)
            Dim need = If(horizontal, lineH, categoryLabelWidth)
            Dim every = Math.Max(1, CInt(Math.Ceiling(need / Math.Max(1, unit))))
            If series.Count > 0 Then
                Dim first = series.OrderByDescending(Function(s) s.Points.Count).First()
                For k = 0 To first.Points.Count - 1
                    Dim x = pos(first, k)
                    If x < xMin OrElse x > xMax OrElse (k Mod every) <> 0 Then Continue For
                    Dim px = catPix(x)
                    If horizontal Then
                        g.DrawString(LabelOf(first.Points(k)), font, Brushes.Black, plot.Left - 3, px, right)
                    Else
                        g.DrawString(LabelOf(first.Points(k)), font, Brushes.Black, px, plot.Bottom + 2 + lineH / 2.0F, center)
                    End If
                Next
            End If

            ' Axis titles.
            If horizontal Then
                If yTitle <> "" Then g.DrawString(yTitle, font, Brushes.Black, plot.Left + plot.Width / 2.0F, plot.Bottom + lineH * 1.5F + 2, center)
                If xTitle <> "" Then DrawVertical(g, xTitle, font, band.X + lineH / 2.0F, plot.Top + plot.Height / 2.0F)
            Else
                If xTitle <> "" Then g.DrawString(xTitle, font, Brushes.Black, plot.Left + plot.Width / 2.0F, plot.Bottom + lineH * 1.5F + 2, center)
                If yTitle <> "" Then DrawVertical(g, yTitle, font, band.X + lineH / 2.0F, plot.Top + plot.Height / 2.0F)
            End If

            ' The series, clipped to the plot.
            Dim state = g.Save()
            g.SetClip(plot)
            Dim barCount = Math.Max(1, series.Where(Function(s) s.ChartType = SeriesChartType.Bar OrElse s.ChartType = SeriesChartType.Column).Count())
            Dim barIndex = 0
            For Each s In series
                Dim color = ColorOf(chart, s)
                Using pen As New Pen(color, 2), brush As New SolidBrush(color)
                    Select Case s.ChartType
                        Case SeriesChartType.Line
                            Dim pts = Enumerable.Range(0, s.Points.Count).Where(Function(k) Not IsEmpty(s.Points(k))).Select(Function(k) If(horizontal,
                                New PointF(valPix(s.Points(k).YValues(0)), catPix(pos(s, k))),
                                New PointF(catPix(pos(s, k)), valPix(s.Points(k).YValues(0))))).ToArray()
                            If pts.Length > 1 Then g.DrawLines(pen, pts)
                            For Each p In pts
                                g.FillEllipse(brush, p.X - 2, p.Y - 2, 4, 4)
                            Next
                        Case SeriesChartType.Point
                            For k = 0 To s.Points.Count - 1
                                If IsEmpty(s.Points(k)) Then Continue For
                                Dim p = If(horizontal, New PointF(valPix(s.Points(k).YValues(0)), catPix(pos(s, k))),
                                    New PointF(catPix(pos(s, k)), valPix(s.Points(k).YValues(0))))
                                g.FillEllipse(brush, p.X - 3, p.Y - 3, 6, 6)
                            Next
                        Case Else
                            ' Bars and columns: one slot of 0.8 category per point, shared by the bar series.
                            Dim thick = CSng(Math.Max(1, unit * 0.8 / barCount))
                            For k = 0 To s.Points.Count - 1
                                If IsEmpty(s.Points(k)) Then Continue For
                                Dim c = catPix(pos(s, k)) + If(horizontal, 1, -1) * CSng(unit * 0.4) + If(horizontal, -1, 1) * thick * barIndex
                                Dim a = valPix(0), b = valPix(s.Points(k).YValues(0))
                                If horizontal Then
                                    g.FillRectangle(brush, Math.Min(a, b), c - thick, Math.Abs(b - a), thick)
                                Else
                                    g.FillRectangle(brush, c, Math.Min(a, b), thick, Math.Abs(b - a))
                                End If
                            Next
                            barIndex += 1
                    End Select
                End Using
            Next
            g.Restore(state)
            g.DrawRectangle(Pens.Gray, plot)
        End Sub

        Private Sub DrawVertical(g As Graphics, text As String, font As Font, x As Single, y As Single)
            Dim state = g.Save()
            g.TranslateTransform(x, y)
            g.RotateTransform(-90)
            g.DrawString(text, font, Brushes.Black, 0, 0, New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
            g.Restore(state)
        End Sub

        Private Function IsEmpty(p As DataPoint) As Boolean
            Return Double.IsNaN(p.YValues(0)) OrElse Double.IsInfinity(p.YValues(0))
        End Function

        Private Function LabelOf(p As DataPoint) As String
            Return If(p.AxisLabel <> "", p.AxisLabel, FormatValue(p.XValue))
        End Function

        Private Function FormatValue(v As Double) As String
            Return v.ToString("#,##0.##", Globalization.CultureInfo.CurrentCulture)
        End Function

        ' 1, 2 or 5 times a power of ten, at least raw.
        Private Function NiceStep(raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim p = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            For Each m In {1.0, 2.0, 5.0, 10.0}
                If m * p >= raw Then Return m * p
            Next
            Return 10 * p
        End Function
    End Module

End Namespace

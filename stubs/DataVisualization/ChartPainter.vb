' Stand-in for the chart control, written for this project (Mono's version is unusable).
' Draws a chart: chart areas stacked top to bottom, each with its axes, grid lines, labels,
' titles and the series that belong to it.

Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.Linq

Namespace System.Windows.Forms.DataVisualization.Charting

    Friend Module ChartPainter

        Friend ReadOnly DefaultFont As New Font(FontFamily.GenericSansSerif, 8.0F)

        Private ReadOnly Palette As Color() = {
            Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Crimson,
            Color.MediumPurple, Color.Sienna, Color.HotPink, Color.Olive}

        ' Scale of one axis: shown range and the step between labels.
        Private Structure Scale
            Public Min As Double
            Public Max As Double
            Public Interval As Double
        End Structure

        Friend Sub Paint(chart As Chart, g As Graphics)
            Dim areas = chart.ChartAreas
            If areas.Count = 0 Then Return
            Dim height = chart.ClientSize.Height / CSng(areas.Count)
            For i = 0 To areas.Count - 1
                Dim area = areas(i), first = (i = 0)
                Dim bounds As New RectangleF(0, i * height, chart.ClientSize.Width, height)
                Dim series = chart.Series.Where(
                    Function(s) s.ChartArea = area.Name OrElse (s.ChartArea = "" AndAlso first)).ToList()
                PaintArea(g, area, series, bounds, chart.Series)
            Next
        End Sub

        Private Sub PaintArea(g As Graphics, area As ChartArea, series As List(Of Series),
                              bounds As RectangleF, allSeries As SeriesCollection)
            Dim ax = area.AxisX, ay = area.AxisY
            Dim xs = series.SelectMany(Function(s) s.Points).Select(Function(p) p.XValue).Where(AddressOf IsFinite).ToList()
            Dim ys = series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).Where(AddressOf IsFinite).ToList()
            Dim sx = MakeScale(ax, xs, False, bounds.Width)
            Dim sy = MakeScale(ay, ys, True, bounds.Height)

            ' Margins for labels and titles.
            Dim showX = ax.Enabled <> AxisEnabled.False, showY = ay.Enabled <> AxisEnabled.False
            Dim yLabels = If(showY AndAlso ay.LabelStyle.Enabled, Labels(ay, sy), New List(Of KeyValuePair(Of Double, String)))
            Dim xLabels = If(showX AndAlso ax.LabelStyle.Enabled, Labels(ax, sx), New List(Of KeyValuePair(Of Double, String)))
            Dim left = 4.0F, bottom = 4.0F
            If showY AndAlso ay.Title <> "" Then left += ay.TitleFont.Height + 2
            If yLabels.Count > 0 Then left += yLabels.Max(Function(l) g.MeasureString(l.Value, ay.LabelStyle.Font).Width) + 4
            If showX AndAlso ax.Title <> "" Then bottom += ax.TitleFont.Height + 2
            If xLabels.Count > 0 Then bottom += ax.LabelStyle.Font.Height + 2
            Dim top = If(yLabels.Count > 0, ay.LabelStyle.Font.Height / 2.0F + 2, 6.0F)
            Dim right = 10.0F
            If xLabels.Count > 0 Then
                right = Math.Max(right, g.MeasureString(xLabels.Last().Value, ax.LabelStyle.Font).Width / 2 + 2)
                left = Math.Max(left, g.MeasureString(xLabels(0).Value, ax.LabelStyle.Font).Width / 2 + 2)
            End If
            Dim plot As New RectangleF(bounds.Left + left, bounds.Top + top,
                                       bounds.Width - left - right, bounds.Height - top - bottom)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return

            Dim toX = Function(v As Double) Clamp(plot.Left + (v - sx.Min) / (sx.Max - sx.Min) * plot.Width)
            Dim toY = Function(v As Double) Clamp(plot.Bottom - (v - sy.Min) / (sy.Max - sy.Min) * plot.Height)

            If area.BackColor.A > 0 Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If

            ' Grid lines: minor first, major over them.
            For Each pair In {New With {.Axis = ax, .Scale = sx, .Vertical = True},
                              New With {.Axis = ay, .Scale = sy, .Vertical = False}}
                Dim a = pair.Axis, s = pair.Scale
                For Each grid In {a.MinorGrid, a.MajorGrid}
                    If Not grid.Enabled Then Continue For
                    Dim interval = If(IsFinite(grid.Interval) AndAlso grid.Interval > 0, grid.Interval,
                                      If(grid Is a.MinorGrid, s.Interval / 5, s.Interval))
                    ' The grid colours are fixed here: silver for minor lines and dark grey for
                    ' major ones. The library's Grid has a LineColor property, black by default,
                    ' which this stub's Grid lacks.
                    Using pen As New Pen(If(grid Is a.MinorGrid, Color.Silver, Color.DarkGray))
                        pen.DashStyle = ToDashStyle(grid.LineDashStyle)
                        For Each v In Steps(s.Min, s.Max, interval, a.IntervalOffset)
                            If pair.Vertical Then
                                g.DrawLine(pen, toX(v), plot.Top, toX(v), plot.Bottom)
                            Else
                                g.DrawLine(pen, plot.Left, toY(v), plot.Right, toY(v))
                            End If
                        Next
                    End Using
                Next
            Next

            ' Series, clipped to the plot.
            Dim state = g.Save()
            g.SetClip(plot)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim baseline = toY(Math.Min(Math.Max(0, sy.Min), sy.Max))
            For Each s In series
                Dim pts = s.Points.Where(Function(p) IsFinite(p.XValue) AndAlso IsFinite(p.YValues(0))).
                    Select(Function(p) New PointF(toX(p.XValue), toY(p.YValues(0)))).ToArray()
                PaintSeries(g, s, pts, baseline, plot, PaletteColor(allSeries.IndexOf(s)))
            Next
            g.Restore(state)

            ' Axis lines, tick marks, labels and titles.
            If showX Then
                Using pen As New Pen(ax.LineColor), brush As New SolidBrush(ax.LabelStyle.ForeColor)
                    g.DrawLine(pen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                    Dim lastRight = Single.MinValue
                    For Each l In xLabels
                        Dim x = toX(l.Key)
                        If ax.MajorTickMark.Enabled Then g.DrawLine(pen, x, plot.Bottom, x, plot.Bottom + 3)
                        Dim w = g.MeasureString(l.Value, ax.LabelStyle.Font).Width
                        ' A label that would overlap the one before it is dropped. The library
                        ' instead auto-fits axis labels as IsLabelAutoFit allows, by shrinking the
                        ' font, staggering or angling them. This stub stores IsLabelAutoFit and
                        ' the font limits but never reads them.
                        If x - w / 2 < lastRight Then Continue For   ' would overlap the one before
                        g.DrawString(l.Value, ax.LabelStyle.Font, brush, x - w / 2, plot.Bottom + 3)
                        lastRight = x + w / 2 + 3
                    Next
                End Using
                If ax.Title <> "" Then
                    Using format As New StringFormat With {.Alignment = StringAlignment.Center}
                        g.DrawString(ax.Title, ax.TitleFont, Brushes.Black,
                                     plot.Left + plot.Width / 2, bounds.Bottom - 2 - ax.TitleFont.Height, format)
                    End Using
                End If
            End If
            If showY Then
                Using pen As New Pen(ay.LineColor), brush As New SolidBrush(ay.LabelStyle.ForeColor),
                      format As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                    g.DrawLine(pen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                    For Each l In yLabels
                        Dim y = toY(l.Key)
                        If ay.MajorTickMark.Enabled Then g.DrawLine(pen, plot.Left - 3, y, plot.Left, y)
                        g.DrawString(l.Value, ay.LabelStyle.Font, brush, plot.Left - 3, y, format)
                    Next
                End Using
                If ay.Title <> "" Then
                    Dim saved = g.Save()
                    g.TranslateTransform(bounds.Left + 2, plot.Top + plot.Height / 2)
                    g.RotateTransform(-90)
                    Using format As New StringFormat With {.Alignment = StringAlignment.Center}
                        g.DrawString(ay.Title, ay.TitleFont, Brushes.Black, 0, 0, format)
                    End Using
                    g.Restore(saved)
                End If
            End If
        End Sub

        Private Sub PaintSeries(g As Graphics, s As Series, pts As PointF(), baseline As Single,
                                plot As RectangleF, paletteColor As Color)
            If pts.Length = 0 Then Return
            Dim color = If(s.Color.IsEmpty, paletteColor, s.Color)
            Select Case s.ChartType
                Case SeriesChartType.Line, SeriesChartType.FastLine
                    If pts.Length < 2 OrElse color.A = 0 Then Return
                    Using pen As New Pen(color, Math.Max(1, s.BorderWidth))
                        pen.DashStyle = ToDashStyle(s.BorderDashStyle)
                        g.DrawLines(pen, pts)
                    End Using
                ' The area is filled and outlined with straight segments between the points. The
                ' library draws SplineArea as a smoothed curve.
                Case SeriesChartType.SplineArea
                    If pts.Length < 2 Then Return
                    Dim outline = If(s.BorderColor.IsEmpty, color, s.BorderColor)
                    ' Fill and outline both transparent: the real control would show BackImage, which
                    ' is not loaded here, so the outline is drawn in a palette colour instead.
                    If color.A = 0 AndAlso outline.A = 0 AndAlso s.BackImage <> "" Then outline = paletteColor
                    If color.A > 0 Then
                        Dim polygon = pts.Concat({New PointF(pts.Last().X, baseline), New PointF(pts(0).X, baseline)}).ToArray()
                        Using brush As New SolidBrush(color)
                            g.FillPolygon(brush, polygon)
                        End Using
                    End If
                    If outline.A > 0 Then
                        Using pen As New Pen(outline, Math.Max(1, s.BorderWidth))
                            pen.DashStyle = ToDashStyle(s.BorderDashStyle)
                            g.DrawLines(pen, pts)
                        End Using
                    End If
                Case Else ' Column
                    If color.A = 0 Then Return
                    ' The column width is 60% of the plot width divided by the point count,
                    ' whatever the X spacing is; for example, a 300 px plot with 10 points gives
                    ' 18 px columns. The library sizes columns from the X interval, with a default
                    ' PointWidth of 0.8.
                    Dim width = Math.Max(1.0F, plot.Width / pts.Length * 0.6F)
                    Using brush As New SolidBrush(color)
                        For Each p In pts
                            g.FillRectangle(brush, p.X - width / 2, Math.Min(p.Y, baseline), width, Math.Abs(baseline - p.Y))
                        Next
                    End Using
            End Select
        End Sub

        ' Range and interval of an axis: set values win, the rest comes from the points.
        Private Function MakeScale(axis As Axis, values As List(Of Double), fromZero As Boolean, pixels As Single) As Scale
            Dim autoMin = Not IsFinite(axis.Minimum), autoMax = Not IsFinite(axis.Maximum)
            Dim lo = If(values.Count > 0, values.Min(), 0.0), hi = If(values.Count > 0, values.Max(), 1.0)
            If fromZero Then lo = Math.Min(lo, 0) : hi = Math.Max(hi, 0)
            Dim s As New Scale With {.Min = If(autoMin, lo, axis.Minimum), .Max = If(autoMax, hi, axis.Maximum)}
            If s.Max <= s.Min Then
                If autoMax Then s.Max = s.Min + 1 Else s.Min = s.Max - 1
            End If
            ' Without a set interval, this aims at one label per 60 pixels, with at least 2 steps,
            ' and rounds up to 1, 2, 5 or 10 times a power of ten. For example, a range of 0..100
            ' over 300 px gives 20, which NiceStep keeps as 20. IntervalAutoMode is ignored,
            ' whereas the library's default FixedCount mode keeps about five intervals whatever
            ' the size.
            s.Interval = If(IsFinite(axis.Interval) AndAlso axis.Interval > 0, axis.Interval,
                            NiceStep((s.Max - s.Min) / Math.Max(2, pixels / 60)))
            If autoMin Then s.Min = Math.Floor(s.Min / s.Interval) * s.Interval
            If autoMax Then s.Max = Math.Ceiling(s.Max / s.Interval) * s.Interval
            If s.Max <= s.Min Then s.Max = s.Min + s.Interval
            Return s
        End Function

        ' Custom labels that span some of the axis, else the numbers at each label interval.
        Private Function Labels(axis As Axis, s As Scale) As List(Of KeyValuePair(Of Double, String))
            Dim custom = axis.CustomLabels.
                Where(Function(c) c.ToPosition > c.FromPosition).
                Select(Function(c) New KeyValuePair(Of Double, String)((c.FromPosition + c.ToPosition) / 2, c.Text)).
                Where(Function(l) l.Key >= s.Min AndAlso l.Key <= s.Max).ToList()
            If custom.Count > 0 Then Return custom
            Dim interval = If(IsFinite(axis.LabelStyle.Interval) AndAlso axis.LabelStyle.Interval > 0,
                              axis.LabelStyle.Interval, s.Interval)
            Return Steps(s.Min, s.Max, interval, axis.IntervalOffset).
                Select(Function(v) New KeyValuePair(Of Double, String)(v, Format(v))).ToList()
        End Function

        ' min + offset, then every interval up to max (none if there would be too many).
        Private Function Steps(min As Double, max As Double, interval As Double, offset As Double) As List(Of Double)
            Dim result As New List(Of Double)
            Dim start = min + If(IsFinite(offset), offset, 0)
            If Not IsFinite(interval) OrElse interval <= 0 OrElse (max - start) / interval > 1000 Then Return result
            Dim n = 0
            Do
                Dim v = start + n * interval
                If v > max + interval * 0.000001 Then Exit Do
                result.Add(v)
                n += 1
            Loop
            Return result
        End Function

        Private Function NiceStep(raw As Double) As Double
            If Not IsFinite(raw) OrElse raw <= 0 Then Return 1
            Dim magnitude = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f = raw / magnitude
            Return magnitude * If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10)))
        End Function

        Private Function Format(v As Double) As String
            v = Math.Round(v, 9)
            If v = 0 Then v = 0.0 ' no "-0"
            Return v.ToString(CultureInfo.CurrentCulture)
        End Function

        Private Function ToDashStyle(style As ChartDashStyle) As DashStyle
            Select Case style
                Case ChartDashStyle.Dash : Return DashStyle.Dash
                Case ChartDashStyle.Dot : Return DashStyle.Dot
                Case Else : Return DashStyle.Solid
            End Select
        End Function

        Friend Function PaletteColor(index As Integer) As Color
            Return Palette(Math.Max(0, index) Mod Palette.Length)
        End Function

        Private Function IsFinite(v As Double) As Boolean
            Return Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
        End Function

        ' Keeps far-off points within what GDI+ can draw; the clip hides them anyway.
        Private Function Clamp(v As Double) As Single
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, v)))
        End Function

    End Module

End Namespace

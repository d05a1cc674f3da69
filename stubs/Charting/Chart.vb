' Stand-in for the .NET Framework chart control (System.Windows.Forms.DataVisualization.Charting),
' which Mono does not implement (its ChartAreas.Add throws). Only the members that frmGraph and its
' designer use. It draws line series in their chart areas with axes, grid, labels and axis titles,
' chart titles and legends; areas and legends sit at their Position (percent of the chart) when
' set, areas left on Auto share the chart's height one below the other.

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartNamedCollection(Of ChartArea)
        Public ReadOnly Property Series As ChartNamedCollection(Of Series)
        Public ReadOnly Property Legends As ChartNamedCollection(Of Legend)
        Public ReadOnly Property Titles As ChartNamedCollection(Of Title)
        Public ReadOnly Property Printing As PrintingManager
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public Property AntiAliasing As AntiAliasingStyles = AntiAliasingStyles.All
        Public Property TextAntiAliasingQuality As TextAntiAliasingQuality = TextAntiAliasingQuality.High
        ''' <summary>The frame around the whole chart, drawn unless BorderDashStyle is NotSet.</summary>
        Public Property BorderColor As Color = Color.Black
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderWidth As Integer = 1
        ' Kept only: the background is filled with BackColor alone.
        Public Property BackSecondaryColor As Color = Color.Empty
        Public Property BackHatchStyle As ChartHatchStyle = ChartHatchStyle.None
        Public Property BackGradientStyle As GradientStyle = GradientStyle.None
        ''' <summary>Series without a Color of their own take the colours of this palette in turn.</summary>
        Public Property Palette As ChartColorPalette = ChartColorPalette.Pastel
        ''' <summary>When True, an error while painting on screen is swallowed.</summary>
        Public Property SuppressExceptions As Boolean

        Private Shared ReadOnly PastelColors As Color() = {Color.CornflowerBlue, Color.IndianRed, Color.MediumSeaGreen, _
            Color.Orchid, Color.Goldenrod, Color.CadetBlue, Color.Salmon, Color.OliveDrab}

        Public Sub New()
            ChartAreas = New ChartNamedCollection(Of ChartArea)(Me)
            Series = New ChartNamedCollection(Of Series)(Me)
            Legends = New ChartNamedCollection(Of Legend)(Me)
            Titles = New ChartNamedCollection(Of Title)(Me)
            Printing = New PrintingManager(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or _
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        ' Nothing is deferred during initialization: every change only asks for a later repaint.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>The area under a point of the control as last painted; ChartArea is Nothing elsewhere.</summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
            Dim result As New HitTestResult
            ' Only the chart area is reported here, and where areas overlap the last one
            ' containing the point wins; the .NET HitTest also reports the element type and any
            ' series, data point, legend or title under the point.
            For Each area As ChartArea In ChartAreas
                If area.ScreenRect.Contains(x, y) Then result.ChartArea = area
            Next
            Return result
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Try
                Render(e.Graphics, ClientRectangle, True)
            Catch ex As Exception When SuppressExceptions
            End Try
        End Sub

        ''' <summary>
        ''' Draws the whole chart into bounds. Only a drawing on screen is remembered for HitTest and
        ''' PixelPositionToValue.
        ''' </summary>
        Friend Sub Render(ByVal g As Graphics, ByVal bounds As RectangleF, ByVal onScreen As Boolean)
            Dim state As GraphicsState = g.Save()
            If (AntiAliasing And AntiAliasingStyles.Graphics) <> 0 Then g.SmoothingMode = SmoothingMode.AntiAlias
            If (AntiAliasing And AntiAliasingStyles.Text) = 0 Then
                g.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit
            ElseIf TextAntiAliasingQuality = TextAntiAliasingQuality.High Then
                g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit
            End If
            ' On screen the control has painted its background already.
            If Not onScreen AndAlso BackColor.A > 0 Then
                Using back As New SolidBrush(BackColor)
                    g.FillRectangle(back, bounds)
                End Using
            End If

            Dim autoCount As Integer = 0
            For Each area As ChartArea In ChartAreas
                If area.Position.Auto Then autoCount += 1
            Next
            Dim autoIndex As Integer = 0
            Dim areaRects As New Dictionary(Of String, RectangleF)
            For Each area As ChartArea In ChartAreas
                Dim r As RectangleF
                If area.Position.Auto Then
                    r = New RectangleF(bounds.X, bounds.Y + autoIndex * bounds.Height / autoCount, bounds.Width, bounds.Height / autoCount)
                    autoIndex += 1
                Else
                    r = area.Position.ToRectangle(bounds)
                End If
                areaRects(area.Name) = r
                DrawArea(g, area, r, onScreen)
            Next
            DrawTitles(g, bounds, areaRects)
            For Each lg As Legend In Legends
                DrawLegend(g, lg, bounds, areaRects)
            Next
            If BorderDashStyle <> ChartDashStyle.NotSet AndAlso BorderWidth > 0 Then
                Using framePen As New Pen(BorderColor, BorderWidth)
                    framePen.DashStyle = ToDashStyle(BorderDashStyle)
                    g.DrawRectangle(framePen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                End Using
            End If
            g.Restore(state)
        End Sub

        Private Shared Function ToDashStyle(ByVal style As ChartDashStyle) As DashStyle
            ' Only DashDotDot is drawn dashed here; every other style, such as Dash, Dot or
            ' DashDot, comes out solid, whereas the .NET chart draws each dash style as named.
            If style = ChartDashStyle.DashDotDot Then Return DashStyle.DashDotDot
            Return DashStyle.Solid
        End Function

        Private Function SeriesColor(ByVal s As Series) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            ' The Palette property is never read: series without a colour of their own always
            ' cycle through these eight colours, whereas the .NET chart takes them from whichever
            ' palette is set.
            Return PastelColors(Series.IndexOf(s) Mod PastelColors.Length)
        End Function

        ''' <summary>
        ''' One area in r: room for the labels and axis titles is kept on the left and at the bottom,
        ''' the rest is the plot.
        ''' </summary>
        Private Sub DrawArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal r As RectangleF, ByVal onScreen As Boolean)
            Dim members As New List(Of Series)
            Dim xs As New List(Of Double)
            Dim ys As New List(Of Double)
            For Each s As Series In Series
                If s.ChartArea = area.Name Then
                    members.Add(s)
                    For Each p As DataPoint In s.Points
                        xs.Add(p.XValue)
                        ys.Add(p.YValue)
                    Next
                End If
            Next
            Dim ax As Axis = area.AxisX
            Dim ay As Axis = area.AxisY
            ax.Fit(xs)
            ay.Fit(ys)

            ' Axis label fonts are a fixed sans-serif face of at most 8 points, with no
            ' auto-fitting, whereas the .NET chart adjusts label font size to fit the axis.
            Using fontX As New Font(FontFamily.GenericSansSerif, Math.Min(8, ax.LabelAutoFitMaxFontSize)), _
                  fontY As New Font(FontFamily.GenericSansSerif, Math.Min(8, ay.LabelAutoFitMaxFontSize)), _
                  titleFont As New Font(FontFamily.GenericSansSerif, 8.0F), _
                  gridPen As New Pen(Color.LightGray), axisPen As New Pen(Color.Black)
                Dim lineX As Single = fontX.GetHeight(g)
                Dim lineY As Single = fontY.GetHeight(g)
                Dim titleH As Single = titleFont.GetHeight(g)
                ' The Y labels are chosen on a first guess of the plot height, then set its left edge.
                Dim yLabels As List(Of Double) = ay.LabelValues(r.Height - 2 * lineX - titleH, 3 * lineY)
                Dim yLabelW As Single = 0
                For Each v As Double In yLabels
                    yLabelW = Math.Max(yLabelW, g.MeasureString(ay.LabelText(v), fontY).Width)
                Next
                Dim xLabelW As Single = Math.Max(g.MeasureString(ax.LabelText(ax.ViewMin), fontX).Width, _
                                                 g.MeasureString(ax.LabelText(ax.ViewMax), fontX).Width)
                Dim left As Single = 4 + yLabelW + If(ay.Title <> "", titleH + 2, 0)
                Dim bottom As Single = 4 + lineX + If(ax.Title <> "", titleH + 2, 0)
                Dim top As Single = lineY / 2 + 2
                Dim right As Single = xLabelW / 2 + 2
                Dim plot As New RectangleF(r.X + left, r.Y + top, Math.Max(1, r.Width - left - right), Math.Max(1, r.Height - top - bottom))
                yLabels = ay.LabelValues(plot.Height, 3 * lineY)
                Dim xLabels As List(Of Double) = ax.LabelValues(plot.Width, Math.Max(1.5F * xLabelW + 10, 4 * lineX))
                If onScreen Then
                    area.ScreenRect = r
                    area.PlotRect = plot
                End If

                For Each v As Double In xLabels
                    Dim px As Single = ax.ValueToPixel(v, plot)
                    g.DrawLine(gridPen, px, plot.Top, px, plot.Bottom)
                    g.DrawLine(axisPen, px, plot.Bottom, px, plot.Bottom + 3)
                    Dim text As String = ax.LabelText(v)
                    g.DrawString(text, fontX, Brushes.Black, px - g.MeasureString(text, fontX).Width / 2, plot.Bottom + 3)
                Next
                For Each v As Double In yLabels
                    Dim py As Single = ay.ValueToPixel(v, plot)
                    g.DrawLine(gridPen, plot.Left, py, plot.Right, py)
                    g.DrawLine(axisPen, plot.Left - 3, py, plot.Left, py)
                    Dim text As String = ay.LabelText(v)
                    g.DrawString(text, fontY, Brushes.Black, plot.Left - 3 - g.MeasureString(text, fontY).Width, py - lineY / 2)
                Next

                Dim clipState As GraphicsState = g.Save()
                g.SetClip(plot, CombineMode.Intersect)
                ' ChartType is not consulted: every series is drawn as a polyline through its
                ' points, whereas the .NET chart draws each series by its chart type, such as
                ' columns, points or areas.
                For Each s As Series In members
                    Dim pts As New List(Of PointF)
                    For Each p As DataPoint In s.Points
                        If Not Double.IsNaN(p.XValue) AndAlso Not Double.IsNaN(p.YValue) AndAlso _
                           Not Double.IsInfinity(p.XValue) AndAlso Not Double.IsInfinity(p.YValue) Then
                            pts.Add(New PointF(ax.ValueToPixel(p.XValue, plot), ay.ValueToPixel(p.YValue, plot)))
                        End If
                    Next
                    If pts.Count > 1 Then
                        Using linePen As New Pen(SeriesColor(s), s.BorderWidth)
                            linePen.LineJoin = LineJoin.Round
                            g.DrawLines(linePen, pts.ToArray())
                        End Using
                    End If
                Next
                g.Restore(clipState)

                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                If area.BorderDashStyle <> ChartDashStyle.NotSet Then
                    Using borderPen As New Pen(Color.Black)
                        borderPen.DashStyle = ToDashStyle(area.BorderDashStyle)
                        g.DrawRectangle(borderPen, plot.X, plot.Y, plot.Width, plot.Height)
                    End Using
                End If

                Using centered As New StringFormat()
                    centered.Alignment = StringAlignment.Center
                    If ax.Title <> "" Then
                        g.DrawString(ax.Title, titleFont, Brushes.Black, New RectangleF(plot.X, plot.Bottom + 4 + lineX, plot.Width, titleH + 2), centered)
                    End If
                    If ay.Title <> "" Then
                        ' Turned a quarter to the left, so the title reads upward beside the labels.
                        Dim turnState As GraphicsState = g.Save()
                        g.TranslateTransform(r.X + 2, plot.Top + plot.Height / 2)
                        g.RotateTransform(-90)
                        g.DrawString(ay.Title, titleFont, Brushes.Black, New RectangleF(-plot.Height / 2, 0, plot.Height, titleH + 2), centered)
                        g.Restore(turnState)
                    End If
                End Using
            End Using
        End Sub

        ''' <summary>Titles docked to an area stand above it, one above the other; the rest at the top of the chart.</summary>
        Private Sub DrawTitles(ByVal g As Graphics, ByVal bounds As RectangleF, ByVal areaRects As Dictionary(Of String, RectangleF))
            Dim chartTop As Single = bounds.Y
            Dim freeAbove As New Dictionary(Of String, Single)
            Using centered As New StringFormat()
                centered.Alignment = StringAlignment.Center
                For Each t As Title In Titles
                    If t.Text = "" Then Continue For
                    Dim h As Single = t.Font.GetHeight(g) + 2
                    Dim r As RectangleF
                    If areaRects.ContainsKey(t.DockedToChartArea) Then
                        Dim ar As RectangleF = areaRects(t.DockedToChartArea)
                        Dim lowest As Single = If(freeAbove.ContainsKey(t.DockedToChartArea), freeAbove(t.DockedToChartArea), ar.Top)
                        r = New RectangleF(ar.X, lowest - h, ar.Width, h)
                        freeAbove(t.DockedToChartArea) = lowest - h
                    Else
                        r = New RectangleF(bounds.X, chartTop, bounds.Width, h)
                        chartTop += h
                    End If
                    g.DrawString(t.Text, t.Font, Brushes.Black, r, centered)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' A legend lists its series (line sample and name): in rows for LegendStyle Row, else one
        ''' under the other, centred in its Position, or while that is Auto, beside its docked area
        ''' (or the chart's edge) on the Docking side.
        ''' </summary>
        Private Sub DrawLegend(ByVal g As Graphics, ByVal lg As Legend, ByVal bounds As RectangleF, ByVal areaRects As Dictionary(Of String, RectangleF))
            Dim entries As New List(Of Series)
            For Each s As Series In Series
                If s.Legend = lg.Name Then entries.Add(s)
            Next
            If entries.Count = 0 Then Return
            Dim itemH As Single = lg.Font.GetHeight(g) + 2
            Dim sample As Single = 2 * itemH
            Dim widths As New List(Of Single)
            For Each s As Series In entries
                widths.Add(sample + 6 + g.MeasureString(s.Name, lg.Font).Width + 6)
            Next
            Dim isRow As Boolean = lg.LegendStyle = LegendStyle.Row
            Dim needW As Single = If(isRow, widths.Sum(), widths.Max())
            Dim needH As Single = If(isRow, itemH, itemH * entries.Count)

            Dim r As RectangleF
            If Not lg.Position.Auto Then
                r = lg.Position.ToRectangle(bounds)
            Else
                Dim ar As RectangleF = bounds
                Dim outside As Boolean = areaRects.ContainsKey(lg.DockedToChartArea)
                If outside Then ar = areaRects(lg.DockedToChartArea)
                ' Only Top docking is handled as such; Bottom and Left both fall to the else
                ' branch and place the legend on the right, unlike the .NET chart, which honours
                ' every Docking side.
                If lg.Docking = Docking.Top Then
                    r = New RectangleF(ar.X, If(outside, ar.Top - needH, ar.Top), ar.Width, needH)
                Else
                    r = New RectangleF(If(outside, ar.Right, ar.Right - needW), ar.Y, needW, ar.Height)
                End If
            End If
            If lg.BackColor.A > 0 Then
                Using back As New SolidBrush(lg.BackColor)
                    g.FillRectangle(back, r)
                End Using
            End If

            ' Lines of entry indices: a row wraps where the legend's width is used up.
            Dim lines As New List(Of List(Of Integer))
            Dim used As Single = 0
            For i As Integer = 0 To entries.Count - 1
                If lines.Count = 0 OrElse Not isRow OrElse used + widths(i) > r.Width Then
                    lines.Add(New List(Of Integer))
                    used = 0
                End If
                lines(lines.Count - 1).Add(i)
                used += widths(i)
            Next
            Dim y As Single = r.Y + (r.Height - lines.Count * itemH) / 2
            For Each line As List(Of Integer) In lines
                Dim lineW As Single = If(isRow, line.Sum(Function(i) widths(i)), needW)
                Dim x As Single = r.X + (r.Width - lineW) / 2
                For Each i As Integer In line
                    Using samplePen As New Pen(SeriesColor(entries(i)), Math.Min(3, entries(i).BorderWidth))
                        g.DrawLine(samplePen, x + 3, y + itemH / 2, x + 3 + sample, y + itemH / 2)
                    End Using
                    g.DrawString(entries(i).Name, lg.Font, Brushes.Black, x + sample + 6, y + 1)
                    x += widths(i)
                Next
                y += itemH
            Next
        End Sub
    End Class

    Public Class PrintingManager
        Private ReadOnly myChart As Chart

        Friend Sub New(ByVal chart As Chart)
            myChart = chart
        End Sub

        ''' <summary>Draws the chart into position on any Graphics, e.g. a printer page or a bitmap.</summary>
        Public Sub PrintPaint(ByVal graphics As Graphics, ByVal position As Rectangle)
            myChart.Render(graphics, position, False)
        End Sub
    End Class

End Namespace

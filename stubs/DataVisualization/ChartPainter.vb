' A plain renderer stand-in for the .NET Framework chart control, written because Mono's throws
' NotImplementedException at ChartAreas.Add. This is its drawing, flat and plain: a Pie series as
' slices, a Column series as columns, each with its labels, and a legend when one was added.
' Points whose value is not above zero are not drawn.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Paint draws a chart flatly into a rectangle. It fills the first chart area's back colour.
    ''' PaintLegend takes a strip off the right of the plot for the legend. The first series then
    ''' goes to PaintPie or PaintColumns. ColorOf gives those methods and the legend the same point
    ''' colours, and each of them skips points whose value is not above zero.
    ''' </summary>
    Friend NotInheritable Class ChartPainter

        Private Shared ReadOnly Pastel() As Color = {
            Color.SkyBlue, Color.LimeGreen, Color.MediumOrchid, Color.LightCoral, Color.SteelBlue,
            Color.YellowGreen, Color.Turquoise, Color.HotPink, Color.Khaki, Color.Tan,
            Color.DarkSeaGreen, Color.CornflowerBlue, Color.Plum, Color.CadetBlue, Color.PeachPuff,
            Color.LightSalmon}

        Private Const Margin As Integer = 6

        Private Sub New()
        End Sub

        ''' <summary>Draws the chart into bounds: the legend on the right, the series in the rest.</summary>
        Friend Shared Sub Paint(ByVal chart As Chart, ByVal g As Graphics, ByVal bounds As Rectangle)
            If chart.ChartAreas.Items.Count = 0 OrElse bounds.Width < 4 * Margin OrElse bounds.Height < 4 * Margin Then Return
            If (chart.AntiAliasing And AntiAliasingStyles.Graphics) <> 0 Then g.SmoothingMode = SmoothingMode.AntiAlias
            If (chart.AntiAliasing And AntiAliasingStyles.Text) <> 0 Then g.TextRenderingHint = TextRenderingHint.AntiAlias

            Dim plot As Rectangle = Rectangle.Inflate(bounds, -Margin, -Margin)
            If chart.Legends.Items.Count > 0 Then plot = PaintLegend(chart, g, plot)

            Dim area As ChartArea = chart.ChartAreas(0)
            If area.BackColor.A > 0 Then
                Using brush As New SolidBrush(area.BackColor)
                    g.FillRectangle(brush, plot)
                End Using
            End If

            ' The program's charts have one series: a pie, or columns.
            If chart.Series.Items.Count = 0 Then Return
            ' Only the first series is drawn, in the first chart area; the library's Chart draws
            ' every series of its chart areas.
            If chart.Series(0).ChartType = SeriesChartType.Pie Then
                PaintPie(chart.Series(0), g, plot)
            Else
                PaintColumns(chart.Series(0), g, plot)
            End If
        End Sub

        ''' <summary>The colour of point index: one per point for a pie or a palette, else one for all.</summary>
        Private Shared Function ColorOf(ByVal s As Series, ByVal index As Integer) As Color
            If s.ChartType = SeriesChartType.Pie OrElse s.Palette <> ChartColorPalette.None Then
                Return Pastel(index Mod Pastel.Length)
            End If
            Return Pastel(0)
        End Function

        ''' <summary>Draws the first legend's entries at the right of plot and gives back what is left of it.</summary>
        Private Shared Function PaintLegend(ByVal chart As Chart, ByVal g As Graphics, ByVal plot As Rectangle) As Rectangle
            ' Only the first legend is drawn, and always at the right of the plot; the library
            ' draws each legend where its Docking puts it.
            Dim legend As Legend = chart.Legends(0)
            Dim texts As New List(Of String)
            Dim colors As New List(Of Color)
            For n As Integer = 0 To chart.Series.Items.Count - 1
                Dim s As Series = chart.Series(n)
                If Not s.IsVisibleInLegend Then Continue For
                If s.ChartType = SeriesChartType.Pie Then
                    For i As Integer = 0 To s.Points.Items.Count - 1
                        If s.Points.Items(i).Value <= 0 Then Continue For
                        texts.Add(s.Points.Items(i).Label)
                        colors.Add(ColorOf(s, i))
                    Next
                Else
                    texts.Add(s.Name)
                    colors.Add(ColorOf(s, 0))
                End If
            Next
            If texts.Count = 0 Then Return plot

            Dim font As Font = legend.Font
            Dim lineHeight As Integer = font.Height + 2
            Dim textWidth As Single = 0
            For Each t As String In texts
                textWidth = Math.Max(textWidth, g.MeasureString(t, font).Width)
            Next
            Dim width As Integer = Math.Min(CInt(Math.Ceiling(textWidth)) + lineHeight + 8, plot.Width \ 2)
            Dim height As Integer = Math.Min(texts.Count * lineHeight + 4, plot.Height)
            Dim box As New Rectangle(plot.Right - width, plot.Top + (plot.Height - height) \ 2, width, height)
            If legend.BackColor.A > 0 Then
                Using brush As New SolidBrush(legend.BackColor)
                    g.FillRectangle(brush, box)
                End Using
            End If

            Dim y As Integer = box.Top + 2
            For i As Integer = 0 To texts.Count - 1
                If y + lineHeight > box.Bottom + 1 Then Exit For
                Using brush As New SolidBrush(colors(i))
                    g.FillRectangle(brush, box.Left + 2, y + 2, lineHeight - 6, lineHeight - 6)
                End Using
                Dim textBox As New RectangleF(box.Left + lineHeight, y, box.Right - box.Left - lineHeight, lineHeight)
                g.DrawString(texts(i), font, Brushes.Black, textBox)
                y += lineHeight
            Next
            Return New Rectangle(plot.Left, plot.Top, Math.Max(1, box.Left - plot.Left - Margin), plot.Height)
        End Function

        ''' <summary>Slices from twelve o'clock, clockwise; the label (X text, then the value) sits in each slice.</summary>
        Private Shared Sub PaintPie(ByVal s As Series, ByVal g As Graphics, ByVal plot As Rectangle)
            Dim total As Double = 0
            For Each p As DataPoint In s.Points.Items
                If p.Value > 0 Then total += p.Value
            Next
            If total <= 0 Then Return

            Dim diameter As Integer = Math.Min(plot.Width, plot.Height)
            Dim pie As New Rectangle(plot.Left + (plot.Width - diameter) \ 2, plot.Top + (plot.Height - diameter) \ 2, diameter, diameter)
            Dim angle As Single = -90
            Dim labels As New List(Of KeyValuePair(Of PointF, String))
            For i As Integer = 0 To s.Points.Items.Count - 1
                Dim p As DataPoint = s.Points.Items(i)
                If p.Value <= 0 Then Continue For
                Dim sweep As Single = CSng(360 * p.Value / total)
                Using brush As New SolidBrush(ColorOf(s, i))
                    g.FillPie(brush, pie, angle, sweep)
                End Using
                g.DrawPie(Pens.White, pie, angle, sweep)
                Dim middle As Double = (angle + sweep / 2) * Math.PI / 180
                Dim at As New PointF(CSng(pie.Left + diameter / 2 + Math.Cos(middle) * diameter * 0.3),
                                     CSng(pie.Top + diameter / 2 + Math.Sin(middle) * diameter * 0.3))
                labels.Add(New KeyValuePair(Of PointF, String)(at, LabelOf(s, p)))
                angle += sweep
            Next

            If s.LabelForeColor.A = 0 Then Return
            Using brush As New SolidBrush(s.LabelForeColor), centred As New StringFormat()
                centred.Alignment = StringAlignment.Center
                centred.LineAlignment = StringAlignment.Center
                For Each label As KeyValuePair(Of PointF, String) In labels
                    g.DrawString(label.Value, s.Font, brush, label.Key, centred)
                Next
            End Using
        End Sub

        Private Shared Function LabelOf(ByVal s As Series, ByVal p As DataPoint) As String
            If Not s.IsValueShownAsLabel Then Return p.Label
            If p.Label.Length = 0 Then Return s.FormatValue(p.Value)
            Return p.Label & Environment.NewLine & s.FormatValue(p.Value)
        End Function

        ''' <summary>
        ''' One column per point, side by side, the X text under it and the value above it when
        ''' shown as label.
        ''' </summary>
        Private Shared Sub PaintColumns(ByVal s As Series, ByVal g As Graphics, ByVal plot As Rectangle)
            ' Negative values are dropped here, whereas the library's column chart draws them as
            ' columns below the zero line.
            Dim points As List(Of DataPoint) = s.Points.Items.FindAll(Function(p) p.Value > 0)
            If points.Count = 0 Then Return
            Dim maximum As Double = points.Max(Function(p) p.Value)

            Dim textHeight As Integer = s.Font.Height + 2
            Dim area As New Rectangle(plot.Left, plot.Top + textHeight, plot.Width, Math.Max(1, plot.Height - 2 * textHeight))
            Dim slotSize As Single = CSng(area.Width / points.Count)
            Using centred As New StringFormat(), above As New StringFormat(), labelBrush As New SolidBrush(s.LabelForeColor)
                centred.Alignment = StringAlignment.Center
                centred.LineAlignment = StringAlignment.Center
                centred.Trimming = StringTrimming.EllipsisCharacter
                above.Alignment = StringAlignment.Center
                above.LineAlignment = StringAlignment.Far
                For k As Integer = 0 To points.Count - 1
                    Dim p As DataPoint = points(k)
                    Dim start As Single = area.Left + k * slotSize
                    g.DrawString(p.Label, s.Font, Brushes.Black, New RectangleF(start, area.Bottom + 2, slotSize, textHeight), centred)
                    Dim length As Single = CSng(p.Value / maximum * area.Height)
                    Dim bar As New RectangleF(start + slotSize * 0.15F, area.Bottom - length, slotSize * 0.7F, length)
                    Using brush As New SolidBrush(ColorOf(s, s.Points.Items.IndexOf(p)))
                        g.FillRectangle(brush, bar)
                    End Using
                    If s.IsValueShownAsLabel AndAlso s.LabelForeColor.A > 0 Then
                        g.DrawString(s.FormatValue(p.Value), s.Font, labelBrush, New PointF(bar.Left + bar.Width / 2, bar.Top - 1), above)
                    End If
                Next
            End Using
            ' Columns get only this grey baseline, whereas the library's chart area draws axes
            ' with labels and grid lines by default.
            g.DrawLine(Pens.Gray, area.Left, area.Bottom, area.Right, area.Bottom)
        End Sub

    End Class

End Namespace

' A plain renderer stand-in for the .NET Framework chart control, written because Mono's throws
' NotImplementedException at ChartAreas.Add. It has only the members this program calls; it keeps
' the series and their points and paints them with ChartPainter, on screen and in SaveImage.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Series = New ChartNamedElementCollection(Of Series)(Me)
        End Sub

        Public Property AntiAliasing As AntiAliasingStyles = AntiAliasingStyles.All
        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Writes the chart as drawn on screen, as a PNG at the chart's size, on white where it is transparent.</summary>
        Public Sub SaveImage(ByVal imageStream As Stream, ByVal format As ChartImageFormat)
            Using picture As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                Using g As Graphics = Graphics.FromImage(picture)
                    g.Clear(If(BackColor.A = 255, BackColor, Color.White))
                    ChartPainter.Paint(Me, g, New Rectangle(0, 0, picture.Width, picture.Height))
                End Using
                picture.Save(imageStream, ImageFormat.Png)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ChartPainter.Paint(Me, e.Graphics, ClientRectangle)
        End Sub

    End Class

End Namespace

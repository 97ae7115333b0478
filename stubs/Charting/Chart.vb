' Stand-in for the framework's chart control: Mono's System.Windows.Forms.DataVisualization throws
' NotImplementedException from Chart.BeginInit, and NuGet serves no WinForms chart for net48. It
' is not the framework's renderer: it paints Series(0) as a plain bar chart, with the titles, the
' axis titles, each point's axis label under its bar, the value over the bar when the series asks
' for it, and the chart area's background image scaled behind the bars.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public ReadOnly Property Images As New Collection(Of NamedImage)
        Public ReadOnly Property Titles As New TitleCollection(Me)

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 OrElse Series.Count = 0 Then Return

            Dim g As Graphics = e.Graphics
            Dim Area As ChartArea = ChartAreas(0)
            Dim Bars As Series = Series(0)
            Dim Top As Single = 5

            For Each ChartTitle As Title In Titles
                Dim TitleSize As SizeF = g.MeasureString(ChartTitle.Text, ChartTitle.Font)
                g.DrawString(ChartTitle.Text, ChartTitle.Font, Brushes.Black, (Width - TitleSize.Width) / 2, Top)
                Top += TitleSize.Height + 5
            Next

            ' The plot leaves room for the Y axis title and scale on the left, and for the axis
            ' labels and the X axis title below.
            Dim XTitleHeight As Single = g.MeasureString("X", Area.AxisX.TitleFont).Height
            Dim LabelHeight As Single = g.MeasureString("X", Bars.Font).Height
            Dim Plot As New RectangleF(90, Top + LabelHeight, Width - 110, Height - Top - 2 * LabelHeight - XTitleHeight - 15)
            If Plot.Width <= 0 OrElse Plot.Height <= 0 Then Return

            Using AreaBrush As New SolidBrush(Area.BackColor)
                g.FillRectangle(AreaBrush, Plot)
            End Using
            For Each Background As NamedImage In Images
                If Background.Name = Area.BackImage Then g.DrawImage(Background.Image, Plot)
            Next

            ' The scale runs from 0 to the largest value in whole steps, at most about five lines.
            Dim MaxValue As Double = 1
            For Each Point As DataPoint In Bars.Points
                MaxValue = Math.Max(MaxValue, Point.YValues(0))
            Next
            Dim StepValue As Double = Math.Ceiling(MaxValue / 5)
            MaxValue = Math.Ceiling(MaxValue / StepValue) * StepValue

            Dim Value As Double = 0
            Do While Value <= MaxValue
                Dim LineY As Single = Plot.Bottom - CSng(Value / MaxValue * Plot.Height)
                g.DrawLine(Pens.LightGray, Plot.Left, LineY, Plot.Right, LineY)
                Dim ScaleText As String = Value.ToString()
                Dim ScaleSize As SizeF = g.MeasureString(ScaleText, Bars.Font)
                g.DrawString(ScaleText, Bars.Font, Brushes.Black, Plot.Left - ScaleSize.Width - 3, LineY - ScaleSize.Height / 2)
                Value += StepValue
            Loop
            g.DrawLine(Pens.Black, Plot.Left, Plot.Top, Plot.Left, Plot.Bottom)
            g.DrawLine(Pens.Black, Plot.Left, Plot.Bottom, Plot.Right, Plot.Bottom)

            Dim Centred As New StringFormat With {.Alignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            If Bars.Points.Count > 0 Then
                Dim SlotWidth As Single = Plot.Width / Bars.Points.Count
                Using BarBrush As New SolidBrush(Bars.Color), ValueBrush As New SolidBrush(Bars.LabelForeColor)
                    For Index As Integer = 0 To Bars.Points.Count - 1
                        Dim Point As DataPoint = Bars.Points(Index)
                        Dim SlotLeft As Single = Plot.Left + Index * SlotWidth
                        Dim BarHeight As Single = CSng(Point.YValues(0) / MaxValue * Plot.Height)
                        Dim Bar As New RectangleF(SlotLeft + SlotWidth * 0.2F, Plot.Bottom - BarHeight, SlotWidth * 0.6F, BarHeight)
                        g.FillRectangle(BarBrush, Bar)
                        g.DrawString(Point.AxisLabel, Bars.Font, Brushes.Black, New RectangleF(SlotLeft, Plot.Bottom + 3, SlotWidth, LabelHeight), Centred)
                        If Bars.IsValueShownAsLabel Then
                            g.DrawString(Point.YValues(0).ToString(), Bars.Font, ValueBrush, New RectangleF(SlotLeft, Bar.Top - LabelHeight, SlotWidth, LabelHeight), Centred)
                        End If
                    Next
                End Using
            End If

            g.DrawString(Area.AxisX.Title, Area.AxisX.TitleFont, Brushes.Black, New RectangleF(Plot.Left, Plot.Bottom + LabelHeight + 8, Plot.Width, XTitleHeight), Centred)
            ' The Y axis title reads upwards along the left edge.
            Dim State As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(25, Plot.Bottom)
            g.RotateTransform(-90)
            g.DrawString(Area.AxisY.Title, Area.AxisY.TitleFont, Brushes.Black, New RectangleF(0, 0, Plot.Height, XTitleHeight), Centred)
            g.Restore(State)
        End Sub

    End Class

End Namespace

' Stand-in for the Chart control of System.Windows.Forms.DataVisualization, which Mono does not
' implement. It holds only what the review window uses, and paints the bound points of each series
' as columns on its chart area, with the X labels under them and, when asked, each value above.
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Column
    End Enum

    Public Enum ChartColorPalette
        None
        Excel
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Series As SeriesCollection
        Public Property Palette As ChartColorPalette

        Public Sub New()
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            If ChartAreas.Count = 0 Then Exit Sub
            ' The areas share the height, one above the other.
            Dim areaHeight As Integer = ClientSize.Height \ ChartAreas.Count
            For i = 0 To ChartAreas.Count - 1
                Dim area = ChartAreas(i)
                Dim bounds As New Rectangle(0, i * areaHeight, ClientSize.Width, areaHeight)
                Using brush As New SolidBrush(area.BackColor)
                    e.Graphics.FillRectangle(brush, bounds)
                End Using
                PaintArea(e.Graphics, area, Series.Where(Function(s) s.ChartArea = area.Name).ToList(), bounds)
            Next
        End Sub

        Private Sub PaintArea(g As Graphics, area As ChartArea, shown As List(Of Series), bounds As Rectangle)
            Dim count = shown.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max()
            Dim top = shown.SelectMany(Function(s) s.Points).Select(Function(p) p.YValue).DefaultIfEmpty(0).Max()
            Dim yStep = If(area.AxisY.Interval > 0, area.AxisY.Interval, Math.Max(1, Math.Ceiling(top / 4)))
            top = Math.Max(yStep, Math.Ceiling(top / yStep) * yStep)
            Dim labelHeight = Font.Height
            Dim plot As New Rectangle(bounds.Left + 35, bounds.Top + labelHeight + 4, bounds.Width - 40, bounds.Height - 2 * labelHeight - 8)
            If plot.Width < 1 OrElse plot.Height < 1 Then Exit Sub

            ' Y axis: a label and, with the major grid on, a line at every step.
            Using gridPen As New Pen(Color.DimGray), yBrush As New SolidBrush(area.AxisY.LabelStyle.ForeColor)
                Dim value As Double = 0
                Do While value <= top
                    Dim y = plot.Bottom - CInt(value / top * plot.Height)
                    If area.AxisY.MajorGrid.Enabled Then g.DrawLine(gridPen, plot.Left, y, plot.Right, y)
                    Dim text = value.ToString()
                    g.DrawString(text, Font, yBrush, plot.Left - 3 - g.MeasureString(text, Font).Width, y - labelHeight \ 2)
                    value += yStep
                Loop
                If count = 0 Then Exit Sub

                ' X axis: a label under every interval'th column; without an interval, as many
                ' as fit.
                Dim columnWidth = plot.Width / count
                Dim xStep = CInt(area.AxisX.Interval)
                If xStep < 1 Then
                    Dim widest = shown.SelectMany(Function(s) s.Points).Max(Function(p) g.MeasureString(p.XLabel, Font).Width)
                    xStep = Math.Max(1, CInt(Math.Ceiling(widest / columnWidth)))
                End If
                Dim labels = shown.First(Function(s) s.Points.Count = count).Points
                Using xBrush As New SolidBrush(area.AxisX.LabelStyle.ForeColor)
                    For i = 0 To count - 1 Step xStep
                        Dim centre = plot.Left + CSng((i + 0.5) * columnWidth)
                        If area.AxisX.MajorGrid.Enabled Then g.DrawLine(gridPen, centre, plot.Top, centre, plot.Bottom)
                        Dim text = labels(i).XLabel
                        g.DrawString(text, Font, xBrush, centre - g.MeasureString(text, Font).Width / 2, plot.Bottom + 2)
                    Next
                End Using
            End Using

            ' The series stand side by side within each column's slot.
            Dim barWidth = CSng(plot.Width / count * 0.8 / shown.Count)
            For s = 0 To shown.Count - 1
                Dim series = shown(s)
                Using barBrush As New SolidBrush(series.Color), valueBrush As New SolidBrush(series.LabelForeColor)
                    For i = 0 To series.Points.Count - 1
                        Dim value = series.Points(i).YValue
                        Dim height = CSng(value / top * plot.Height)
                        Dim left = plot.Left + CSng((i + 0.1) * plot.Width / count) + s * barWidth
                        g.FillRectangle(barBrush, left, plot.Bottom - height, barWidth, height)
                        If series.IsValueShownAsLabel Then
                            Dim text = value.ToString()
                            Dim labelFont = If(series.Font, Font)
                            Dim size = g.MeasureString(text, labelFont)
                            g.DrawString(text, labelFont, valueBrush, left + (barWidth - size.Width) / 2, plot.Bottom - height - size.Height)
                        End If
                    Next
                End Using
            Next

            Using axisXPen As New Pen(area.AxisX.LineColor), axisYPen As New Pen(area.AxisY.LineColor)
                g.DrawLine(axisXPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
                g.DrawLine(axisYPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
            End Using
        End Sub

    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color = Color.White
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public Property LineColor As Color = Color.Black
        Public Property TitleForeColor As Color = Color.Black
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsLabelAutoFit As Boolean = True
        ''' <summary>Every how many steps a label stands; 0 leaves it to the chart.</summary>
        Public Property Interval As Double
    End Class

    Public Class LabelStyle
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        ''' <summary>
        ''' Palette is never read here, and a series is SteelBlue unless it is given a colour. In
        ''' the library, a series with no colour of its own takes one from the chart's palette.
        ''' </summary>
        Public Property Color As Color = Color.SteelBlue
        Public Property Font As Font
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelForeColor As Color = Color.Black
        Public Property ShadowColor As Color
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' Each point here carries a text label and a single Y value. The library's DataPoint
        ''' instead has a numeric XValue, a YValues array and a separate AxisLabel.
        ''' </summary>
        Public ReadOnly Property XLabel As String
        Public ReadOnly Property YValue As Double

        Friend Sub New(xLabel As String, yValue As Double)
            Me.XLabel = xLabel
            Me.YValue = yValue
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Owner As Chart

        ''' <summary>
        ''' Replaces the points with one a value of xValues, its Y from the first Y list, and has
        ''' the chart painted again.
        ''' </summary>
        Public Sub DataBindXY(xValues As IEnumerable, ParamArray yValues As IEnumerable())
            Clear()
            ' Only the first Y list is read here, while the library's DataBindXY gives each point
            ' a Y value from every list it is passed.
            Dim ys = yValues(0).Cast(Of Object)().ToList()
            Dim i = 0
            For Each x In xValues
                Add(New DataPoint(Convert.ToString(x), If(i < ys.Count, Convert.ToDouble(ys(i)), 0)))
                i += 1
            Next
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

End Namespace

' Stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting: a plain
' replacement written from this project's callers, because Mono's own assembly is an empty shell.
' It paints the plot area, each enabled series as a line, the titles and the two cursor lines,
' with no gradients or shadows, and repaints when a series changes (ChartElements.vb). A click
' in the plot area moves both cursors there and raises CursorPositionChanged for each axis before
' the control's own MouseUp.
Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Const MarginLeft As Integer = 70
        Private Const MarginRight As Integer = 20
        Private Const MarginTop As Integer = 40
        Private Const MarginBottom As Integer = 50

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Titles As New Collection(Of Title)
        Public Property BackGradientStyle As GradientStyle
        Public Property BackImageTransparentColor As Color
        Public Property BorderlineColor As Color = Color.Black
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer = 1
        ''' <summary>
        ''' Palette is stored but never read, so each series is drawn only in its own Color. The
        ''' library's Chart fills in unset series colours from the palette.
        ''' </summary>
        Public Property Palette As ChartColorPalette

        Public Event CursorPositionChanged As EventHandler(Of CursorEventArgs)

        Public Sub New()
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private ReadOnly Property PlotArea As Rectangle
            Get
                Return New Rectangle(MarginLeft, MarginTop, Math.Max(1, Width - MarginLeft - MarginRight), Math.Max(1, Height - MarginTop - MarginBottom))
            End Get
        End Property

        ''' <summary>
        ''' Screen X of a position in plot units of the X axis, and the reverse below.
        ''' </summary>
        Private Shared Function ToScreen(ByVal position As Double, ByVal low As Double, ByVal high As Double, ByVal start As Integer, ByVal length As Integer) As Single
            Return CSng(start + (position - low) / (high - low) * length)
        End Function

        Private Shared Function FromScreen(ByVal pixel As Integer, ByVal low As Double, ByVal high As Double, ByVal start As Integer, ByVal length As Integer) As Double
            Return low + (pixel - start) / CDbl(length) * (high - low)
        End Function

        ''' <summary>
        ''' In this stub, a click anywhere in the plot area always moves both cursors and raises the
        ''' event for each axis. The library's Chart does this only when user cursor interaction is
        ''' enabled on the area's cursors.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim plot As Rectangle = PlotArea
            If ChartAreas.Count > 0 AndAlso plot.Contains(e.Location) Then
                Dim area As ChartArea = ChartAreas(0)
                Dim xLow, xHigh, yLow, yHigh As Double
                area.AxisX.Range(xLow, xHigh)
                area.AxisY.Range(yLow, yHigh)
                area.CursorX.Position = FromScreen(e.X, xLow, xHigh, plot.Left, plot.Width)
                area.CursorY.Position = FromScreen(plot.Bottom - e.Y + plot.Top, yLow, yHigh, plot.Top, plot.Height)
                RaiseEvent CursorPositionChanged(Me, New CursorEventArgs(area.AxisX, area.CursorX.Position))
                RaiseEvent CursorPositionChanged(Me, New CursorEventArgs(area.AxisY, area.CursorY.Position))
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            If BorderlineWidth > 0 Then
                Using border As New Pen(BorderlineColor, BorderlineWidth)
                    g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            Using textBrush As New SolidBrush(ForeColor)
                ' Every title is drawn in the same band at the top, so several titles overlap. The
                ' library's Chart stacks them instead.
                For Each t As Title In Titles
                    Using format As New StringFormat With {.Alignment = StringAlignment.Center}
                        g.DrawString(t.Text, If(t.Font, Font), textBrush, New RectangleF(0, 5, Width, MarginTop - 5), format)
                    End Using
                Next
                ' Only the first chart area is painted, and it always fills the fixed margins. The
                ' library's Chart lays out and draws every area in the collection.
                If ChartAreas.Count > 0 Then PaintArea(g, ChartAreas(0), textBrush)
            End Using
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintArea(ByVal g As Graphics, ByVal area As ChartArea, ByVal textBrush As Brush)
            Dim plot As Rectangle = PlotArea
            Dim xLow, xHigh, yLow, yHigh As Double
            area.AxisX.Range(xLow, xHigh)
            area.AxisY.Range(yLow, yHigh)

            Using back As New SolidBrush(area.BackColor)
                g.FillRectangle(back, plot)
            End Using

            ' Grid lines and labels: one a decade on a logarithmic axis, else one an interval.
            Using gridX As New Pen(area.AxisX.MajorGrid.LineColor), gridY As New Pen(area.AxisY.MajorGrid.LineColor)
                For Each position As Double In GridPositions(area.AxisX, xLow, xHigh)
                    Dim x As Single = ToScreen(position, xLow, xHigh, plot.Left, plot.Width)
                    g.DrawLine(gridX, x, plot.Top, x, plot.Bottom)
                    g.DrawString(Label(area.AxisX, position), Font, textBrush, x - 15, plot.Bottom + 3)
                Next
                For Each position As Double In GridPositions(area.AxisY, yLow, yHigh)
                    Dim y As Single = plot.Bottom - ToScreen(position, yLow, yHigh, 0, plot.Height)
                    g.DrawLine(gridY, plot.Left, y, plot.Right, y)
                    g.DrawString(Label(area.AxisY, position), Font, textBrush, 2, y - 7)
                Next
            End Using
            Using format As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(area.AxisX.Title, Font, textBrush, New RectangleF(plot.Left, plot.Bottom + 20, plot.Width, 20), format)
            End Using
            g.DrawString(area.AxisY.Title, Font, textBrush, 2, 5 + MarginTop \ 2)
            Using frame As New Pen(area.BorderColor)
                g.DrawRectangle(frame, plot)
            End Using

            Dim oldClip As Region = g.Clip
            g.SetClip(plot)
            For Each s As Series In Series
                If s.Enabled AndAlso s.Points.Count > 1 Then PaintSeries(g, s, area, plot, xLow, xHigh, yLow, yHigh)
            Next
            Using cursorPen As New Pen(Color.Red)
                If Not Double.IsNaN(area.CursorX.Position) Then
                    cursorPen.DashStyle = DashOf(area.CursorX.LineDashStyle)
                    Dim x As Single = ToScreen(area.CursorX.Position, xLow, xHigh, plot.Left, plot.Width)
                    g.DrawLine(cursorPen, x, plot.Top, x, plot.Bottom)
                End If
                If Not Double.IsNaN(area.CursorY.Position) Then
                    cursorPen.DashStyle = DashOf(area.CursorY.LineDashStyle)
                    Dim y As Single = plot.Bottom - ToScreen(area.CursorY.Position, yLow, yHigh, 0, plot.Height)
                    g.DrawLine(cursorPen, plot.Left, y, plot.Right, y)
                End If
            End Using
            g.Clip = oldClip
        End Sub

        ''' <summary>
        ''' Draws the series as one line through its points; a point that a logarithmic axis cannot
        ''' show breaks the line.
        ''' </summary>
        Private Sub PaintSeries(ByVal g As Graphics, ByVal s As Series, ByVal area As ChartArea, ByVal plot As Rectangle, ByVal xLow As Double, ByVal xHigh As Double, ByVal yLow As Double, ByVal yHigh As Double)
            Using linePen As New Pen(s.Color, Math.Max(1, s.BorderWidth))
                linePen.DashStyle = DashOf(s.BorderDashStyle)
                Dim previous As PointF = PointF.Empty
                Dim hasPrevious As Boolean = False
                For Each p As DataPoint In s.Points
                    Dim x As Double = area.AxisX.ToPosition(p.XValue)
                    Dim y As Double = area.AxisY.ToPosition(p.YValues(0))
                    If Double.IsNaN(x) OrElse Double.IsNaN(y) OrElse Double.IsInfinity(x) OrElse Double.IsInfinity(y) Then
                        hasPrevious = False
                    Else
                        Dim current As New PointF(ToScreen(x, xLow, xHigh, plot.Left, plot.Width), plot.Bottom - ToScreen(y, yLow, yHigh, 0, plot.Height))
                        If hasPrevious Then g.DrawLine(linePen, previous, current)
                        previous = current
                        hasPrevious = True
                    End If
                Next
            End Using
        End Sub

        Private Shared Function DashOf(ByVal style As ChartDashStyle) As DashStyle
            ' Only Dash gives a dashed line, so Dot, DashDot and the other styles are drawn solid
            ' here. The library's Chart draws each style as named.
            Return If(style = ChartDashStyle.Dash, DashStyle.Dash, DashStyle.Solid)
        End Function

        Private Shared Iterator Function GridPositions(ByVal axis As Axis, ByVal low As Double, ByVal high As Double) As IEnumerable(Of Double)
            Dim stepSize As Double = If(axis.IsLogarithmic, 1, If(axis.Interval > 0, axis.Interval, (high - low) / 10))
            Dim position As Double = Math.Ceiling(low / stepSize - 0.000001) * stepSize
            Do While position <= high + stepSize * 0.000001
                Yield position
                position += stepSize
            Loop
        End Function

        Private Shared Function Label(ByVal axis As Axis, ByVal position As Double) As String
            Dim value As Double = If(axis.IsLogarithmic, Math.Pow(10, position), position)
            Return value.ToString(axis.LabelStyle.Format)
        End Function

    End Class

End Namespace

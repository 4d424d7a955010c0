' Stand-in for the chart elements of System.Windows.Forms.DataVisualization.Charting: a plain
' replacement written from this project's callers, because Mono's own assembly is an empty shell.
' It holds only the members that the project sets or reads, and stores what is set. A series that
' is enabled or disabled, or whose points are added or cleared, repaints the chart that holds it.
Imports System
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisName
        X
        Y
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        Solid
    End Enum

    Public Enum GradientStyle
        None
        TopBottom
    End Enum

    Public Enum ChartColorPalette
        None
        EarthTones
    End Enum

    Public Enum SeriesChartType
        Line
        Spline
    End Enum

    Public Enum TextStyle
        [Default]
        Shadow
    End Enum

    Public Class LabelStyle
        Public Property Angle As Integer
        Public Property Font As Font
        Public Property Format As String = ""
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    ''' <summary>
    ''' Minimum and Maximum are plain values also on a logarithmic axis, while cursor positions on
    ''' such an axis are in log10 units.
    ''' </summary>
    Public Class Axis
        Public ReadOnly Property AxisName As AxisName
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property IsLogarithmic As Boolean
        Public Property IsLabelAutoFit As Boolean = True
        Public Property Title As String = ""
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid

        Friend Sub New(ByVal name As AxisName)
            AxisName = name
        End Sub

        ''' <summary>
        ''' The axis range in the units that the plot and the cursor use: log10 of the limits on a
        ''' logarithmic axis. Limits that are not set give 0 to 1.
        ''' </summary>
        Friend Sub Range(ByRef low As Double, ByRef high As Double)
            low = ToPosition(Minimum)
            high = ToPosition(Maximum)
            If Double.IsNaN(low) OrElse Double.IsNaN(high) OrElse high <= low Then
                low = 0
                high = 1
            End If
        End Sub

        ''' <summary>
        ''' A value in plot units: log10 of it on a logarithmic axis, where zero and negative values
        ''' give NaN.
        ''' </summary>
        Friend Function ToPosition(ByVal value As Double) As Double
            If Not IsLogarithmic Then Return value
            If value <= 0 Then Return Double.NaN
            Return Math.Log10(value)
        End Function
    End Class

    Public Class Cursor
        Public Property Position As Double = Double.NaN
        Public Property Interval As Double = 1
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis(AxisName.X)
        Public ReadOnly Property AxisY As New Axis(AxisName.Y)
        Public ReadOnly Property CursorX As New Cursor
        Public ReadOnly Property CursorY As New Cursor
        Public Property BackColor As Color = Color.White
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
        Public Property BorderColor As Color = Color.Black
        Public Property BorderDashStyle As ChartDashStyle
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ChartArea
            Get
                For Each area As ChartArea In Me
                    If area.Name = name Then Return area
                Next
                Throw New ArgumentException("No chart area named " & name)
            End Get
        End Property
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()

        Public Sub New(ByVal x As Double, ByVal y As Double)
            XValue = x
            YValues = New Double() {y}
        End Sub
    End Class

    ''' <summary>
    ''' Added and cleared points repaint the chart that holds the series.
    ''' </summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly series As Series

        Friend Sub New(ByVal series As Series)
            Me.series = series
        End Sub

        Public Sub AddXY(ByVal x As Double, ByVal y As Double)
            Add(New DataPoint(x, y))
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            series.Repaint()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            series.Repaint()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property IsVisibleInLegend As Boolean = True
        Public Property LabelBackColor As Color
        Public ReadOnly Property Points As DataPointCollection
        Friend Owner As Control
        Private isEnabled As Boolean = True

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        ''' <summary>
        ''' Enabling or disabling the series repaints the chart that holds it.
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return isEnabled
            End Get
            Set(ByVal value As Boolean)
                isEnabled = value
                Repaint()
            End Set
        End Property

        Friend Sub Repaint()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' The series of a chart, each told which chart holds it.
    ''' </summary>
    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly chart As Control

        Friend Sub New(ByVal chart As Control)
            Me.chart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            MyBase.InsertItem(index, item)
            item.Owner = chart
            item.Repaint()
        End Sub
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property ShadowColor As Color
        Public Property TextStyle As TextStyle
    End Class

    Public Class CursorEventArgs
        Inherits EventArgs

        Public ReadOnly Property Axis As Axis
        Public ReadOnly Property NewPosition As Double

        Public Sub New(ByVal axis As Axis, ByVal newPosition As Double)
            Me.Axis = axis
            Me.NewPosition = newPosition
        End Sub
    End Class

End Namespace

' Stand-in for the chart control of System.Windows.Forms.DataVisualization (a renderer; Mono's copy
' throws NotImplementedException when a form creates it). It keeps the chart areas, legends and
' series the screens set up and the points they bind, and draws each series as a plain line of its
' values. Only the members the screens call.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartColorPalette
        None
        Bright
        Fire
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum SeriesChartType
        Point
        Line
        Column
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Number
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum LightStyle
        None
        Simplistic
        Realistic
    End Enum

    <Flags>
    Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
        All = 3
    End Enum

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property TitleForeColor As Color
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property LightStyle As LightStyle
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Font As Font
        Public Property TitleFont As Font
        Public Property IsTextAutoFit As Boolean = True
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits Global.System.Collections.ObjectModel.Collection(Of DataPoint)

        ''' <summary>One point a pair: the label from xValue, the value from yValues.</summary>
        Public Sub DataBindXY(ByVal xValue As Global.System.Collections.IEnumerable, ByVal ParamArray yValues() As Global.System.Collections.IEnumerable)
            Clear()
            Dim objY As Global.System.Collections.IEnumerator = yValues(0).GetEnumerator
            For Each objX As Object In xValue
                If Not objY.MoveNext Then Exit For
                Add(New DataPoint With {.AxisLabel = Convert.ToString(objX), .YValue = Convert.ToDouble(objY.Current)})
            Next
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Color As Color = Color.SteelBlue
        Public Property Font As Font
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal pName As String)
            Name = pName
        End Sub
    End Class

    Public Class NamedCollection(Of T)
        Inherits Global.System.Collections.ObjectModel.Collection(Of T)
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Public Overloads Function Add(ByVal pName As String) As Series
            Dim objSerie As New Series(pName)
            Add(objSerie)
            Return objSerie
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        Public Property Palette As ChartColorPalette
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Each series as a line over the chart's width, scaled to the highest value.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim dblMaximo As Double = 0
            For Each objSerie As Series In Series
                For Each objPonto As DataPoint In objSerie.Points
                    dblMaximo = Math.Max(dblMaximo, objPonto.YValue)
                Next
            Next
            If dblMaximo <= 0 Then Exit Sub
            For Each objSerie As Series In Series
                Dim intQtde As Integer = objSerie.Points.Count
                If intQtde < 2 Then Continue For
                Dim pts(intQtde - 1) As PointF
                For i As Integer = 0 To intQtde - 1
                    pts(i) = New PointF(CSng(i * (Width - 1) / (intQtde - 1)), CSng((Height - 1) * (1 - objSerie.Points(i).YValue / dblMaximo)))
                Next
                Using objCaneta As New Pen(objSerie.Color)
                    e.Graphics.DrawLines(objCaneta, pts)
                End Using
            Next
        End Sub
    End Class

End Namespace

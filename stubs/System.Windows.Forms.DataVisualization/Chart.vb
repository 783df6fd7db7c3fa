' Stand-in for the chart control of the outside library System.Windows.Forms.DataVisualization, which
' Mono ships only as an empty assembly (every member throws). A chart is a renderer and is not
' rebuilt: this control keeps the areas, legends, series and points its callers give it, and draws
' each series as plain lines (columns for SeriesChartType.Column) with its name as the legend.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AreaAlignmentOrientations
        None = 0
        Vertical = 1
        Horizontal = 2
        All = 3
    End Enum

    Public Enum ChartColorPalette
        None
        Bright
        Grayscale
        Excel
        Light
        Pastel
        EarthTones
        SemiTransparent
        Berry
        Chocolate
        Fire
        SeaGreen
        BrightPastel
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Number
        Years
        Months
        Weeks
        Days
        Hours
        Minutes
        Seconds
        Milliseconds
        NotSet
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

    Public Enum SeriesChartType
        Point = 0
        FastPoint = 1
        Bubble = 2
        Line = 3
        Spline = 4
        StepLine = 5
        FastLine = 6
        Bar = 7
        StackedBar = 8
        StackedBar100 = 9
        Column = 10
    End Enum

    ''' <summary>A collection whose items are also found by their Name.</summary>
    Public Class ColecaoNomeada(Of T As {Class, New})
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Return Me.First(Function(o) String.Equals(CallByName(o, "Name", CallType.Get), name))
            End Get
        End Property

        Public Overloads Function Add(ByVal name As String) As T
            Dim o As New T
            CallByName(o, "Name", CallType.Let, name)
            Add(o)
            Return o
        End Function
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
    End Class

    Public Class Axis
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property TitleForeColor As Color = Color.Black
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property LightStyle As LightStyle
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property BackColor As Color = Color.White
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean = True
        Public Property TitleFont As Font
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>Replaces the points by one a pair: the X label and the Y value.</summary>
        Public Sub DataBindXY(ByVal xValue As IEnumerable, ByVal ParamArray yValues As IEnumerable())
            Clear()
            Dim lstX As List(Of Object) = xValue.Cast(Of Object).ToList
            ' Only the first Y list is read. The real DataBindXY binds any further lists as
            ' further Y values of each point.
            Dim lstY As List(Of Object) = yValues(0).Cast(Of Object).ToList
            For i As Integer = 0 To Math.Min(lstX.Count, lstY.Count) - 1
                Add(New DataPoint With {.AxisLabel = Convert.ToString(lstX(i)), .YValues = {Convert.ToDouble(lstY(i))}})
            Next
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property Font As Font
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Color As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Palette is stored but never drawn. A series without a Color takes these five colors in
        ''' turn, while the real control takes them from Palette.
        ''' </summary>
        Private Shared ReadOnly corPadrao As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Firebrick, Color.Purple}

        Public ReadOnly Property ChartAreas As New ColecaoNomeada(Of ChartArea)
        Public ReadOnly Property Legends As New ColecaoNomeada(Of Legend)
        Public ReadOnly Property Series As New ColecaoNomeada(Of Series)
        Public Property Palette As ChartColorPalette
        Public Property BorderlineColor As Color = Color.Black
        Public Property BorderlineDashStyle As ChartDashStyle

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Draws every series over one scale from 0 to the largest value, the legend on top.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim rArea As New Rectangle(40, 20, Math.Max(1, Width - 50), Math.Max(1, Height - 40))
            ' Any dash style other than NotSet draws the same solid one-pixel border here, where
            ' the real control uses that dash style.
            If BorderlineDashStyle <> ChartDashStyle.NotSet Then g.DrawRectangle(New Pen(BorderlineColor), 0, 0, Width - 1, Height - 1)
            g.DrawRectangle(Pens.Gray, rArea)
            Dim dblMaximo As Double = Math.Max(1, Series.SelectMany(Function(s) s.Points).Select(Function(p) p.YValues(0)).DefaultIfEmpty(0).Max)
            Dim intPontos As Integer = Math.Max(1, Series.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max)
            Dim sngPasso As Single = rArea.Width / intPontos
            g.DrawString(dblMaximo.ToString("0"), Font, Brushes.Black, 2, rArea.Top)
            For intSerie As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(intSerie)
                Dim corSerie As Color = If(s.Color.IsEmpty, corPadrao(intSerie Mod corPadrao.Length), s.Color)
                g.DrawString(s.Name, Font, New SolidBrush(corSerie), rArea.Left + intSerie * 150, 2)
                Dim pts As PointF() = s.Points.Select(Function(p, i) New PointF(rArea.Left + (i + 0.5F) * sngPasso, rArea.Bottom - CSng(p.YValues(0) / dblMaximo * rArea.Height))).ToArray
                For i As Integer = 0 To pts.Length - 1
                    If s.ChartType = SeriesChartType.Column Then
                        Dim sngLargura As Single = sngPasso / (Series.Count + 1)
                        g.FillRectangle(New SolidBrush(corSerie), pts(i).X - sngPasso / 2 + (intSerie + 0.5F) * sngLargura, pts(i).Y, sngLargura, rArea.Bottom - pts(i).Y)
                    End If
                    If intSerie = 0 Then g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, pts(i).X - 20, rArea.Bottom + 2)
                Next
                If s.ChartType <> SeriesChartType.Column AndAlso pts.Length > 1 Then g.DrawLines(New Pen(corSerie, 2), pts)
            Next
        End Sub
    End Class

End Namespace

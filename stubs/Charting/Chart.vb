' Stand-in for the Chart control of System.Windows.Forms.DataVisualization.Charting: only the
' members that ElneTra uses, handing the drawing on to ZedGraph's control.
Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only Line exists here, and OnPaint draws every series as a line whatever ChartType holds.
    ''' The library enum has many more chart types.
    ''' </summary>
    Public Enum SeriesChartType
        Line
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Number
    End Enum

    ''' <summary>A list whose entries are also found by their Name.</summary>
    Public Class NamedCollection(Of T As {Class})
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each entry As Object In Me
                    If entry.Name = name Then Return entry
                Next
                Throw New ArgumentException("No element named " & name)
            End Get
        End Property
    End Class

    ''' <summary>Hands each added series' points the chart to redraw when they change.</summary>
    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Private ReadOnly owner As Chart

        Public Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Chart
        Inherits ZedGraph.ZedGraphControl
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New SeriesCollection(Me)

        Public Sub New()
            GraphPane.Title.IsVisible = False
            GraphPane.Legend.IsVisible = False
            GraphPane.XAxis.Title.IsVisible = False
            GraphPane.YAxis.Title.IsVisible = False
            GraphPane.Y2Axis.Title.IsVisible = False
            AddHandler GraphPane.XAxis.ScaleFormatEvent, AddressOf CustomLabelText
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>The settings are handed to ZedGraph each time the chart is painted.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim pane = GraphPane
            pane.CurveList.Clear()
            If ChartAreas.Count > 0 Then
                Dim area = ChartAreas(0)
                ApplyAxis(pane.XAxis, area.AxisX)
                ApplyAxis(pane.YAxis, area.AxisY)
                ApplyAxis(pane.Y2Axis, area.AxisY2)
                pane.Y2Axis.IsVisible = area.AxisY2.Enabled = AxisEnabled.True
            End If
            For Each s As Series In Series
                Dim curve = pane.AddCurve(s.Name, s.Points, s.Color, ZedGraph.SymbolType.None)
                curve.Line.Width = s.BorderWidth
                curve.IsY2Axis = s.YAxisType = AxisType.Secondary
            Next
            AxisChange()
            MyBase.OnPaint(e)
        End Sub

        Private Shared Sub ApplyAxis(target As ZedGraph.Axis, source As Axis)
            target.Scale.MinAuto = Double.IsNaN(source.Minimum)
            If Not target.Scale.MinAuto Then target.Scale.Min = source.Minimum
            target.Scale.MagAuto = False
            target.Scale.MaxAuto = Double.IsNaN(source.Maximum)
            If Not target.Scale.MaxAuto Then target.Scale.Max = source.Maximum
            ' The grid is turned on only for an Interval above 0, and otherwise ZedGraph's grid
            ' setting is left unchanged. The library chart draws its major grid by default, with
            ' an automatic interval when Interval is 0.
            If source.MajorGrid.Interval > 0 Then
                target.Scale.MajorStep = source.MajorGrid.Interval
                target.Scale.BaseTic = source.MajorGrid.IntervalOffset
                target.MajorGrid.IsVisible = True
                target.MajorGrid.Color = source.MajorGrid.LineColor
                target.MajorGrid.IsZeroLine = False
            End If
            target.Scale.IsVisible = source.LabelStyle.Enabled
        End Sub

        Private Function CustomLabelText(pane As ZedGraph.GraphPane, axis As ZedGraph.Axis, value As Double, index As Integer) As String
            If ChartAreas.Count = 0 OrElse ChartAreas(0).AxisX.CustomLabels.Count = 0 Then Return Nothing
            For Each label In ChartAreas(0).AxisX.CustomLabels
                If value >= label.FromPosition AndAlso value <= label.ToPosition Then Return label.Text
            Next
            Return ""
        End Function
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Enabled As AxisEnabled
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean = True
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property CustomLabels As New CustomLabelsCollection
    End Class

    Public Class Grid
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property LineColor As Color = Color.Black
        ''' <summary>
        ''' ApplyAxis never reads LineDashStyle, so it does not change the drawn grid here, unlike
        ''' the library control.
        ''' </summary>
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class LabelStyle
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property Enabled As Boolean = True
    End Class

    Public Class CustomLabel
        Public Property FromPosition As Double
        Public Property ToPosition As Double
        Public Property Text As String
    End Class

    Public Class CustomLabelsCollection
        Inherits Collection(Of CustomLabel)

        Public Overloads Function Add(fromPosition As Double, toPosition As Double, text As String) As CustomLabel
            Dim label As New CustomLabel With {.FromPosition = fromPosition, .ToPosition = toPosition, .Text = text}
            Add(label)
            Return label
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property YAxisType As AxisType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    ''' <summary>The points are ZedGraph's own list, so the curves draw them as they are.</summary>
    Public Class DataPointCollection
        Inherits ZedGraph.PointPairList

        Friend Owner As Chart

        ''' <summary>
        ''' AddXY returns nothing here, while the library method returns the new point's index.
        ''' </summary>
        Public Sub AddXY(x As Double, y As Double)
            Add(x, y)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Public Shadows Sub Clear()
            MyBase.Clear()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class
End Namespace

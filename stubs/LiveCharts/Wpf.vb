' A small stand-in for the LiveCharts chart library (and WPF types) used by FormRadioDiagnostics/DiagDataModel.
' Axes, their sections and separators, and the line series. Limits, separator steps and sections
' repaint the chart when changed; the other settings are read at the next repaint.

Imports System.Windows
Imports System.Windows.Media
Imports LiveCharts.Configurations
Imports LiveCharts.Definitions.Series
Imports LiveCharts.Dtos

Namespace LiveCharts.Wpf

    Public Class Axis
        Private fMinValue As Double = Double.NaN
        Private fMaxValue As Double = Double.NaN

        Public Property DisableAnimations As Boolean
        Public Property Title As String
        ''' <summary>The smallest step between two labels when the step is found automatically.</summary>
        Public Property Unit As Double
        Public Property Position As AxisPosition = AxisPosition.LeftBottom
        Public Property LabelFormatter As Func(Of Double, String)
        Public Property Separator As New Separator
        Public ReadOnly Property Sections As New List(Of AxisSection)

        ''' <summary>NaN, the default, takes the lowest value plotted on this axis.</summary>
        Public Property MinValue As Double
            Get
                Return fMinValue
            End Get
            Set(value As Double)
                fMinValue = value
                ChartChange.Raise()
            End Set
        End Property

        ''' <summary>NaN, the default, takes the highest value plotted on this axis.</summary>
        Public Property MaxValue As Double
            Get
                Return fMaxValue
            End Get
            Set(value As Double)
                fMaxValue = value
                ChartChange.Raise()
            End Set
        End Property

        Friend Function FormatLabel(value As Double) As String
            If LabelFormatter IsNot Nothing Then
                Try
                    Return LabelFormatter(value)
                Catch ex As Exception
                    ' A formatter that cannot take this value, such as ticks out of DateTime's range.
                End Try
            End If
            Return value.ToString("G6")
        End Function
    End Class

    Public Class Separator
        Private fStep As Double = Double.NaN

        ''' <summary>Distance between labels and grid lines; NaN or 0 picks one that fits.</summary>
        Public Property [Step] As Double
            Get
                Return fStep
            End Get
            Set(value As Double)
                fStep = value
                ChartChange.Raise()
            End Set
        End Property
    End Class

    ''' <summary>A horizontal line across the plot at Value on the axis that holds it.</summary>
    Public Class AxisSection
        Private fValue As Double
        Private fVisibility As Visibility = Visibility.Visible

        Public Property StrokeThickness As Double = 1
        Public Property Stroke As Brush

        Public Property Value As Double
            Get
                Return fValue
            End Get
            Set(value As Double)
                fValue = value
                ChartChange.Raise()
            End Set
        End Property

        Public Property Visibility As Visibility
            Get
                Return fVisibility
            End Get
            Set(value As Visibility)
                fVisibility = value
                ChartChange.Raise()
            End Set
        End Property
    End Class

    Public Class LineSeries
        Implements ISeriesView

        Private ReadOnly mapper As IPointMapper
        Private fValues As IChartValues

        Public Sub New(configuration As IPointMapper)
            mapper = configuration
        End Sub

        Public Property Title As String Implements ISeriesView.Title
        ''' <summary>Index into the chart's AxisY.</summary>
        Public Property ScalesYAt As Integer Implements ISeriesView.ScalesYAt
        ''' <summary>Nothing takes a colour from SeriesPalette.</summary>
        Public Property Stroke As Brush
        Public Property StrokeThickness As Double = 1
        ''' <summary>Paints the area below the line when its colour is not fully transparent.</summary>
        Public Property Fill As Brush
        ''' <summary>Kept only: no point markers are drawn.</summary>
        Public Property PointGeometry As Object

        Public Property Values As IChartValues Implements ISeriesView.Values
            Get
                Return fValues
            End Get
            Set(value As IChartValues)
                fValues = value
                ChartChange.Raise()
            End Set
        End Property

        ''' <summary>The values mapped to points, skipping empty entries and those that map to NaN.</summary>
        Friend Function MapValues() As List(Of CorePoint)
            Dim points As New List(Of CorePoint)
            If fValues Is Nothing OrElse mapper Is Nothing Then Return points
            For Each item In fValues
                If item Is Nothing Then Continue For
                Dim point = mapper.Map(item)
                If point.IsFinite Then points.Add(point)
            Next
            Return points
        End Function
    End Class

End Namespace

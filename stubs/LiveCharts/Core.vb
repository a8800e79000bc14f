' A small stand-in for the LiveCharts chart library (and WPF types) used by FormRadioDiagnostics/DiagDataModel.
' Values, series collection, point mappers and the few shared types the chart reads them through.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Media
Imports LiveCharts.Definitions.Series
Imports LiveCharts.Dtos

Namespace LiveCharts

    Public Enum AxisPosition
        LeftBottom = 0
        RightTop = 1
    End Enum

    ''' <summary>Values a series plots; enumerating them yields a copy, so another thread may keep adding.</summary>
    Public Interface IChartValues
        Inherits IEnumerable
    End Interface

    ''' <summary>
    ''' A list that may be filled from a worker thread. Each change, and each PropertyChanged of an
    ''' item it holds, asks every chart to repaint.
    ''' </summary>
    Public Class ChartValues(Of T)
        Implements IChartValues

        Private ReadOnly items As New List(Of T)

        Public Sub Add(item As T)
            SyncLock items
                items.Add(item)
            End SyncLock
            Watch(item, True)
            ChartChange.Raise()
        End Sub

        Public Sub AddRange(values As IEnumerable(Of T))
            Dim added As T() = values.ToArray()
            SyncLock items
                items.AddRange(added)
            End SyncLock
            For Each entry As T In added
                Watch(entry, True)
            Next
            ChartChange.Raise()
        End Sub

        Public Sub Clear()
            Dim removed As T()
            SyncLock items
                removed = items.ToArray()
                items.Clear()
            End SyncLock
            For Each entry As T In removed
                Watch(entry, False)
            Next
            ChartChange.Raise()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                SyncLock items
                    Return items.Count
                End SyncLock
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                SyncLock items
                    Return items(index)
                End SyncLock
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            SyncLock items
                Return items.ToArray().GetEnumerator()
            End SyncLock
        End Function

        Private Sub Watch(item As T, watching As Boolean)
            Dim notifier = TryCast(CObj(item), INotifyPropertyChanged)
            If notifier Is Nothing Then Return
            If watching Then
                AddHandler notifier.PropertyChanged, AddressOf ItemChanged
            Else
                RemoveHandler notifier.PropertyChanged, AddressOf ItemChanged
            End If
        End Sub

        Private Sub ItemChanged(sender As Object, e As PropertyChangedEventArgs)
            ChartChange.Raise()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of ISeriesView)

        Protected Overrides Sub InsertItem(index As Integer, item As ISeriesView)
            MyBase.InsertItem(index, item)
            ChartChange.Raise()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            ChartChange.Raise()
        End Sub
    End Class

    ''' <summary>
    ''' Every chart listens here. Values, axis limits, separators and sections raise it from any thread;
    ''' a chart turns it into one repaint on its own UI thread.
    ''' </summary>
    Friend Module ChartChange
        Friend Event Changed()

        Friend Sub Raise()
            RaiseEvent Changed()
        End Sub
    End Module

End Namespace

Namespace LiveCharts.Definitions.Series

    ''' <summary>What a chart needs of any series.</summary>
    Public Interface ISeriesView
        Property Title As String
        Property Values As IChartValues
        Property ScalesYAt As Integer
    End Interface

End Namespace

Namespace LiveCharts.Dtos

    ''' <summary>One value mapped to chart coordinates.</summary>
    Public Structure CorePoint
        Public Sub New(x As Double, y As Double)
            Me.X = x
            Me.Y = y
        End Sub

        Public ReadOnly Property X As Double
        Public ReadOnly Property Y As Double

        Friend ReadOnly Property IsFinite As Boolean
            Get
                Return Not (Double.IsNaN(X) OrElse Double.IsInfinity(X) OrElse Double.IsNaN(Y) OrElse Double.IsInfinity(Y))
            End Get
        End Property
    End Structure

End Namespace

Namespace LiveCharts.Defaults

    ''' <summary>Stroke colours for series that set none, by their place in the series collection.</summary>
    Public NotInheritable Class SeriesPalette
        Private Shared ReadOnly colors As Color() = {
            Color.FromRgb(70, 130, 180), Color.FromRgb(230, 126, 34),
            Color.FromRgb(142, 68, 173), Color.FromRgb(39, 174, 96)}

        Private Sub New()
        End Sub

        Public Shared Function ColorAt(index As Integer) As Color
            Return colors(Math.Abs(index) Mod colors.Length)
        End Function
    End Class

End Namespace

Namespace LiveCharts.Configurations

    Public Interface IPointMapper
        Function Map(item As Object) As CorePoint
    End Interface

    ''' <summary>Maps each value of type T to an X and a Y; one left unset maps to NaN and is not drawn.</summary>
    Public Class CartesianMapper(Of T)
        Implements IPointMapper

        Private xOf As Func(Of T, Double)
        Private yOf As Func(Of T, Double)

        Public Function X(mapping As Func(Of T, Double)) As CartesianMapper(Of T)
            xOf = mapping
            Return Me
        End Function

        Public Function Y(mapping As Func(Of T, Double)) As CartesianMapper(Of T)
            yOf = mapping
            Return Me
        End Function

        Public Function Map(item As Object) As CorePoint Implements IPointMapper.Map
            Dim value = DirectCast(item, T)
            Return New CorePoint(If(xOf Is Nothing, Double.NaN, xOf(value)), If(yOf Is Nothing, Double.NaN, yOf(value)))
        End Function
    End Class

    Public NotInheritable Class Mappers
        Private Sub New()
        End Sub

        Public Shared Function Xy(Of T)() As CartesianMapper(Of T)
            Return New CartesianMapper(Of T)
        End Function
    End Class

End Namespace

' Keeps a fixed-length sliding window of diagnostic samples for plotting with LiveCharts.
' DiagDataSet is one sample whose property setters each raise PropertyChanged. DiagDataModel owns
' the ChartValues collection and two mappers that plot loss and qValue against sample time. Reset
' fills the window with placeholder samples. Add and AddRange then shift values toward index 0 and
' write new ones at the end, copying property by property into the existing objects so the
' collection length stays constant, while Clear, Append and AppendRange change the length
' directly.
Imports LiveCharts
Imports LiveCharts.Configurations
Imports System.Runtime.CompilerServices
Imports System.ComponentModel

''' <summary>
''' Every setter passes its own property name explicitly to OnPropertyChanged, so the
''' CallerMemberName default is not relied on.
''' </summary>
Public Class DiagDataSet
    Implements INotifyPropertyChanged

    Private fTime As DateTime
    Private fKanal As Integer
    Private fLoss As Integer
    Private fQValue As Integer
    Private fCounter As Integer
    Private fMin As Integer

    Public Property time As DateTime
        Get
            Return Me.fTime
        End Get
        Set(value As DateTime)
            Me.fTime = value
            Me.OnPropertyChanged("time")
        End Set
    End Property

    Public Property kanal As Integer
        Get
            Return Me.fKanal
        End Get
        Set(value As Integer)
            Me.fKanal = value
            Me.OnPropertyChanged("kanal")
        End Set
    End Property

    Public Property loss As Integer
        Get
            Return Me.fLoss
        End Get
        Set(value As Integer)
            Me.fLoss = value
            Me.OnPropertyChanged("loss")
        End Set
    End Property

    Public Property qValue As Integer
        Get
            Return Me.fQValue
        End Get
        Set(value As Integer)
            Me.fQValue = value
            Me.OnPropertyChanged("qValue")
        End Set
    End Property

    Public Property counter As Integer
        Get
            Return Me.fCounter
        End Get
        Set(value As Integer)
            Me.fCounter = value
            Me.OnPropertyChanged("counter")
        End Set
    End Property

    Public Property min As Integer
        Get
            Return Me.fMin
        End Get
        Set(value As Integer)
            Me.fMin = value
            Me.OnPropertyChanged("min")
        End Set
    End Property

    ''' <summary>
    ''' Fields are assigned directly, so no change events fire; -1 marks each numeric value as
    ''' unset, and time defaults to the moment of construction.
    ''' </summary>
    Public Sub New()
        Me.fTime = DateTime.Now
        Me.fKanal = -1
        Me.fLoss = -1
        Me.fQValue = -1
        Me.fCounter = -1
        Me.fMin = -1
    End Sub

    ''' <summary>
    ''' Copies the other instance's private fields directly, so the new object raises no change
    ''' events while it is filled.
    ''' </summary>
    Public Sub New(ByRef existingObject As DiagDataSet)
        Me.fTime = existingObject.fTime
        Me.fKanal = existingObject.fKanal
        Me.fLoss = existingObject.fLoss
        Me.fQValue = existingObject.fQValue
        Me.fCounter = existingObject.fCounter
        Me.fMin = existingObject.fMin
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub OnPropertyChanged(<CallerMemberName> Optional name As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub
End Class

Public Class DiagDataModel
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' After Reset this holds 1001 samples, and Add and AddRange keep that count unchanged.
    ''' </summary>
    Public ChartValues As New ChartValues(Of DiagDataSet)

    Public LossMapper As CartesianMapper(Of DiagDataSet)
    Public RSSIMapper As CartesianMapper(Of DiagDataSet)

    Public Sub New()
        Reset()
        ' X is the sample time in ticks, which are 100-nanosecond units, so the axis carries raw
        ' tick counts; Y is loss here and qValue in the second mapper.
        Me.LossMapper = Mappers.Xy(Of DiagDataSet)().X(Function(model) model.time.Ticks).Y(Function(model) model.loss)
        Me.RSSIMapper = Mappers.Xy(Of DiagDataSet)().X(Function(model) model.time.Ticks).Y(Function(model) model.qValue)
    End Sub

    ''' <summary>
    ''' Slides the window left by items.Count and writes the new items into the last slots. With
    ''' 1001 slots and 3 items, slots 0 to 997 take the values of slots 3 to 1000, then slots 998 to
    ''' 1000 take items 0 to 2. items.Count must not exceed ChartValues.Count, or the second loop
    ''' indexes below zero.
    ''' </summary>
    Public Sub AddRange(ByRef items As List(Of DiagDataSet))
        Dim itemCount As Integer
        itemCount = items.Count

        If itemCount = 0 Then Exit Sub

        ' Ascending order reads each source slot before it is overwritten, because the source
        ' index is always above the target.
        For i As Integer = 0 To ChartValues.Count - itemCount - 1
            With ChartValues(i)
                .time = ChartValues(i + itemCount).time
                .loss = ChartValues(i + itemCount).loss
                .qValue = ChartValues(i + itemCount).qValue
                .min = ChartValues(i + itemCount).min
                .kanal = ChartValues(i + itemCount).kanal
                .counter = ChartValues(i + itemCount).counter
            End With
        Next

        For i As Integer = 0 To items.Count - 1
            With ChartValues(ChartValues.Count - itemCount + i)
                .time = items(i).time
                .loss = items(i).loss
                .qValue = items(i).qValue
                .min = items(i).min
                .kanal = items(i).kanal
                .counter = items(i).counter
            End With
        Next

    End Sub

    ''' <summary>
    ''' Applies the same shift for a single item and needs at least one element in ChartValues, so
    ''' it relies on an earlier Reset.
    ''' </summary>
    Public Sub Add(ByRef item As DiagDataSet)
        For i As Integer = 0 To ChartValues.Count - 2
            With ChartValues(i)
                .time = ChartValues(i + 1).time
                .loss = ChartValues(i + 1).loss
                .qValue = ChartValues(i + 1).qValue
                .min = ChartValues(i + 1).min
                .kanal = ChartValues(i + 1).kanal
                .counter = ChartValues(i + 1).counter
            End With
        Next
        With ChartValues(ChartValues.Count - 1)
            .time = item.time
            .loss = item.loss
            .qValue = item.qValue
            .min = item.min
            .kanal = item.kanal
            .counter = item.counter
        End With
    End Sub

    Public Sub Reset()
        Me.ChartValues.Clear

        ' The range 0 To 1000 is inclusive, giving 1001 samples; loss 0 and qValue -120 form a
        ' flat baseline until real samples shift in.
        For i As Integer = 0 To 1000
            Dim item As New DiagDataSet
            item.loss = 0
            item.qValue = -120
            Me.ChartValues.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Leaves the collection empty, so Add, and AddRange with any items, need Reset to refill the
    ''' window first.
    ''' </summary>
    Public Sub Clear()
        Me.ChartValues.Clear
    End Sub

    ''' <summary>
    ''' Unlike Add, this grows the collection and stores the given object itself rather than copying
    ''' its values into an existing slot.
    ''' </summary>
    Public Sub Append(ByRef item As DiagDataSet)
        ChartValues.Add(item)
    End Sub

    Public Sub AppendRange(ByRef items As List(Of DiagDataSet))
        ChartValues.AddRange(items)
    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub OnPropertyChanged(<CallerMemberName> Optional name As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
    End Sub
End Class

''' <summary>
''' Class for whitelist handling
''' </summary>
Public Class WhitelistRange
    Implements IComparable(Of WhitelistRange)

    Private minID As UInt32 = 0
    Private maxID As UInt32 = 0

    ''' <summary>
    ''' Empty constructor
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Lower object index
    ''' </summary>
    Public Property IDMin() As UInt32
        Get
            Return minID
        End Get
        Set(ByVal value As UInt32)
            minID = value
        End Set
    End Property

    ''' <summary>
    ''' Higher object index
    ''' </summary>
    Public Property IDMax() As UInt32
        Get
            Return maxID
        End Get
        Set(ByVal value As UInt32)
            maxID = value
        End Set
    End Property

    ''' <summary>
    ''' Compares two ranges
    ''' </summary>
    Public Function CompareTo(ByVal range As WhitelistRange) As Integer Implements System.IComparable(Of WhitelistRange).CompareTo
        ' Ordering uses only the lower bound, so ranges with equal IDMin compare as equal whatever
        ' their IDMax. A range of Nothing throws NullReferenceException.
        CompareTo = minID.CompareTo(range.minID)
    End Function
End Class

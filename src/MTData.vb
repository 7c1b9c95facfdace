''' <summary>
''' Holds per-position rate and count arrays, a start time, a cost, a flag and an interval, each
''' exposed through a property that reads or replaces its backing field directly. Because arrays are
''' reference types, the array setters keep the caller's array itself, so later edits made through
''' that array show up here.
''' </summary>
Public Class MTData
    ''' <summary>
    ''' POSITIONS is an upper bound in VB, so each array has six elements, indices 0 to 5.
    ''' </summary>
    Private _tanka(POSITIONS) As Integer
    Private _num(POSITIONS) As Integer
    Private _startTime As Date
    Private _setFlg As Boolean
    Private _cost As Integer
    Private _interval As Integer

    Public Property Tanka() As Integer()
        Get
            Return _tanka
        End Get
        Set(ByVal value As Integer())
            _tanka = value
        End Set
    End Property

    Public Property Num() As Integer()
        Get
            Return _num
        End Get
        Set(ByVal value As Integer())
            _num = value
        End Set
    End Property

    Public Property StartTime() As DateTime
        Get
            Return _startTime
        End Get
        Set(ByVal value As DateTime)
            _startTime = value
        End Set
    End Property

    Public Property Cost() As Integer
        Get
            Return _cost
        End Get
        Set(ByVal value As Integer)
            _cost = value
        End Set
    End Property

    Public Property SetFlg() As Integer
        Get
            Return _setFlg
        End Get
        Set(ByVal value As Integer)
            _setFlg = value
        End Set
    End Property

    Public Property IntervalTime() As Integer
        Get
            Return _interval
        End Get
        Set(ByVal value As Integer)
            _interval = value
        End Set
    End Property
End Class

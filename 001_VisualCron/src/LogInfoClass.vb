''' <summary>
''' Serializable pair of values describing where a log starts: its start time and a 64-bit start id,
''' each stored and returned unchanged by plain properties.
''' </summary>
<Serializable()> _
Public Class LogInfoClass
    Private dteLogStart As Date
    Private lngLogStartId As Int64
    Public Property LogStart() As Date
        Get
            Return dteLogStart
        End Get
        Set(ByVal Value As Date)
            dteLogStart = Value
        End Set
    End Property
    Public Property LogStartId() As Int64
        Get
            Return lngLogStartId
        End Get
        Set(ByVal Value As Int64)
            lngLogStartId = Value
        End Set
    End Property
End Class

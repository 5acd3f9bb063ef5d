''' <summary>
''' Holds one log entry as a serializable record: two numeric ids, the job and task it belongs to,
''' when it occurred, its message text, which side produced it and what kind of event it is. Every
''' property just reads or writes its private field without checks, so Nothing strings are stored as
''' given.
''' </summary>
<Serializable()> _
Public Class LogClass
    Private lngUniqueId As Long
    ''' <summary>
    ''' Backs Id and holds an Int64, so Id is numeric like UniqueId.
    ''' </summary>
    Private strId As Int64
    Private strJobId As String
    Private strTaskId As String
    Private dteEventDate As Date
    Private strMessage As String

    ''' <summary>
    ''' These are public fields rather than properties, so a new entry counts as a client
    ''' communication event until changed.
    ''' </summary>
    Public Source As SourceT = SourceT.Client
    Public EventType As EventT = EventT.Comm

#Region "Enums"
    ''' <summary>
    ''' Members start at 1, so a zero value names no member.
    ''' </summary>
    Public Enum SourceT
        Server = 1
        Client = 2
    End Enum
    Public Enum EventT
        Info = 1
        Err = 2
        Debug = 3
        Comm = 4
    End Enum
#End Region

    Public Property UniqueId() As Int64
        Get
            Return lngUniqueId
        End Get
        Set(ByVal Value As Int64)
            lngUniqueId = Value
        End Set
    End Property
    Public Property Id() As Int64
        Get
            Return strId
        End Get
        Set(ByVal Value As Int64)
            strId = Value
        End Set
    End Property
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property
    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal Value As String)
            strTaskId = Value
        End Set
    End Property
    Public Property EventDate() As Date
        Get
            Return dteEventDate
        End Get
        Set(ByVal Value As Date)
            dteEventDate = Value
        End Set
    End Property
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal Value As String)
            strMessage = Value
        End Set
    End Property
End Class

''' <summary>
''' Represents one configured notification: NotificationType names the channel, and a per-channel
''' settings object holds its details. Those settings objects start as Nothing and Init creates
''' whichever are missing, so Init must run before code reads a field such as Email.Subject. Each
''' instance gets its own GUID Id.
''' </summary>
<Serializable()> _
Public Class NotificationClass

    Private strId As String = Guid.NewGuid().ToString()
    ''' <summary>
    ''' Starts at Undefined (0). The NType values run from 0 to 8 in declaration order.
    ''' </summary>
    Private typNotificationType As NType = NType.Undefined
    ''' <summary>
    ''' Description and NetworkCredential start as empty strings, not Nothing.
    ''' </summary>
    Private strDescription As String = ""
    Private strMessage As String
    Private strNetworkCredential As String = ""

    'Objekt kan läggas till här om behov finns i framtiden
    Public File As FileNotificationClass
    Public Email As EmailNotificationClass
    Public Popup As PopupNotificationClass
    Public EvLog As EventLogNotificationClass
    Public SQL As SQLNotificationClass
    Public SysLog As SysLogNotificationClass
    Public Sound As SoundNotificationClass

#Region "Properties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property NotificationType() As NType
        Get
            Return typNotificationType
        End Get
        Set(ByVal Value As NType)
            typNotificationType = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property
    Public Property NetworkCredential() As String
        Get
            Return strNetworkCredential
        End Get
        Set(ByVal Value As String)
            strNetworkCredential = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Fills only the fields that are Nothing. Calling it again, or after deserialising populated
    ''' settings, therefore keeps existing objects and their values.
    ''' </summary>
    Public Sub Init()
        'Initerar alla objekt
        If File Is Nothing Then File = New FileNotificationClass
        If Email Is Nothing Then Email = New EmailNotificationClass
        If Popup Is Nothing Then Popup = New PopupNotificationClass
        If EvLog Is Nothing Then EvLog = New EventLogNotificationClass
        If SQL Is Nothing Then SQL = New SQLNotificationClass
        If SysLog Is Nothing Then SysLog = New SysLogNotificationClass
        If Sound Is Nothing Then Sound = New SoundNotificationClass
    End Sub

#Region "Enums"
    Public Enum NType
        Undefined
        EventLog
        Email
        SysLog
        Popup
        File
        NetSend
        Sound
        SQL
    End Enum
#End Region
#End Region

End Class

''' <summary>
''' Holds syslog notification settings: target host, message text, severity level and facility.
''' </summary>
<Serializable()> _
Public Class SysLogNotificationClass

    Private strHost As String
    Private strMessage As String
    ''' <summary>
    ''' Level and Facility have no initialiser, so an unset notification has Emergency (0) and
    ''' Kernel (0).
    ''' </summary>
    Public Level As LevelType
    Public Facility As FacilityType

#Region "Properties"
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal Value As String)
            strMessage = Value
        End Set
    End Property
    Public Property Host() As String
        Get
            Return strHost
        End Get
        Set(ByVal Value As String)
            strHost = Value
        End Set
    End Property
#End Region

#Region "Enums"
    ''' <summary>
    ''' In declaration order, Kernel through Cron take 0 to 9, and Local0 to Local7 take 10 to 17.
    ''' </summary>
    Public Enum FacilityType
        Kernel
        User
        Mail
        Daemon
        Auth
        Syslog
        Lpr
        News
        UUCP
        Cron
        Local0
        Local1
        Local2
        Local3
        Local4
        Local5
        Local6
        Local7
    End Enum
    ''' <summary>
    ''' In declaration order, Emergency is 0 and Debug is 7.
    ''' </summary>
    Public Enum LevelType
        Emergency
        Alert
        Critical
        LevelError
        Warning
        Notice
        Information
        Debug
    End Enum
#End Region
End Class

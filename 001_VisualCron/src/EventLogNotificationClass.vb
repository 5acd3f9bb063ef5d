''' <summary>
''' Carries the event log source name and message text for one notification. Both stay Nothing until
''' set, including right after NotificationClass.Init creates the object.
''' </summary>
<Serializable()> _
Public Class EventLogNotificationClass

    Private strSource As String
    Private strMessage As String

#Region "Properties"
    Public Property Source() As String
        Get
            Return strSource
        End Get
        Set(ByVal Value As String)
            strSource = Value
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
#End Region

End Class

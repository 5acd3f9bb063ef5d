''' <summary>
''' Holds the target file name, an append flag and the message text for a file notification. It only
''' stores them and writes no file itself.
''' </summary>
<Serializable()> _
Public Class FileNotificationClass

    Private strFileName As String
    ''' <summary>
    ''' Defaults to False, as a Boolean field does when it has no initialiser.
    ''' </summary>
    Private bolAppend As Boolean
    Private strMessage As String

#Region "Properties"
    Public Property FileName() As String
        Get
            Return strFileName
        End Get
        Set(ByVal Value As String)
            strFileName = Value
        End Set
    End Property
    Public Property Append() As Boolean
        Get
            Return bolAppend
        End Get
        Set(ByVal Value As Boolean)
            bolAppend = Value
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

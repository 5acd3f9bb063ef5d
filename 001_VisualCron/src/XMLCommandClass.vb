''' <summary>
''' Holds a command string and a message string. MessageClass defaults MessageType to XMLCommand,
''' yet its XMLCommand field stays Nothing until one is assigned.
''' </summary>
<Serializable()> _
Public Class XMLCommandClass

    Private strCommand As String
    Private strMessage As String

#Region "Properties"
    Public Property Command() As String
        Get
            Return strCommand
        End Get
        Set(ByVal Value As String)
            strCommand = Value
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

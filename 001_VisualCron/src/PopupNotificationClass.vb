''' <summary>
''' Holds a popup notification's message text and a window-flashing flag that defaults to False.
''' Both are only stored, and there is no display logic here.
''' </summary>
<Serializable()> _
Public Class PopupNotificationClass

    Private bolFlashWindow As Boolean
    Private strMessage As String

#Region "Properties"
    Public Property FlashWindow() As Boolean
        Get
            Return bolFlashWindow
        End Get
        Set(ByVal Value As Boolean)
            bolFlashWindow = Value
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

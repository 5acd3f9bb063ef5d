''' <summary>
''' Picks a sound for a notification: SoundToPlay defaults to Reminder1 (value 1). SoundPath is a
''' separate string, and nothing here links it to OwnSound.
''' </summary>
<Serializable()> _
Public Class SoundNotificationClass

    Private strSoundPath As String
    Public SoundToPlay As SoundType = SoundType.Reminder1

#Region "Properties"
    Public Property SoundPath() As String
        Get
            Return strSoundPath
        End Get
        Set(ByVal Value As String)
            strSoundPath = Value
        End Set
    End Property
#End Region

#Region "Methods"

    Public Enum SoundType
        OwnSound
        Reminder1
        Reminder2
        Reminder3
    End Enum
#End Region

End Class

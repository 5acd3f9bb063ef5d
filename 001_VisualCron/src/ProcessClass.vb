''' <summary>
''' Pairs a process name with a window title, both Nothing until set. ProcessesClass keeps instances
''' of it in its ArrayProcesses list.
''' </summary>
<Serializable()> _
Public Class ProcessClass

    Private strProcessName As String
    Private strWindowTitle As String

#Region "Properties"
    Public Property ProcessName() As String
        Get
            Return strProcessName
        End Get
        Set(ByVal Value As String)
            strProcessName = Value
        End Set
    End Property
    Public Property WindowTitle() As String
        Get
            Return strWindowTitle
        End Get
        Set(ByVal Value As String)
            strWindowTitle = Value
        End Set
    End Property
#End Region

End Class

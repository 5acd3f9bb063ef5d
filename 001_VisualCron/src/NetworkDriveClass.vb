''' <summary>
''' Holds a Drive and Path pair under a GUID Id generated in the constructor, plus a public Status
''' field for its connection state.
''' </summary>
<Serializable()> _
Public Class NetworkDriveClass
	Public Sub New()
		strId = System.Guid.NewGuid.ToString()
		' Status is set explicitly because Connected is the enum's zero value, so an untouched
		' Status would read as Connected.
		Status = ConnStatus.Disconnected
	End Sub
    Private strId As String
    Private strDrive As String
    Private strPath As String
    Private strCredential As String

    Public Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

    Public Property Drive() As String
        Get
            Return strDrive
        End Get
        Set(ByVal Value As String)
            strDrive = Value
        End Set
    End Property

    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(ByVal Value As String)
            strPath = Value
        End Set
    End Property

    Public Enum ConnStatus As Integer
        Connected
        Disconnected
    End Enum

    Public Status As ConnStatus

End Class

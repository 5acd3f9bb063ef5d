''' <summary>
''' Describes one email attachment as a file path plus a credential string, and each new instance
''' gets its own Id. Being serializable, it can travel inside EmailNotificationClass.Attachments.
''' </summary>
<Serializable()> _
Public Class AttachmentClass

    ''' <summary>
    ''' Each construction draws a fresh GUID string, so attachments differ in Id unless the Id
    ''' property overwrites it.
    ''' </summary>
    Private strId As String = Guid.NewGuid().ToString()
    Private strFilePath As String
    ''' <summary>
    ''' Starts as an empty string, whereas FilePath starts as Nothing.
    ''' </summary>
    Private strCredential As String = ""

#Region "Propterties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal Value As String)
            strFilePath = Value
        End Set
    End Property
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal Value As String)
            strCredential = Value
        End Set
    End Property
#End Region

End Class

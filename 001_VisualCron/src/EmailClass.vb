''' <summary>
''' Serializable holder for one e-mail message and the mail server settings used to send it: host,
''' port, an authentication flag with user name and password, sender address and name, recipient,
''' subject and body. It holds data only, and each property reads or writes its backing field with
''' no checks.
''' </summary>
<Serializable()> Public Class EmailClass
    ''' <summary>
    ''' A new GUID string is generated per instance, and the public Id setter can replace it.
    ''' </summary>
    Private strId As String = System.Guid.NewGuid.ToString
    Private strHostName As String
    ''' <summary>
    ''' Port has no initializer, so it stays 0 until a caller sets it.
    ''' </summary>
    Private intPort As Integer
    ''' <summary>
    ''' AuthReq is only a flag stored beside UserName and PassWord; this class does not clear or
    ''' check the credentials when the flag is False.
    ''' </summary>
    Private bolAuthReq As Boolean
    Private strUserName As String
    Private strPassWord As String
    ''' <summary>
    ''' ToEmail is a single String, and nothing here splits it into several recipients or validates
    ''' its format.
    ''' </summary>
    Private strToEmail As String
    Private strFromEmail As String
    Private strFromName As String
    Private strSubject As String
    Private strBody As String
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal Value As String)
            strHostName = Value
        End Set
    End Property
    Public Property Port() As Integer
        Get
            Return intPort
        End Get
        Set(ByVal Value As Integer)
            intPort = Value
        End Set
    End Property
    Public Property AuthReq() As Boolean
        Get
            Return bolAuthReq
        End Get
        Set(ByVal Value As Boolean)
            bolAuthReq = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal Value As String)
            strUserName = Value
        End Set
    End Property
    Public Property PassWord() As String
        Get
            Return strPassWord
        End Get
        Set(ByVal Value As String)
            strPassWord = Value
        End Set
    End Property
    Public Property ToEmail() As String
        Get
            Return strToEmail
        End Get
        Set(ByVal Value As String)
            strToEmail = Value
        End Set
    End Property
    Public Property FromEmail() As String
        Get
            Return strFromEmail
        End Get
        Set(ByVal Value As String)
            strFromEmail = Value
        End Set
    End Property
    Public Property FromName() As String
        Get
            Return strFromName
        End Get
        Set(ByVal Value As String)
            strFromName = Value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal Value As String)
            strSubject = Value
        End Set
    End Property
    Public Property Body() As String
        Get
            Return strBody
        End Get
        Set(ByVal Value As String)
            strBody = Value
        End Set
    End Property
End Class

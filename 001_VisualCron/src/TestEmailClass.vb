''' <summary>
''' Carries the SMTP settings for sending a test email: host, port, authentication flag,
''' credentials, sender and recipient. Every value except the port and the flag is a plain string.
''' ServerSettingsClass instead holds host, user name and password as byte arrays, so values moved
''' between the two need converting.
''' </summary>
<Serializable()> _
Public Class TestEmailClass

    Private strSMTPHost As String
    ''' <summary>
    ''' Defaults to 25 and is not range-checked.
    ''' </summary>
    Private intSMTPPort As Integer = 25
    ''' <summary>
    ''' Defaults to False. SMTPUserName and SMTPPassWord are stored whatever this flag says.
    ''' </summary>
    Private bolSMTPUseAuthentication As Boolean
    Private strSMTPUserName As String
    ''' <summary>
    ''' The password is held as an ordinary string with no transformation in this class, so a
    ''' serialized instance contains it as given.
    ''' </summary>
    Private strSMTPPassWord As String
    Private strSMTPFromEmail As String
    Private strSMTPFromName As String
    Private strSMTPToEmail As String

#Region "Properties"

    Public Property SMTPHost() As String
        Get
            Return Me.strSMTPHost
        End Get
        Set(ByVal Value As String)
            Me.strSMTPHost = Value
        End Set
    End Property
    Public Property SMTPPort() As Integer
        Get
            Return Me.intSMTPPort
        End Get
        Set(ByVal Value As Integer)
            Me.intSMTPPort = Value
        End Set
    End Property
    Public Property SMTPUseAuthentication() As Boolean
        Get
            Return Me.bolSMTPUseAuthentication
        End Get
        Set(ByVal Value As Boolean)
            Me.bolSMTPUseAuthentication = Value
        End Set
    End Property

    Public Property SMTPUserName() As String
        Get
            Return Me.strSMTPUserName
        End Get
        Set(ByVal Value As String)
            Me.strSMTPUserName = Value
        End Set
    End Property
    Public Property SMTPPassWord() As String
        Get
            Return Me.strSMTPPassWord
        End Get
        Set(ByVal Value As String)
            Me.strSMTPPassWord = Value
        End Set
    End Property
    Public Property SMTPFromEmail() As String
        Get
            Return Me.strSMTPFromEmail
        End Get
        Set(ByVal Value As String)
            Me.strSMTPFromEmail = Value
        End Set
    End Property
    Public Property SMTPToEmail() As String
        Get
            Return Me.strSMTPToEmail
        End Get
        Set(ByVal Value As String)
            Me.strSMTPToEmail = Value
        End Set
    End Property
    Public Property SMTPFromName() As String
        Get
            Return Me.strSMTPFromName
        End Get
        Set(ByVal Value As String)
            Me.strSMTPFromName = Value
        End Set
    End Property

#End Region

End Class

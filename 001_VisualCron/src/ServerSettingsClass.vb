''' <summary>
''' Collects server-wide settings into one serializable object: server state and version, output
''' limits, SMTP and proxy details, logging flags and the detected operating system. Each property
''' simply reads or writes its backing field with no validation, so ranges such as ports are not
''' checked here. Host, user name, password and domain values are held as byte arrays, and the code
''' that fills them decides how those bytes map to text.
''' </summary>
<DoNotObfuscate()> _
<Serializable()> _
Public Class ServerSettingsClass

    Private bolServerOn As Boolean
    Private intServerPort As Integer
    Private strServerVersion As String
    ''' <summary>
    ''' Takes the local clock time (Now) when the object is constructed. After serialisation, the
    ''' receiver sees that stored time, not its own clock.
    ''' </summary>
    Private dteServerTime As DateTime = Now
    Private typOperativeSystem As OperativeSystemT
    Private bolIsCluster As Boolean

    ''' <summary>
    ''' Output limiting is on by default with a size of 3000. LimitOutputSize accepts any Integer,
    ''' including 0 or negatives.
    ''' </summary>
    Private bolLimitOutput As Boolean = True
    Private intLimitOutputSize As Integer = 3000

    'SMTP
    Private bytSMTPHost As Byte()
    ''' <summary>
    ''' Defaults to 25, the standard SMTP port.
    ''' </summary>
    Private intSMTPPort As Integer = 25
    ''' <summary>
    ''' Defaults to False. The user name and password are kept whether or not authentication is
    ''' switched on.
    ''' </summary>
    Private bolSMTPUseAuthentication As Boolean
    Private bytSMTPUserName As Byte()
    Private bytSMTPPassWord As Byte()
    Private strSMTPToEmail As String
    Private strSMTPFromEmail As String
    Private strSMTPFromName As String

    'Proxy settings
    Private bolAutoDetectProxy As Boolean = True
    Private strProxyServer As String
    Private intProxyPort As Integer
    ''' <summary>
    ''' Defaults to False. The network user name, password and domain bytes are stored independently
    ''' of this flag.
    ''' </summary>
    Private bolUseNetworkCredentials As Boolean
    Private bytNetworkUserName As Byte()
    Private bytNetworkPassWord As Byte()
    Private bytNetworkDomain As Byte()

    ''' <summary>
    ''' Starts at 11 and is not range-checked.
    ''' </summary>
    Private intServerLanguageId As Integer = 11
    Private bolAllowLocalConnectionsOnly As Boolean
    ''' <summary>
    ''' Server logging to file and sending of server log events both start on, while
    ''' ExtendedDebugging and BackupJobAdded start False.
    ''' </summary>
    Private bolServerLogToFile As Boolean = True
    Private bolSendServerLogEvents As Boolean = True
    Private bolExtendedDebugging As Boolean
    Private bolBackupJobAdded As Boolean

#Region "Properties"
    ''' <summary>
    ''' ServerOn and IsCluster default to False, and ServerPort defaults to 0, until the caller sets
    ''' them.
    ''' </summary>
    Public Property ServerOn() As Boolean
        Get
            Return bolServerOn
        End Get
        Set(ByVal Value As Boolean)
            bolServerOn = Value
        End Set
    End Property
    ''' <summary>
    ''' ServerVersion is a free string, and nothing here parses or compares it.
    ''' </summary>
    Public Property ServerVersion() As String
        Get
            Return strServerVersion
        End Get
        Set(ByVal Value As String)
            strServerVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' When unset, the value is WindowsCE, the enum's zero member.
    ''' </summary>
    Public Property OperativeSystem() As OperativeSystemT
        Get
            Return typOperativeSystem
        End Get
        Set(ByVal Value As OperativeSystemT)
            typOperativeSystem = Value
        End Set
    End Property
    Public Property ServerTime() As DateTime
        Get
            Return dteServerTime
        End Get
        Set(ByVal Value As DateTime)
            dteServerTime = Value
        End Set
    End Property
    Public Property LimitOutput() As Boolean
        Get
            Return Me.bolLimitOutput
        End Get
        Set(ByVal value As Boolean)
            Me.bolLimitOutput = value
        End Set
    End Property
    Public Property LimitOutputSize() As Integer
        Get
            Return Me.intLimitOutputSize
        End Get
        Set(ByVal value As Integer)
            Me.intLimitOutputSize = value
        End Set
    End Property
    ''' <summary>
    ''' AllowLocalConnectionsOnly is only a stored flag; no connection check happens in this class.
    ''' </summary>
    Public Property AllowLocalConnectionsOnly() As Boolean
        Get
            Return bolAllowLocalConnectionsOnly
        End Get
        Set(ByVal Value As Boolean)
            bolAllowLocalConnectionsOnly = Value
        End Set
    End Property
    Public Property IsCluster() As Boolean
        Get
            Return bolIsCluster
        End Get
        Set(ByVal Value As Boolean)
            bolIsCluster = Value
        End Set
    End Property
    Public Property ServerPort() As Integer
        Get
            Return intServerPort
        End Get
        Set(ByVal Value As Integer)
            intServerPort = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored array itself, so edits to its bytes through the returned reference change
    ''' this object. The same holds for every Byte() property in this class.
    ''' </summary>
    Public Property SMTPHost() As Byte()
        Get
            Return Me.bytSMTPHost
        End Get
        Set(ByVal Value As Byte())
            Me.bytSMTPHost = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any Integer; 0 or values above 65535 are not rejected here.
    ''' </summary>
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
    Public Property SMTPUserName() As Byte()
        Get
            Return Me.bytSMTPUserName
        End Get
        Set(ByVal Value As Byte())
            Me.bytSMTPUserName = Value
        End Set
    End Property
    Public Property SMTPPassWord() As Byte()
        Get
            Return Me.bytSMTPPassWord
        End Get
        Set(ByVal Value As Byte())
            Me.bytSMTPPassWord = Value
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
    Public Property SMTPFromEmail() As String
        Get
            Return Me.strSMTPFromEmail
        End Get
        Set(ByVal Value As String)
            Me.strSMTPFromEmail = Value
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

    Public Property ServerLanguageId() As Integer
        Get
            Return Me.intServerLanguageId
        End Get
        Set(ByVal Value As Integer)
            Me.intServerLanguageId = Value
        End Set
    End Property
    Public Property ServerLogToFile() As Boolean
        Get
            Return Me.bolServerLogToFile
        End Get
        Set(ByVal Value As Boolean)
            Me.bolServerLogToFile = Value
        End Set
    End Property

    Public Property AutoDetectProxy() As Boolean
        Get
            Return Me.bolAutoDetectProxy
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAutoDetectProxy = Value
        End Set
    End Property
    Public Property ProxyServer() As String
        Get
            Return Me.strProxyServer
        End Get
        Set(ByVal Value As String)
            Me.strProxyServer = Value
        End Set
    End Property
    Public Property ProxyPort() As Integer
        Get
            Return Me.intProxyPort
        End Get
        Set(ByVal Value As Integer)
            Me.intProxyPort = Value
        End Set
    End Property
    Public Property UseNetworkCredentials() As Boolean
        Get
            Return Me.bolUseNetworkCredentials
        End Get
        Set(ByVal Value As Boolean)
            Me.bolUseNetworkCredentials = Value
        End Set
    End Property
    ''' <summary>
    ''' Binary serialization writes private field names and XmlSerializer writes public property
    ''' names, so renaming either here changes the serialized form.
    ''' </summary>
    Public Property NetworkUsername() As Byte()
        Get
            Return Me.bytNetworkUserName
        End Get
        Set(ByVal Value As Byte())
            Me.bytNetworkUserName = Value
        End Set
    End Property
    Public Property NetworkPassword() As Byte()
        Get
            Return Me.bytNetworkPassWord
        End Get
        Set(ByVal Value As Byte())
            Me.bytNetworkPassWord = Value
        End Set
    End Property
    Public Property NetworkDomain() As Byte()
        Get
            Return Me.bytNetworkDomain
        End Get
        Set(ByVal Value As Byte())
            Me.bytNetworkDomain = Value
        End Set
    End Property
    Public Property SendServerLogEvents() As Boolean
        Get
            Return Me.bolSendServerLogEvents
        End Get
        Set(ByVal Value As Boolean)
            Me.bolSendServerLogEvents = Value
        End Set
    End Property
    Public Property ExtendedDebugging() As Boolean
        Get
            Return Me.bolExtendedDebugging
        End Get
        Set(ByVal Value As Boolean)
            Me.bolExtendedDebugging = Value
        End Set
    End Property
    Public Property BackupJobAdded() As Boolean
        Get
            Return Me.bolBackupJobAdded
        End Get
        Set(ByVal Value As Boolean)
            Me.bolBackupJobAdded = Value
        End Set
    End Property
#End Region

#Region "Enums"
    ''' <summary>
    ''' Values follow declaration order from WindowsCE at 0 to WindowsUnknown at 11. Adding a member
    ''' before the end shifts every later value.
    ''' </summary>
    Public Enum OperativeSystemT
        WindowsCE
        Windows31
        WindowsNT351
        WindowsNT4
        Windows95
        Windows98
        WindowsME
        Windows2000
        Windows2003
        WindowsXP
        WindowsVista
        WindowsUnknown
    End Enum
#End Region

End Class

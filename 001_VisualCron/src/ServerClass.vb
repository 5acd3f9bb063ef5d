''' <summary>
''' Serializable connection settings for reaching a server, visible only inside this assembly. It
''' stores the server address, user name, password and network credentials as Byte arrays, and the
''' proxy server as a String, along with ports and two Boolean switches. Each property reads or
''' writes its field directly. Nothing here converts the arrays, and nothing acts on the switches.
''' </summary>
<Serializable()> Friend Class ServerClass
    ''' <summary>
    ''' Unlike the other Id fields in this document, Id has no GUID initializer, so it is Nothing
    ''' until a caller sets it.
    ''' </summary>
    Private strId As String
    ''' <summary>
    ''' The server address is a Byte array while ProxyServer is a plain String, so the two must be
    ''' read differently.
    ''' </summary>
    Private bytServer() As Byte
    ''' <summary>
    ''' Both Port and ProxyPort default to 0, and neither is range-checked.
    ''' </summary>
    Private intPort As Integer
    Private bytUserName() As Byte
    Private bytPassWord() As Byte
    ''' <summary>
    ''' AutoDetectProxy is stored beside ProxyServer and ProxyPort, and this class does not choose
    ''' between them or clear one when the other is set.
    ''' </summary>
    Private bolAutoDetectProxy As Boolean
    Private strProxyServer As String
    Private intProxyPort As Integer
    ''' <summary>
    ''' The three network credential arrays are kept whatever this flag says. Turning it off does
    ''' not clear them.
    ''' </summary>
    Private bolUseNetworkCredentials As Boolean
    Private bytNetworkUserName() As Byte
    Private bytNetworkPassWord() As Byte
    Private bytNetworkDomain() As Byte
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property Server() As Byte()
        Get
            Return bytServer
        End Get
        Set(ByVal Value() As Byte)
            bytServer = Value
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
    Public Property Username() As Byte()
        Get
            Return bytUserName
        End Get
        Set(ByVal Value() As Byte)
            bytUserName = Value
        End Set
    End Property
    Public Property Password() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal Value() As Byte)
            bytPassWord = Value
        End Set
    End Property
    Public Property AutoDetectProxy() As Boolean
        Get
            Return bolAutoDetectProxy
        End Get
        Set(ByVal Value As Boolean)
            bolAutoDetectProxy = Value
        End Set
    End Property
    Public Property ProxyServer() As String
        Get
            Return strProxyServer
        End Get
        Set(ByVal Value As String)
            strProxyServer = Value
        End Set
    End Property
    Public Property ProxyPort() As Integer
        Get
            Return intProxyPort
        End Get
        Set(ByVal Value As Integer)
            intProxyPort = Value
        End Set
    End Property
    Public Property UseNetworkCredentials() As Boolean
        Get
            Return bolUseNetworkCredentials
        End Get
        Set(ByVal Value As Boolean)
            bolUseNetworkCredentials = Value
        End Set
    End Property
    Public Property NetworkUsername() As Byte()
        Get
            Return bytNetworkUserName
        End Get
        Set(ByVal Value() As Byte)
            bytNetworkUserName = Value
        End Set
    End Property
    Public Property NetworkPassword() As Byte()
        Get
            Return bytNetworkPassWord
        End Get
        Set(ByVal Value() As Byte)
            bytNetworkPassWord = Value
        End Set
    End Property
    Public Property NetworkDomain() As Byte()
        Get
            Return bytNetworkDomain
        End Get
        Set(ByVal Value() As Byte)
            bytNetworkDomain = Value
        End Set
    End Property
End Class

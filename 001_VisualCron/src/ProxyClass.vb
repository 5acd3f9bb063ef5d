Option Strict On
''' <summary>
''' Proxy details for a ConnectionClass. This class has no Clone, so ConnectionClass.CloneType
''' leaves the source and the clone sharing one instance.
''' </summary>
<System.Serializable()> _
Public Class ProxyClass
    ''' <summary>
    ''' Starts True even though ProxyType starts at NoProxy.
    ''' </summary>
    Private bolUseCredentials As Boolean = True
    ''' <summary>
    ''' Gets or sets if the proxy should use credentials.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseCredentials() As Boolean
        Get
            Return bolUseCredentials
        End Get
        Set(ByVal value As Boolean)
            bolUseCredentials = value
        End Set
    End Property

    ''' <summary>
    ''' The property stores and returns the same array it is given, with no conversion. Later edits
    ''' to that array change the stored value.
    ''' </summary>
    Private bytUserName As Byte()
    ''' <summary>
    ''' Gets or sets the UserName used to access the proxy.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The UserName must be enscrypted/decrypted before retrieving/setting.</remarks>
    Public Property UserName() As Byte()
        Get
            Return bytUserName
        End Get
        Set(ByVal value() As Byte)
            bytUserName = value
        End Set
    End Property

    Private bytPassWord As Byte()
    ''' <summary>
    ''' Gets or sets the password used to access the proxy.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The password must be enscrypted/decrypted before retrieving/setting.</remarks>
    Public Property PassWord() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal value() As Byte)
            bytPassWord = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as bytes, so it must be converted before it can be used as a host name.
    ''' </summary>
    Private bytHost As Byte()
    ''' <summary>
    ''' Gets or sets the host to use.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Host() As Byte()
        Get
            Return bytHost
        End Get
        Set(ByVal value() As Byte)
            bytHost = value
        End Set
    End Property

    ''' <summary>
    ''' Starts at 0. No port is chosen per ProxyType here, so it has to be set along with the type.
    ''' </summary>
    Private intPort As Integer
    ''' <summary>
    ''' Gets or sets the port number to use.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Port() As Integer
        Get
            Return intPort
        End Get
        Set(ByVal value As Integer)
            intPort = value
        End Set
    End Property

    ''' <summary>
    ''' NoProxy is 0 and is the default. Members count from 0 in declaration order.
    ''' </summary>
    Public Enum ProxyT
        NoProxy
        HTTP
        SOCKS4
        SOCKS5
    End Enum
    ''' <summary>
    ''' Gets or sets what type of proxy is used.
    ''' </summary>
    Public ProxyType As ProxyT = ProxyT.NoProxy

End Class

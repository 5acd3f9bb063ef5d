Option Strict On
''' <summary>
''' Settings for one FTP, SFTP or SSH connection. The XmlType attribute sets the XML type name to
''' FTPConnectionClass. Renaming the class therefore leaves saved XML unchanged, but editing the
''' attribute changes it.
''' </summary>
<System.Serializable()> _
<System.Xml.Serialization.XmlType("FTPConnectionClass")> _
Public Class ConnectionClass
    ''' <summary>
    ''' Each new instance gets a fresh GUID string. CloneType copies this field as it is, so a clone
    ''' has the same Id as its source.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    ''' <summary>
    ''' Gets or sets the ID of the connection.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    Private strName As String
    ''' <summary>
    ''' Gets or sets the name of the connection.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    Private strPrivateKeyPath As String
    ''' <summary>
    ''' Gets or sets the path to the private key
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrivateKeyPath() As String
        Get
            Return strPrivateKeyPath
        End Get
        Set(ByVal value As String)
            strPrivateKeyPath = value
        End Set
    End Property

    ''' <summary>
    ''' Credential fields are kept as byte arrays. The properties store and return the same array
    ''' they are given, with no conversion. Changing that array's contents afterwards also changes
    ''' the stored value.
    ''' </summary>
    Private bytPrivateKeyPassWord As Byte()
    ''' <summary>
    ''' Gets or sets the password used to access the private key.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The password must be enscrypted/decrypted before retrieving/setting.</remarks>
    Public Property PrivateKeyPassWord() As Byte()
        Get
            Return bytPrivateKeyPassWord
        End Get
        Set(ByVal value() As Byte)
            bytPrivateKeyPassWord = value
        End Set
    End Property

    Private bytUserName As Byte()
    ''' <summary>
    ''' Gets or sets the UserName to connect with.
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
    ''' Gets or sets the password used for the UserName.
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

    Private bolAnonymous As Boolean
    ''' <summary>
    ''' Gets or sets if the Anonymous user with blank password should be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Anonymous() As Boolean
        Get
            Return bolAnonymous
        End Get
        Set(ByVal value As Boolean)
            bolAnonymous = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as bytes, so code that needs the host as text must convert it first.
    ''' </summary>
    Private bytHost As Byte()
    ''' <summary>
    ''' Gets or sets the Host to connect to.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The Host must be enscrypted/decrypted before retrieving/setting.</remarks>
    Public Property Host() As Byte()
        Get
            Return bytHost
        End Get
        Set(ByVal value() As Byte)
            bytHost = value
        End Set
    End Property

    ''' <summary>
    ''' 21 is the standard FTP control port. It stays 21 until it is set, whatever ProtocolType
    ''' holds.
    ''' </summary>
    Private intPort As Integer = 21
    ''' <summary>
    ''' Gets or sets the Port to connect to.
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

    Private bolLogSent As Boolean
    ''' <summary>
    ''' Gets or sets if the outgoing data should be logged.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LogSent() As Boolean
        Get
            Return bolLogSent
        End Get
        Set(ByVal value As Boolean)
            bolLogSent = value
        End Set
    End Property

    Private bolLogReceived As Boolean
    ''' <summary>
    ''' Gets or sets if the incoming data should be logged.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LogReceived() As Boolean
        Get
            Return bolLogReceived
        End Get
        Set(ByVal value As Boolean)
            bolLogReceived = value
        End Set
    End Property

    ''' <summary>
    ''' Both SSH versions and compression start enabled. A new connection allows either version
    ''' until one is switched off.
    ''' </summary>
    Private bolUseSSHV1 As Boolean = True
    ''' <summary>
    ''' Gets or sets if SSHV1 should be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseSSHV1() As Boolean
        Get
            Return bolUseSSHV1
        End Get
        Set(ByVal value As Boolean)
            bolUseSSHV1 = value
        End Set
    End Property

    Private bolUseSSHV2 As Boolean = True
    ''' <summary>
    ''' Gets or sets if SSHV2 should be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseSSHV2() As Boolean
        Get
            Return bolUseSSHV2
        End Get
        Set(ByVal value As Boolean)
            bolUseSSHV2 = value
        End Set
    End Property

    Private bolUseCompression As Boolean = True
    ''' <summary>
    ''' Gets or sets if compression will be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseCompression() As Boolean
        Get
            Return bolUseCompression
        End Get
        Set(ByVal value As Boolean)
            bolUseCompression = value
        End Set
    End Property

    Private bolAcceptAllCertificates As Boolean
    ''' <summary>
    ''' Gets or sets if all certificates should be excepted.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AcceptAllCertificates() As Boolean
        Get
            Return bolAcceptAllCertificates
        End Get
        Set(ByVal value As Boolean)
            bolAcceptAllCertificates = value
        End Set
    End Property

    Private bolUseClientCertificate As Boolean
    ''' <summary>
    ''' Gets or sets if client certificate should be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseClientCertificate() As Boolean
        Get
            Return bolUseClientCertificate
        End Get
        Set(ByVal value As Boolean)
            bolUseClientCertificate = value
        End Set
    End Property

    Private strCertificatePath As String
    ''' <summary>
    ''' Gets or sets the path to the certificate.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CertificatePath() As String
        Get
            Return strCertificatePath
        End Get
        Set(ByVal value As String)
            strCertificatePath = value
        End Set
    End Property

    Private bytCertificatePassword As Byte()
    ''' <summary>
    ''' Gets or sets the password for the certificate.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>The password must be enscrypted/decrypted before retrieving/setting.</remarks>
    Public Property CertificatePassword() As Byte()
        Get
            Return bytCertificatePassword
        End Get
        Set(ByVal value() As Byte)
            bytCertificatePassword = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the type of authentication to use.
    ''' </summary>
    Public AuthenticationType As AuthenticationT = AuthenticationT.Password
    ''' <summary>
    ''' Gets or sets the type of Transfer Protocol to use.
    ''' </summary>
    Public ProtocolType As ProtocolT = ProtocolT.FTP
    ''' <summary>
    ''' Gets or sets the type of Data Connection to use.
    ''' </summary>
    Public DataConnectionType As DataConnectionT = DataConnectionT.PASV
    ''' <summary>
    ''' Gets or sets information about the proxy used.
    ''' </summary>
    Public Proxy As ProxyClass = Nothing

    ''' <summary>
    ''' Creates a clone of the ConnectionClass.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CloneType() As ConnectionClass

        ' MemberwiseClone copies reference fields as references. The clone shares the byte arrays
        ' and the Proxy object with its source, so changing their contents through either one
        ' affects both. Enum, Integer and Boolean fields are copied by value.
        Return CType(MemberwiseClone(), ConnectionClass)

    End Function

#Region "Enumerations"

    ''' <summary>
    ''' Enum members are numbered from 0 in declaration order. Inserting or reordering members
    ''' changes the number of every later member wherever that number is stored.
    ''' </summary>
    Public Enum AuthenticationT
        Password
        PublicKey
    End Enum
    ''' <summary>
    ''' NA is member 0, the value a field of this type holds if it is never set. The
    ''' DataConnectionType field starts at PASV instead.
    ''' </summary>
    Public Enum DataConnectionT
        NA
        PASV
        PORT
    End Enum
    ''' <summary>
    ''' Enumeration for available protocols
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ProtocolT
        ''' <summary>
        ''' FTP is 0 and is the default for ProtocolType. SMTP is in this list too, so code that
        ''' switches over it will meet a member that is not a file transfer protocol.
        ''' </summary>
        FTP
        FTPTLSSSLImplicit
        FTPSSLExplicit
        FTPTLSSSLExplicit
        SFTP
        SSH
        SMTP
    End Enum
    ''' <summary>
    ''' Enumeration for available TransferTypes
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TransferT
        ''' <summary>
        ''' NA is 0. The upload and download commands start their TransferType at Binary.
        ''' </summary>
        NA
        Binary
        ASCII
    End Enum

#End Region

End Class

''' <summary>
''' Holds licence data as eight opaque byte arrays behind short-named properties, plus a LicStatus
''' enum with Activated and Trial. Each property stores and returns its array reference unchanged,
''' with no copying, checking or conversion, so this class attaches no meaning to the bytes.
''' </summary>
<Serializable()> Public Class LicenseClass
#Region " Var "

    '#################  Enums  ######################	
    Public Enum LicStatus As Integer
        ''' <summary>
        ''' As an Integer enum, Activated is 0 and Trial is 1.
        ''' </summary>
        Activated
        Trial
    End Enum

    '#################  Properties ######################
    Private bytLicenseStatus() As Byte
    Private bytServerName() As Byte
    Private bytServerId() As Byte
    Private bytSerial() As Byte
    Private bytActivationCode() As Byte
    Private bytTrialEndTime() As Byte
    Private bytVersion() As Byte
    Private bytAffiliateId() As Byte

#End Region
#Region "Properties"
    ''' <summary>
    ''' Each array starts as Nothing, so code reading LS or any of the other properties must allow a
    ''' missing value.
    ''' </summary>
    Public Property LS() As Byte()
        Get
            Return bytLicenseStatus
        End Get
        Set(ByVal Value As Byte())
            bytLicenseStatus = Value
        End Set

    End Property

    ''' <summary>
    ''' SID is backed by bytServerId and SN by bytServerName, the reverse of the order in which the
    ''' fields are declared; check the field name when editing either one.
    ''' </summary>
    Public Property SID() As Byte()
        Get
            Return bytServerId
        End Get
        Set(ByVal Value As Byte())
            bytServerId = Value
        End Set

    End Property

    Public Property SN() As Byte()
        Get
            Return bytServerName
        End Get
        Set(ByVal Value As Byte())
            bytServerName = Value
        End Set

    End Property

    Public Property S() As Byte()
        Get
            Return bytSerial
        End Get
        Set(ByVal Value As Byte())
            bytSerial = Value
        End Set

    End Property

    Public Property A() As Byte()
        Get
            Return bytActivationCode
        End Get
        Set(ByVal Value As Byte())
            bytActivationCode = Value
        End Set

    End Property

    Public Property TE() As Byte()
        Get
            Return bytTrialEndTime
        End Get
        Set(ByVal Value As Byte())
            bytTrialEndTime = Value
        End Set
    End Property

    Public Property V() As Byte()
        Get
            Return bytVersion
        End Get
        Set(ByVal Value As Byte())
            bytVersion = Value
        End Set
    End Property

    Public Property AID() As Byte()
        Get
            Return bytAffiliateId
        End Get
        Set(ByVal Value As Byte())
            bytAffiliateId = Value
        End Set
    End Property

#End Region
End Class

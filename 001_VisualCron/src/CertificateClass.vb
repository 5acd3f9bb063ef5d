''' <summary>
''' Carries certificate details as a serializable bag of properties: Id, Name, IssuerName, Status
''' and Text strings, EffectiveDate and ExpirationDate, and an Approved flag. Every property reads
''' or writes its private field directly with no checks, so nothing stops an ExpirationDate earlier
''' than EffectiveDate. Strings start as Nothing and Approved as False until set.
''' </summary>
<Serializable()> Public Class CertificateClass
    Private strId As String
    ''' <summary>
    ''' Declared as Date while the properties use DateTime; in Visual Basic these name the same
    ''' type, so no conversion happens.
    ''' </summary>
    Private dteExpirationDate As Date
    Private dteEffectiveDate As Date
    Private strIssuerName As String
    Private strName As String
    Private strText As String
    Private strStatus As String
    Private bolApproved As Boolean


    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property

    Public Property ExpirationDate() As DateTime
        Get
            Return dteExpirationDate
        End Get
        Set(ByVal Value As DateTime)
            dteExpirationDate = Value
        End Set
    End Property

    Public Property EffectiveDate() As DateTime
        Get
            Return dteEffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            dteEffectiveDate = Value
        End Set
    End Property

    Public Property IssuerName() As String
        Get
            Return strIssuerName
        End Get
        Set(ByVal Value As String)
            strIssuerName = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property


    Public Property Status() As String
        Get
            Return strStatus
        End Get
        Set(ByVal Value As String)
            strStatus = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal Value As String)
            strText = Value
        End Set
    End Property

    ''' <summary>
    ''' Approved is an independent flag; it is not derived from Status or from the dates.
    ''' </summary>
    Public Property Approved() As Boolean
        Get
            Return bolApproved
        End Get
        Set(ByVal Value As Boolean)
            bolApproved = Value
        End Set
    End Property
End Class

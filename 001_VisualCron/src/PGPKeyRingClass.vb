''' <summary>
''' Stores a named key ring as public and private key bytes under a string Id. The Id is not
''' generated and stays Nothing until assigned.
''' </summary>
<Serializable()> _
Public Class PGPKeyRingClass

    Private strId As String
    Private strName As String
    Private bytPublicKeys As Byte()
    Private bytPrivateKeys As Byte()

#Region "Properties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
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
    ''' <summary>
    ''' The getter hands out the stored array itself, so changing its bytes changes this object's
    ''' keys. The setter likewise keeps the caller's array.
    ''' </summary>
    Public Property PublicKeys() As Byte()
        Get
            Return bytPublicKeys
        End Get
        Set(ByVal Value As Byte())
            bytPublicKeys = Value
        End Set
    End Property
    Public Property PrivateKeys() As Byte()
        Get
            Return bytPrivateKeys
        End Get
        Set(ByVal Value As Byte())
            bytPrivateKeys = Value
        End Set
    End Property
#End Region

End Class

' Holds the settings of a PGP task that encrypts or decrypts a source file into a destination
' file. The settings cover algorithm, protection level, key ring ids, byte-array passwords, option
' flags, and lists of recipients and signers. Each property only stores its value, and nothing
' here enforces which settings go with which action. Clone builds new Recipients and Signers lists
' filled with clones of each item.
#Region "Imports"
Imports System.Xml.Serialization
#End Region
<Serializable()> _
Public Class TaskPGPClass
    Implements ICloneable

#Region "Enums"
    ''' <summary>
    ''' The values follow position, Encrypt = 0 and Decrypt = 1, and the default action is Encrypt.
    ''' </summary>
    Public Enum PGPActionT
        Encrypt
        Decrypt
    End Enum

    ''' <summary>
    ''' The values are CAST5 = 0, TRIDES = 1, AES128 = 2 and AES256 = 3. They follow position, so
    ''' adding a member anywhere but the end renumbers the members after it.
    ''' </summary>
    Public Enum EncryptionAlgorithmT
        CAST5
        TRIDES
        AES128
        AES256
    End Enum

    ''' <summary>
    ''' The values are Low = 0, Normal = 1 and High = 2, and the default level is Low.
    ''' </summary>
    Public Enum ProtectionLevelT
        Low
        Normal
        High
    End Enum
#End Region

#Region "Declarations"
    Private typActionType As PGPActionT = PGPActionT.Encrypt
    Private typEngryptionAlgorithm As EncryptionAlgorithmT = EncryptionAlgorithmT.CAST5
    Private typProtectionLevel As ProtectionLevelT = ProtectionLevelT.Low

    'The public keyring used when encrypting.
    ' For decrypting; the Public keyring that has been 
    ' used to encrypt the data
    Private strPublicKeyRingId As String = ""
    'The private keyring used when decrypting.
    ' Should not be used for Encryption
    Private strPrivateKeyRingId As String = ""
    Private strSourceFile As String
    Private strDestinationFile As String
    ''' <summary>
    ''' EncryptSource, UseNewFeatures and Armor start True, and the other Boolean flags start False.
    ''' </summary>
    Private bolEncryptSource As Boolean = True
    ''' <summary>
    ''' Both passwords are byte arrays that start as Nothing. The getter returns the stored array
    ''' itself, so a caller that changes its bytes changes this object's value.
    ''' </summary>
    Private bytPassword As Byte()
    Private bytSignPassword As Byte()
    Private bolUseConventionalEncryption As Boolean
    Private bolCompressData As Boolean
    Private bolSignSource As Boolean
    Private bolTreatInputAsText As Boolean

    'Newer version of encryption to use in future version
    Private bolUseNewFeatures As Boolean = True
    Private bolArmor As Boolean = True
    Private strCredential As String = ""

    ''' <summary>
    ''' These are public fields, and Clone replaces both of them on the copy with new lists.
    ''' </summary>
    Public Recipients As New List(Of PGPUserItemClass)
    Public Signers As New List(Of PGPUserItemClass)
#End Region

    Public Property ActionType() As PGPActionT
        Get
            Return typActionType
        End Get
        Set(ByVal Value As PGPActionT)
            typActionType = Value
        End Set
    End Property

    Public Property EncryptionAlgorithm() As EncryptionAlgorithmT
        Get
            Return typEngryptionAlgorithm
        End Get
        Set(ByVal Value As EncryptionAlgorithmT)
            typEngryptionAlgorithm = Value
        End Set
    End Property

    Public Property ProtectionLevel() As ProtectionLevelT
        Get
            Return typProtectionLevel
        End Get
        Set(ByVal Value As ProtectionLevelT)
            typProtectionLevel = Value
        End Set
    End Property

    Public Property PublicKeyRingId() As String
        Get
            Return strPublicKeyRingId
        End Get
        Set(ByVal Value As String)
            strPublicKeyRingId = Value
        End Set
    End Property

    Public Property PrivateKeyRingId() As String
        Get
            Return strPrivateKeyRingId
        End Get
        Set(ByVal Value As String)
            strPrivateKeyRingId = Value
        End Set
    End Property

    Public Property SourceFile() As String
        Get
            Return strSourceFile
        End Get
        Set(ByVal Value As String)
            strSourceFile = Value
        End Set
    End Property

    Public Property DestinationFile() As String
        Get
            Return strDestinationFile
        End Get
        Set(ByVal Value As String)
            strDestinationFile = Value
        End Set
    End Property

    Public Property EncryptSource() As Boolean
        Get
            Return bolEncryptSource
        End Get
        Set(ByVal Value As Boolean)
            bolEncryptSource = Value
        End Set
    End Property

    Public Property Armor() As Boolean
        Get
            Return bolArmor
        End Get
        Set(ByVal Value As Boolean)
            bolArmor = Value
        End Set
    End Property

    Public Property Password() As Byte()
        Get
            Return bytPassword
        End Get
        Set(ByVal Value As Byte())
            bytPassword = Value
        End Set
    End Property

    Public Property SignPassword() As Byte()
        Get
            Return bytSignPassword
        End Get
        Set(ByVal Value As Byte())
            bytSignPassword = Value
        End Set
    End Property

    Public Property UseConventionalEncryption() As Boolean
        Get
            Return bolUseConventionalEncryption
        End Get
        Set(ByVal Value As Boolean)
            bolUseConventionalEncryption = Value
        End Set
    End Property

    Public Property CompressData() As Boolean
        Get
            Return bolCompressData
        End Get
        Set(ByVal Value As Boolean)
            bolCompressData = Value
        End Set
    End Property

    Public Property SignSource() As Boolean
        Get
            Return bolSignSource
        End Get
        Set(ByVal Value As Boolean)
            bolSignSource = Value
        End Set
    End Property

    Public Property TreatInputAsText() As Boolean
        Get
            Return bolTreatInputAsText
        End Get
        Set(ByVal value As Boolean)
            bolTreatInputAsText = value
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

    Public Property UseNewFeatures() As Boolean
        Get
            Return bolUseNewFeatures
        End Get
        Set(ByVal Value As Boolean)
            bolUseNewFeatures = Value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskPGPClass
        ' The field copy copies only the references of the Password and SignPassword arrays, so
        ' the clone and the original hold the same array objects.
        Lv_Clone = CType(Me.MemberwiseClone, TaskPGPClass)

        ' A field copy alone would leave both objects sharing these lists, so a new list is
        ' created before it is filled.
        Lv_Clone.Recipients = New List(Of PGPUserItemClass)
        For Each item As PGPUserItemClass In Me.Recipients
            ' Each recipient is cloned through its own Clone, so the copy's list holds separate
            ' item objects; signers get the same treatment below.
            Lv_Clone.Recipients.Add(CType(item.Clone(), PGPUserItemClass))
        Next

        Lv_Clone.Signers = New List(Of PGPUserItemClass)
        For Each item As PGPUserItemClass In Me.Signers
            Lv_Clone.Signers.Add(CType(item.Clone(), PGPUserItemClass))
        Next
        Return Lv_Clone
    End Function


End Class

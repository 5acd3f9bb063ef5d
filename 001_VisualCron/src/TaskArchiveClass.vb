''' <summary>
''' Serializable settings for one archive task. The task either compresses the listed source items
''' into an archive or extracts an archive to a folder, in Zip, Tar or TarGZip format. It also holds
''' the compression level, encryption method and strength, an optional password as bytes, a
''' credential name and an exists-action. Each ArchiveItemClass in ArchiveItems describes one
''' source. Clone copies the task field by field and then gives the copy its own list of cloned
''' items, so list edits on one task do not reach the other.
''' </summary>
<Serializable()> Public Class TaskArchiveClass
    Implements ICloneable
    Public Enum ArchiveActionT
        Compress
        Decompress
    End Enum
    Public Enum ArchiveT
        Zip
        Tar
        TarGZip
    End Enum

    Public CompressionLevel As CompressionLevelT = CompressionLevelT.Normal
    Public Enum CompressionLevelT
        High
        Normal
        Low
        None
    End Enum

    ''' <summary>
    ''' The default is Compatible. EncryptionStrength is a separate Integer and is not tied to this
    ''' choice here.
    ''' </summary>
    Public EncryptionMethod As EncryptionMethodT = EncryptionMethodT.Compatible
    Public Enum EncryptionMethodT
        Compatible
        WinZipAES
    End Enum

    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Private strId As String = System.Guid.NewGuid.ToString
    Private strArchivePath As String
    Private strExtractPath As String
    ''' <summary>
    ''' Credential defaults to String.Empty rather than Nothing, so callers can compare it without a
    ''' Nothing check.
    ''' </summary>
    Private strCredential As String = String.Empty
    Private bolIncludeSubfolders As Boolean = True
    Private bytPassWord() As Byte = Nothing
    ''' <summary>
    ''' The default is 256, and any Integer is accepted, with no range check.
    ''' </summary>
    Private intEncryptionStrength As Integer = 256

    ''' <summary>
    ''' Created with the task, so ArchiveItems starts empty rather than Nothing.
    ''' </summary>
    Public ArchiveItems As New List(Of ArchiveItemClass)
    Public ArchiveType As ArchiveT = ArchiveT.Zip
    Public ArchiveAction As ArchiveActionT = ArchiveActionT.Compress

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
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
    Public Property ArchivePath() As String
        Get
            Return strArchivePath
        End Get
        Set(ByVal Value As String)
            strArchivePath = Value
        End Set
    End Property
    Public Property ExtractPath() As String
        Get
            Return strExtractPath
        End Get
        Set(ByVal Value As String)
            strExtractPath = Value
        End Set
    End Property
    Public Property IncludeSubfolders() As Boolean
        Get
            Return bolIncludeSubfolders
        End Get
        Set(ByVal Value As Boolean)
            bolIncludeSubfolders = Value
        End Set
    End Property
    Public Property PassWord() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal Value() As Byte)
            bytPassWord = Value
        End Set
    End Property
    Public Property EncryptionStrength() As Integer
        Get
            Return intEncryptionStrength
        End Get
        Set(ByVal Value As Integer)
            intEncryptionStrength = Value
        End Set
    End Property

    Public Function CloneType() As TaskArchiveClass
        Return Clone()
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The shared reference to PassWord matters because a change inside the array is seen by
        ' both tasks, while assigning a new array to one task's PassWord does not affect the
        ' other.
        Dim objClone As TaskArchiveClass, lstArchiveItem As List(Of ArchiveItemClass)
        Dim objArchiveItem As ArchiveItemClass
        ' The PassWord array is still shared with the source after MemberwiseClone.
        objClone = CType(Me.MemberwiseClone, TaskArchiveClass)
        ' A new list is needed because MemberwiseClone copies only the list reference. Without it,
        ' adding or removing an item on the clone would change the source's ArchiveItems too.
        lstArchiveItem = New List(Of ArchiveItemClass)
        For Each objArchiveItem In ArchiveItems
            ' Each item is copied with its own MemberwiseClone, so the copied items keep their
            ' Ids, just as the task keeps its Id.
            lstArchiveItem.Add(CType(objArchiveItem.Clone, ArchiveItemClass))
        Next
        objClone.ArchiveItems = lstArchiveItem
        Return objClone
    End Function
End Class

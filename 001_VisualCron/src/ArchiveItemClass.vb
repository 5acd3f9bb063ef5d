''' <summary>
''' Serializable settings for one source of files to be archived: a folder path, a file mask that
''' defaults to every file ("*.*"), whether subfolders are included (default True), whether the
''' sources are deleted afterwards (default False), and what to do when a target already exists
''' (default Overwrite). Each property only reads or writes its backing field, with no checks. Clone
''' makes a member-for-member copy, so the copy keeps this item's Id.
''' </summary>
<Serializable()> Public Class ArchiveItemClass
    Implements ICloneable
    ''' <summary>
    ''' Each new instance gets a fresh GUID string, but Id has a public setter and Clone copies it,
    ''' so two items can share an Id.
    ''' </summary>
    Private strId As String = System.Guid.NewGuid.ToString
    Private strPath As String
    Private bolIncludeSubFolders As Boolean = True
    Private strFileMask As String = "*.*"
    Private bolDeleteAfter As Boolean = False
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(ByVal Value As String)
            strPath = Value
        End Set
    End Property
    Public Property IncludeSubFolders() As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(ByVal Value As Boolean)
            bolIncludeSubFolders = Value
        End Set
    End Property
    Public Property FileMask() As String
        Get
            Return strFileMask
        End Get
        Set(ByVal Value As String)
            strFileMask = Value
        End Set
    End Property
    Public Property DeleteAfter() As Boolean
        Get
            Return bolDeleteAfter
        End Get
        Set(ByVal Value As Boolean)
            bolDeleteAfter = Value
        End Set
    End Property
    Public Function CloneType() As ArchiveItemClass
        ' Clone returns Object, and the return narrows it to ArchiveItemClass by implicit
        ' conversion, which compiles only with Option Strict off.
        Return Clone()
    End Function
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies every field as it stands, so the copy has the same Id and reuses
        ' the same string references rather than getting new ones.
        Return MemberwiseClone()
    End Function
End Class

' Holds the settings of a copy-files task as a list of copy items. Each item names a source
' directory, a file mask, a destination directory and overwrite, delete and logging flags.
' TaskCopyFileClass owns the list, and its Clone builds a new list of item clones, so changing the
' copy's list or its items leaves the original unchanged. Each item starts with a fresh GUID
' string as CopyFileId, and an item clone keeps the same CopyFileId as its source.
Imports System.Xml.Serialization

<Serializable()> _
Public Class TaskCopyFileClass
    Implements ICloneable

#Region "Declarations"

    'New file copy collection
    Public FileCopyItems As New List(Of TaskCopyFileItemClass)

#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskCopyFileClass
        ' A field copy alone would leave the clone pointing at this same list, so the list is
        ' rebuilt below.
        Lv_Clone = CType(Me.MemberwiseClone, TaskCopyFileClass)

        Dim FileCopyItemsTemp As New List(Of TaskCopyFileItemClass)
        For Each item As TaskCopyFileItemClass In Me.FileCopyItems
            ' Each item is cloned too, so setting a property on an item in the copy does not
            ' change the item here.
            FileCopyItemsTemp.Add(CType(item.Clone(), TaskCopyFileItemClass))
        Next
        Lv_Clone.FileCopyItems = FileCopyItemsTemp
        Return Lv_Clone
    End Function

End Class

<Serializable()> _
Public Class TaskCopyFileItemClass
    Implements ICloneable

#Region "Declarations"

    ''' <summary>
    ''' The GUID is generated once per new instance, so two new items never share an id. Assigning
    ''' CopyFileId or cloning carries an existing id over unchanged.
    ''' </summary>
    Private strCopyFileId As String = System.Guid.NewGuid.ToString
    Private strNetworkCredential As String = ""
    Private intOrder As Integer
    Private strSourceDirectory As String
    Private strDestinationDirectory As String
    ''' <summary>
    ''' The mask defaults to *.*, and IncludeSubfolders and OverwriteIfExisting start True.
    ''' OverwriteIfNewer and DeleteSourceFileAfterCopy start False, and SourceDirectory and
    ''' DestinationDirectory start as Nothing.
    ''' </summary>
    Private strFileMask As String = "*.*"
    Private bolIncludeSubfolders As Boolean = True
    Private bolOverwriteIfExisting As Boolean = True
    Private bolOverwriteIfNewer As Boolean
    Private bolDeleteSourceFileAfterCopy As Boolean
    Private bolLogToOutput As Boolean = False

#End Region

#Region "Properties"
    Public Property CopyFileId() As String
        Get
            Return strCopyFileId
        End Get
        Set(ByVal Value As String)
            strCopyFileId = Value
        End Set
    End Property

    Public Property NetworkCredential() As String
        Get
            Return strNetworkCredential
        End Get
        Set(ByVal Value As String)
            strNetworkCredential = Value
        End Set
    End Property

    Public Property Order() As Integer
        Get
            Return intOrder
        End Get
        Set(ByVal Value As Integer)
            intOrder = Value
        End Set
    End Property

    Public Property SourceDirectory() As String
        Get
            Return strSourceDirectory
        End Get
        Set(ByVal Value As String)
            strSourceDirectory = Value
        End Set
    End Property

    Public Property DestinationDirectory() As String
        Get
            Return strDestinationDirectory
        End Get
        Set(ByVal Value As String)
            strDestinationDirectory = Value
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

    Public Property IncludeSubfolders() As Boolean
        Get
            Return bolIncludeSubfolders
        End Get
        Set(ByVal Value As Boolean)
            bolIncludeSubfolders = Value
        End Set
    End Property

    Public Property OverwriteIfExisting() As Boolean
        Get
            Return bolOverwriteIfExisting
        End Get
        Set(ByVal Value As Boolean)
            bolOverwriteIfExisting = Value
        End Set
    End Property

    Public Property OverwriteIfNewer() As Boolean
        Get
            Return bolOverwriteIfNewer
        End Get
        Set(ByVal Value As Boolean)
            bolOverwriteIfNewer = Value
        End Set
    End Property


    Public Property DeleteSourceFileAfterCopy() As Boolean
        Get
            Return bolDeleteSourceFileAfterCopy
        End Get
        Set(ByVal Value As Boolean)
            bolDeleteSourceFileAfterCopy = Value
        End Set
    End Property


    Public Property LogToOutput() As Boolean
        Get
            Return bolLogToOutput
        End Get
        Set(ByVal Value As Boolean)
            bolLogToOutput = Value
        End Set
    End Property

#End Region

#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' A shallow copy is complete here because every field is a String, Integer or Boolean, and
        ' strings cannot be changed in place.
        Return Me.MemberwiseClone
    End Function
#End Region

End Class

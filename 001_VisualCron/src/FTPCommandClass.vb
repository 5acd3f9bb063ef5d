Option Strict On
''' <summary>
''' One step of an FTP job. Every sub-object is created up front, so any of them can be filled in
''' before CommandType is final. SetToNothing then drops the unused ones.
''' </summary>
<System.Serializable()> _
Public Class FTPCommandClass
    Implements IComparable, ICloneable

    ''' <summary>
    ''' Each new instance gets a fresh GUID. Clone copies it unchanged, so a clone keeps its
    ''' source's Id.
    ''' </summary>
    Private strId As String = Guid.NewGuid.ToString
    ''' <summary>
    ''' Gets or sets a unique ID.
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

    ''' <summary>
    ''' Starts empty rather than Nothing, so string methods can be called on it before a connection
    ''' is chosen.
    ''' </summary>
    Private strConnectionId As String = ""
    ''' <summary>
    ''' Gets or sets the connection ID.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(ByVal value As String)
            strConnectionId = value
        End Set
    End Property

    ''' <summary>
    ''' The sort key used by CompareTo. Every new command starts at 1, so commands added without
    ''' setting it compare as equal.
    ''' </summary>
    Private intOrder As Integer = 1
    ''' <summary>
    ''' Gets or sets the execution order.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Order() As Integer
        Get
            Return intOrder
        End Get
        Set(ByVal value As Integer)
            intOrder = value
        End Set
    End Property

    ''' <summary>
    ''' Empty rather than Nothing by default.
    ''' </summary>
    Private strCredential As String = ""
    ''' <summary>
    ''' Gets or sets the credential to impersonate with.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    ''' <summary>
    ''' Enumeration for available FTP commands.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum FTPCommandT
        ''' <summary>
        ''' Members count from 0 in this order. Inserting a member shifts the stored value of every
        ''' member after it.
        ''' </summary>
        CreateFolder
        DeleteFolder
        ChangeFolder
        RenameFolder
        DeleteFile
        RenameFile
        Download
        Upload
        CustomCommand
    End Enum
    ''' <summary>
    ''' Gets or sets the command type.
    ''' </summary>
    Public CommandType As FTPCommandT = FTPCommandT.Download
    ''' <summary>
    ''' Gets or sets the properties of Upload command.
    ''' </summary>
    Public Upload As New FTPUploadCommandClass
    ''' <summary>
    ''' Gets or sets the properties of Download command.
    ''' </summary>
    Public Download As New FTPDownloadCommandClass
    ''' <summary>
    ''' Gets or sets the properties of ChangeFolder command.
    ''' </summary>
    Public ChangeFolder As New FTPChangeFolderCommandClass
    ''' <summary>
    ''' Gets or sets the properties of DeleteFile command.
    ''' </summary>
    Public DeleteFile As New FTPDeleteFileCommandClass
    ''' <summary>
    ''' Gets or sets the properties of DeleteFolder command.
    ''' </summary>
    Public DeleteFolder As New FTPDeleteFolderCommandClass
    ''' <summary>
    ''' Gets or sets the properties of RenameFile command.
    ''' </summary>
    Public RenameFile As New FTPRenameFileCommandClass
    ''' <summary>
    ''' Gets or sets the properties of CreateFolder command.
    ''' </summary>
    Public CreateFolder As New FTPCreateFolderCommandClass
    ''' <summary>
    ''' Gets or sets the properties of RenameFolder command.
    ''' </summary>
    Public RenameFolder As New FTPRenameFolderCommandClass
    ''' <summary>
    ''' Gets or sets the properties of CustomCommand command.
    ''' </summary>
    Public CustomCommand As New FTPCustomCommandClass

    ''' <summary>
    ''' Sets the unused command to nothing.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToNothing()

        ' Keeps only the sub-object that matches the current CommandType and sets the rest to
        ' Nothing. After this call the others read as Nothing, and changing CommandType later does
        ' not recreate them. A value outside these cases matches nothing and leaves every
        ' sub-object in place.
        Select Case Me.CommandType
            Case FTPCommandT.Download
                Me.Upload = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.Upload
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.ChangeFolder
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.DeleteFile
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.DeleteFolder
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.RenameFile
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.CreateFolder
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.RenameFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.RenameFolder
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.CustomCommand = Nothing
            Case FTPCommandT.CustomCommand
                Me.Upload = Nothing
                Me.Download = Nothing
                Me.ChangeFolder = Nothing
                Me.DeleteFile = Nothing
                Me.DeleteFolder = Nothing
                Me.RenameFile = Nothing
                Me.CreateFolder = Nothing
                Me.RenameFolder = Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Creates a clone of the FTPCommandClass.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CloneType() As FTPCommandClass

        ' Typed wrapper over Clone. The cast always succeeds because Clone always returns an
        ' FTPCommandClass.
        Return CType(Me.Clone(), FTPCommandClass)

    End Function

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

        ' obj must be an FTPCommandClass. Any other type throws InvalidCastException. Nothing
        ' passes the cast but throws NullReferenceException at objC1.Order.
        Dim objC1 As FTPCommandClass = CType(obj, FTPCommandClass)
        ' Equal Order values compare as 0. List.Sort is not stable, so commands with the same
        ' Order can end up in any relative order.
        Return Me.Order.CompareTo(objC1.Order)

    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Dim objFC As FTPCommandClass
        ' At this point MemberwiseClone has left the clone pointing at this instance's
        ' sub-objects. The steps below replace them with copies.
        objFC = CType(MemberwiseClone(), FTPCommandClass)

        ' Each sub-object is checked for Nothing because SetToNothing may have cleared it. A
        ' cleared sub-object stays Nothing in the clone.
        If Me.Upload IsNot Nothing Then

            objFC.Upload = CType(Me.Upload.Clone, FTPUploadCommandClass)

        End If

        If Me.Download IsNot Nothing Then

            objFC.Download = CType(Me.Download.Clone, FTPDownloadCommandClass)

        End If

        If Me.ChangeFolder IsNot Nothing Then

            objFC.ChangeFolder = CType(Me.ChangeFolder.Clone, FTPChangeFolderCommandClass)

        End If

        If Me.RenameFolder IsNot Nothing Then

            objFC.RenameFolder = CType(Me.RenameFolder.Clone, FTPRenameFolderCommandClass)

        End If

        If Me.DeleteFolder IsNot Nothing Then

            objFC.DeleteFolder = CType(Me.DeleteFolder.Clone, FTPDeleteFolderCommandClass)

        End If

        If Me.DeleteFile IsNot Nothing Then

            objFC.DeleteFile = CType(Me.DeleteFile.Clone, FTPDeleteFileCommandClass)

        End If

        If Me.RenameFile IsNot Nothing Then

            objFC.RenameFile = CType(Me.RenameFile.Clone, FTPRenameFileCommandClass)

        End If

        If Me.CreateFolder IsNot Nothing Then

            objFC.CreateFolder = CType(Me.CreateFolder.Clone, FTPCreateFolderCommandClass)

        End If

        If Me.CustomCommand IsNot Nothing Then

            objFC.CustomCommand = CType(Me.CustomCommand.Clone, FTPCustomCommandClass)

        End If

        ' The clone shares no sub-object with this instance, but its Id, Order and ConnectionId
        ' are the same.
        Return objFC

    End Function

End Class

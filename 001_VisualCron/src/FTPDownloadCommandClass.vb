Option Strict On
''' <summary>
''' Settings for a download. Every field is a string, Boolean or enum, so the shallow Clone gives a
''' copy that shares nothing mutable with its source. TransferType starts at Binary and ExistAction
''' at Overwrite.
''' </summary>
<System.Serializable()> _
Public Class FTPDownloadCommandClass
    Implements ICloneable

    ''' <summary>
    ''' Gets or sets the transfer type for the command.
    ''' </summary>
    Public TransferType As ConnectionClass.TransferT = ConnectionClass.TransferT.Binary

    ''' <summary>
    ''' Starts at "/". The upload command does the opposite: its SourcePath starts as Nothing and
    ''' its DestinationPath at "/".
    ''' </summary>
    Private strSourcePath As String = "/"
    ''' <summary>
    ''' Gets or sets the source path.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SourcePath() As String
        Get
            Return strSourcePath
        End Get
        Set(ByVal value As String)
            strSourcePath = value
        End Set
    End Property

    Private bolDeleteSource As Boolean
    ''' <summary>
    ''' Gets or sets if the source should be deleted after the transfer is successful.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DeleteSource() As Boolean
        Get
            Return bolDeleteSource
        End Get
        Set(ByVal value As Boolean)
            bolDeleteSource = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, unlike the upload mask, which starts as "*". Code that reads it must
    ''' allow for Nothing.
    ''' </summary>
    Private strSourceFileMask As String
    ''' <summary>
    ''' Gets or sets the Mask to use for the file(s) in source.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SourceFileMask() As String
        Get
            Return strSourceFileMask
        End Get
        Set(ByVal value As String)
            strSourceFileMask = value
        End Set
    End Property

    Private bolIncludeSubFolders As Boolean = False
    ''' <summary>
    ''' Gets or sets if sub folders should be included.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IncludeSubFolders() As Boolean
        Get
            Return bolIncludeSubFolders
        End Get
        Set(ByVal value As Boolean)
            bolIncludeSubFolders = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until it is set.
    ''' </summary>
    Private strDestinationPath As String
    ''' <summary>
    ''' Gets or sets the destination path.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DestinationPath() As String
        Get
            Return strDestinationPath
        End Get
        Set(ByVal value As String)
            strDestinationPath = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True here, but False on the upload command.
    ''' </summary>
    Private bolCaseSensitive As Boolean = True
    ''' <summary>
    ''' Gets or sets if the filename(s) are case sensitive.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CaseSensitive() As Boolean
        Get
            Return bolCaseSensitive
        End Get
        Set(ByVal value As Boolean)
            bolCaseSensitive = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets what to do if a file exists.
    ''' </summary>
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

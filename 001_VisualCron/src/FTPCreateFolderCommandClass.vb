' Holds the folder name for a create-folder FTP command, Nothing until set;
' FTPCommandClass.SetToNothing drops it unless CommandType is CreateFolder.
Option Strict On
<System.Serializable()> _
Public Class FTPCreateFolderCommandClass
    Implements ICloneable

    Private strFolderName As String
    ''' <summary>
    ''' Gets or sets the folder name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FolderName() As String
        Get
            Return strFolderName
        End Get
        Set(ByVal value As String)
            strFolderName = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        ' A memberwise copy is independent because the one field is an immutable String.
        Return MemberwiseClone()

    End Function
End Class

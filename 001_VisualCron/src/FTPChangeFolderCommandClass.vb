' Holds the target folder of a change-folder FTP command, starting at the root "/" until set;
' FTPCommandClass keeps one and copies it in Clone.
Option Strict On
<System.Serializable()> _
Public Class FTPChangeFolderCommandClass
    Implements ICloneable

    Private strSourcePath As String = "/"
    ''' <summary>
    ''' Gets or sets the destination path.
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

    Public Function Clone() As Object Implements System.ICloneable.Clone

        ' A shallow copy suffices, as the only field is an immutable String.
        Return MemberwiseClone()

    End Function
End Class

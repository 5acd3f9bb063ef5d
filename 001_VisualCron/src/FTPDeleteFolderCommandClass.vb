Option Strict On
<System.Serializable()> _
Public Class FTPDeleteFolderCommandClass
    Implements ICloneable

    Private strFolder As String
    ''' <summary>
    ''' Gets or sets the folder.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(ByVal value As String)
            strFolder = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        ' Copying the one immutable String field makes the clone independent.
        Return MemberwiseClone()

    End Function
End Class

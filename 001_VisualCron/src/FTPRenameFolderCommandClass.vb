Option Strict On
''' <summary>
''' Both folder names start as Nothing. The shallow Clone is enough because both fields are
''' immutable strings, so a clone and its source can be edited separately.
''' </summary>
<System.Serializable()> _
Public Class FTPRenameFolderCommandClass
    Implements ICloneable

    Private strOriginalFolder As String
    ''' <summary>
    ''' Gets or sets the original folder name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OriginalFolder() As String
        Get
            Return strOriginalFolder
        End Get
        Set(ByVal value As String)
            strOriginalFolder = value
        End Set
    End Property

    Private strNewFolder As String
    ''' <summary>
    ''' Gets or sets the new folder name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NewFolder() As String
        Get
            Return strNewFolder
        End Get
        Set(ByVal value As String)
            strNewFolder = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

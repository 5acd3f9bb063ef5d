Option Strict On
''' <summary>
''' Both names start as Nothing. The shallow Clone is enough because both fields are immutable
''' strings, so a clone and its source can be edited separately.
''' </summary>
<System.Serializable()> _
Public Class FTPRenameFileCommandClass
    Implements ICloneable

    Private strOriginalFile As String
    ''' <summary>
    ''' Gets or sets the original file name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OriginalFile() As String
        Get
            Return strOriginalFile
        End Get
        Set(ByVal value As String)
            strOriginalFile = value
        End Set
    End Property

    Private strNewFile As String
    ''' <summary>
    ''' Gets or sets the new file name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NewFile() As String
        Get
            Return strNewFile
        End Get
        Set(ByVal value As String)
            strNewFile = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

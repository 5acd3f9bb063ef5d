Option Strict On
''' <summary>
''' File starts as Nothing and CaseSensitive starts as False, whereas the download command starts
''' case sensitive. The shallow Clone is enough because every field is a string or a Boolean.
''' </summary>
<System.Serializable()> _
Public Class FTPDeleteFileCommandClass
    Implements ICloneable

    Private strFile As String
    ''' <summary>
    ''' Gets or sets the file.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property File() As String
        Get
            Return strFile
        End Get
        Set(ByVal value As String)
            strFile = value
        End Set
    End Property

    Private bolCaseSensitive As Boolean
    ''' <summary>
    ''' Gets or sets if the file name is case sensitive.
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

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

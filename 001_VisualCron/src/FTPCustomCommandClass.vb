Option Strict On
<System.Serializable()> _
Public Class FTPCustomCommandClass
    Implements ICloneable

    Private strCommand As String
    ''' <summary>
    ''' Gets or sets the command.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Command() As String
        Get
            Return strCommand
        End Get
        Set(ByVal value As String)
            strCommand = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        ' The single String field is immutable, so this copy shares nothing mutable.
        Return MemberwiseClone()

    End Function
End Class

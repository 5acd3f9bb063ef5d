Option Strict On
''' <summary>
''' Text starts as Nothing. The shallow Clone is enough because the only field is an immutable
''' string.
''' </summary>
<System.Serializable()> _
Public Class SSHSendTextClass
    Implements ICloneable

    Private strText As String
    ''' <summary>
    ''' Gets or sets the text to send.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
        End Set
    End Property

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

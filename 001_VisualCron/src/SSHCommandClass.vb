Option Strict On
''' <summary>
''' Holds only strings and an Integer, so the shallow Clone gives an independent copy. The Id is
''' copied too, so a clone has the same Id as its source.
''' </summary>
<System.Serializable()> _
Public Class SSHCommandClass
    Implements IComparable, ICloneable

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
    ''' Every new command starts at 1. Equal values compare as 0, and List.Sort may leave such
    ''' commands in any order.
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

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

        ' obj must be an SSHCommandClass. Any other type throws InvalidCastException, and Nothing
        ' throws NullReferenceException at objC1.Order.
        Dim objC1 As SSHCommandClass = CType(obj, SSHCommandClass)
        Return Me.Order.CompareTo(objC1.Order)

    End Function

    ''' <summary>
    ''' Sets the unused command to nothing.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetToNothing()

    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
    ''' <summary>
    ''' Creates a clone of the SSHCommandClass.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CloneType() As SSHCommandClass

        ' Typed wrapper over Clone. The cast always succeeds because Clone returns a
        ' MemberwiseClone of this type.
        Return CType(Clone(), SSHCommandClass)

    End Function
End Class

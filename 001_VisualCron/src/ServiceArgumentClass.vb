' Holds one service argument with its position; TaskServiceStartClass clones each in its list, and
' CompareTo lets a sort arrange them by Order.
Option Strict On
<System.Serializable()> _
Public Class ServiceArgumentClass
    Implements ICloneable, IComparable

#Region "Variables Declaration"

    ''' <summary>
    ''' Defaults to 0, so unordered arguments sort ahead of any positive Order.
    ''' </summary>
    Private intOrder As Integer
    Private strArgument As String

#End Region

#Region "Public Property"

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

    ''' <summary>
    ''' Gets or sets the argument.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Argument() As String
        Get
            Return strArgument
        End Get
        Set(ByVal value As String)
            strArgument = value
        End Set
    End Property

#End Region

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

        ' A value of another type throws InvalidCastException here; Nothing fails on the next
        ' line.
        Dim objC1 As ServiceArgumentClass = CType(obj, ServiceArgumentClass)
        ' Orders 1 and 3 give a negative result; equal orders give 0, and List.Sort need not keep
        ' their sequence.
        Return Me.Order.CompareTo(objC1.Order)

    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

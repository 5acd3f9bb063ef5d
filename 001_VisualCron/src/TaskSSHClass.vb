' Holds an SSH task: a GUID-identified list of commands tied to a connection id, with a public
' CommandType that chooses between SendText and SendCommand. FindCommandOrder gives the next order
' number, and Clone copies the commands item by item.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskSSHClass
    Implements ICloneable

#Region "Declarations"
    Private strId As String = Guid.NewGuid.ToString
    Private strConnectionId As String = ""
    Public CommandType As SSHCommandT = SSHCommandT.SendCommand
    Public Commands As New List(Of SSHCommandClass)

    ''' <summary>
    ''' The values are SendText = 0 and SendCommand = 1, and the field above defaults to
    ''' SendCommand.
    ''' </summary>
    Public Enum SSHCommandT
        SendText = 0
        SendCommand = 1
    End Enum
#End Region

#Region "Properties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property

    'The Id of the connection used
    Public Property ConnectionId() As String
        Get
            Return strConnectionId
        End Get
        Set(ByVal Value As String)
            strConnectionId = Value
        End Set
    End Property
#End Region

#Region "Methods & Funtions"
    'Returns the order position of the next command
    Public Function FindCommandOrder() As Integer
        Dim S As SSHCommandClass
        Dim i As Integer = 0
        ' The result is the largest positive Order plus one. An empty list, or one whose orders
        ' are all 0 or less, gives 1, and orders 1, 4 and 2 give 5.
        For Each S In Me.Commands
            'If this order is higher, set this as the order
            If S.Order > i Then
                i = S.Order
            End If
        Next

        Return i + 1
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskSSHClass
        Lv_Clone = CType(Me.MemberwiseClone, TaskSSHClass)

        Dim Temp As New List(Of SSHCommandClass)
        For Each item As SSHCommandClass In Me.Commands
            Temp.Add(CType(item.Clone(), SSHCommandClass))
        Next
        Lv_Clone.Commands = Temp

        Return Lv_Clone
    End Function
#End Region

End Class

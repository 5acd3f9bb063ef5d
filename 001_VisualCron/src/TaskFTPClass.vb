' Holds an FTP task as a GUID-identified list of FTP commands. FindFTPCommandOrder gives the order
' number for the next command, and Clone copies the list item by item.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskFTPClass
    Implements ICloneable

#Region "Declarations"
    Private strId As String = Guid.NewGuid.ToString

    Public FTPCommands As New List(Of FTPCommandClass)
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

    'Returns the order position of the next command
    Public Function FindFTPCommandOrder() As Integer
        Dim F As FTPCommandClass
        Dim i As Integer = 0
        ' Because the count starts from 0, Order values of 0 or less never raise the result, and
        ' an empty list yields 1. For example, orders 3, 7 and 5 give 7 + 1 = 8. Gaps and
        ' duplicate orders are neither filled nor detected.
        For Each F In Me.FTPCommands
            'if this order is higher, set this as the order
            If F.Order > i Then
                i = F.Order
            End If
        Next

        Return i + 1
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskFTPClass
        Lv_Clone = CType(Me.MemberwiseClone, TaskFTPClass)

        Dim FTPCommandsTemp As New List(Of FTPCommandClass)
        For Each item As FTPCommandClass In Me.FTPCommands
            FTPCommandsTemp.Add(CType(item.Clone(), FTPCommandClass))
        Next
        Lv_Clone.FTPCommands = FTPCommandsTemp
        Return Lv_Clone
    End Function

#End Region


End Class

''' <summary>
''' Holds strings; CloneType copies each entry into a new Notifications list.
''' </summary>
<System.Serializable()> _
Public Class Notifications : Inherits ArrayList
    Public Function CloneType() As Notifications
        Dim no As New Notifications
        For Each s As String In Me
            no.Add(s)
        Next
        Return no
    End Function
End Class

''' <summary>
''' Serializable login outcome with a result code and user; an unset LoginResult equals
''' WrongPassWord (0).
''' </summary>
<Serializable()> _
Public Class LoginResultClass
    Public LoginResult As ResultT
    Public CurrentUser As SecUserClass

#Region "Enums"
    Public Enum ResultT
        WrongPassWord = 0
        NoSuchUser = 1
        Inactive = 2
        OK = 3
    End Enum
#End Region
End Class

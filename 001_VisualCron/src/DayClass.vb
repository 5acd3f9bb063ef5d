''' <summary>
''' Pairs an integer Id with a Name string; neither value is checked, and they start at 0 and
''' Nothing.
''' </summary>
Public Class DayClass
    Private intId As Integer
    Private strName As String

    Public Property Id() As Integer
        Get
            Return intId
        End Get
        Set(ByVal Value As Integer)
            intId = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property
End Class

''' <summary>
''' Pairs an integer Id with a full Name and a ShortName string. Values are stored as given,
''' starting at 0 and Nothing, with no check that Id falls in any month range.
''' </summary>
Public Class MonthClass
    Private intId As Integer
    Private strName As String
    Private strShortName As String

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

    Public Property ShortName() As String
        Get
            Return strShortName
        End Get
        Set(ByVal Value As String)
            strShortName = Value
        End Set
    End Property
End Class

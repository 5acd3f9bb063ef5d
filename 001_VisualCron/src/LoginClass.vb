''' <summary>
''' Serializable; an unset UserName or PassWord stays Nothing, and UseCompression defaults to False.
''' </summary>
<Serializable()> _
Public Class LoginClass
    ''' <summary>
    ''' Backing field for UserName; the setter stores any value as given, with no trimming or
    ''' validation.
    ''' </summary>
    Private strUserName As String
    ''' <summary>
    ''' Not marked NonSerialized, so this password string is written out with the object whenever it
    ''' is serialized.
    ''' </summary>
    Private strPassWord As String
    Private bolUseCompression As Boolean
    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal Value As String)
            strUserName = Value
        End Set
    End Property
    Public Property PassWord() As String
        Get
            Return strPassWord
        End Get
        Set(ByVal Value As String)
            strPassWord = Value
        End Set
    End Property
    ''' <summary>
    ''' Only stores the flag; nothing in this class acts on it.
    ''' </summary>
    Public Property UseCompression() As Boolean
        Get
            Return bolUseCompression
        End Get
        Set(ByVal Value As Boolean)
            bolUseCompression = Value
        End Set
    End Property
End Class

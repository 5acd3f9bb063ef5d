''' <summary>
''' Serializable compact job status: a job id, an Integer status, an Active flag (default False) and
''' the next execution date (default DateTime.MinValue). The status is a plain Integer, and this
''' class does not map it to any enum.
''' </summary>
<Serializable()> Public Class XJobStatusClass
    Private strJobId As String
    Private intStatus As Integer
    Private bolActive As Boolean
    Private dteNextExecution As DateTime
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property
    Public Property Status() As Integer
        Get
            Return intStatus
        End Get
        Set(ByVal Value As Integer)
            intStatus = Value
        End Set
    End Property
    Public Property Active() As Boolean
        Get
            Return bolActive
        End Get
        Set(ByVal Value As Boolean)
            bolActive = Value
        End Set
    End Property
    Public Property DateNextExecution() As DateTime
        Get
            Return dteNextExecution
        End Get
        Set(ByVal Value As DateTime)
            dteNextExecution = Value
        End Set
    End Property
End Class

''' <summary>
''' Serializable record that pairs a job id and a task id with an Active flag. Unlike
''' TaskStatsClass, Active here has no initializer, so it starts False.
''' </summary>
<Serializable()> Public Class TaskStateClass
    Private strJobId As String
    Private strTaskId As String
    Private bolActive As Boolean
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property
    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal Value As String)
            strTaskId = Value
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
End Class

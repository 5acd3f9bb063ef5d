''' <summary>
''' Serializable run statistics for one job: its id, an Active flag, a Running or Waiting status,
''' exit code, created, modified, last-run, last-exit and next-run dates, run count, execution time
''' and the id of the last trigger. The properties are plain field accessors. Clone does not copy
''' the statistics. It builds a fresh record for the same job, with the counters and dates reset.
''' </summary>
<Serializable()> Public Class JobStatsClass
    Implements ICloneable
    Private strJobId As String
    Private bolActive As Boolean = True
    Public Enum StatusT
        Running
        Waiting
    End Enum
    ''' <summary>
    ''' Status is a public field, not a property, and starts as Waiting.
    ''' </summary>
    Public Status As StatusT = StatusT.Waiting
    Private intExitCode As Integer
    ''' <summary>
    ''' Date fields without an initializer start at the DateTime default, which equals
    ''' DateTime.MinValue, so every date here begins at the same value that Clone later assigns
    ''' explicitly.
    ''' </summary>
    Private dteCreated As DateTime
    Private dteModified As DateTime
    Private dteLastExecution As DateTime
    Private dteLastExited As DateTime = DateTime.MinValue
    Private dteNextExecution As DateTime
    ''' <summary>
    ''' NoExecutes is a Long, so the count will not overflow the way an Integer would after
    ''' 2,147,483,647 runs.
    ''' </summary>
    Private lngNoExecutes As Long
    Private dblExecutionTime As Double
    Private strLastTriggerId As String
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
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
    Public Property ExitCode() As Integer
        Get
            Return intExitCode
        End Get
        Set(ByVal Value As Integer)
            intExitCode = Value
        End Set
    End Property
    Public Property DateLastExecution() As DateTime
        Get
            Return dteLastExecution
        End Get
        Set(ByVal Value As DateTime)
            dteLastExecution = Value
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
    Public Property DateLastExited() As DateTime
        Get
            Return dteLastExited
        End Get
        Set(ByVal Value As DateTime)
            dteLastExited = Value
        End Set
    End Property
    Public Property DateCreated() As DateTime
        Get
            Return dteCreated
        End Get
        Set(ByVal Value As DateTime)
            dteCreated = Value
        End Set
    End Property
    Public Property DateModified() As DateTime
        Get
            Return dteModified
        End Get
        Set(ByVal Value As DateTime)
            dteModified = Value
        End Set
    End Property
    Public Property NoExecutes() As Long
        Get
            Return lngNoExecutes
        End Get
        Set(ByVal Value As Long)
            lngNoExecutes = Value
        End Set
    End Property
    Public Property ExecutionTime() As Double
        Get
            Return dblExecutionTime
        End Get
        Set(ByVal Value As Double)
            dblExecutionTime = Value
        End Set
    End Property
    Public Property LastTriggerId() As String
        Get
            Return strLastTriggerId
        End Get
        Set(ByVal Value As String)
            strLastTriggerId = Value
        End Set
    End Property
    Public Function CloneType() As JobStatsClass
        ' Relies on implicit narrowing of Clone's Object result, which needs Option Strict off.
        Return Clone()
    End Function
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Only Active and JobId carry over from the source. ExitCode and LastTriggerId are not
        ' set, so they keep their defaults of 0 and Nothing. For example, a source with NoExecutes
        ' 42, Status Running and DateLastExecution set yields a copy with NoExecutes 0, Status
        ' Waiting and DateLastExecution MinValue.
        Dim obj As New JobStatsClass
        obj.Active = Active
        ' DateCreated and DateModified both take Now, which is local time, so the copy reports
        ' being created when Clone ran rather than when the source was created.
        obj.DateCreated = Now
        obj.DateLastExecution = DateTime.MinValue
        obj.DateLastExited = DateTime.MinValue
        obj.DateModified = Now
        obj.DateNextExecution = DateTime.MinValue
        obj.ExecutionTime = 0
        obj.JobId = JobId
        obj.Status = StatusT.Waiting
        obj.NoExecutes = 0
        Return obj
    End Function
End Class

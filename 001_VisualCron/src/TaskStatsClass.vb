''' <summary>
''' Serializable per-task run statistics: job and task ids, a Running or Waiting status, Active
''' flag, captured standard output and error as Byte arrays, exit code, execution time, run count, a
''' result text and the last run and exit dates. The properties are plain accessors, and CloneType
''' makes a shallow copy.
''' </summary>
<Serializable()> Public Class TaskStatsClass
    Public Enum TaskStatusT
        Running
        Waiting
    End Enum
    Public Status As TaskStatusT = TaskStatusT.Waiting
    Private strJobId As String
    Private strTaskId As String
    Private bolActive As Boolean = True
    Private bytStandardOutput() As Byte
    Private bytStandardError() As Byte
    Private intExitCode As Integer
    ''' <summary>
    ''' The field is declared Double despite its lng prefix, which matches the Double type of
    ''' ExecutionTime.
    ''' </summary>
    Private lngExecutionTime As Double
    Private lngNoExecutes As Long
    ''' <summary>
    ''' A new record reports "Not run yet" as its Result until a caller sets it.
    ''' </summary>
    Private strResult As String = "Not run yet"
    ''' <summary>
    ''' Both dates start at DateTime.MinValue, and the output arrays start as Nothing, so a record
    ''' that has never run has no output to read.
    ''' </summary>
    Private dteLastExecution As DateTime = DateTime.MinValue
    Private dteLastExited As DateTime = DateTime.MinValue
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
    Public Property StandardOutput() As Byte()
        Get
            Return bytStandardOutput
        End Get
        Set(ByVal Value() As Byte)
            bytStandardOutput = Value
        End Set
    End Property
    Public Property StandardError() As Byte()
        Get
            Return bytStandardError
        End Get
        Set(ByVal Value() As Byte)
            bytStandardError = Value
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
    Public Property ExecutionTime() As Double
        Get
            Return lngExecutionTime
        End Get
        Set(ByVal Value As Double)
            lngExecutionTime = Value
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
    Public Property Result() As String
        Get
            Return strResult
        End Get
        Set(ByVal Value As String)
            strResult = Value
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
    Public Property DateLastExecution() As DateTime
        Get
            Return dteLastExecution
        End Get
        Set(ByVal Value As DateTime)
            dteLastExecution = Value
        End Set
    End Property
    Public Function CloneType() As TaskStatsClass
        ' MemberwiseClone copies field references, so the copy shares the StandardOutput and
        ' StandardError arrays and keeps the same JobId and TaskId. The Object result is narrowed
        ' implicitly, which needs Option Strict off. This class does not implement ICloneable.
        Return MemberwiseClone()
    End Function
End Class

''' <summary>
''' Serializable settings for a condition that checks a job or task: what to check, how the target
''' is located, and how a match is judged. The properties only store and return their backing
''' fields, and no checking happens here.
''' </summary>
<System.Serializable()> _
Public Class ConditionVisualCronClass
    
#Region "Enums"

    Public Enum LocatorT
        Auto
        Specific
    End Enum

    Public Enum CheckT
        JobExitCodeIs
        JobIsRunning
        TaskExitCodeIs
        TaskIsRunning
        TaskOutputIs
    End Enum

#End Region

    Public LocatorType As LocatorT = LocatorT.Auto
    Public CheckType As CheckT = CheckT.TaskExitCodeIs
    ''' <summary>
    ''' New instances start with MatchIsNot, a value of the MatchT enum declared in ConditionClass.
    ''' </summary>
    Public MatchType As ConditionClass.MatchT = ConditionClass.MatchT.MatchIsNot

    Private strJobId As String = ""
    Private strTaskId As String = ""
    ''' <summary>
    ''' It has no initializer, so ExitCode starts at 0 while the string fields start empty.
    ''' </summary>
    Private intExitCode As Integer
    Private strContains As String = ""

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

    Public Property ExitCode() As Integer
        Get
            Return intExitCode
        End Get
        Set(ByVal Value As Integer)
            intExitCode = Value
        End Set
    End Property

    Public Property Contains() As String
        Get
            Return strContains
        End Get
        Set(ByVal Value As String)
            strContains = Value
        End Set
    End Property


End Class

''' <summary>
''' Records a job process: its job Id string, an Integer Id, a start time and a status.
''' </summary>
<Serializable()> _
Public Class VCJobProcessClass

    Private strJobId As String
    Private intId As Integer
    ''' <summary>
    ''' When unset, Started is DateTime.MinValue, the DateTime default.
    ''' </summary>
    Private dteStarted As DateTime
    ''' <summary>
    ''' Starts as Running (0); Terminated is 1.
    ''' </summary>
    Public Status As JobStatusType = JobStatusType.Running

#Region "Properties"
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property
    ''' <summary>
    ''' Id is an Integer distinct from the string JobId, and it reads 0 until set.
    ''' </summary>
    Public Property Id() As Integer
        Get
            Return intId
        End Get
        Set(ByVal Value As Integer)
            intId = Value
        End Set
    End Property
    Public Property Started() As DateTime
        Get
            Return dteStarted
        End Get
        Set(ByVal Value As DateTime)
            dteStarted = Value
        End Set
    End Property
#End Region

#Region "Enums"
    Public Enum JobStatusType
        Running
        Terminated
    End Enum
#End Region

End Class

' Records one task process: string job and task Ids, the Integers JobPId, TaskPId and WId, a name,
' a start time and a Running or Terminated status. TaskProcessClass.Init creates one and copies
' only JobId and TaskId from its Job and Task. The Integer ids therefore read 0, Name reads
' Nothing and Started reads DateTime.MinValue until other code fills them.
Imports System.DateTime

<Serializable()> _
Public Class VCTaskProcessClass

    Private strJobId As String
    Private strTaskId As String
    Private intJobPId As Integer
    Private intTaskPId As Integer
    Private intWId As Integer
    Private strName As String
    Private dteStarted As DateTime
    ''' <summary>
    ''' Starts as Running (0), and Terminated is 1, as in VCJobProcessClass.
    ''' </summary>
    Public Status As TaskStatusType = TaskStatusType.Running

#Region "Properties"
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
    ''' <summary>
    ''' TaskPId and JobPId are plain Integers, and nothing here checks them against the string Ids.
    ''' </summary>
    Public Property TaskPId() As Integer
        Get
            Return intTaskPId
        End Get
        Set(ByVal Value As Integer)
            intTaskPId = Value
        End Set
    End Property
    Public Property JobPId() As Integer
        Get
            Return intJobPId
        End Get
        Set(ByVal Value As Integer)
            intJobPId = Value
        End Set
    End Property
    Public Property WId() As Integer
        Get
            Return intWId
        End Get
        Set(ByVal Value As Integer)
            intWId = Value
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
    Public Enum TaskStatusType
        Running
        Terminated
    End Enum
#End Region

End Class

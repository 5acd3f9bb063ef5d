''' <summary>
''' Describes what follows a condition outcome: ActionType picks continue, next, retry, exit or
''' running a job or task, WaitType says whether to pause, and the hour, minute and second fields
''' hold the pause length.
''' </summary>
<Serializable()> Public Class ConditionActionClass


#Region " Enums "
	Public Enum ActionT
		ActionContinue
		ActionNext
		ActionRetry
		ActionExit
		ActionRunJob
		ActionRunTask
	End Enum
	Public Enum WaitT As Integer
		Wait
		NoWait
	End Enum
#End Region

    ''' <summary>
    ''' These are public fields rather than properties; a new instance defaults to ActionContinue
    ''' with NoWait.
    ''' </summary>
    Public ActionType As ActionT = ActionT.ActionContinue
    Public WaitType As WaitT = WaitT.NoWait
    ''' <summary>
    ''' The wait parts are separate unchecked integers, so 90 minutes is stored as 90 and is not
    ''' normalised into hours.
    ''' </summary>
    Private intWaitHours As Integer
    Private intWaitMinutes As Integer
    Private intWaitSeconds As Integer
	''' <summary>
	''' Start as empty strings, not Nothing.
	''' </summary>
	Private strJobId As String = ""
	Private strTaskId As String = ""

    Property WaitHours() As Integer
        Get
            Return intWaitHours
        End Get
        Set(ByVal Value As Integer)
            intWaitHours = Value
        End Set
    End Property

    Property WaitMinutes() As Integer
        Get
            Return intWaitMinutes
        End Get
        Set(ByVal Value As Integer)
            intWaitMinutes = Value
        End Set
    End Property

    Property WaitSeconds() As Integer
        Get
            Return intWaitSeconds
        End Get
        Set(ByVal Value As Integer)
            intWaitSeconds = Value
        End Set
    End Property
    Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
	End Property

	Property TaskId() As String
		Get
			Return strTaskId
		End Get
		Set(ByVal Value As String)
			strTaskId = Value
		End Set
	End Property
End Class

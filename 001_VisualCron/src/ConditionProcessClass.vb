''' <summary>
''' Holds a process check: a MatchType defaulting to MatchTrue, a single ProcessRunning check kind,
''' and the ImageName string to look for.
''' </summary>
<Serializable()> Public Class ConditionProcessClass
	Public Enum ProcessCheckT As Integer
		ProcessRunning
	End Enum
	Public MatchType As ConditionClass.MatchT = ConditionClass.MatchT.MatchTrue
	Public CheckType As ProcessCheckT = ProcessCheckT.ProcessRunning
	Private strImageName As String

	Property ImageName() As String
		Get
			Return strImageName
		End Get
		Set(ByVal Value As String)
			strImageName = Value
		End Set
	End Property
End Class

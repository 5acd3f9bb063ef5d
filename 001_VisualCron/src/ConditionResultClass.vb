''' <summary>
''' Pairs one ConditionClass with its Match, NoMatch or MatchError result.
''' </summary>
<Serializable()> Public Class ConditionResultClass

	Public Enum ResultType
		Match
		NoMatch
		MatchError
	End Enum
	Public Result As ResultType
	Public Condition As ConditionClass
End Class

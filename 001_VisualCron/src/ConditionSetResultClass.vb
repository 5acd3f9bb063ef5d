''' <summary>
''' Carries a condition set outcome, which is MatchError until assigned.
''' </summary>
<Serializable()> Public Class ConditionSetResultClass
    Public Enum ResultType
        MatchAll
        MatchAny
        MatchNone
        MatchError
    End Enum
    Public Result As ResultType = ResultType.MatchError
End Class

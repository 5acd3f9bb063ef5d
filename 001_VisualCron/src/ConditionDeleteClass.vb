''' <summary>
''' Pairs two plain string ids, Id and ConditionSetId, each Nothing until set and never checked
''' against each other.
''' </summary>
<Serializable()> Public Class ConditionDeleteClass
	Private strId As String
	Private strConditionSetId As String

	Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

	Property ConditionSetId() As String
		Get
			Return strConditionSetId
		End Get
		Set(ByVal Value As String)
			strConditionSetId = Value
		End Set
	End Property
End Class

''' <summary>
''' Wraps a single string Id property and has no other state.
''' </summary>
<Serializable()> Public Class ConditionSetDeleteClass
	Private strId As String

	Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

End Class

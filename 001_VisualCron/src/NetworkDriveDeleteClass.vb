''' <summary>
''' Wraps a single string Id property with no default value.
''' </summary>
<Serializable()> _
Public Class NetworkDriveDeleteClass

	Private strId As String

	Public Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property
End Class

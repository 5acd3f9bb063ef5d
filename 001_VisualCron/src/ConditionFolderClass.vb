''' <summary>
''' Holds a folder check with a single check kind, a MatchType defaulting to MatchTrue, and path and
''' credential strings.
''' </summary>
<Serializable()> Public Class ConditionFolderClass
	Public Enum FolderCheckT As Integer
		FolderExist
	End Enum
	Public CheckType As FolderCheckT = FolderCheckT.FolderExist
	Public MatchType As ConditionClass.MatchT = ConditionClass.MatchT.MatchTrue
	Private strFolderPath As String
	''' <summary>
	''' Starts as Nothing, unlike the empty-string default in ConditionFileClass.
	''' </summary>
	Private strCredential As String

	Property FolderPath() As String
		Get
			Return strFolderPath
		End Get
		Set(ByVal Value As String)
			strFolderPath = Value
		End Set
	End Property
	Property Credential() As String
		Get
			Return strCredential
		End Get
		Set(ByVal Value As String)
			strCredential = Value
		End Set
	End Property
End Class

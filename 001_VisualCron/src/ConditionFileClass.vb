''' <summary>
''' Holds a file check: CheckType chooses existence or content, MatchType says how the outcome is
''' judged, and FilePath, Credential and Content supply its inputs.
''' </summary>
<Serializable()> Public Class ConditionFileClass
	Public Enum FileCheckT As Integer
		FileExist
		FileContent
	End Enum
	Public CheckType As FileCheckT = FileCheckT.FileExist
	Public MatchType As ConditionClass.MatchT = ConditionClass.MatchT.MatchTrue
	Private strFilePath As String
	''' <summary>
	''' Credential starts as an empty string, while FilePath and Content start as Nothing.
	''' </summary>
	Private strCredential As String = ""
	Private strContent As String

	Property FilePath() As String
		Get
			Return strFilePath
		End Get
		Set(ByVal Value As String)
			strFilePath = Value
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

	Property Content() As String
		Get
			Return strContent
		End Get
		Set(ByVal Value As String)
			strContent = Value
		End Set
	End Property
End Class

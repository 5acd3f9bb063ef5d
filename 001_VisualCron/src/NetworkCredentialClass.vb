''' <summary>
''' Its credential parts are held as byte arrays, kept and returned by reference.
''' </summary>
<Serializable()> _
Public Class NetworkCredentialClass
	''' <summary>
	''' Each new credential gets a fresh GUID string as its Id, so two instances differ unless Id is
	''' overwritten later.
	''' </summary>
	Public Sub New()
		strId = System.Guid.NewGuid.ToString()
	End Sub
	Private strId As String
	''' <summary>
	''' UserName, PassWord and Domain start as Nothing until assigned, so readers must allow a
	''' missing array.
	''' </summary>
	Private bytUserName() As Byte
	Private bytPassWord() As Byte
	Private bytDomain() As Byte

	Public Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

	Public Property UserName() As Byte()
		Get
			Return bytUserName
		End Get
		Set(ByVal Value As Byte())
			bytUserName = Value
		End Set
	End Property

	Public Property PassWord() As Byte()
		Get
			Return bytPassWord
		End Get
		Set(ByVal Value As Byte())
			bytPassWord = Value
		End Set
	End Property

	Public Property Domain() As Byte()
		Get
			Return bytDomain
		End Get
		Set(ByVal Value As Byte())
			bytDomain = Value
		End Set
	End Property
End Class

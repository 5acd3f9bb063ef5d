Imports System.ComponentModel
''' <summary>
''' Holds its time exceptions in an untyped ArrayList.
''' </summary>
<Serializable(), Description("Time exception collection")> Public Class TimeExceptionCollectionClass
	Implements ICloneable
	Private strId As String
	Private strName As String
	Private strDescription As String
	''' <summary>
	''' XmlArrayItem tells XmlSerializer the ArrayList holds TimeExceptionClass items, so they can
	''' be written and read back.
	''' </summary>
	<Xml.Serialization.XmlArrayItem(GetType(TimeExceptionClass))> _
	Public TimeExceptions As New Collections.ArrayList()
#Region "ICloneable"
	''' <summary>
	''' Copies Name, Description and Id into a fresh instance, whose TimeExceptions list is a new
	''' ArrayList of its own that holds a copy of each time exception.
	''' </summary>
	Public Shadows Function Clone() As Object Implements System.ICloneable.Clone
		Dim timeExceptionCollection As New TimeExceptionCollectionClass()
		timeExceptionCollection.Name = Name
		timeExceptionCollection.Description = Description
		timeExceptionCollection.Id = Id
		For Each timeException As TimeExceptionClass In TimeExceptions
			timeExceptionCollection.TimeExceptions.Add(timeException.Clone)
		Next

		Return timeExceptionCollection
	End Function
#End Region
	Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

	Property Name() As String
		Get
			Return strName
		End Get
		Set(ByVal Value As String)
			strName = Value
		End Set
	End Property

	Property Description() As String
		Get
			Return strDescription
		End Get
		Set(ByVal Value As String)
			strDescription = Value
		End Set
	End Property

End Class

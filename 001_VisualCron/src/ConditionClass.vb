' Models one condition of a condition set: ConditionType selects which of four detail objects
' applies, and each instance starts with all four created. SetToNothing discards the three that do
' not match ConditionType and keeps only the relevant one, so ConditionType must be final before
' it is called. Clone and CloneType both return a memberwise copy.
Imports System.Data.Common
Imports System.ComponentModel
<Serializable()> Public Class ConditionClass
	Implements ICloneable

#Region " Enums "
	Public Enum ConditionT
		VisualCron
		File
		Folder
		Process
	End Enum
	Public Enum MatchT
		MatchTrue
		MatchFalse
		MatchIs
		MatchIsNot
		MatchContains
	End Enum
#End Region

#Region " Properties "
	Public ConditionType As ConditionT = ConditionT.VisualCron
	Public CVisualCron As ConditionVisualCronClass = New ConditionVisualCronClass
    Public CFile As ConditionFileClass = New ConditionFileClass
    Public CFolder As ConditionFolderClass = New ConditionFolderClass
    Public CProcess As ConditionProcessClass = New ConditionProcessClass
    ''' <summary>
    ''' Each new condition gets a fresh GUID string; ConditionSetClass.UpdateIds replaces it later
    ''' with another one.
    ''' </summary>
    Private strId As String = System.Guid.NewGuid.ToString()
    Private strSetId As String
    Private bolActivate As Boolean = True
    Private strDescription As String
#End Region
    ''' <summary>
    ''' Example: with ConditionType = Folder, only CFolder survives, and reading CFile afterwards
    ''' gives Nothing. Changing ConditionType to File after this call would leave no detail object
    ''' to use.
    ''' </summary>
    Public Sub SetToNothing()
        Select Case ConditionType
            Case ConditionT.File
                CVisualCron = Nothing
                CFolder = Nothing
                CProcess = Nothing
            Case ConditionT.Folder
                CVisualCron = Nothing
                CFile = Nothing
                CProcess = Nothing
            Case ConditionT.Process
                CVisualCron = Nothing
                CFile = Nothing
                CFolder = Nothing
            Case ConditionT.VisualCron
                CFile = Nothing
                CFolder = Nothing
                CProcess = Nothing
        End Select
    End Sub
	''' <summary>
	''' MemberwiseClone copies field values, so the copy shares the same CVisualCron, CFile, CFolder
	''' and CProcess objects and the same Id as the original.
	''' </summary>
	Public Function CloneType() As ConditionClass
		Return CType(MemberwiseClone(), ConditionClass)
	End Function
#Region " ICloneable "
	Public Shadows Function Clone() As Object Implements System.ICloneable.Clone
		Return CloneType()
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
    Property SetId() As String
        Get
            Return strSetId
        End Get
        Set(ByVal Value As String)
            strSetId = Value
        End Set
    End Property

    Property Active() As Boolean
        Get
            Return bolActivate
        End Get
        Set(ByVal Value As Boolean)
            bolActivate = Value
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

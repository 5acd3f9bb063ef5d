' Groups conditions into a set that has its own GUID Id, a description, an extended-logging flag
' and four ConditionActionClass objects, one for each outcome: all, any, none or error. CloneType
' copies the set and gives the copy its own Conditions list. UpdateIds then re-keys every
' condition in the list to this set.
Imports System.Data.Common
Imports System.ComponentModel
<Serializable()> Public Class ConditionSetClass


    Private strId As String = System.Guid.NewGuid.ToString()
    Private strDescription As String
    Private bolExtendedLogging As Boolean = False
	Public Conditions As ConditionList = New ConditionList
    Public ActionMatchAll As New ConditionActionClass
    Public ActionMatchAny As New ConditionActionClass
    Public ActionMatchNone As New ConditionActionClass
    Public ActionMatchError As New ConditionActionClass

    ''' <summary>
    ''' A new set continues when all or any conditions match, and exits on none or on error.
    ''' </summary>
    Sub New()
        ActionMatchAll.ActionType = ConditionActionClass.ActionT.ActionContinue
        ActionMatchAny.ActionType = ConditionActionClass.ActionT.ActionContinue
        ActionMatchNone.ActionType = ConditionActionClass.ActionT.ActionExit
        ActionMatchError.ActionType = ConditionActionClass.ActionT.ActionExit
    End Sub

    Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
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
    Property ExtendedLogging() As Boolean
        Get
            Return bolExtendedLogging
        End Get
        Set(ByVal Value As Boolean)
            bolExtendedLogging = Value
        End Set
    End Property

	Public Overloads Function CloneType() As ConditionSetClass
		Dim conditionSet As ConditionSetClass
        ' After MemberwiseClone, the four action objects and the Id are still shared with the
        ' original; only Conditions is replaced.
        conditionSet = CType(MemberwiseClone(), ConditionSetClass)
        conditionSet.Conditions = Conditions.CloneType()
		Return conditionSet
	End Function

    Public Sub UpdateIds()
        For Each condition As ConditionClass In Me.Conditions
            condition.Id = System.Guid.NewGuid.ToString
            condition.SetId = Id
        Next
    End Sub
End Class

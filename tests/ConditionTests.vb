''' <summary>
''' Conditions and condition sets.
''' </summary>
Public Class ConditionTests

    ''' <summary>
    ''' A new set continues on match-all and match-any and exits on match-none and on error.
    ''' CloneType gives a new Conditions list of new condition objects with the same Id and
    ''' Description. It still shares the action objects and each condition's CFile with the
    ''' original, so a change to those through the copy shows in both.
    ''' </summary>
    <Fact>
    Public Sub ConditionSet_DefaultActionsCopyAndNewConditionIds()
        Dim conditionSet As New ConditionSetClass
        Assert.Equal({ConditionActionClass.ActionT.ActionContinue, ConditionActionClass.ActionT.ActionContinue, ConditionActionClass.ActionT.ActionExit, ConditionActionClass.ActionT.ActionExit},
                     {conditionSet.ActionMatchAll.ActionType, conditionSet.ActionMatchAny.ActionType, conditionSet.ActionMatchNone.ActionType, conditionSet.ActionMatchError.ActionType})
        Dim condition As New ConditionClass With {.Description = "exit code"}
        conditionSet.Conditions.AddRange({condition, New ConditionClass})

        Dim copy = conditionSet.CloneType
        Assert.Equal(conditionSet.Id, copy.Id)
        Assert.Same(conditionSet.ActionMatchAll, copy.ActionMatchAll)
        Assert.NotSame(conditionSet.Conditions, copy.Conditions)
        Assert.NotSame(condition, copy.Conditions(0))
        Assert.Equal({condition.Id, "exit code"}, {copy.Conditions(0).Id, copy.Conditions(0).Description})
        Assert.Same(condition.CFile, copy.Conditions(0).CFile)

        ' The ids are captured before UpdateIds so the test can show three things. Each condition
        ' gets a fresh id, no two alike, and its SetId is set to the set's new Id. The earlier
        ' copy still holds the old ids, because its condition objects are separate.
        Dim oldIds = conditionSet.Conditions.Select(Function(c) c.Id).ToArray
        conditionSet.Id = "set"
        conditionSet.UpdateIds()
        Assert.Empty(conditionSet.Conditions.Select(Function(c) c.Id).Intersect(oldIds))
        Assert.NotEqual(conditionSet.Conditions(0).Id, conditionSet.Conditions(1).Id)
        Assert.All(conditionSet.Conditions, Sub(c) Assert.Equal("set", c.SetId))
        Assert.Equal(oldIds, copy.Conditions.Select(Function(c) c.Id))
        Assert.Equal(2, CType(conditionSet.Conditions.Clone, ConditionList).Count)
    End Sub

    <Fact>
    Public Sub ConditionSetToNothing_KeepsOnlyThePartOfTheType()
        ' IsClass is true for String too, so parts covers every public reference-typed field. For
        ' each ConditionType, SetToNothing must leave exactly one of them set: the one named "C"
        ' plus the enum member's name.
        Dim parts = GetType(ConditionClass).GetFields.Where(Function(f) f.FieldType.IsClass).ToArray
        For Each type As ConditionClass.ConditionT In [Enum].GetValues(GetType(ConditionClass.ConditionT))
            Dim condition As New ConditionClass With {.ConditionType = type}
            condition.SetToNothing()
            Assert.Equal({"C" & type.ToString}, parts.Where(Function(f) f.GetValue(condition) IsNot Nothing).Select(Function(f) f.Name))
        Next
    End Sub
End Class

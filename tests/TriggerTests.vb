''' <summary>
''' Triggers, time rules, events and time exceptions.
''' </summary>
Public Class TriggerTests

    ''' <summary>
    ''' Class-typed public fields of an event, one object per kind of event source.
    ''' </summary>
    Private Shared ReadOnly EventParts As Reflection.FieldInfo() = GetType(EventClass).GetFields.Where(Function(f) f.FieldType.IsClass).ToArray

    <Fact>
    Public Sub TriggersCloneType_CopiesTheTriggers_TriggerCloneCopiesItsRuleAndEvent()
        Dim job As New JobClass
        Dim time = job.NewTrigger(TriggerClass.TriggerT.TimeType)
        time.Description = "nightly"
        time.TimeOutMinutes = 90
        time.Result = New TriggerResultClass
        Dim [event] = job.NewTrigger(TriggerClass.TriggerT.EventType)
        ' One item is added to each event list so that the copy's lists can be checked for
        ' independence below.
        [event].TEvent.FileEvent.NotifyFilters.Add(IO.NotifyFilters.LastWrite)
        [event].TEvent.FileEvent.ChangeTypes.Add(IO.WatcherChangeTypes.Created)
        [event].TEvent.ServiceEvent.ServiceStatusArray.Add(ServiceProcess.ServiceControllerStatus.Stopped)
        job.Triggers.AddRange({time, [event]})
        ' Cloning the trigger list yields new trigger objects, not the same references.
        Assert.NotSame(time, job.Triggers.CloneType(0))

        Dim copy = time.CloneType
        ' The copy keeps the Id, job Id, description and timeout.
        Assert.Equal({time.Id, time.JobId, "nightly", "90"}, {copy.Id, copy.JobId, copy.Description, CStr(copy.TimeOutMinutes)})
        Assert.NotSame(time.TTime, copy.TTime)
        ' A time trigger has no event, and Result is not carried into the copy even though the
        ' original had one.
        Assert.Null(copy.TEvent)
        Assert.Null(copy.Result)
        Dim eventCopy = [event].CloneType
        Assert.NotSame([event].TEvent, eventCopy.TEvent)
        For Each part In EventParts
            ' Every event part of the copy is a separate object.
            Assert.False(part.GetValue([event].TEvent) Is part.GetValue(eventCopy.TEvent), part.Name)
        Next
        eventCopy.TEvent.FileEvent.NotifyFilters.Clear()
        eventCopy.TEvent.FileEvent.ChangeTypes.Clear()
        eventCopy.TEvent.ServiceEvent.ServiceStatusArray.Clear()
        ' Clearing the copy's lists leaves one entry in each original list, so the lists were
        ' copied rather than shared.
        Assert.Equal({1, 1, 1}, {[event].TEvent.FileEvent.NotifyFilters.Count, [event].TEvent.FileEvent.ChangeTypes.Count, [event].TEvent.ServiceEvent.ServiceStatusArray.Count})
    End Sub

    <Fact>
    Public Sub TimeClone_CopiesItsArrays()
        Dim rule As New TimeClass With {.TimeTriggerType = TimeClass.TimeTriggerT.Custom, .AllHours = False, .DateNextExecution = #1/2/2009#}
        rule.Hours(4) = True
        rule.Years(0) = 2009
        Dim copy = rule.CloneType
        Assert.Equal({"Custom", "False", "True"}, {copy.TimeTriggerType.ToString, CStr(copy.AllHours), CStr(copy.Hours(4))})
        Assert.Equal(#1/2/2009#, copy.DateNextExecution)
        ' The copy holds True in Seconds(0) without it being set in this test, so the default
        ' contents of a new rule carry over.
        Assert.True(copy.Seconds(0))
        ' Every array property is a new array with equal contents; changing Years in the copy
        ' leaves the original at 2009.
        For Each arrayProperty In GetType(TimeClass).GetProperties.Where(Function(p) p.PropertyType.IsArray)
            Assert.False(arrayProperty.GetValue(rule) Is arrayProperty.GetValue(copy), arrayProperty.Name)
            Assert.Equal(arrayProperty.GetValue(rule), arrayProperty.GetValue(copy))
        Next
        copy.Years(0) = 2010
        Assert.Equal(2009, rule.Years(0))
    End Sub

    <Fact>
    Public Sub EventSetToNothing_KeepsOnlyThePartOfTheType_SetToSomethingRenewsAll()
        ' For each event type, SetToSomething fills all parts and SetToNothing keeps just the one
        ' for that type.
        For Each type As EventClass.EventTy In [Enum].GetValues(GetType(EventClass.EventTy))
            Dim e As New EventClass With {.EventType = type}
            e.SetToSomething()
            e.SetToNothing()
            Dim kept = EventParts.Where(Function(f) f.GetValue(e) IsNot Nothing).Single
            ' The kept part's type name, minus "EventClass" and with "EventLogEvent" shortened to
            ' "EventLog", equals the enum name.
            Assert.Equal(type.ToString, kept.FieldType.Name.Replace("EventClass", "").Replace("EventLogEvent", "EventLog"))
            Dim copy = e.CloneType
            ' The clone keeps that same single part and no other.
            Assert.Equal({kept}, EventParts.Where(Function(f) f.GetValue(copy) IsNot Nothing))
            Dim old = kept.GetValue(e)
            ' SetToSomething replaces even a part that already exists with a new instance.
            e.SetToSomething()
            Assert.NotSame(old, kept.GetValue(e))
            Assert.DoesNotContain(Nothing, EventParts.Select(Function(f) f.GetValue(e)))
        Next
    End Sub

    <Fact>
    Public Sub EventLogGetDescription_GivesTheOperatorText()
        Dim log As New EventLogEventClass
        ' The three operators map to "SQL", "AND" and "OR"; value 5 throws NullReferenceException
        ' instead of returning text.
        Assert.Equal({"SQL", "AND", "OR"}, {log.GetDescription(EventLogEventClass.OperatorT.SQLIGNORE), log.GetDescription(EventLogEventClass.OperatorT.SQLAND), log.GetDescription(EventLogEventClass.OperatorT.SQLOR)})
        Assert.Throws(Of NullReferenceException)(Function() log.GetDescription(5))
    End Sub

    <Fact>
    Public Sub TimeExceptionClone_CopiesFieldsAndArrays_CollectionCloneCopiesItsExceptions()
        Dim exception As New TimeExceptionClass With {.Name = "holiday", .Id = "1", .CollectionId = "c", .AllDays = False, .DayBetweenStart = 3}
        exception.Days(24) = True
        Dim copy As TimeExceptionClass = exception.Clone
        Assert.Equal({"holiday", "1", "c", "False", "3"}, {copy.Name, copy.Id, copy.CollectionId, CStr(copy.AllDays), CStr(copy.DayBetweenStart)})
        ' Changes to the copy's Days and Years arrays leave the original's values (True, 0) as
        ' they were.
        copy.Days(24) = False
        copy.Years(0) = 2009
        Assert.True(exception.Days(24))
        Assert.Equal(0, exception.Years(0))

        Dim collection As New TimeExceptionCollectionClass With {.Id = "c", .Name = "holidays", .Description = "public"}
        collection.TimeExceptions.Add(exception)
        ' The collection clone copies Id, name and description, and gives each time exception a
        ' new instance with the same fields.
        Dim collectionCopy As TimeExceptionCollectionClass = collection.Clone
        Assert.Equal({"c", "holidays", "public"}, {collectionCopy.Id, collectionCopy.Name, collectionCopy.Description})
        Dim exceptionCopy As TimeExceptionClass = collectionCopy.TimeExceptions.Cast(Of TimeExceptionClass).Single
        Assert.NotSame(exception, exceptionCopy)
        Assert.Equal("holiday", exceptionCopy.Name)
    End Sub
End Class

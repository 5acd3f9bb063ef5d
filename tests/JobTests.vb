Imports System.Xml.Serialization

''' <summary>
''' Jobs: copies, new ids, new tasks and triggers, finding them, ordering and XML.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' NewTask and NewTrigger only build the item, so each is added by hand. The result has an
    ''' Execute and an HTTP task and a time and an event trigger.
    ''' </summary>
    Private Shared Function JobWithTwoOfEach() As JobClass
        Dim job As New JobClass With {.Name = "Backup"}
        job.Tasks.Add(job.NewTask(TaskClass.TaskT.Execute))
        job.Tasks.Add(job.NewTask(TaskClass.TaskT.HTTP))
        job.Triggers.Add(job.NewTrigger(TriggerClass.TriggerT.TimeType))
        job.Triggers.Add(job.NewTrigger(TriggerClass.TriggerT.EventType))
        Return job
    End Function

    ''' <summary>
    ''' CloneType copies deeply. The copy's Conditions, TimeExceptions, StartNotifications and
    ''' TimeOut can change without touching the job, and tasks and triggers are new objects with the
    ''' same Ids. Id, Name and Test carry over. Stats start again with the job's Id, no executions
    ''' and DateLastExecution at MinValue, while the original's stats stay as they were.
    ''' </summary>
    <Fact>
    Public Sub CloneType_CopiesTasksTriggersNotificationsStatsAndTimeOut()
        Dim job = JobWithTwoOfEach()
        job.Test = True
        job.Conditions.Add("disk")
        job.TimeExceptions.Add("holidays")
        job.StartNotifications.Add("mail")
        job.TimeOut.Hours = 2
        job.Stats.NoExecutes = 5
        job.Stats.DateLastExecution = Now

        Dim copy = job.CloneType
        Assert.Equal(job.Id, copy.Id)
        Assert.Equal("Backup", copy.Name)
        Assert.True(copy.Test)
        copy.Conditions.Clear()
        copy.TimeExceptions.Add("weekends")
        Assert.Equal({"disk"}, job.Conditions)
        Assert.Equal({"holidays"}, job.TimeExceptions.Cast(Of String))
        Assert.NotSame(job.Tasks(0), copy.Tasks(0))
        Assert.Equal(job.Tasks(1).Id, copy.Tasks(1).Id)
        Assert.NotSame(job.Triggers, copy.Triggers)
        Assert.NotSame(job.Triggers(0), copy.Triggers(0))
        Assert.Equal(job.Triggers(1).Id, copy.Triggers(1).Id)
        Assert.NotSame(job.StartNotifications, copy.StartNotifications)
        Assert.Equal({"mail"}, copy.StartNotifications.Cast(Of String))
        copy.TimeOut.Hours = 3
        Assert.Equal(2, job.TimeOut.Hours)
        Assert.Equal(job.Id, copy.Stats.JobId)
        Assert.Equal(0, copy.Stats.NoExecutes)
        Assert.Equal(DateTime.MinValue, copy.Stats.DateLastExecution)
        Assert.Equal(5, job.Stats.NoExecutes)

        ' New ids on the copy leave the original's trigger Id and JobId alone, since the triggers
        ' are separate objects.
        Dim triggerId = job.Triggers(0).Id
        copy.CreateNewIds()
        Assert.Equal({job.Id, triggerId}, {job.Triggers(0).JobId, job.Triggers(0).Id})
    End Sub

    ''' <summary>
    ''' All five ids change and all differ from each other. The ids that refer back follow them:
    ''' Stats.JobId, each task's JobId, Stats.JobId and Stats.TaskId, and each trigger's JobId.
    ''' </summary>
    <Fact>
    Public Sub CreateNewIds_GivesJobTasksAndTriggersNewIds()
        Dim job = JobWithTwoOfEach()
        Dim oldIds = {job.Id, job.Tasks(0).Id, job.Tasks(1).Id, job.Triggers(0).Id, job.Triggers(1).Id}

        job.CreateNewIds()
        Dim newIds = {job.Id, job.Tasks(0).Id, job.Tasks(1).Id, job.Triggers(0).Id, job.Triggers(1).Id}
        Assert.Empty(newIds.Intersect(oldIds))
        Assert.Equal(5, newIds.Distinct.Count)
        Assert.Equal(job.Id, job.Stats.JobId)
        For Each task In job.Tasks
            Assert.Equal({job.Id, job.Id, task.Id}, {task.JobId, task.Stats.JobId, task.Stats.TaskId})
        Next
        Assert.All(job.Triggers, Sub(t) Assert.Equal(job.Id, t.JobId))
    End Sub

    ''' <summary>
    ''' The new task's Order is one above the highest Order in Tasks, or 1 when there is none. With
    ''' orders 3 and 2 present the next is 4, not the count plus 1, which would be 3. The task is
    ''' not added to the job. It gets the job's Id, its own Id in its Stats and the given type.
    ''' </summary>
    <Fact>
    Public Sub NewTask_TakesTheNextOrderAndIsNotAdded()
        Dim job As New JobClass
        Dim first = job.NewTask(TaskClass.TaskT.Kill)
        Assert.Equal({1, 0}, {first.Order, job.Tasks.Count})
        Assert.Equal({job.Id, job.Id, first.Id}, {first.JobId, first.Stats.JobId, first.Stats.TaskId})
        Assert.Equal(TaskClass.TaskT.Kill, first.TaskType)
        first.Order = 3
        job.Tasks.Add(first)
        job.Tasks.Add(New TaskClass With {.Order = 2})
        Assert.Equal(4, job.NewTask(TaskClass.TaskT.Execute).Order)
    End Sub

    ''' <summary>
    ''' A time trigger gets only TTime. An event trigger gets only TEvent, with every one of its
    ''' seven event parts already created.
    ''' </summary>
    <Fact>
    Public Sub NewTrigger_GivesATimeRuleOrAnEventWithAllItsParts()
        Dim job As New JobClass
        Dim time = job.NewTrigger(TriggerClass.TriggerT.TimeType)
        Assert.Equal(job.Id, time.JobId)
        Assert.NotNull(time.TTime)
        Assert.Null(time.TEvent)
        Dim e = job.NewTrigger(TriggerClass.TriggerT.EventType).TEvent
        Assert.Null(job.NewTrigger(TriggerClass.TriggerT.EventType).TTime)
        Assert.DoesNotContain(Nothing, New Object() {e.VisualCronEvent, e.EventLog, e.FileEvent, e.ProcessEvent, e.RegistryEvent, e.ServiceEvent, e.CustomEvent})
    End Sub

    ''' <summary>
    ''' The string indexer finds a task by Id and gives Nothing for an unknown one. Setting it
    ''' replaces the task at the same position, here index 1. Setting it with an unknown Id throws
    ''' NullReferenceException, as the last check expects.
    ''' </summary>
    <Fact>
    Public Sub Tasks_FoundByIdAndPosition_ReplacedById()
        Dim job = JobWithTwoOfEach()
        Dim second = job.Tasks(1)
        Assert.Same(second, job.Tasks(second.Id))
        Assert.Null(job.Tasks("unknown"))

        Dim replacement As New TaskClass With {.Id = second.Id}
        job.Tasks(second.Id) = replacement
        Assert.Same(replacement, job.Tasks(1))
        job.Tasks(0) = second
        Assert.Same(second, job.Tasks(0))
        Assert.Throws(Of NullReferenceException)(Sub() job.Tasks("unknown") = replacement)
    End Sub

    <Fact>
    Public Sub Triggers_FoundByIdAndPosition_DoTriggerExistMatchesById()
        Dim job = JobWithTwoOfEach()
        Dim first = job.Triggers(0)
        Assert.Same(first, job.Triggers(first.Id))
        Assert.Null(job.Triggers("unknown"))
        Assert.Throws(Of NullReferenceException)(Sub() job.Triggers("unknown") = first)

        ' DoTriggerExist matches on Id, not on the object. A new trigger carrying an existing Id
        ' counts, and a plain new one doesn't.
        Assert.True(job.Triggers.DoTriggerExist(New TriggerClass With {.Id = first.Id}))
        Assert.False(job.Triggers.DoTriggerExist(New TriggerClass))
        Dim replacement As New TriggerClass With {.Id = first.Id}
        job.Triggers(first.Id) = replacement
        Assert.Same(replacement, job.Triggers(0))
    End Sub

    ''' <summary>
    ''' List.Sort uses JobClass's own comparison, which orders jobs by Name.
    ''' </summary>
    <Fact>
    Public Sub Jobs_SortByName()
        Dim jobs As New List(Of JobClass) From {New JobClass With {.Name = "b"}, New JobClass With {.Name = "c"}, New JobClass With {.Name = "a"}}
        jobs.Sort()
        Assert.Equal({"a", "b", "c"}, jobs.Select(Function(j) j.Name))
    End Sub

    ''' <summary>
    ''' CreateEmptyTasks fills in every part of the first task, and SetToNothing then clears all but
    ''' the part of its type. After the XML round trip, Execute keeps its command and HTTP is
    ''' Nothing. Ids, task order and type, trigger hours, the file event's path and the
    ''' notifications all survive.
    ''' </summary>
    <Fact>
    Public Sub Job_WrittenAsXmlAndReadBack()
        Dim job = JobWithTwoOfEach()
        job.Tasks(0).CreateEmptyTasks()
        job.Tasks(0).Execute.CmdLine = "backup.exe"
        job.Tasks(0).SetToNothing()
        job.Triggers(1).TEvent.EventType = EventClass.EventTy.File
        job.Triggers(1).TEvent.FileEvent.Path = "/tmp"
        job.Triggers(0).TTime.Hours(5) = True
        job.StartNotifications.Add("mail")

        Dim serializer As New XmlSerializer(GetType(JobClass))
        Dim text As New StringWriter
        serializer.Serialize(text, job)
        Dim back As JobClass = serializer.Deserialize(New StringReader(text.ToString))
        Assert.Equal(job.Id, back.Id)
        Assert.Equal({job.Tasks(0).Id, job.Tasks(1).Id}, back.Tasks.Select(Function(t) t.Id))
        Assert.Equal("backup.exe", back.Tasks(0).Execute.CmdLine)
        Assert.Null(back.Tasks(0).HTTP)
        Assert.Equal(TaskClass.TaskT.HTTP, back.Tasks(1).TaskType)
        Assert.True(back.Triggers(0).TTime.Hours(5))
        Assert.Equal("/tmp", back.Triggers(1).TEvent.FileEvent.Path)
        Assert.Equal({"mail"}, back.StartNotifications.Cast(Of String))
    End Sub
End Class

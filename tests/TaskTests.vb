''' <summary>
''' Tasks and their settings: copies, kept settings, orders and the running task's record.
''' </summary>
Public Class TaskTests

    ''' <summary>
    ''' Collects the per-type settings objects of a task: public class-typed fields whose type name
    ''' starts with "Task", excluding the stats object. Several tests below read these fields by
    ''' reflection.
    ''' </summary>
    Private Shared ReadOnly SettingFields As Reflection.FieldInfo() =
        GetType(TaskClass).GetFields.Where(Function(f) f.FieldType.Name.StartsWith("Task") AndAlso f.FieldType.Name <> "TaskStatsClass" AndAlso f.FieldType.IsClass).ToArray

    <Fact>
    Public Sub CloneType_GivesTheCopyItsOwnSettingsListsAndFreshStats()
        Dim task As New TaskClass
        ' CreateEmptyTasks is called first so that every settings field holds an object before the
        ' lists on it are filled.
        task.CreateEmptyTasks()
        task.FTP.FTPCommands.Add(New FTPCommandClass)
        task.SSH.Commands.Add(New SSHCommandClass)
        task.ServiceStart.Arguments.Add(New ServiceArgumentClass)
        task.Archive.ArchiveItems.Add(New ArchiveItemClass)
        task.CopyFile.FileCopyItems.Add(New TaskCopyFileItemClass)
        task.PGP.Recipients.Add(New PGPUserItemClass)
        task.Email.Attachments.Add(New AttachmentClass)
        task.SQL.Parameters.Add(New SQLParameterClass)
        task.Conditions.Add("disk")
        task.ErrorNotifications.Add("mail")
        task.TimeOut.Minutes = 5
        task.Stats.Result = "Success"
        task.Stats.NoExecutes = 4
        task.Stats.ExitCode = 1
        task.Stats.Status = TaskStatsClass.TaskStatusT.Running

        ' The copy keeps the task Id, so the clone stands for the same task rather than a new one.
        Dim copy = task.CloneType
        Assert.Equal(task.Id, copy.Id)
        For Each field In SettingFields
            ' Each settings object in the copy must be a different instance; a shared one would
            ' let edits to the copy change the original.
            Assert.False(field.GetValue(task) Is field.GetValue(copy), field.Name)
        Next
        ' FTP commands are copied item by item, as new objects that keep their Id.
        Assert.NotSame(task.FTP.FTPCommands(0), copy.FTP.FTPCommands(0))
        Assert.Equal(task.FTP.FTPCommands(0).Id, copy.FTP.FTPCommands(0).Id)
        Assert.NotSame(task.SSH.Commands(0), copy.SSH.Commands(0))
        Assert.NotSame(task.ServiceStart.Arguments(0), copy.ServiceStart.Arguments(0))
        Assert.NotSame(task.Archive.ArchiveItems(0), copy.Archive.ArchiveItems(0))
        Assert.NotSame(task.CopyFile.FileCopyItems(0), copy.CopyFile.FileCopyItems(0))
        Assert.NotSame(task.PGP.Recipients(0), copy.PGP.Recipients(0))
        ' Attachments and SQL parameters are checked by clearing the copy's lists: the original
        ' still holding one item shows that each list is a separate object.
        copy.Email.Attachments.Clear()
        copy.SQL.Parameters.Clear()
        Assert.Single(task.Email.Attachments)
        Assert.Single(task.SQL.Parameters)
        ' Conditions, error notifications and the timeout are checked the same way, by changing
        ' the copy and reading the original.
        copy.Conditions.Clear()
        copy.ErrorNotifications.Clear()
        copy.TimeOut.Minutes = 10
        Assert.Equal({"disk"}, task.Conditions)
        Assert.Equal({"mail"}, task.ErrorNotifications.Cast(Of String))
        Assert.Equal(5, task.TimeOut.Minutes)
        ' The copy's stats start fresh ("Not run yet", 0 runs, exit code 0, Waiting) while the
        ' original keeps its run record.
        Assert.Equal({"Not run yet", "0", "0", "Waiting"}, {copy.Stats.Result, CStr(copy.Stats.NoExecutes), CStr(copy.Stats.ExitCode), copy.Stats.Status.ToString})
        Assert.Equal({"Success", "4", "1", "Running"}, {task.Stats.Result, CStr(task.Stats.NoExecutes), CStr(task.Stats.ExitCode), task.Stats.Status.ToString})
    End Sub

    <Fact>
    Public Sub CloneType_LeavesMissingSettingsMissing()
        Dim task As New TaskClass With {.TaskType = TaskClass.TaskT.Wait}
        task.CreateEmptyTasks()
        ' For a Wait task, SetToNothing clears every settings field except Wait.
        task.SetToNothing()
        Dim copy = task.CloneType
        ' CloneType copies only the settings that exist; it does not recreate the cleared ones.
        Assert.Equal({"Wait"}, SettingFields.Where(Function(f) f.GetValue(copy) IsNot Nothing).Select(Function(f) f.Name))
    End Sub

    <Fact>
    Public Sub SetToNothing_KeepsOnlyTheSettingOfTheType_CreateEmptyTasksBringsTheOthersBack()
        ' Runs once for each task type, so a newly added type is covered without changing this
        ' test.
        For Each type As TaskClass.TaskT In [Enum].GetValues(GetType(TaskClass.TaskT))
            Dim task As New TaskClass With {.TaskType = type}
            task.CreateEmptyTasks()
            ' After CreateEmptyTasks, no settings field is Nothing.
            Assert.DoesNotContain(Nothing, SettingFields.Select(Function(f) f.GetValue(task)))
            task.SetToNothing()
            Dim kept = SettingFields.Where(Function(f) f.GetValue(task) IsNot Nothing).ToArray
            ' A Service task keeps no settings object after SetToNothing.
            If type = TaskClass.TaskT.Service Then
                Assert.Empty(kept)
            Else
                ' Finds the one field whose type is named "Task" plus the type name plus "Class".
                ' Spelling differences between type names and enum names ("StandBy", "UnLock",
                ' "StartService", "StopService") are evened out before comparing.
                Dim expected = SettingFields.Single(Function(f) f.FieldType.Name.Replace("StandBy", "Standby").Replace("UnLock", "Unlock") = "Task" & type.ToString.Replace("StartService", "ServiceStart").Replace("StopService", "ServiceStop") & "Class")
                Assert.Equal({expected.Name}, kept.Select(Function(f) f.Name))
            End If
            ' Calling CreateEmptyTasks again fills every field that SetToNothing cleared.
            task.CreateEmptyTasks()
            Assert.DoesNotContain(Nothing, SettingFields.Select(Function(f) f.GetValue(task)))
        Next
    End Sub

    <Fact>
    Public Sub CreateEmptyTasks_KeepsSettingsAlreadyThere()
        Dim task As New TaskClass
        task.CreateEmptyTasks()
        task.Execute.CmdLine = "backup.exe"
        ' A second call only fills missing settings, so the command line set in between survives.
        task.CreateEmptyTasks()
        Assert.Equal("backup.exe", task.Execute.CmdLine)
    End Sub

    <Fact>
    Public Sub FTPCommand_SetToNothingKeepsOnlyItsCommand_CloneCopiesWhatIsLeft()
        ' Class-typed public fields of an FTP command; for each command type there is a field
        ' named after it.
        Dim parts = GetType(FTPCommandClass).GetFields.Where(Function(f) f.FieldType.IsClass).ToArray
        For Each type As FTPCommandClass.FTPCommandT In [Enum].GetValues(GetType(FTPCommandClass.FTPCommandT))
            Dim command As New FTPCommandClass With {.CommandType = type}
            ' SetToNothing keeps only the field named after the command type.
            command.SetToNothing()
            Assert.Equal({type.ToString}, parts.Where(Function(f) f.GetValue(command) IsNot Nothing).Select(Function(f) f.Name))
            Dim copy = command.CloneType
            Assert.Equal(command.Id, copy.Id)
            ' The clone gets its own instance of that field.
            Assert.NotSame(parts.Single(Function(f) f.Name = type.ToString).GetValue(command), parts.Single(Function(f) f.Name = type.ToString).GetValue(copy))
            ' The clone copies no cleared field back in.
            Assert.Single(parts.Where(Function(f) f.GetValue(copy) IsNot Nothing))
        Next
    End Sub

    <Fact>
    Public Sub NotificationInit_FillsOnlyWhatIsMissing()
        Dim notification As New NotificationClass
        Dim file As New FileNotificationClass
        notification.File = file
        ' Init keeps the File notification that is already set and creates each of the others.
        notification.Init()
        Assert.Same(file, notification.File)
        Assert.DoesNotContain(Nothing, New Object() {notification.Email, notification.Popup, notification.EvLog, notification.SQL, notification.SysLog, notification.Sound})
    End Sub

    <Fact>
    Public Sub OrderedItems_SortByOrder_NextOrderFollowsTheHighest()
        Dim tasks As New List(Of TaskClass) From {New TaskClass With {.Order = 3}, New TaskClass With {.Order = 1}, New TaskClass With {.Order = 2}}
        ' Sorting uses Order, so the list ends ascending: 1, 2, 3.
        tasks.Sort()
        Assert.Equal({1, 2, 3}, tasks.Select(Function(t) t.Order))

        Dim ftp As New TaskFTPClass
        ' With no commands the next order is 1; with orders 5 and 2 it is the highest plus one, 6.
        Assert.Equal(1, ftp.FindFTPCommandOrder)
        ftp.FTPCommands.AddRange({New FTPCommandClass With {.Order = 5}, New FTPCommandClass With {.Order = 2}})
        Assert.Equal(6, ftp.FindFTPCommandOrder)
        ftp.FTPCommands.Sort()
        Assert.Equal({2, 5}, ftp.FTPCommands.Select(Function(c) c.Order))

        Dim ssh As New TaskSSHClass
        Assert.Equal(1, ssh.FindCommandOrder)
        ssh.Commands.AddRange({New SSHCommandClass With {.Order = 3}, New SSHCommandClass With {.Order = 1}})
        ' SSH commands follow the same rule: orders 3 and 1 give 4.
        Assert.Equal(4, ssh.FindCommandOrder)
        ssh.Commands.Sort()
        Assert.Equal({1, 3}, ssh.Commands.Select(Function(c) c.Order))

        ' Service arguments also sort by Order, and 0 is a valid order.
        Dim arguments As New List(Of ServiceArgumentClass) From {New ServiceArgumentClass With {.Order = 2}, New ServiceArgumentClass With {.Order = 0}}
        arguments.Sort()
        Assert.Equal({0, 2}, arguments.Select(Function(a) a.Order))
    End Sub

    <Fact>
    Public Sub TaskProcessInit_RecordsTheJobAndTask()
        Dim job As New JobClass
        ' NewTask on the job builds a task of the given type; Init copies the job and task Ids
        ' into the VCProcess record.
        Dim process As New TaskProcessClass With {.Job = job, .Task = job.NewTask(TaskClass.TaskT.Execute)}
        process.Init()
        Assert.Equal({job.Id, process.Task.Id}, {process.VCProcess.JobId, process.VCProcess.TaskId})
        ' Init reads the task, so calling it with only a job set throws NullReferenceException.
        Assert.Throws(Of NullReferenceException)(Sub() Call New TaskProcessClass With {.Job = job}.Init())
    End Sub
End Class

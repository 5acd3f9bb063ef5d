''' <summary>
''' Users and permissions, statistics and the other copies.
''' </summary>
Public Class CopyTests

    ''' <summary>
    ''' A bare SecSettingClass reads No, so the grades seen here come from SecPermissionsClass
    ''' itself. None of the five grades of any part is No, and some parts have fixed grades such as
    ''' NAYes or NaNo.
    ''' </summary>
    <Fact>
    Public Sub NewPermissions_HaveTheirDefaultGrades()
        Dim permissions As New SecPermissionsClass
        ' CType assumes each public field of SecPermissionsClass holds a SecSettingClass; a field
        ' of another type would make this line throw.
        Dim grades = GetType(SecPermissionsClass).GetFields.Select(Function(f) CType(f.GetValue(permissions), SecSettingClass))
        Assert.DoesNotContain(grades, Function(g) {g.Add, g.Edit, g.Read, g.Delete, g.Execute}.Contains(SecSettingClass.SecSettingT.No))
        Assert.Equal({SecSettingClass.SecSettingT.Yes, SecSettingClass.SecSettingT.NAYes, SecSettingClass.SecSettingT.Yes}, {permissions.Jobs.Execute, permissions.Jobs.Read, permissions.Tasks.Read})
        Assert.Equal({SecSettingClass.SecSettingT.NaNo, SecSettingClass.SecSettingT.Yes, SecSettingClass.SecSettingT.Yes}, {permissions.Processes.Add, permissions.Processes.Delete, permissions.Processes.Read})
        Assert.Equal({SecSettingClass.SecSettingT.NaNo, SecSettingClass.SecSettingT.Yes}, {permissions.Log.Edit, permissions.Log.Read})
        Assert.Equal(SecSettingClass.SecSettingT.No, New SecSettingClass().Read)
    End Sub

    ''' <summary>
    ''' CloneType copies Id and Active but shares the UserName array and the Sec permissions with
    ''' the original, so a change to either through the copy shows in both.
    ''' </summary>
    <Fact>
    Public Sub UserClone_CopiesTheAccountAndSharesPermissions()
        Dim user As New SecUserClass With {.UserName = {1}, .Active = False}
        Dim copy = user.CloneType
        Assert.Equal(user.Id, copy.Id)
        Assert.Same(user.UserName, copy.UserName)
        Assert.False(copy.Active)
        Assert.Same(user.Sec, copy.Sec)
    End Sub

    ''' <summary>
    ''' A JobStats copy keeps JobId and Active but restarts the rest. NoExecutes and ExitCode are 0,
    ''' Status is Waiting, LastTriggerId is empty, both execution dates are at MinValue, and
    ''' DateCreated gets a new value. A TaskStats copy keeps NoExecutes and shares the
    ''' StandardOutput array.
    ''' </summary>
    <Fact>
    Public Sub StatsCopies_JobStatsReset_TaskStatsKept()
        Dim jobStats As New JobStatsClass With {.JobId = "j", .Active = False, .NoExecutes = 3, .ExitCode = 2, .LastTriggerId = "t", .DateLastExecution = #1/1/2009#, .DateNextExecution = #1/2/2009#}
        jobStats.Status = JobStatsClass.StatusT.Running
        Dim jobCopy = jobStats.CloneType
        Assert.Equal({"j", "False", "0", "0", "Waiting"}, {jobCopy.JobId, CStr(jobCopy.Active), CStr(jobCopy.NoExecutes), CStr(jobCopy.ExitCode), jobCopy.Status.ToString})
        Assert.Null(jobCopy.LastTriggerId)
        Assert.Equal({DateTime.MinValue, DateTime.MinValue}, {jobCopy.DateLastExecution, jobCopy.DateNextExecution})
        Assert.True(jobCopy.DateCreated > #1/1/2009#)

        Dim taskStats As New TaskStatsClass With {.NoExecutes = 3, .StandardOutput = {1}}
        Dim taskCopy = taskStats.CloneType
        Assert.Equal(3, taskCopy.NoExecutes)
        Assert.Same(taskStats.StandardOutput, taskCopy.StandardOutput)
    End Sub

    ''' <summary>
    ''' Connection and archive item copies keep their Id and settings, and the connection's Host
    ''' array is shared. A TimeOut copy is independent: setting Minutes on it leaves the original's
    ''' 90.
    ''' </summary>
    <Fact>
    Public Sub OtherCopies_ConnectionArchiveItemAndTimeOut()
        Dim connection As New ConnectionClass With {.Name = "ftp", .Port = 2121, .Host = {1}}
        Dim connectionCopy = connection.CloneType
        Assert.Equal({connection.Id, "ftp", "2121"}, {connectionCopy.Id, connectionCopy.Name, CStr(connectionCopy.Port)})
        Assert.Same(connection.Host, connectionCopy.Host)

        Dim item As New ArchiveItemClass With {.Path = "/data", .FileMask = "*.log"}
        Dim itemCopy = item.CloneType
        Assert.NotSame(item, itemCopy)
        Assert.Equal({item.Id, "/data", "*.log"}, {itemCopy.Id, itemCopy.Path, itemCopy.FileMask})

        Dim timeOut As New TimeOutClass With {.Use = True, .Minutes = 90}
        Dim timeOutCopy = timeOut.CloneType
        timeOutCopy.Minutes = 5
        Assert.True(timeOutCopy.Use)
        Assert.Equal(90, timeOut.Minutes)
    End Sub
End Class

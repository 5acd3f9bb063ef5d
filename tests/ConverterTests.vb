Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports VisualCron2to4

''' <summary>
''' The converter reads and writes jobs.xml and networkcredentials.xml in the current folder, so
''' each test runs in a folder of its own.
''' </summary>
Public Class ConverterTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so each test gets its own empty
    ''' temporary folder and its own Form1.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)
    Private ReadOnly previous As String = Environment.CurrentDirectory
    Private ReadOnly form As New Form1

    ''' <summary>
    ''' The current folder is switched because the form reads and writes its XML files there. The
    ''' form is shown because PerformClick raises Click only on a button that is visible and
    ''' enabled.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    ''' <summary>
    ''' The form is disposed first. The saved current folder is then restored, so the process no
    ''' longer sits in the folder that is deleted with every file the test wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Environment.CurrentDirectory = previous
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' The second job's Id comes from the {0} placeholder: "b" gives two distinct ids, and "a"
    ''' repeats the first one. Type holds enum names, the form XmlSerializer writes them in.
    ''' </summary>
    Private Const TwoJobs As String =
        "<?xml version=""1.0"" encoding=""utf-8""?>" &
        "<ArrayOfJob><Job><Id>a</Id><Name>Backup</Name><Type>CmdLine</Type><CmdLine>backup.exe</CmdLine></Job>" &
        "<Job><Id>{0}</Id><Name>Ping</Name><Type>HTTP</Type><HTTPURL>http://localhost/</HTTPURL></Job></ArrayOfJob>"

    ''' <summary>
    ''' XmlSerializer names the root of a Job array ArrayOfJob, the same root the TwoJobs text uses.
    ''' Either way, the result is an old-style jobs.xml the form can read.
    ''' </summary>
    Private Shared Sub WriteJobs(ByVal ParamArray jobs() As VisualCronService.Job)
        Using writer As New StreamWriter("jobs.xml")
            Call New XmlSerializer(GetType(VisualCronService.Job())).Serialize(writer, jobs)
        End Using
    End Sub

    ''' <summary>
    ''' Writes networkcredentials.xml in the current folder, in the form the Start button loads.
    ''' </summary>
    Private Shared Sub WriteCredentials(ByVal ParamArray credentials() As NetworkCredentialClass)
        Using writer As New StreamWriter("networkcredentials.xml")
            Call New XmlSerializer(GetType(NetworkCredentialClass())).Serialize(writer, credentials)
        End Using
    End Sub

    ''' <summary>
    ''' Reads a private field of the form by name through reflection, and the Object it gets is
    ''' converted to the dictionary type on return. A wrong name fails with a
    ''' NullReferenceException, because GetField gives Nothing. A wrong T fails with a cast error.
    ''' </summary>
    Private Function Loaded(Of T)(ByVal name As String) As Dictionary(Of String, T)
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    Private Shared Function ReadBack(Of T)(ByVal file As String) As T
        Using reader As New StreamReader(file)
            Return New XmlSerializer(GetType(T)).Deserialize(reader)
        End Using
    End Function

    ''' <summary>
    ''' The main form has one group box captioned "Convert process". It holds seven labels numbered
    ''' "1." to "7." and a Save and a Start button, and the form has an icon.
    ''' </summary>
    <Fact>
    Public Sub Start_OpensTheConvertWindow()
        ' Creates My.MyApplication through its parameterless constructor, then calls its
        ' non-public OnCreateMainForm. After that, the non-public MainForm property of
        ' WindowsFormsApplicationBase holds the window.
        Dim app As Object = GetType(Form1).Assembly.GetType("VisualCron2to4.My.MyApplication").GetConstructor(Type.EmptyTypes).Invoke(Nothing)
        app.GetType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As Form = GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Dim steps As GroupBox = main.Controls.OfType(Of GroupBox).Single
        Assert.Equal("Convert process", steps.Text)
        ' Only the first two characters of each label are compared and both sides are sorted, so
        ' label wording and control order don't matter.
        Assert.Equal({"1.", "2.", "3.", "4.", "5.", "6.", "7."}, steps.Controls.OfType(Of Label).Select(Function(l) l.Text.Substring(0, 2)).OrderBy(Function(s) s))
        Assert.Equal({"Save", "Start"}, steps.Controls.OfType(Of Button).Select(Function(b) b.Text).OrderBy(Function(s) s))
        Assert.NotNull(main.Icon)
        ' This main form is a separate instance from the fixture's form, so the test disposes it
        ' itself.
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Start loads each old job into the private OldJobs dictionary keyed by Id and each credential
    ''' into Credentials keyed by its Id. It then shows a single "Done" box.
    ''' </summary>
    <Fact>
    Public Sub StartButton_LoadsJobsAndCredentials()
        File.WriteAllText("jobs.xml", String.Format(TwoJobs, "b"))
        ' Credential parts are byte arrays; the values only need to survive the round trip.
        Dim credential As New NetworkCredentialClass With {.UserName = {1}, .PassWord = {2}, .Domain = {3}}
        WriteCredentials(credential)

        Assert.Equal({"Done"}, Click(form, "btnStart"))
        Dim jobs = Loaded(Of VisualCronService.Job)("OldJobs")
        Assert.Equal({"a", "b"}, jobs.Keys)
        Assert.Equal("backup.exe", jobs("a").CmdLine)
        Assert.Equal(VisualCronService.JobAPI.Types.HTTP, jobs("b").Type)
        Assert.Equal({credential.Id}, Loaded(Of NetworkCredentialClass)("Credentials").Keys)
    End Sub

    ''' <summary>
    ''' With the Id "a" twice, the first box carries a message about the same key and "Done"
    ''' follows. Only the Backup job is in OldJobs, so loading stops at the duplicate rather than
    ''' skipping it. No networkcredentials.xml is written, yet no box reports it and Credentials
    ''' stays empty.
    ''' </summary>
    <Fact>
    Public Sub StartButton_DuplicateIdKeepsTheJobsBeforeIt_MissingCredentialsAreSkipped()
        File.WriteAllText("jobs.xml", String.Format(TwoJobs, "a"))

        Dim texts = Click(form, "btnStart")
        Assert.Equal(2, texts.Count)
        Assert.Contains("same key", texts(0))
        Assert.Equal("Done", texts(1))
        Assert.Equal("Backup", Loaded(Of VisualCronService.Job)("OldJobs").Single.Value.Name)
        Assert.Empty(Loaded(Of NetworkCredentialClass)("Credentials"))
    End Sub

    <Fact>
    Public Sub LoadJobs_MissingFileThrows()
        ' Called directly, LoadJobs on a file that isn't there throws FileNotFoundException
        ' instead of showing a box.
        Assert.Throws(Of FileNotFoundException)(Sub() form.LoadJobs("jobs.xml"))
    End Sub
    ''' <summary>
    ''' Id and Name are both set to id, and every other field keeps the stub's default.
    ''' </summary>
    Private Shared Function OldJob(ByVal id As String, ByVal type As VisualCronService.JobAPI.Types) As VisualCronService.Job
        Return New VisualCronService.Job With {.Id = id, .Name = id, .Type = type}
    End Function

    ''' <summary>
    ''' Start must be clicked first so OldJobs is filled. Save then writes the converted jobs as
    ''' jobs.xml in the same folder, replacing the old file, and the test reads them back as
    ''' JobClass. Eight old jobs go in: cmd, three kill-after jobs, http, kill, keys and wmi.
    ''' </summary>
    <Fact>
    Public Sub SaveButton_ConvertsEachOldTypeToItsTask()
        Dim schedule = OldJob("cmd", VisualCronService.JobAPI.Types.CmdLine)
        schedule.CmdLine = "backup.exe"
        schedule.Priority = ProcessPriorityClass.High
        schedule.Active = True
        schedule.NoExecutes = 7
        ' These schedule settings are expected on the converted job's one trigger, a time trigger
        ' of the Custom time type.
        schedule.AllHours = False
        schedule.Hours(3) = True
        schedule.Years(0) = 2009
        schedule.UseKillAfterX = True
        schedule.KillAfterX = 2
        ' Kill after 2 days becomes a task timeout of 48 hours, that is 2 times 24.
        schedule.KillAfterXTimeType = VisualCronService.JobAPI.TimeTypes.Days
        Dim jobs As New List(Of VisualCronService.Job) From {schedule}
        ' Each of these jobs is named after its time unit so it can be found after saving. The
        ' value 5 in that unit lands in the matching TimeOut field, with the other two at zero.
        For Each timeType In {VisualCronService.JobAPI.TimeTypes.Hours, VisualCronService.JobAPI.TimeTypes.Minutes, VisualCronService.JobAPI.TimeTypes.Seconds}
            Dim killAfter = OldJob(timeType.ToString, VisualCronService.JobAPI.Types.CmdLine)
            killAfter.UseKillAfterX = True
            killAfter.KillAfterX = 5
            killAfter.KillAfterXTimeType = timeType
            jobs.Add(killAfter)
        Next
        Dim http = OldJob("http", VisualCronService.JobAPI.Types.HTTP)
        http.HTTPURL = "http://localhost/"
        http.HTTPMethod = "POST"
        Dim kill = OldJob("kill", VisualCronService.JobAPI.Types.KillProcess)
        kill.ProcessToKill = "notepad"
        ' The stub holds these settings as Integer, so the new library's enum value is stored as
        ' its number and must come back as the same member.
        kill.KillType = TaskKillClass.KillT.CloseMainWindow
        Dim keys = OldJob("keys", VisualCronService.JobAPI.Types.SendKeys)
        keys.KeysToSend = "{ENTER}"
        keys.SendKeysType = TaskSendKeysClass.SendKeysT.ProcessName
        jobs.AddRange({http, kill, keys, OldJob("wmi", VisualCronService.JobAPI.Types.WMI)})
        WriteJobs(jobs.ToArray)
        Click(form, "btnStart")

        Assert.Equal({"Done"}, Click(form, "btnSave"))
        ' Old Ids are kept, so the saved jobs can be keyed by the names given above.
        Dim saved = ReadBack(Of JobClass())("jobs.xml").ToDictionary(Function(j) j.Id)
        Assert.Equal(8, saved.Count)
        Dim job = saved("cmd")
        Assert.Equal("cmd", job.Name)
        Assert.True(job.Stats.Active)
        Assert.Equal(7, job.Stats.NoExecutes)
        Dim trigger = job.Triggers.Single
        Assert.Equal(TriggerClass.TriggerT.TimeType, trigger.TriggerType)
        Assert.Equal(TimeClass.TimeTriggerT.Custom, trigger.TTime.TimeTriggerType)
        Assert.False(trigger.TTime.AllHours)
        Assert.True(trigger.TTime.Hours(3))
        Assert.Equal(2009, trigger.TTime.Years(0))
        Dim task = job.Tasks.Single
        Assert.Equal("cmd", task.JobId)
        ' Each task carries its job's Id, and its Stats carry the task's own Id.
        Assert.Equal(task.Id, task.Stats.TaskId)
        Assert.Equal(TaskClass.TaskT.Execute, task.TaskType)
        Assert.Equal("backup.exe", task.Execute.CmdLine)
        Assert.Equal(ProcessPriorityClass.High, task.Execute.Priority)
        Assert.Equal(48, task.TimeOut.Hours)
        Assert.Equal({5, 0, 0}, {saved("Hours").Tasks(0).TimeOut.Hours, saved("Hours").Tasks(0).TimeOut.Minutes, saved("Hours").Tasks(0).TimeOut.Seconds})
        Assert.Equal({0, 5, 0}, {saved("Minutes").Tasks(0).TimeOut.Hours, saved("Minutes").Tasks(0).TimeOut.Minutes, saved("Minutes").Tasks(0).TimeOut.Seconds})
        Assert.Equal({0, 0, 5}, {saved("Seconds").Tasks(0).TimeOut.Hours, saved("Seconds").Tasks(0).TimeOut.Minutes, saved("Seconds").Tasks(0).TimeOut.Seconds})
        task = saved("http").Tasks(0)
        Assert.Equal(TaskClass.TaskT.HTTP, task.TaskType)
        Assert.Equal({"http://localhost/", "POST"}, {task.HTTP.URL, task.HTTP.Method})
        task = saved("kill").Tasks(0)
        Assert.Equal(TaskClass.TaskT.Kill, task.TaskType)
        Assert.Equal("notepad", task.Kill.ProcessToKill)
        Assert.Equal(TaskKillClass.KillT.CloseMainWindow, task.Kill.KillType)
        task = saved("keys").Tasks(0)
        Assert.Equal(TaskClass.TaskT.SendKeys, task.TaskType)
        Assert.Equal("{ENTER}", task.SendKeys.Keys)
        Assert.Equal(TaskSendKeysClass.SendKeysT.ProcessName, task.SendKeys.SendKeysType)
        ' A WMI job gets a task with neither an Execute nor a Kill part.
        task = saved("wmi").Tasks(0)
        Assert.Null(task.Execute)
        Assert.Null(task.Kill)
    End Sub

    ''' <summary>
    ''' One credential is already in networkcredentials.xml, and both jobs use the same user name,
    ''' password and domain. Save is clicked twice, yet the file ends with two entries, the loaded
    ''' one first. So one credential is created for the shared account, and a second save doesn't
    ''' add it again.
    ''' </summary>
    <Fact>
    Public Sub SaveButton_WritesCreatedCredentialsBesideTheLoadedOnes()
        Dim loaded As New NetworkCredentialClass With {.UserName = {1}, .PassWord = {2}, .Domain = {3}}
        WriteCredentials(loaded)
        Dim job = OldJob("cmd", VisualCronService.JobAPI.Types.CmdLine)
        job.UseCredentials = True
        ' Only the first job sets a logon type; the second keeps the stub's default of 2.
        job.LogonType = TaskExecuteClass.LogonT.NetworkCredentialsOnly
        job.UserName = {10, 11}
        job.PassWord = {12}
        job.Domain = "CORPDOMAIN"
        Dim sameAccount = OldJob("report", VisualCronService.JobAPI.Types.CmdLine)
        sameAccount.UseCredentials = True
        sameAccount.UserName = {10, 11}
        sameAccount.PassWord = {12}
        sameAccount.Domain = "CORPDOMAIN"
        WriteJobs(job, sameAccount)
        Click(form, "btnStart")

        Assert.Equal({"Done"}, Click(form, "btnSave"))
        Assert.Equal({"Done"}, Click(form, "btnSave"))
        Dim credentials = ReadBack(Of NetworkCredentialClass())("networkcredentials.xml")
        Assert.Equal(2, credentials.Length)
        Assert.Equal(loaded.Id, credentials(0).Id)
        Dim created = credentials(1)
        ' The user name bytes are copied as they are. The domain is stored, but not as its plain
        ' UTF-8 text, neither in the file nor in the decoded bytes.
        Assert.Equal({CByte(10), CByte(11)}, created.UserName)
        Assert.NotEmpty(created.Domain)
        Assert.DoesNotContain("CORPDOMAIN", File.ReadAllText("networkcredentials.xml"))
        Assert.DoesNotContain("CORPDOMAIN", Text.Encoding.UTF8.GetString(created.Domain))
        Dim saved = ReadBack(Of JobClass())("jobs.xml").ToDictionary(Function(j) j.Id)
        Assert.Equal(2, saved.Count)
        Dim execute = saved("cmd").Tasks(0).Execute
        Assert.True(execute.UseCredentials)
        Assert.Equal(TaskExecuteClass.LogonT.NetworkCredentialsOnly, execute.LogonType)
        ' Both converted Execute parts point to the created credential by its Id.
        Assert.Equal(created.Id, execute.NetworkCredential)
        Assert.Equal(created.Id, saved("report").Tasks(0).Execute.NetworkCredential)
    End Sub
End Class

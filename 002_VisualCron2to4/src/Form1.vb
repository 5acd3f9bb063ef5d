' Converts scheduled jobs from an older job format into a newer model of job, trigger and task,
' and writes the result back out as XML. The Start button reads jobs.xml into OldJobs and
' networkcredentials.xml into Credentials. The Save button maps each old job to a JobClass with
' one time trigger and one task, and reuses or creates credential entries through GetCredential.
' It then overwrites both files. The three dictionaries carry state between the two buttons, so
' Start must run before Save, or Save writes empty arrays.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text


Public Class Form1

    ''' <summary>
    ''' Old jobs keyed by their Id. LoadJobs fills this and Save reads it.
    ''' </summary>
    Dim OldJobs As New Dictionary(Of String, VisualCronService.Job)
    ''' <summary>
    ''' Converted jobs, keyed by the same Id as in OldJobs. Save assigns through the indexer, so
    ''' running Save again replaces entries instead of duplicating them.
    ''' </summary>
    Dim Jobs As New Dictionary(Of String, VisualCron.JobClass)
    ''' <summary>
    ''' Credentials keyed by their Id. LoadCredentials seeds it, GetCredential adds to it during
    ''' Save, and SaveCredentials writes all of it.
    ''' </summary>
    Dim Credentials As New Dictionary(Of String, VisualCron.NetworkCredentialClass)

    ''' <summary>
    ''' Jobs load before credentials. Errors in either load appear as message boxes, and "Done" is
    ''' shown either way.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        LoadJobs("jobs.xml")
        LoadCredentials("networkcredentials.xml")
        MsgBox("Done")
    End Sub
    Public Sub LoadJobs(ByVal strPath As String)
        Dim blnError As Boolean = False
        ' The reader is created outside the Try, and there is no existence check as in
        ' LoadCredentials. An exception from opening the file therefore goes to the caller instead
        ' of the message box.
        Dim stmReader As New StreamReader(strPath, System.Text.Encoding.UTF8)
        ' The one-element array only supplies the array type for the serializer. The deserialized
        ' array replaces it entirely.
        Dim Job(0) As VisualCronService.Job
        Dim x As New XmlSerializer(Job.GetType)

        Try
            Job = x.Deserialize(stmReader)
            stmReader.Close()
            For i = 0 To Job.GetUpperBound(0)
                ' Dictionary.Add throws on a repeated Id, for example when Start is clicked twice.
                ' The Catch shows the message, and jobs added before the repeat stay in OldJobs.
                OldJobs.Add(Job(i).Id, Job(i))
            Next
        Catch errException As Exception
            MsgBox(errException.Message)
        Finally
            stmReader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first stored credential whose user name bytes, password bytes and encrypted
    ''' domain match element by element. StructuralEqualityComparer compares array contents rather
    ''' than references. The domain is encrypted before comparing, so a match depends on
    ''' EncryptToByte giving the same bytes for the same string. With no match, it creates a
    ''' credential with a new GUID Id, adds it to Credentials and returns it.
    ''' </summary>
    Private Function GetCredential(ByVal bytUserName() As Byte, ByVal bytPassWord() As Byte, ByVal strDomain As String) As VisualCron.NetworkCredentialClass
        Dim blnFound As Boolean = False

        For Each NetworkCredential In Credentials.Values
            If StructuralComparisons.StructuralEqualityComparer.Equals(NetworkCredential.UserName, bytUserName) And StructuralComparisons.StructuralEqualityComparer.Equals(bytPassWord, NetworkCredential.PassWord) And StructuralComparisons.StructuralEqualityComparer.Equals(EncryptionAPI.EncryptToByte(strDomain), NetworkCredential.Domain) Then
                blnFound = True
                Return NetworkCredential
            End If
        Next

        If blnFound = False Then
            Dim NetworkCredential As New VisualCron.NetworkCredentialClass
            NetworkCredential.Id = Guid.NewGuid.ToString
            NetworkCredential.UserName = bytUserName
            NetworkCredential.PassWord = bytPassWord
            NetworkCredential.Domain = EncryptionAPI.EncryptToByte(strDomain)
            Credentials.Add(NetworkCredential.Id, NetworkCredential)
            Return NetworkCredential
        Else
            Return Nothing
        End If
    End Function
    Sub Save()
        For Each Job In OldJobs.Values
            Dim JobClass As New VisualCron.JobClass
            JobClass.Id = Job.Id
            JobClass.Name = Job.Name
            JobClass.Description = Job.Description
            JobClass.RunMissed = Job.RunMissed
            JobClass.RunOnce = Job.RunOnce
            JobClass.RunRandomValue = Job.RunRandomValue
            JobClass.UseRunRandomValue = Job.UseRunRandomValue
            JobClass.RunMissed = Job.RunMissed

            ' Job-level statistics are tied to the job Id and carry over the active flag and the
            ' execution count.
            JobClass.Stats = New VisualCron.JobStatsClass
            JobClass.Stats.JobId = JobClass.Id
            JobClass.Stats.Active = Job.Active
            JobClass.Stats.NoExecutes = Job.NoExecutes

            ' Each converted job gets exactly one trigger, a Custom time trigger. All schedule
            ' fields are copied one to one from the old job.
            Dim Trigger As New VisualCron.TriggerClass
            JobClass.Triggers.Add(Trigger)
            Trigger.Id = Guid.NewGuid.ToString
            Trigger.JobId = JobClass.Id
            Trigger.TriggerType = VisualCron.TriggerClass.TriggerT.TimeType
            Trigger.TTime = New VisualCron.TimeClass
            Trigger.TTime.TimeTriggerType = VisualCron.TimeClass.TimeTriggerT.Custom
            Trigger.TTime.AllDays = Job.AllDays
            Trigger.TTime.AllHours = Job.AllHours
            Trigger.TTime.AllMinutes = Job.AllMinutes
            Trigger.TTime.AllMonths = Job.AllMonths
            Trigger.TTime.AllSeconds = Job.AllSeconds
            Trigger.TTime.AllYears = Job.AllYears
            Trigger.TTime.DateNextExecution = Job.DateNextExecution
            Trigger.TTime.DayBetweenStart = Job.DayBetweenStart
            Trigger.TTime.DayBetweenStop = Job.DayBetweenStop
            Trigger.TTime.Days = Job.Days
            Trigger.TTime.DaysIsBetween = Job.DaysIsBetween
            Trigger.TTime.DayType = Job.DayType
            Trigger.TTime.HourBetweenStart = Job.HourBetweenStart
            Trigger.TTime.HourBetweenStop = Job.HourBetweenStop
            Trigger.TTime.Hours = Job.Hours
            Trigger.TTime.HoursIsBetween = Job.HoursIsBetween
            Trigger.TTime.MinuteBetweenStart = Job.MinuteBetweenStart
            Trigger.TTime.MinuteBetweenStop = Job.MinuteBetweenStop
            Trigger.TTime.Minutes = Job.Minutes
            Trigger.TTime.MinutesIsBetween = Job.MinutesIsBetween
            Trigger.TTime.MonthBetweenStart = Job.MonthBetweenStart
            Trigger.TTime.MonthBetweenStop = Job.MonthBetweenStop
            Trigger.TTime.Months = Job.Months
            Trigger.TTime.MonthsIsBetween = Job.MonthsIsBetween
            Trigger.TTime.SecondBetweenStart = Job.SecondBetweenStart
            Trigger.TTime.SecondBetweenStop = Job.SecondBetweenStop
            Trigger.TTime.Seconds = Job.Seconds
            Trigger.TTime.SecondsIsBetween = Job.SecondsIsBetween
            Trigger.TTime.YearBetweenStart = Job.YearBetweenStart
            Trigger.TTime.YearBetweenStop = Job.YearBetweenStop
            Trigger.TTime.Years = Job.Years
            Trigger.TTime.YearIsBetween = Job.YearIsBetween


            ' Each converted job gets exactly one task, whose kind depends on the old job type
            ' below.
            Dim Task As New VisualCron.TaskClass
            JobClass.Tasks.Add(Task)
            Task.Id = Guid.NewGuid.ToString
            Task.JobId = JobClass.Id

            Task.Stats = New VisualCron.TaskStatsClass
            Task.Stats.JobId = JobClass.Id
            Task.Stats.TaskId = Task.Id


            ' Notification, Service and WMI have empty cases. Jobs of those types keep a task with
            ' only Id, JobId and Stats set.
            Select Case Job.Type
                Case VisualCronService.JobAPI.Types.CmdLine
                    Task.TaskType = VisualCron.TaskClass.TaskT.Execute
                    Task.Execute = New VisualCron.TaskExecuteClass
                    Task.Execute.Arguments = Job.Arguments
                    Task.Execute.CmdLine = Job.CmdLine
                    Task.Execute.Priority = Job.Priority
                    Task.Execute.UseWorkingDirectory = Job.UseWorkingDirectory
                    Task.Execute.WorkingDirectory = Job.WorkingDirectory
                    Task.Execute.UseShellExecute = Job.UseShellExecute
                    Task.Execute.RunHidden = Job.RunHidden
                    Task.Execute.CheckIfRunning = Job.CheckIfRunning
                    Task.Execute.ProcessName = Job.JobProcessName
                    Task.TimeOut.Use = Job.UseKillAfterX
                    ' The kill timeout is stored in a single unit field. Days are turned into
                    ' hours, so KillAfterX 2 with Days gives Hours 48. Hours, minutes and seconds
                    ' are copied to the matching field unchanged.
                    If Task.TimeOut.Use Then

                        Select Case Job.KillAfterXTimeType

                            Case VisualCronService.JobAPI.TimeTypes.Days
                                Task.TimeOut.Hours = 24 * Job.KillAfterX

                            Case VisualCronService.JobAPI.TimeTypes.Hours
                                Task.TimeOut.Hours = Job.KillAfterX

                            Case VisualCronService.JobAPI.TimeTypes.Minutes
                                Task.TimeOut.Minutes = Job.KillAfterX

                            Case VisualCronService.JobAPI.TimeTypes.Seconds
                                Task.TimeOut.Seconds = Job.KillAfterX

                        End Select

                    End If
                    If Job.UseCredentials = True Then
                        Task.Execute.UseCredentials = True
                        Task.Execute.LogonType = Job.LogonType
                        ' Jobs that use the same user name, password and domain share one
                        ' credential through GetCredential. The task stores only that credential's
                        ' Id.
                        Dim NetworkCredential As VisualCron.NetworkCredentialClass = Me.GetCredential(Job.UserName, Job.PassWord, Job.Domain)
                        Task.Execute.NetworkCredential = NetworkCredential.Id
                    End If
                Case VisualCronService.JobAPI.Types.HTTP
                    Task.TaskType = VisualCron.TaskClass.TaskT.HTTP
                    Task.HTTP = New VisualCron.TaskHTTPClass
                    Task.HTTP.Method = Job.HTTPMethod
                    Task.HTTP.Parameters = Job.HTTPParameters
                    Task.HTTP.TimeOut = Job.HTTPTimeOut
                    Task.HTTP.URL = Job.HTTPURL
                    Task.HTTP.NetworkCredential = Job.HTTPNetworkCredential
                Case VisualCronService.JobAPI.Types.KillProcess
                    Task.TaskType = VisualCron.TaskClass.TaskT.Kill
                    Task.Kill = New VisualCron.TaskKillClass
                    Task.Kill.KillType = Job.KillType
                    Task.Kill.ProcessToKill = Job.ProcessToKill
                    Task.Kill.ProcessToKillCaseSensitive = Job.ProcessToKillCaseSensitive
                Case VisualCronService.JobAPI.Types.Notification
                Case VisualCronService.JobAPI.Types.Service
                Case VisualCronService.JobAPI.Types.SendKeys
                    Task.TaskType = VisualCron.TaskClass.TaskT.SendKeys

                    Task.SendKeys = New VisualCron.TaskSendKeysClass
                    Task.SendKeys.SendKeysType = Job.SendKeysType
                    Task.SendKeys.Keys = Job.KeysToSend
                    Task.SendKeys.CaseSensitive = Job.SendKeysCaseSensitive
                Case VisualCronService.JobAPI.Types.WMI
            End Select

            ' The indexer keeps one converted job per Id.
            Jobs(JobClass.Id) = JobClass
        Next
        ' Credentials are saved after the loop because GetCredential may have added entries that
        ' the new tasks point to.
        Me.SaveJobs()
        Me.SaveCredentials()
        MsgBox("Done")
    End Sub
    ''' <summary>
    ''' Writes every converted job not marked Test to jobs.xml, overwriting the file LoadJobs read.
    ''' The local array shadows the Jobs field, which is why the loop reads Me.Jobs.
    ''' </summary>
    Private Sub SaveJobs()
        Dim intCount As Integer = 0
        ' The array is sized from OldJobs.Count. After Save this equals Me.Jobs.Count, since each
        ' old job produces one converted entry under the same Id.
        Dim Jobs(OldJobs.Count - 1) As VisualCron.JobClass

        For Each Job In Me.Jobs.Values
            If Job.Test = False Then
                Jobs(intCount) = Job
                intCount += 1
            Else
                ' Each test job shrinks the array by one, so no empty slots are left. For example,
                ' with three jobs where the first is Test, the length drops from 3 to 2 and the
                ' other two fill indices 0 and 1. If the Test job is last, indices 0 and 1 are
                ' filled first, and the shrink keeps them.
                ReDim Preserve Jobs(Jobs.Length - 2)
            End If
        Next
        Dim stmWriter As New XmlTextWriter("jobs.xml", System.Text.Encoding.UTF8)
        Dim x As New XmlSerializer(Jobs.GetType)

        Try
            x.Serialize(stmWriter, Jobs)
        Catch errException As Exception
            MsgBox(errException.Message)
        End Try

        ' Serialization errors are caught above, so the writer is still closed after a failed
        ' write.
        stmWriter.Close()
    End Sub
    ''' <summary>
    ''' Copies the credential values into an array in dictionary order and writes them to
    ''' networkcredentials.xml. An empty dictionary produces a zero-length array.
    ''' </summary>
    Sub SaveCredentials()
        Dim intCounter As Integer = 0
        Dim NetworkCredentials(Credentials.Count - 1) As VisualCron.NetworkCredentialClass

        For Each NetworkCredential In Credentials.Values
            NetworkCredentials(intCounter) = NetworkCredential
            intCounter += 1
        Next

        Dim stmWriter As New XmlTextWriter("networkcredentials.xml", New UTF8Encoding)
        Dim x As New XmlSerializer(NetworkCredentials.GetType)

        Try
            x.Serialize(stmWriter, NetworkCredentials)
        Catch errException As Exception
            MsgBox(errException.Message)
        End Try

        stmWriter.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Save()
    End Sub

    ''' <summary>
    ''' The credentials file is optional. When it is absent, Credentials stays as it is, and
    ''' GetCredential creates every needed entry during Save.
    ''' </summary>
    Sub LoadCredentials(ByVal strSpecialPath As String)
        If System.IO.File.Exists(strSpecialPath) Then
            Dim blnError As Boolean = False
            Dim stmReader As New StreamReader(strSpecialPath, New UTF8Encoding)
            ' As in LoadJobs, the one-element array only supplies the type for the serializer.
            Dim NetworkCredentials(0) As VisualCron.NetworkCredentialClass
            Dim x As New XmlSerializer(NetworkCredentials.GetType)

            Try
                NetworkCredentials = x.Deserialize(stmReader)
                stmReader.Close()
                For Each NetworkCredential In NetworkCredentials
                    ' A repeated credential Id makes Add throw. The Catch reports it, and
                    ' credentials added before it remain.
                    Credentials.Add(NetworkCredential.Id, NetworkCredential)
                Next
            Catch errException As Exception
                blnError = True
                MsgBox(errException.Message)
            Finally
                ' Close is also called inside the Try on success. Closing an already closed
                ' StreamReader again has no effect.
                stmReader.Close()
            End Try
        Else
            'Don't load credentials
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

Option Strict On
Option Explicit On

''' <summary>
''' Holds one task of a job: identity, run order, output flags, notifications, conditions,
''' statistics and one settings object per action type. Serializable covers the whole object
''' graph, so every type reached from here, including each setting class, must be serializable
''' too.
''' </summary>
<Serializable()> _
Public Class TaskClass
    Implements IComparable

    ''' <summary>
    ''' strId is set to a GUID by the constructor; strJobId stays Nothing until JobId is set.
    ''' </summary>
    Private strId, strJobId As String
    ''' <summary>
    ''' A new TimeOutClass is made for every TaskClass instance, so two tasks share one only if code
    ''' assigns the same object to both. CloneType gives each copy its own.
    ''' </summary>
    Public TimeOut As New TimeOutClass
    ''' <summary>
    ''' Order starts at 1 and is the only key CompareTo uses.
    ''' </summary>
    Private intOrder As Integer = 1
    ''' <summary>
    ''' strName stays Nothing until Name is set. Neither the constructor nor CreateEmptyTasks gives
    ''' it a value, and MemberwiseClone in CloneType copies it to the copy as it stands.
    ''' </summary>
    Private strName As String
    ''' <summary>
    ''' Both output flags default to True, so a new task keeps STDOUT and STDERR unless they are
    ''' turned off.
    ''' </summary>
    Private bolStoreSTDOut As Boolean = True
    ''' <summary>
    ''' Both flags are plain Booleans copied by MemberwiseClone, so a clone keeps the source's
    ''' output choices without any extra step in CloneType.
    ''' </summary>
    Private bolStoreSTDErr As Boolean = True
    ''' <summary>
    ''' XmlSerializer writes each item of this collection as a string element. The same
    ''' attribute is on the other two notification collections.
    ''' </summary>
    <Xml.Serialization.XmlArrayItem(GetType(String))> _
    Public StartNotifications As New Notifications
    ''' <summary>
    ''' CloneType replaces this collection with CompleteNotifications.CloneType without testing for
    ''' Nothing. It must therefore refer to an object whenever a task is cloned, or a
    ''' NullReferenceException is thrown.
    ''' </summary>
    <Xml.Serialization.XmlArrayItem(GetType(String))> _
    Public CompleteNotifications As New Notifications
    ''' <summary>
    ''' ErrorNotifications is cloned the same way as the other two collections, with no Nothing
    ''' test. Assigning Nothing here makes CloneType throw.
    ''' </summary>
    <Xml.Serialization.XmlArrayItem(GetType(String))> _
    Public ErrorNotifications As New Notifications
    ''' <summary>
    ''' Conditions starts as an empty list, and an empty list clones to an empty list. CloneType
    ''' passes it to the List(Of String) constructor, so it must not be Nothing at clone time.
    ''' </summary>
    Public Conditions As New List(Of String)
    ''' <summary>
    ''' Stats is created here so the constructor can set its TaskId before anything else touches
    ''' it.
    ''' </summary>
    Public Stats As New TaskStatsClass
    ''' <summary>
    ''' Selects which setting field SetToNothing keeps.
    ''' </summary>
    Public TaskType As TaskT
    ''' <summary>
    ''' The setting fields start as Nothing, and only CreateEmptyTasks fills them. After
    ''' SetToNothing, at most the one matching TaskType remains, so code that reads a setting
    ''' must allow for Nothing.
    ''' </summary>
    Public Execute As TaskExecuteClass
    ''' <summary>
    ''' For each setting field from here on, SetToNothing keeps it only for the TaskT member of the
    ''' same name, except where noted below.
    ''' </summary>
    Public HTTP As TaskHTTPClass
    Public Kill As TaskKillClass
    Public SendKeys As TaskSendKeysClass
    Public SQL As TaskSQLClass
    Public CopyFile As TaskCopyFileClass
    Public Archive As TaskArchiveClass
    Public FTP As TaskFTPClass
    Public PGP As TaskPGPClass
    Public Wait As TaskWaitClass
    Public FileDelete As TaskFileDeleteClass
    Public FileRename As TaskFileRenameClass
    Public FileRead As TaskFileReadClass
    Public FolderDelete As TaskFolderDeleteClass
    Public FolderCreate As TaskFolderCreateClass
    Public FolderRename As TaskFolderRenameClass
    Public ExportSettings As TaskExportSettingsClass
    Public Email As TaskEmailClass
    Public SSH As TaskSSHClass
    Public SystemLogoff As TaskSystemLogoffClass
    Public SystemShutdown As TaskSystemShutdownClass
    Public SystemRestart As TaskSystemRestartClass
    Public SystemLock As TaskSystemLockClass
    ''' <summary>
    ''' SetToNothing keeps this field for TaskT.SystemUnlock. The two names differ only in letter
    ''' case.
    ''' </summary>
    Public SystemUnLock As TaskSystemUnLockClass
    Public SystemHibernate As TaskSystemHibernateClass
    ''' <summary>
    ''' SetToNothing keeps this field for TaskT.SystemStandby, even though its class is spelled
    ''' TaskSystemStandByClass.
    ''' </summary>
    Public SystemStandby As TaskSystemStandByClass
    Public SystemWakeUp As TaskSystemWakeUpClass
    Public SystemWakeUpOnLan As TaskSystemWakeUpOnLanClass
    ''' <summary>
    ''' SetToNothing keeps this field for TaskT.SystemControlMonitor, which has the value 29
    ''' although its Case comes last.
    ''' </summary>
    Public SystemControlMonitor As TaskSystemControlMonitorClass
    ''' <summary>
    ''' SetToNothing keeps this field for TaskT.StartService. The field and enum names put the words
    ''' in the opposite order. TaskT.Service keeps neither this field nor ServiceStop.
    ''' </summary>
    Public ServiceStart As TaskServiceStartClass
    ''' <summary>
    ''' SetToNothing keeps this field for TaskT.StopService, value 31, the highest member of TaskT.
    ''' </summary>
    Public ServiceStop As TaskServiceStopClass

    ''' <summary>Unique task id</summary>
    Property Id() As String
        Get
            ' Returns the stored value as is. The setter accepts any string, including Nothing or
            ' an Id another task already has, so uniqueness holds only while callers keep the
            ' constructor's value.
            Return strId
        End Get
        Set(ByVal value As String)
            strId = value
        End Set
    End Property

    ''' <summary>Parent Job</summary>
    Property JobId() As String
        Get
            ' Returns Nothing for a task whose JobId was never set, so code that groups tasks by
            ' parent job must allow for a missing value.
            Return strJobId
        End Get
        Set(ByVal value As String)
            ' The value is stored as given. Nothing here checks that a job with this Id exists.
            strJobId = value
        End Set
    End Property

    ''' <summary>Execute Order</summary>
    Property Order() As Integer
        Get
            ' Order defaults to 1, so newly created tasks all compare as equal in CompareTo until
            ' each gets its own Order.
            Return intOrder
        End Get
        Set(ByVal value As Integer)
            ' Any Integer is accepted, including 0 and negatives, and duplicates are not rejected.
            ' For example, a task set to Order 0 sorts before a new task still at the default 1.
            intOrder = value
        End Set
    End Property

    ''' <summary>Task name</summary>
    Property Name() As String
        Get
            ' Returns Nothing until Name has been set, because no default name is given.
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property

    ''' <summary>Should we store Standard Output (STDOUT) after task has completed?</summary>
    Property StoreSTDOut() As Boolean
        Get
            Return bolStoreSTDOut
        End Get
        Set(ByVal Value As Boolean)
            bolStoreSTDOut = Value
        End Set
    End Property

    ''' <summary>Should we store Standard Error (STDERR) after task has completed?</summary>
    Property StoreSTDErr() As Boolean
        Get
            Return bolStoreSTDErr
        End Get
        Set(ByVal Value As Boolean)
            bolStoreSTDErr = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates a default object for each setting field it checks that is Nothing, and leaves
    ''' existing ones as they are. Calling it more than once is harmless and keeps values
    ''' already entered. It is the way back from SetToNothing, which leaves at most one setting
    ''' in place.
    ''' </summary>
    Public Sub CreateEmptyTasks()
        ' Each field is tested on its own, so a field that is already filled never stops another
        ' from being created. The order of the checks has no effect on the result.
        If Execute Is Nothing Then
            ' The new object carries whatever defaults its class gives it. Values dropped earlier
            ' by SetToNothing are not brought back.
            Execute = New TaskExecuteClass
        End If

        If HTTP Is Nothing Then
            HTTP = New TaskHTTPClass
        End If

        If Kill Is Nothing Then
            Kill = New TaskKillClass
        End If

        If SendKeys Is Nothing Then
            SendKeys = New TaskSendKeysClass
        End If

        If SQL Is Nothing Then
            SQL = New TaskSQLClass
        End If

        If CopyFile Is Nothing Then
            CopyFile = New TaskCopyFileClass
        End If

        If Archive Is Nothing Then
            Archive = New TaskArchiveClass
        End If

        If FTP Is Nothing Then
            FTP = New TaskFTPClass
        End If

        If PGP Is Nothing Then
            PGP = New TaskPGPClass
        End If

        If Wait Is Nothing Then
            Wait = New TaskWaitClass
        End If

        If FileDelete Is Nothing Then
            FileDelete = New TaskFileDeleteClass
        End If

        If FileRename Is Nothing Then
            FileRename = New TaskFileRenameClass
        End If

        If FileRead Is Nothing Then
            FileRead = New TaskFileReadClass
        End If

        ' FolderCreate is checked before FolderDelete here, the reverse of the field declarations.
        ' Since each check is independent, this changes nothing.
        If FolderCreate Is Nothing Then
            FolderCreate = New TaskFolderCreateClass
        End If

        If FolderDelete Is Nothing Then
            FolderDelete = New TaskFolderDeleteClass
        End If

        If FolderRename Is Nothing Then
            FolderRename = New TaskFolderRenameClass
        End If

        If ExportSettings Is Nothing Then
            ExportSettings = New TaskExportSettingsClass
        End If

        If Email Is Nothing Then
            Email = New TaskEmailClass
        End If

        If SSH Is Nothing Then
            SSH = New TaskSSHClass
        End If

        ' The ten system fields are checked in a different order from their declarations and from
        ' CloneType. All ten are still covered, with SystemLogoff and SystemControlMonitor coming
        ' last.
        If SystemLock Is Nothing Then
            SystemLock = New TaskSystemLockClass
        End If

        If SystemUnLock Is Nothing Then
            SystemUnLock = New TaskSystemUnLockClass
        End If

        If SystemShutdown Is Nothing Then
            SystemShutdown = New TaskSystemShutdownClass
        End If

        If SystemRestart Is Nothing Then
            SystemRestart = New TaskSystemRestartClass
        End If

        If SystemHibernate Is Nothing Then
            SystemHibernate = New TaskSystemHibernateClass
        End If

        If SystemStandby Is Nothing Then
            SystemStandby = New TaskSystemStandByClass
        End If

        If SystemWakeUp Is Nothing Then
            SystemWakeUp = New TaskSystemWakeUpClass
        End If

        If SystemWakeUpOnLan Is Nothing Then
            SystemWakeUpOnLan = New TaskSystemWakeUpOnLanClass
        End If

        If SystemLogoff Is Nothing Then
            SystemLogoff = New TaskSystemLogoffClass
        End If

        If SystemControlMonitor Is Nothing Then
            SystemControlMonitor = New TaskSystemControlMonitorClass
        End If

        ' ServiceStart and ServiceStop are filled regardless of TaskType. After this call, a task
        ' of type Service, StartService or StopService holds both objects.
        If ServiceStart Is Nothing Then
            ServiceStart = New TaskServiceStartClass
        End If

        If ServiceStop Is Nothing Then
            ' After this last check, all 31 setting fields refer to objects. Code running after
            ' CreateEmptyTasks can read any setting without a Nothing test until SetToNothing runs
            ' again.
            ServiceStop = New TaskServiceStopClass
        End If
    End Sub
    ''' <summary>
    ''' Builds the copy in three steps. First a shallow copy of every field, then separate copies of
    ''' the collections and settings, then a reset of the copy's statistics. The source task is only
    ''' read, never changed.
    ''' </summary>
    Public Function CloneType() As TaskClass
        ' MemberwiseClone copies every field as it stands. Id, JobId, Name, Order and TaskType
        ' carry over unchanged, so the copy has the same Id as the source. TimeOut, the three
        ' notification collections and Conditions are then copied, so the copy's are its own.
        Dim b As TaskClass = CType(MemberwiseClone(), TaskClass)
        ' TimeOut.CloneType is called without a Nothing test, unlike the settings below. A source
        ' whose TimeOut was set to Nothing makes this line throw NullReferenceException.
        b.TimeOut = TimeOut.CloneType
        ' The three notification collections are copied by their own CloneType with no Nothing
        ' test, so each must refer to an object when a task is cloned.
        b.StartNotifications = StartNotifications.CloneType
        b.CompleteNotifications = CompleteNotifications.CloneType
        b.ErrorNotifications = ErrorNotifications.CloneType
        ' The List(Of String) constructor copies the items into a new list in the same order,
        ' duplicates included. The strings themselves are shared, which is harmless because .NET
        ' strings cannot be changed. A Nothing list makes this constructor throw
        ' ArgumentNullException.
        b.Conditions = New List(Of String)(Conditions)

        ' Each setting object is replaced by its own Clone, so edits to the copy's settings do
        ' not reach the source. A setting that is Nothing in the source stays Nothing in the
        ' copy.
        If Execute IsNot Nothing Then
            ' CType narrows the result of Clone to the field's type. If the returned object were
            ' of another type, InvalidCastException would be thrown here.
            b.Execute = CType(Execute.Clone, TaskExecuteClass)
        End If

        If HTTP IsNot Nothing Then
            ' How deep each setting copy goes depends on that setting class's own Clone. This
            ' method only makes sure the copy does not hold the same top-level setting object as
            ' the source.
            b.HTTP = CType(HTTP.Clone, TaskHTTPClass)
        End If

        If Kill IsNot Nothing Then
            b.Kill = CType(Kill.Clone, TaskKillClass)
        End If

        If SendKeys IsNot Nothing Then
            b.SendKeys = CType(SendKeys.Clone, TaskSendKeysClass)
        End If

        If SQL IsNot Nothing Then
            b.SQL = CType(SQL.Clone, TaskSQLClass)
        End If

        If CopyFile IsNot Nothing Then
            b.CopyFile = CType(CopyFile.Clone, TaskCopyFileClass)
        End If

        If Archive IsNot Nothing Then
            b.Archive = CType(Archive.Clone, TaskArchiveClass)
        End If

        If FTP IsNot Nothing Then
            b.FTP = CType(FTP.Clone, TaskFTPClass)
        End If

        If PGP IsNot Nothing Then
            b.PGP = CType(PGP.Clone, TaskPGPClass)
        End If

        If Wait IsNot Nothing Then
            b.Wait = CType(Wait.Clone, TaskWaitClass)
        End If

        If FileDelete IsNot Nothing Then
            b.FileDelete = CType(FileDelete.Clone, TaskFileDeleteClass)
        End If

        If FileRename IsNot Nothing Then
            b.FileRename = CType(FileRename.Clone, TaskFileRenameClass)
        End If

        If FileRead IsNot Nothing Then
            b.FileRead = CType(FileRead.Clone, TaskFileReadClass)
        End If

        If FolderCreate IsNot Nothing Then
            b.FolderCreate = CType(FolderCreate.Clone, TaskFolderCreateClass)
        End If

        If FolderDelete IsNot Nothing Then
            b.FolderDelete = CType(FolderDelete.Clone, TaskFolderDeleteClass)
        End If

        If FolderRename IsNot Nothing Then
            b.FolderRename = CType(FolderRename.Clone, TaskFolderRenameClass)
        End If

        If ExportSettings IsNot Nothing Then
            b.ExportSettings = CType(ExportSettings.Clone, TaskExportSettingsClass)
        End If

        If Email IsNot Nothing Then
            b.Email = CType(Email.Clone, TaskEmailClass)
        End If

        If SSH IsNot Nothing Then
            b.SSH = CType(SSH.Clone, TaskSSHClass)
        End If

        ' The system settings are cloned in a different order from CreateEmptyTasks. Each block is
        ' independent, so the order does not affect the copy.
        If SystemHibernate IsNot Nothing Then
            b.SystemHibernate = CType(SystemHibernate.Clone, TaskSystemHibernateClass)
        End If

        If SystemLock IsNot Nothing Then
            b.SystemLock = CType(SystemLock.Clone, TaskSystemLockClass)
        End If

        If SystemLogoff IsNot Nothing Then
            b.SystemLogoff = CType(SystemLogoff.Clone, TaskSystemLogoffClass)
        End If

        If SystemRestart IsNot Nothing Then
            b.SystemRestart = CType(SystemRestart.Clone, TaskSystemRestartClass)
        End If

        If SystemShutdown IsNot Nothing Then
            b.SystemShutdown = CType(SystemShutdown.Clone, TaskSystemShutdownClass)
        End If

        If SystemStandby IsNot Nothing Then
            b.SystemStandby = CType(SystemStandby.Clone, TaskSystemStandByClass)
        End If

        If SystemUnLock IsNot Nothing Then
            b.SystemUnLock = CType(SystemUnLock.Clone, TaskSystemUnLockClass)
        End If

        If SystemWakeUp IsNot Nothing Then
            b.SystemWakeUp = CType(SystemWakeUp.Clone, TaskSystemWakeUpClass)
        End If

        If SystemWakeUpOnLan IsNot Nothing Then
            b.SystemWakeUpOnLan = CType(SystemWakeUpOnLan.Clone, TaskSystemWakeUpOnLanClass)
        End If

        If SystemControlMonitor IsNot Nothing Then
            b.SystemControlMonitor = CType(SystemControlMonitor.Clone, TaskSystemControlMonitorClass)
        End If

        ' ServiceStart and ServiceStop are copied separately. A task that holds both after
        ' CreateEmptyTasks keeps both in its clone.
        If ServiceStart IsNot Nothing Then
            b.ServiceStart = CType(ServiceStart.Clone, TaskServiceStartClass)
        End If

        If ServiceStop IsNot Nothing Then
            b.ServiceStop = CType(ServiceStop.Clone, TaskServiceStopClass)
        End If

        ' b.Stats is still the same object as Stats at this point, so this tests the source
        ' task's statistics. If they are Nothing, the copy keeps Nothing.
        If b.Stats IsNot Nothing Then
            ' Stats gets its own copy before the resets below, so the source task's run
            ' history is left as it was.
            b.Stats = Stats.CloneType
            ' The copy starts as a task that has never run. Output, last run date, counters,
            ' timing and exit code are cleared, the result text reads "Not run yet" and the
            ' status is Waiting.
            b.Stats.StandardError = Nothing
            ' Assigning Nothing to a member gives it its type's default value: Nothing for a
            ' reference type such as String, and the zero value for a value type.
            b.Stats.StandardOutput = Nothing
            ' If this member is a value type such as Date, Nothing stores that type's default
            ' value rather than an empty reference.
            b.Stats.DateLastExecution = Nothing
            ' The copy always reports this fixed text. Changing the literal changes what every
            ' freshly cloned task shows as its result.
            b.Stats.Result = "Not run yet"
            ' Assigning Nothing gives this member its type's default. For a numeric exit code that
            ' is 0, so the Waiting status set below is what marks the copy as not run.
            b.Stats.ExitCode = Nothing
            ' For a numeric counter, Nothing stores 0, so the copy's execution count starts again
            ' from zero while the source keeps its own count.
            b.Stats.NoExecutes = Nothing
            b.Stats.ExecutionTime = Nothing
            ' The copy's Status becomes Waiting whatever status the source had at the moment of
            ' cloning.
            b.Stats.Status = VisualCron.TaskStatsClass.TaskStatusT.Waiting
        End If

        ' The copy keeps the source's TaskType, Order, Name and JobId. Inserting it into the same
        ' job gives two tasks with equal Order, which CompareTo treats as equal.
        Return b
    End Function
    ''' <summary>
    ''' MemberwiseClone does not call this constructor, so CloneType never gets a fresh GUID here.
    ''' XmlSerializer, in contrast, needs this public parameterless constructor to create a
    ''' TaskClass before filling in its members.
    ''' </summary>
    Public Sub New()
        ' Guid.ToString uses the default format: 36 characters, 32 hex digits in five
        ' hyphen-separated groups.
        Id = Guid.NewGuid.ToString
        ' Stats already exists here because field initializers run before the constructor
        ' body. This is the only place that copies Id into Stats.TaskId; setting Id later does
        ' not update it.
        Stats.TaskId = Id
    End Sub
    ''' <summary>
    ''' Clears every action setting except the one matching TaskType, so a stored task carries
    ''' only what its type uses. Call it after TaskType is final. If TaskType changes
    ''' afterwards, the task has no settings for its new type until CreateEmptyTasks runs. Each
    ''' case lists the fields by hand, so a new setting field must be added to every case here,
    ''' to CreateEmptyTasks and to CloneType.
    ''' </summary>
    Public Sub SetToNothing()
        ' TaskType is Execute unless it was set, because that member is 0, the enum default.
        Select Case TaskType
            ' A TaskType value that matches none of these cases, such as a number above 31 read
            ' from stored data, runs no branch and leaves every setting in place. This case keeps
            ' only Execute.
            Case TaskT.Execute
                ' Each assignment drops this task's reference to a setting object, so any values
                ' entered for other types are gone from the task. CreateEmptyTasks later makes
                ' fresh defaults rather than restoring them.
                Kill = Nothing
                SendKeys = Nothing
                SQL = Nothing
                HTTP = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only HTTP, value 1.
            Case TaskT.HTTP
                Execute = Nothing
                Kill = Nothing
                SendKeys = Nothing
                SQL = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only Kill, value 2.
            Case TaskT.Kill
                Execute = Nothing
                SendKeys = Nothing
                SQL = Nothing
                HTTP = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SendKeys, value 3.
            Case TaskT.SendKeys
                Execute = Nothing
                Kill = Nothing
                SQL = Nothing
                HTTP = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' TaskT.Service has no setting field of its own. This case clears all 31 fields,
            ' ServiceStart and ServiceStop included, so a Service task is left with no setting
            ' object at all.
            Case TaskT.Service
                Execute = Nothing
                Kill = Nothing
                SendKeys = Nothing
                SQL = Nothing
                HTTP = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ' ServiceStart and ServiceStop are both cleared for Service. Only StartService and
                ' StopService keep one of them.
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SQL, value 4. This Case comes after Service although Service is 5, but
            ' each value matches exactly one case, so case order has no effect.
            Case TaskT.SQL
                Execute = Nothing
                Kill = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                CopyFile = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemWakeUp = Nothing
                SystemStandby = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only CopyFile, value 6.
            Case TaskT.CopyFile
                Execute = Nothing
                Kill = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only Archive, value 7.
            Case TaskT.Archive
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FTP, value 8.
            Case TaskT.FTP
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only PGP, value 9.
            Case TaskT.PGP
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only Wait, value 10.
            Case TaskT.Wait
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                FileDelete = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FileDelete, value 11.
            Case TaskT.FileDelete
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FileRename, value 12.
            Case TaskT.FileRename
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FolderCreate, value 14. The three folder cases come before FileRead here,
            ' though FileRead is 13.
            Case TaskT.FolderCreate
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderDelete = Nothing
                FolderRename = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FolderRename, value 16.
            Case TaskT.FolderRename
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderDelete = Nothing
                FolderCreate = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FolderDelete, value 15.
            Case TaskT.FolderDelete
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only ExportSettings, value 17.
            Case TaskT.ExportSettings
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only FileRead, value 13.
            Case TaskT.FileRead
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only Email, value 18.
            Case TaskT.Email
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SSH, value 19.
            Case TaskT.SSH
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemHibernate, value 23.
            Case TaskT.SystemHibernate
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemLock, value 28.
            Case TaskT.SystemLock
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemLogoff, value 22.
            Case TaskT.SystemLogoff
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemRestart, value 21.
            Case TaskT.SystemRestart
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemShutdown, value 20.
            Case TaskT.SystemShutdown
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemStandby, value 24.
            Case TaskT.SystemStandby
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only the SystemUnLock field, value 27.
            Case TaskT.SystemUnlock
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemWakeUp, value 25. SystemWakeUpOnLan is a separate field and is
            ' cleared here.
            Case TaskT.SystemWakeUp
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                ' Clearing SystemWakeUpOnLan here means a SystemWakeUp task does not carry the
                ' wake-on-LAN settings, even though the names overlap.
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                SystemUnLock = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only SystemWakeUpOnLan, value 26. SystemWakeUp is cleared here.
            Case TaskT.SystemWakeUpOnLan
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemControlMonitor = Nothing
                SystemUnLock = Nothing
                ServiceStart = Nothing
                ServiceStop = Nothing
            ' Keeps only ServiceStart, value 30, whose field name reverses the member's word
            ' order.
            Case TaskT.StartService
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ' ServiceStop is cleared even though it pairs with ServiceStart, so a StartService
                ' task carries only the start settings.
                ServiceStop = Nothing
            ' Keeps only ServiceStop, value 31.
            Case TaskT.StopService
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                SystemControlMonitor = Nothing
                ' ServiceStart is cleared, so a StopService task carries only the stop settings.
                ServiceStart = Nothing
            ' Keeps only SystemControlMonitor, value 29. It is listed last, but that has no effect
            ' on matching.
            Case TaskT.SystemControlMonitor
                Execute = Nothing
                Kill = Nothing
                CopyFile = Nothing
                SendKeys = Nothing
                HTTP = Nothing
                SQL = Nothing
                Archive = Nothing
                FTP = Nothing
                PGP = Nothing
                Wait = Nothing
                FileRename = Nothing
                FileDelete = Nothing
                FileRead = Nothing
                FolderRename = Nothing
                FolderCreate = Nothing
                FolderDelete = Nothing
                ExportSettings = Nothing
                Email = Nothing
                SSH = Nothing
                SystemHibernate = Nothing
                SystemLock = Nothing
                SystemLogoff = Nothing
                SystemRestart = Nothing
                SystemShutdown = Nothing
                SystemStandby = Nothing
                SystemWakeUp = Nothing
                SystemUnLock = Nothing
                SystemWakeUpOnLan = Nothing
                ServiceStop = Nothing
                ' ServiceStop and ServiceStart are cleared in the reverse of the usual order here.
                ' Each assignment is independent, so this has no effect.
                ServiceStart = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Members take implicit values from 0 in the order listed. Inserting or moving a member
    ''' shifts the number of every member after it, so anything that stores or compares the
    ''' numbers would read different types. Execute, at 0, is the default for TaskType.
    ''' </summary>
    Public Enum TaskT
        ''' <summary>
        ''' Value 0. SetToNothing keeps Execute for it.
        ''' </summary>
        Execute
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        HTTP
        ''' <summary>
        ''' Value 2.
        ''' </summary>
        Kill
        ''' <summary>
        ''' Value 3.
        ''' </summary>
        SendKeys
        ''' <summary>
        ''' Value 4.
        ''' </summary>
        SQL
        ''' <summary>
        ''' Value 5. It has no setting field of the same name, and SetToNothing clears every setting
        ''' for it.
        ''' </summary>
        Service
        ''' <summary>
        ''' Value 6. Every member from here on is one higher than it would be without Service above
        ''' it.
        ''' </summary>
        CopyFile
        ''' <summary>
        ''' Value 7.
        ''' </summary>
        Archive
        ''' <summary>
        ''' Value 8.
        ''' </summary>
        FTP
        ''' <summary>
        ''' Value 9.
        ''' </summary>
        PGP
        ''' <summary>
        ''' Value 10.
        ''' </summary>
        Wait
        ''' <summary>
        ''' Value 11.
        ''' </summary>
        FileDelete
        ''' <summary>
        ''' Value 12.
        ''' </summary>
        FileRename
        ''' <summary>
        ''' Value 13.
        ''' </summary>
        FileRead
        ''' <summary>
        ''' Value 14.
        ''' </summary>
        FolderCreate
        ''' <summary>
        ''' Value 15.
        ''' </summary>
        FolderDelete
        ''' <summary>
        ''' Value 16.
        ''' </summary>
        FolderRename
        ''' <summary>
        ''' Value 17.
        ''' </summary>
        ExportSettings
        ''' <summary>
        ''' Value 18.
        ''' </summary>
        Email
        ''' <summary>
        ''' Value 19.
        ''' </summary>
        SSH
        ''' <summary>
        ''' Value 20. The system members follow an order of their own, different from the field
        ''' declarations and from SetToNothing.
        ''' </summary>
        SystemShutdown
        ''' <summary>
        ''' Value 21.
        ''' </summary>
        SystemRestart
        ''' <summary>
        ''' Value 22.
        ''' </summary>
        SystemLogoff
        ''' <summary>
        ''' Value 23.
        ''' </summary>
        SystemHibernate
        ''' <summary>
        ''' Value 24.
        ''' </summary>
        SystemStandby
        ''' <summary>
        ''' Value 25.
        ''' </summary>
        SystemWakeUp
        ''' <summary>
        ''' Value 26.
        ''' </summary>
        SystemWakeUpOnLan
        ''' <summary>
        ''' Value 27. SetToNothing keeps the SystemUnLock field for it.
        ''' </summary>
        SystemUnlock
        ''' <summary>
        ''' Value 28.
        ''' </summary>
        SystemLock
        ''' <summary>
        ''' Value 29.
        ''' </summary>
        SystemControlMonitor
        ''' <summary>
        ''' Value 30. SetToNothing keeps the ServiceStart field for it.
        ''' </summary>
        StartService
        ''' <summary>
        ''' Value 31, the highest. A TaskType above 31 matches no case in SetToNothing.
        ''' </summary>
        StopService
    End Enum

    ''' <summary>
    ''' Sorts tasks by Order, ascending. For example, Order 1 against Order 3 gives a negative
    ''' result, so the task with 1 comes first. Tasks with equal Order compare as 0, and
    ''' List.Sort does not keep their original relative order.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        ' obj must be a TaskClass. Another type throws InvalidCastException. Nothing converts
        ' to Nothing, so reading Order below throws NullReferenceException.
        Dim otherTask As TaskClass = CType(obj, TaskClass)
        ' Integer.CompareTo gives only the sign of the difference, so no subtraction is done. For
        ' example, Order Integer.MinValue against 1 would overflow if subtracted, and Visual Basic
        ' checks integer overflow by default, but here it simply gives a negative result.
        ' Comparing a task with itself gives 0.
        Return Me.Order.CompareTo(otherTask.Order)
    End Function
End Class

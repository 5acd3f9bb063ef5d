' Holds one scheduled job's settings along with its triggers, tasks, notifications, conditions,
' timeout and stats, in a form XmlSerializer can read and write. The constructor gives the job a
' new GUID Id and copies it into Stats. NewTask and NewTrigger build children stamped with that
' Id, and CreateNewIds regenerates the ids of the job, its tasks and its triggers together. Clone
' copies every part but keeps the same Id. PGPUserItemClass pairs a key ring id with a key id.
Imports System.Xml.Serialization

''' <summary>
''' XmlInclude tells XmlSerializer about TaskClass and TriggerClass, which it would otherwise not
''' know when it meets them inside the collections below.
''' </summary>
<Serializable()> _
<XmlInclude(GetType(TaskClass)), XmlInclude(GetType(TriggerClass))> _
Public Class JobClass
    Implements ICloneable, IComparable

    Private strId, strName, strDescription As String
    Private bolUseRunRandomValue As Boolean
    Private intRunRandomValue As Integer
    Private bolRunOnce As Boolean
    Private bolTest As Boolean
    Private bolRemoveAfterExecution As Boolean
    ''' <summary>
    ''' This defaults to True, and so does NotStartIfRunning; both stay True until a caller sets
    ''' them.
    ''' </summary>
    Private bolRunTasksInOrder As Boolean = True
    Private lngUniqueRunId As Long
    Private bolNotStartIfRunning As Boolean = True
    Private strCreatedBy, strModifiedBy As String

    ''' <summary>
    ''' Each XmlArrayItem fixes the element type the serializer expects for the items of the
    ''' collection that follows.
    ''' </summary>
    <XmlArrayItem(GetType(TriggerClass))> _
    Public Triggers As New Triggers
    <XmlArrayItem(GetType(TaskClass))> _
    Public Tasks As New Tasks
    <XmlArrayItem(GetType(String))> _
    Public TimeExceptions As New ArrayList
    <XmlArrayItem(GetType(String))> _
    Public StartNotifications As New Notifications
    <XmlArrayItem(GetType(String))> _
    Public CompleteNotifications As New Notifications
    <XmlArrayItem(GetType(String))> _
    Public ErrorNotifications As New Notifications
    Public Conditions As New List(Of String)

    Public TimeOut As New TimeOutClass
    Public Stats As New JobStatsClass
    Private bolRunMissed As Boolean


    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property

    Public Property Test() As Boolean
        Get
            Return bolTest
        End Get
        Set(ByVal Value As Boolean)
            bolTest = Value
        End Set
    End Property

    Public Property UseRunRandomValue() As Boolean
        Get
            Return bolUseRunRandomValue
        End Get
        Set(ByVal Value As Boolean)
            bolUseRunRandomValue = Value
        End Set
    End Property

    Public Property RunRandomValue() As Integer
        Get
            Return intRunRandomValue
        End Get
        Set(ByVal Value As Integer)
            intRunRandomValue = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal Value As String)
            strDescription = Value
        End Set
    End Property

    Public Property RunMissed() As Boolean
        Get
            Return bolRunMissed
        End Get
        Set(ByVal Value As Boolean)
            bolRunMissed = Value
        End Set
    End Property

    Public Property RunOnce() As Boolean
        Get
            Return bolRunOnce
        End Get
        Set(ByVal Value As Boolean)
            bolRunOnce = Value
        End Set
    End Property

    Public Property RemoveAfterExecution() As Boolean
        Get
            Return bolRemoveAfterExecution
        End Get
        Set(ByVal Value As Boolean)
            bolRemoveAfterExecution = Value
        End Set
    End Property

    Public Property RunTasksInOrder() As Boolean
        Get
            Return bolRunTasksInOrder
        End Get
        Set(ByVal Value As Boolean)
            bolRunTasksInOrder = Value
        End Set
    End Property

    Public Property NotStartIfRunning() As Boolean
        Get
            Return bolNotStartIfRunning
        End Get
        Set(ByVal Value As Boolean)
            bolNotStartIfRunning = Value
        End Set
    End Property

    Public Property CreatedBy() As String
        Get
            Return strCreatedBy
        End Get
        Set(ByVal Value As String)
            strCreatedBy = Value
        End Set
    End Property

    Public Property ModifiedBy() As String
        Get
            Return strModifiedBy
        End Get
        Set(ByVal Value As String)
            strModifiedBy = Value
        End Set
    End Property

    Public Property UniqueRunId() As Long
        Get
            Return lngUniqueRunId
        End Get
        Set(ByVal Value As Long)
            lngUniqueRunId = Value
        End Set
    End Property

    ''' <summary>
    ''' Stats.JobId must match strId from the start. The two Now() calls are separate, so
    ''' DateCreated and DateModified can differ by a few ticks.
    ''' </summary>
    Public Sub New()
        strId = System.Guid.NewGuid().ToString

        'Add stats
        Me.Stats.JobId = strId
        Me.Stats.DateCreated = Now()
        Me.Stats.DateModified = Now()
    End Sub

    Public Function CloneType() As JobClass
        Return CType(Me.Clone, JobClass)
    End Function

    ''' <summary>
    ''' The job Id is replaced first because every loop below copies Me.Id into its children. Each
    ''' task gets one new GUID, which is written to both Id and Stats.TaskId so the two match.
    ''' Triggers get a new Id and JobId; nothing else on them changes.
    ''' </summary>
    Public Sub CreateNewIds()
        Me.Id = System.Guid.NewGuid().ToString
        Me.Stats.JobId = Me.Id
        Dim z As Integer
        For z = 0 To Me.Tasks.Count - 1
            Me.Tasks(z).JobId = Me.Id
            Dim newId As String = System.Guid.NewGuid().ToString
            Me.Tasks(z).Id = newId
            Me.Tasks(z).Stats.JobId = Me.Id
            Me.Tasks(z).Stats.TaskId = newId
        Next
        For z = 0 To Me.Triggers.Count - 1
            Me.Triggers(z).JobId = Me.Id
            Me.Triggers(z).Id = System.Guid.NewGuid().ToString
        Next
    End Sub

    ''' <summary>
    ''' The copy begins as New JobClass, so the GUID and stats dates made by the constructor are
    ''' overwritten straight away by this job's Id and a clone of its Stats.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim n As New JobClass
        With n
            .Id = Me.Id
            .Name = Me.Name
            .Description = Me.Description
            .Test = Me.Test
            ' A new list over the same strings, so adding or removing conditions on either job
            ' leaves the other alone.
            .Conditions = New List(Of String)(Me.Conditions)
            .Tasks = Me.Tasks.CloneType
            .Triggers = Me.Triggers.CloneType
            .StartNotifications = StartNotifications.CloneType
            .CompleteNotifications = CompleteNotifications.CloneType
            .ErrorNotifications = ErrorNotifications.CloneType
            .Stats = Me.Stats.CloneType
            .TimeOut = Me.TimeOut.CloneType
            .RemoveAfterExecution = Me.RemoveAfterExecution
            .RunOnce = Me.RunOnce
            .RunMissed = Me.RunMissed
            .RunRandomValue = Me.RunRandomValue
            .RunTasksInOrder = Me.RunTasksInOrder
            ' ArrayList.Clone copies the list itself, while the items are the same references.
            .TimeExceptions = CType(Me.TimeExceptions.Clone, ArrayList)
            .UseRunRandomValue = Me.UseRunRandomValue
            .NotStartIfRunning = Me.NotStartIfRunning
            .CreatedBy = Me.CreatedBy
            .ModifiedBy = Me.ModifiedBy
        End With
        Return n
    End Function

    ''' <summary>
    ''' Returns one more than the highest Order among the tasks already in Tasks. For orders 1, 3
    ''' and 2 it returns 4. For an empty collection, or one with only zero or negative orders, it
    ''' returns 1.
    ''' </summary>
    Private Function FindNextTaskOrder() As Integer
        Dim maxOrder As Integer = 0
        For Each task As TaskClass In Me.Tasks
            If task.Order > maxOrder Then
                maxOrder = task.Order
            End If
        Next

        Return maxOrder + 1
    End Function

    ''' <summary>
    ''' The task is not added to Tasks. Because FindNextTaskOrder only sees tasks in the collection,
    ''' calling NewTask twice before adding either gives both tasks the same Order.
    ''' </summary>
    Public Function NewTask(ByVal at As TaskClass.TaskT) As TaskClass
        Dim b As New TaskClass
        With b
            .JobId = Me.Id
            .TaskType = at
            .Order = FindNextTaskOrder()

            'Add stats
            .Stats.JobId = Me.Id
            ' Copies whatever Id the new TaskClass already holds, so Stats.TaskId starts equal to
            ' the task's Id.
            .Stats.TaskId = .Id
        End With
        Return b
    End Function

    ''' <summary>
    ''' The trigger is returned without being added to Triggers, and its Id is left as TriggerClass
    ''' sets it.
    ''' </summary>
    Public Function NewTrigger(ByVal tt As TriggerClass.TriggerT) As TriggerClass
        Dim t As New TriggerClass
        With t
            .JobId = Me.Id
            .TriggerType = tt
        End With

        ' Only TimeType and EventType get a detail object. Any other trigger type leaves TTime and
        ' TEvent as the constructor left them.
        Select Case tt
            Case TriggerClass.TriggerT.TimeType
                'Add TimeClass
                t.TTime = New TimeClass
            Case TriggerClass.TriggerT.EventType
                'Add EventClass
                t.TEvent = New EventClass
                t.TEvent.SetToSomething()
        End Select
        Return t
    End Function

    ''' <summary>
    ''' Sorts jobs by Name with String.CompareTo, which is culture-sensitive. A Nothing Name on this
    ''' job, or a Nothing obj, raises NullReferenceException, and an obj that is not a JobClass
    ''' raises InvalidCastException.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Return Name.CompareTo(CType(obj, JobClass).Name)
    End Function
End Class

<Serializable()> Public Class PGPUserItemClass
    Implements ICloneable
    Private strKeyRingId, strKeyId As String

    Public Property KeyRingId() As String
        Get
            Return strKeyRingId
        End Get
        Set(ByVal Value As String)
            strKeyRingId = Value
        End Set
    End Property

    Public Property KeyId() As String
        Get
            Return strKeyId
        End Get
        Set(ByVal Value As String)
            strKeyId = Value
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone copies both string fields, and since strings are immutable, changing a
    ''' property on the copy never affects the original.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class

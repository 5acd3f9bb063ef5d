' Defines the settings objects for event triggers. EventClass holds a count, an EventType selector
' and one slot for each of seven kinds of event settings, and each kind has its own class with its
' fields and defaults. EventClass.Clone calls CloneType on each slot that is set; each CloneType
' builds a fresh object and copies fields, cloning the filter and status ArrayLists so that copies
' don't share them. SetToSomething fills every slot with a new default object, and SetToNothing
' then clears every slot except the one EventType names, so EventType must be set before
' SetToNothing is called. The XmlArrayItem attributes tell XmlSerializer which element type each
' untyped ArrayList holds.
Imports System.Xml.Serialization
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Reflection

#Region " Event "
<Serializable()> Public Class EventClass : Implements ICloneable
#Region " Properties "
    ''' <summary>
    ''' Starts at 1 and is carried over by Clone; no range is enforced, so zero or negative values
    ''' are stored as given.
    ''' </summary>
    Private intTimesUntilExecute As Integer = 1
    ''' <summary>
    ''' EventType is the selector, and the other seven fields are the per-kind settings. None of
    ''' them is created here, so each is Nothing on a new EventClass until SetToSomething runs or a
    ''' slot is assigned.
    ''' </summary>
    Public EventType As EventTy, VisualCronEvent As VisualCronEventClass, EventLog As EventLogEventClass, FileEvent As FileEventClass, ProcessEvent As ProcessEventClass, RegistryEvent As RegistryEventClass, ServiceEvent As ServiceEventClass, CustomEvent As CustomEventClass
#Region " Times Until Execute "
    Public Property TimesUntilExecute() As Integer
        Get
            Return Me.intTimesUntilExecute
        End Get
        Set(ByVal Value As Integer)
            Me.intTimesUntilExecute = Value
        End Set
    End Property
#End Region
#End Region


#Region " Enums "
    ''' <summary>
    ''' Member order fixes the numbers behind the names, VisualCron being 0 and Custom 6, so
    ''' reordering changes the number each name stands for.
    ''' </summary>
    Public Enum EventTy
        VisualCron
        File
        Process
        Service
        Registry
        EventLog
        Custom
    End Enum
#End Region

    ''' <summary>
    ''' Typed wrapper that spares callers from casting the Object that ICloneable.Clone returns.
    ''' </summary>
    Public Function CloneType() As EventClass
        Return CType(Me.Clone, EventClass)
    End Function
    ''' <summary>
    ''' Builds a deep copy: the scalars are copied, each slot that is set is duplicated through its
    ''' own CloneType, and slots that are Nothing stay Nothing. For example, after SetToNothing with
    ''' EventType File, only FileEvent is duplicated and the other six slots in the copy remain
    ''' Nothing.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New EventClass
        o.TimesUntilExecute = Me.TimesUntilExecute
        o.EventType = Me.EventType
        If Not Me.VisualCronEvent Is Nothing Then o.VisualCronEvent = Me.VisualCronEvent.CloneType
        If Not Me.EventLog Is Nothing Then o.EventLog = Me.EventLog.CloneType
        If Not Me.FileEvent Is Nothing Then o.FileEvent = Me.FileEvent.CloneType
        If Not Me.ProcessEvent Is Nothing Then o.ProcessEvent = Me.ProcessEvent.CloneType
        If Not Me.RegistryEvent Is Nothing Then o.RegistryEvent = Me.RegistryEvent.CloneType
        If Not Me.ServiceEvent Is Nothing Then o.ServiceEvent = Me.ServiceEvent.CloneType
        If Not Me.CustomEvent Is Nothing Then o.CustomEvent = Me.CustomEvent.CloneType
        Return o
    End Function
    ''' <summary>
    ''' Replaces all seven slots with freshly built defaults and discards any settings they held;
    ''' afterwards every slot can be read without a null check.
    ''' </summary>
    Public Sub SetToSomething()
        Me.VisualCronEvent = New VisualCronEventClass
        Me.EventLog = New EventLogEventClass
        Me.FileEvent = New FileEventClass
        Me.ProcessEvent = New ProcessEventClass
        Me.RegistryEvent = New RegistryEventClass
        Me.ServiceEvent = New ServiceEventClass
        Me.CustomEvent = New CustomEventClass
    End Sub
    ''' <summary>
    ''' Keeps the slot matching EventType and sets the other six to Nothing. It never creates the
    ''' kept slot, so a slot that was Nothing stays Nothing. Each Case lists the six slots other
    ''' than its own; a new EventTy member needs its own Case, or nothing is cleared for it.
    ''' </summary>
    Public Sub SetToNothing()
        Select Case Me.EventType
            Case EventTy.Custom
                Me.VisualCronEvent = Nothing
                Me.EventLog = Nothing
                Me.FileEvent = Nothing
                Me.ProcessEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.ServiceEvent = Nothing
            Case EventTy.EventLog
                Me.VisualCronEvent = Nothing
                Me.FileEvent = Nothing
                Me.ProcessEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.ServiceEvent = Nothing
                Me.CustomEvent = Nothing
            Case EventTy.File
                Me.VisualCronEvent = Nothing
                Me.EventLog = Nothing
                Me.ProcessEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.ServiceEvent = Nothing
                Me.CustomEvent = Nothing
            Case EventTy.Process
                Me.VisualCronEvent = Nothing
                Me.EventLog = Nothing
                Me.FileEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.ServiceEvent = Nothing
                Me.CustomEvent = Nothing
            Case EventTy.Registry
                Me.VisualCronEvent = Nothing
                Me.EventLog = Nothing
                Me.FileEvent = Nothing
                Me.ProcessEvent = Nothing
                Me.ServiceEvent = Nothing
                Me.CustomEvent = Nothing
            Case EventTy.Service
                Me.VisualCronEvent = Nothing
                Me.EventLog = Nothing
                Me.FileEvent = Nothing
                Me.ProcessEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.CustomEvent = Nothing
            Case EventTy.VisualCron
                Me.EventLog = Nothing
                Me.FileEvent = Nothing
                Me.ProcessEvent = Nothing
                Me.RegistryEvent = Nothing
                Me.ServiceEvent = Nothing
                Me.CustomEvent = Nothing
        End Select
    End Sub
End Class
#End Region
#Region " Custom Event "
''' <summary>
''' Settings for a custom event made of a query, a path, an event class name, a machine and a
''' credential string. Path defaults to \root\CIMV2 and Machine to ".", while Query has no
''' initializer and starts as Nothing rather than empty.
''' </summary>
<Serializable()> Public Class CustomEventClass : Implements ICloneable
#Region " Properties "
    Private strPath As String = "\root\CIMV2", strQuery As String, strEventClassName As String = String.Empty, strMachine As String = "."
    Private strNetworkCredential As String = String.Empty
#Region " Path "
    Public Property Path() As String
        Get
            Return Me.strPath
        End Get
        Set(ByVal Value As String)
            Me.strPath = Value
        End Set
    End Property
#End Region
#Region " Query "
    Public Property Query() As String
        Get
            Return Me.strQuery
        End Get
        Set(ByVal Value As String)
            Me.strQuery = Value
        End Set
    End Property
#End Region
#Region " EventClassName "
    Public Property EventClassName() As String
        Get
            Return Me.strEventClassName
        End Get
        Set(ByVal Value As String)
            Me.strEventClassName = Value
        End Set
    End Property
#End Region
#Region " Machine "
    Public Property Machine() As String
        Get
            Return Me.strMachine
        End Get
        Set(ByVal Value As String)
            Me.strMachine = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#End Region
    ''' <summary>
    ''' This enum is separate from EventLogEventClass.OperatorT; inside that class, the name
    ''' OperatorT refers to its own nested enum.
    ''' </summary>
    Public Enum OperatorT
        Include
        Ignore
    End Enum

    Public Function CloneType() As CustomEventClass
        Return CType(Me.Clone, CustomEventClass)
    End Function
    ''' <summary>
    ''' Copies the five fields one by one onto a new instance, and sharing the immutable strings is
    ''' harmless. A field added later must also be copied here, or the copy keeps its default.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New CustomEventClass
        o.EventClassName = Me.EventClassName
        o.Machine = Me.Machine
        o.NetworkCredential = Me.NetworkCredential
        o.Path = Me.Path
        o.Query = Me.Query
        Return o
    End Function
End Class
#End Region
#Region " Event Log Event "
''' <summary>
''' Filter settings for an event-log event. Each of seven criteria (log file, code, type, message,
''' source, category, category string) has a value paired with an OperatorT field, alongside a
''' machine, a credential and an interval.
''' </summary>
<Serializable()> Public Class EventLogEventClass : Implements ICloneable
#Region " Operator Description "
    ''' <summary>
    ''' Reads the DescriptionAttribute on the enum member through reflection and falls back to the
    ''' member name when there is none. For example, SQLAND gives "AND" and SQLIGNORE gives "SQL".
    ''' The value must be a named member, because GetField finds no field for a bare number and fi
    ''' is then Nothing.
    ''' </summary>
    Public Function GetDescription(ByVal value As OperatorT) As String
        Dim fi As FieldInfo = value.GetType().GetField(value.ToString())
        Dim attributes As DescriptionAttribute() = _
            DirectCast(fi.GetCustomAttributes( _
        GetType(DescriptionAttribute), False), DescriptionAttribute())
        Return If((attributes.Length > 0), attributes(0).Description, value.ToString())
    End Function
#End Region
#Region " Properties "
    ''' <summary>
    ''' All seven operators start as SQLIGNORE, so on a new instance every criterion carries that
    ''' operator until it is changed.
    ''' </summary>
    Public LogFileOp As OperatorT = OperatorT.SQLIGNORE, EventCodeOp As OperatorT = OperatorT.SQLIGNORE, EventTypeOp As OperatorT = OperatorT.SQLIGNORE, MessageOp As OperatorT = OperatorT.SQLIGNORE, SourceNameOp As OperatorT = OperatorT.SQLIGNORE, CategoryOp As OperatorT = OperatorT.SQLIGNORE, CategoryStringOp As OperatorT = OperatorT.SQLIGNORE
    ''' <summary>
    ''' Defaults to Error from System.Diagnostics.EventLogEntryType.
    ''' </summary>
    Public EventType As EventLogEntryType = EventLogEntryType.Error
    ''' <summary>
    ''' Code and category start at 0 and Machine at "". The other text fields have no initializer
    ''' and start as Nothing rather than empty, so string operations on them must allow for Nothing.
    ''' </summary>
    Private intEventCode As Integer = 0, intCategory As Integer = 0, strCategoryString As String, strMessage As String, strSourceName As String, strLogFile As String, strMachine As String = ".", strNetworkCredential As String = String.Empty
    ''' <summary>
    ''' Starts at 60, the same default the process, registry and service classes use; no range check
    ''' is applied.
    ''' </summary>
    Private intInterval As Integer = 60
#Region " Event Code "
    Public Property EventCode() As Integer
        Get
            Return Me.intEventCode
        End Get
        Set(ByVal Value As Integer)
            Me.intEventCode = Value
        End Set
    End Property
#End Region
#Region " Category "
    Public Property Category() As Integer
        Get
            Return Me.intCategory
        End Get
        Set(ByVal Value As Integer)
            Me.intCategory = Value
        End Set
    End Property
#End Region
#Region " Category String "
    Public Property CategoryString() As String
        Get
            Return Me.strCategoryString
        End Get
        Set(ByVal Value As String)
            Me.strCategoryString = Value
        End Set
    End Property
#End Region
#Region " Message "
    Public Property Message() As String
        Get
            Return Me.strMessage
        End Get
        Set(ByVal Value As String)
            Me.strMessage = Value
        End Set
    End Property
#End Region
#Region " Source Name "
    Public Property SourceName() As String
        Get
            Return Me.strSourceName
        End Get
        Set(ByVal Value As String)
            Me.strSourceName = Value
        End Set
    End Property
#End Region
#Region " Log File "
    Public Property LogFile() As String
        Get
            Return Me.strLogFile
        End Get
        Set(ByVal Value As String)
            Me.strLogFile = Value
        End Set
    End Property
#End Region
#Region " Machine "
    Public Property Machine() As String
        Get
            Return Me.strMachine
        End Get
        Set(ByVal Value As String)
            Me.strMachine = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#Region " Interval  "
    Public Property Interval() As Integer
        Get
            Return Me.intInterval
        End Get
        Set(ByVal Value As Integer)
            Me.intInterval = Value
        End Set
    End Property
#End Region
#End Region
#Region " Enums "
    ''' <summary>
    ''' Each member carries a DescriptionAttribute, and GetDescription returns that text in place of
    ''' the member name.
    ''' </summary>
    Public Enum OperatorT
        <Description("SQL")> SQLIGNORE
        <Description("AND")> SQLAND
        <Description("OR")> SQLOR
    End Enum
#End Region
    Public Function CloneType() As EventLogEventClass
        Return CType(Me.Clone, EventLogEventClass)
    End Function
    ''' <summary>
    ''' Copies all 17 fields by hand onto a fresh instance: the seven operators, the event type and
    ''' nine values. Each field is a value type or a string, so nothing the two objects share can be
    ''' changed through the copy.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New EventLogEventClass
        o.Category = Me.Category
        o.CategoryOp = Me.CategoryOp
        o.CategoryString = Me.CategoryString
        o.CategoryStringOp = Me.CategoryStringOp
        o.EventCode = Me.EventCode
        o.EventCodeOp = Me.EventCodeOp
        o.EventType = Me.EventType
        o.EventTypeOp = Me.EventTypeOp
        o.Interval = Me.Interval
        o.LogFile = Me.LogFile
        o.LogFileOp = Me.LogFileOp
        o.Machine = Me.Machine
        o.Message = Me.Message
        o.MessageOp = Me.MessageOp
        o.NetworkCredential = Me.NetworkCredential
        o.SourceName = Me.SourceName
        o.SourceNameOp = Me.SourceNameOp
        Return o
    End Function
End Class
#End Region
#Region " File Event "
''' <summary>
''' Settings for a file event: a path, a filter defaulting to *.*, subdirectory and release flags, a
''' reconnect interval of 5, and two lists of change kinds. Unlike the other event classes it does
''' not implement ICloneable, and EventClass.Clone reaches it through CloneType alone.
''' </summary>
<Serializable()> Public Class FileEventClass
#Region " Properties "
    ''' <summary>
    ''' strPath has no initializer and starts as Nothing; both flags start False.
    ''' </summary>
    Private strNetworkCredential As String = "", strPath As String, strFilter As String = "*.*", bolIncludeSubdirectories As Boolean, bolTriggerOnRelease As Boolean, intReconnectInterval As Integer = 5
    ''' <summary>
    ''' An untyped ArrayList of NotifyFilters values; the attribute lets XmlSerializer write and
    ''' read its items as that enum type. Each instance gets its own empty list at construction.
    ''' </summary>
    <XmlArrayItemAttribute(GetType(System.IO.NotifyFilters))> Public NotifyFilters As New ArrayList
    ''' <summary>
    ''' Same arrangement as NotifyFilters, holding WatcherChangeTypes values.
    ''' </summary>
    <XmlArrayItemAttribute(GetType(System.IO.WatcherChangeTypes))> Public ChangeTypes As New ArrayList
#Region " Path "
    Public Property Path() As String
        Get
            Return Me.strPath
        End Get
        Set(ByVal Value As String)
            Me.strPath = Value
        End Set
    End Property
#End Region
#Region " Trigger On Release "
    Public Property TriggerOnRelease() As Boolean
        Get
            Return Me.bolTriggerOnRelease
        End Get
        Set(ByVal Value As Boolean)
            Me.bolTriggerOnRelease = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#Region " File Name "
    Public Property Filter() As String
        Get
            Return Me.strFilter
        End Get
        Set(ByVal Value As String)
            Me.strFilter = Value
        End Set
    End Property
#End Region
#Region " Include Subdirectories "
    Public Property IncludeSubdirectories() As Boolean
        Get
            Return Me.bolIncludeSubdirectories
        End Get
        Set(ByVal Value As Boolean)
            Me.bolIncludeSubdirectories = Value
        End Set
    End Property
#End Region
#Region " Reconnect Interval "
    Public Property ReconnectInterval() As Integer
        Get
            Return Me.intReconnectInterval
        End Get
        Set(ByVal Value As Integer)
            Me.intReconnectInterval = Value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' MemberwiseClone copies every field value as it is, so fields added later need no change
    ''' here; the two lists are then copied, so the copy's filters are its own.
    ''' </summary>
    Public Function CloneType() As FileEventClass
        Dim o As FileEventClass = CType(Me.MemberwiseClone, FileEventClass)
        o.NotifyFilters = CType(Me.NotifyFilters.Clone, ArrayList)
        o.ChangeTypes = CType(Me.ChangeTypes.Clone, ArrayList)
        Return o
    End Function
End Class
#End Region
#Region " Process Event "
''' <summary>
''' Settings for watching a named process, for a start or a stop as WatchType says (start by
''' default), with machine ".", an empty credential and an interval of 60.
''' </summary>
<Serializable()> Public Class ProcessEventClass : Implements ICloneable
#Region " Properties "
    Private strProcessName As String = String.Empty
    Public WatchType As WatchT = WatchT.ProcessStart
    Private strMachine As String = ".", strNetworkCredential As String = String.Empty
    Private intInterval As Integer = 60
#Region " WatchType "
    Public Enum WatchT
        ProcessStart
        ProcessStop
    End Enum
#End Region
#Region " Process Name "
    Public Property ProcessName() As String
        Get
            Return Me.strProcessName
        End Get
        Set(ByVal Value As String)
            Me.strProcessName = Value
        End Set
    End Property
#End Region
#Region " Machine "
    Public Property Machine() As String
        Get
            Return Me.strMachine
        End Get
        Set(ByVal Value As String)
            Me.strMachine = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#Region " Interval  "
    Public Property Interval() As Integer
        Get
            Return Me.intInterval
        End Get
        Set(ByVal Value As Integer)
            Me.intInterval = Value
        End Set
    End Property
#End Region
#End Region

    Public Function CloneType() As ProcessEventClass
        Return CType(Me.Clone, ProcessEventClass)
    End Function
    ''' <summary>
    ''' Copies the five settings onto a new instance; any field added later must be copied here too.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New ProcessEventClass
        o.Interval = Me.Interval
        o.Machine = Me.Machine
        o.NetworkCredential = Me.NetworkCredential
        o.ProcessName = Me.ProcessName
        o.WatchType = Me.WatchType
        Return o
    End Function
End Class
#End Region
#Region " Registry Event "
''' <summary>
''' Settings for a registry event: hive, key path, value name, change kind, machine, credential and
''' interval. HiveType and RegistryChangeType have no initializer, so a new instance holds their
''' first members, HKEY_CLASSES_ROOT and RegistryKeyChange. strKeyPath and strValueName start as
''' Nothing.
''' </summary>
<Serializable()> Public Class RegistryEventClass : Implements ICloneable
#Region " Properties "
    Private strKeyPath As String, strValueName As String, intInterval As Integer = 60, strMachine As String = "."
    Public HiveType As HiveT, RegistryChangeType As RegistryChangeT
    Private strNetworkCredential As String = String.Empty
#Region " Key Path "
    Public Property KeyPath() As String
        Get
            Return Me.strKeyPath
        End Get
        Set(ByVal Value As String)
            Me.strKeyPath = Value
        End Set
    End Property
#End Region
#Region " Value Name "
    ''' <summary>
    ''' Backed by strValueName. Inside Set, the name Value refers to the parameter, not the
    ''' property.
    ''' </summary>
    Public Property Value() As String
        Get
            Return Me.strValueName
        End Get
        Set(ByVal Value As String)
            Me.strValueName = Value
        End Set
    End Property
#End Region
#Region " Machine "
    Public Property Machine() As String
        Get
            Return Me.strMachine
        End Get
        Set(ByVal Value As String)
            Me.strMachine = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#Region " Interval  "
    Public Property Interval() As Integer
        Get
            Return Me.intInterval
        End Get
        Set(ByVal Value As Integer)
            Me.intInterval = Value
        End Set
    End Property
#End Region
#End Region
#Region " Enums "
    ''' <summary>
    ''' Member order sets the numbers, HKEY_CLASSES_ROOT being 0 and HKEY_CURRENT_CONFIG 4.
    ''' </summary>
    Public Enum HiveT
        HKEY_CLASSES_ROOT
        HKEY_CURRENT_USER
        HKEY_LOCAL_MACHINE
        HKEY_USERS
        HKEY_CURRENT_CONFIG
    End Enum
    Public Enum RegistryChangeT
        RegistryKeyChange
        RegistryTreeChange
        RegistryValueChange
    End Enum
#End Region

    Public Function CloneType() As RegistryEventClass
        Return CType(Me.Clone, RegistryEventClass)
    End Function
    ''' <summary>
    ''' Copies all seven settings field by field onto a new instance.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New RegistryEventClass
        o.Interval = Me.Interval
        o.HiveType = Me.HiveType
        o.KeyPath = Me.KeyPath
        o.Machine = Me.Machine
        o.NetworkCredential = Me.NetworkCredential
        o.RegistryChangeType = Me.RegistryChangeType
        o.Value = Me.Value
        Return o
    End Function
End Class
#End Region
#Region " Service Event "
''' <summary>
''' Settings for a service event: machine, credential, interval of 60, service name and a list of
''' ServiceControllerStatus values.
''' </summary>
<Serializable()> Public Class ServiceEventClass : Implements ICloneable
#Region " Properties "
    ''' <summary>
    ''' strMachine has no initializer here because the constructor gives it "."; strServiceName
    ''' starts as Nothing.
    ''' </summary>
    Private strMachine As String, strNetworkCredential As String = String.Empty, intInterval As Integer = 60, strServiceName As String
    <XmlArrayItemAttribute(GetType(System.ServiceProcess.ServiceControllerStatus))> Public ServiceStatusArray As New ArrayList
#Region " Machine "
    Public Property Machine() As String
        Get
            Return Me.strMachine
        End Get
        Set(ByVal Value As String)
            Me.strMachine = Value
        End Set
    End Property
#End Region
#Region " Network Credential "
    Public Property NetworkCredential() As String
        Get
            Return Me.strNetworkCredential
        End Get
        Set(ByVal Value As String)
            Me.strNetworkCredential = Value
        End Set
    End Property
#End Region
#Region " Interval  "
    Public Property Interval() As Integer
        Get
            Return Me.intInterval
        End Get
        Set(ByVal Value As Integer)
            Me.intInterval = Value
        End Set
    End Property
#End Region
#Region " Service Name "
    Public Property ServiceName() As String
        Get
            Return Me.strServiceName
        End Get
        Set(ByVal Value As String)
            Me.strServiceName = Value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Sets Machine to "." through the property, the same default the sibling classes set in their
    ''' field initializers.
    ''' </summary>
    Public Sub New()
        Me.Machine = "."
    End Sub
    Public Function CloneType() As ServiceEventClass
        Return CType(Me.Clone, ServiceEventClass)
    End Function
    ''' <summary>
    ''' New runs the constructor first, and then Machine is overwritten with the source value. The
    ''' status list is copied with ArrayList.Clone, so adding or removing statuses on the copy
    ''' leaves the source list unchanged.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New ServiceEventClass
        o.Interval = Me.Interval
        o.Machine = Me.Machine
        o.NetworkCredential = Me.NetworkCredential
        o.ServiceName = Me.ServiceName
        o.ServiceStatusArray = CType(Me.ServiceStatusArray.Clone, ArrayList)
        Return o
    End Function
End Class
#End Region
#Region " VisualCron Event "
''' <summary>
''' Settings naming a job by its JobId string, with flags for started and completed; JobId starts
''' empty and both flags start False.
''' </summary>
<Serializable()> Public Class VisualCronEventClass : Implements ICloneable
#Region " Properties "
    Private strJobId As String = "", bolWhenStarted As Boolean, bolWhenCompleted As Boolean
#Region " Jobs "
    Public Property JobId() As String
        Get
            Return Me.strJobId
        End Get
        Set(ByVal Value As String)
            Me.strJobId = Value
        End Set
    End Property
#End Region
#Region " When Started "
    Public Property WhenStarted() As Boolean
        Get
            Return Me.bolWhenStarted
        End Get
        Set(ByVal Value As Boolean)
            Me.bolWhenStarted = Value
        End Set
    End Property
#End Region
#Region " When Completed "
    Public Property WhenCompleted() As Boolean
        Get
            Return Me.bolWhenCompleted
        End Get
        Set(ByVal Value As Boolean)
            Me.bolWhenCompleted = Value
        End Set
    End Property
#End Region
#End Region

    Public Function CloneType() As VisualCronEventClass
        Return CType(Me.Clone, VisualCronEventClass)
    End Function
    ''' <summary>
    ''' Copies the three fields onto a new instance.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New VisualCronEventClass
        o.JobId = Me.JobId
        o.WhenStarted = Me.WhenStarted
        o.WhenCompleted = Me.WhenCompleted
        Return o
    End Function
End Class
#End Region

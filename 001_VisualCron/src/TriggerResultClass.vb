#Region " Core Classes "

''' <summary>
''' Details of what fired a trigger. None of the per-source fields is created here, so each stays
''' Nothing until set.
''' </summary>
<Serializable()> _
Public Class TriggerResultClass

#Region " Member Variables "

    ''' <summary>
    ''' strId starts as Nothing, and the Id property hands back whatever was last assigned. An empty
    ''' or Nothing Id is accepted as it stands.
    ''' </summary>
    Private strId As String
    ''' <summary>
    ''' LastRun is Date.MinValue until set.
    ''' </summary>
    Private dteLastRun As Date

    ''' <summary>
    ''' Each field holds details for one kind of source; reading a member of a field that was never
    ''' set throws NullReferenceException.
    ''' </summary>
    Public Service As ServiceTriggerResultClass
    ''' <summary>
    ''' There are six per-source fields in all. None of them has the type
    ''' IntervalTimeTriggerResultClass or CustomTimeTriggerResultClass, so a result object cannot
    ''' carry those two types. Because the class is marked Serializable, every field type must be
    ''' serializable too. Each of the six types is marked that way, and a field that is still
    ''' Nothing serializes as a null reference.
    ''' </summary>
    Public VisualCron As VisualCronTriggerResultClass
    Public File As FileTriggerResultClass
    Public Process As ProcessTriggerResultClass
    Public Registry As RegistryTriggerResultClass
    Public EventLog As EventLogTriggerResultClass

#End Region


    ''' <summary>
    ''' Id stores the string without trimming, checking or comparing it to anything else, so two
    ''' results can share the same Id.
    ''' </summary>
    Public Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(ByVal Value As String)
            Me.strId = Value
        End Set
    End Property

    ''' <summary>
    ''' LastRun keeps the Date exactly as passed, including its Kind. No range check stops a value
    ''' earlier than Generated or CreationDate.
    ''' </summary>
    Public Property LastRun() As Date
        Get
            Return Me.dteLastRun
        End Get
        Set(ByVal Value As Date)
            Me.dteLastRun = Value
        End Set
    End Property

End Class


''' <summary>
''' Holder for one event log entry; every value is stored exactly as given, with no conversion or
''' check.
''' </summary>
<Serializable()> _
Public Class EventLogTriggerResultClass
    ''' <summary>
    ''' These fields hold default values until their properties are set: the Integer and Long fields
    ''' read 0 and the String fields read Nothing.
    ''' </summary>
    Private intCategory As Integer
    Private strComputerName As String
    Private intEventCode As Integer
    Private lngEventIdentifier As Long
    Private intEventType As Integer
    Private strLogFile As String
    Private strMessage As String
    Private intRecordNumber As Integer
    Private strSourceName As String
    ''' <summary>
    ''' The field is declared as DateTime but the Generated property uses Date. In Visual Basic
    ''' these are the same type, so no conversion takes place between them.
    ''' </summary>
    Private dteGenerated As DateTime
    ''' <summary>
    ''' strType is a free string kept apart from the Integer intEventType. Setting one does not
    ''' update the other, so the two can disagree.
    ''' </summary>
    Private strType As String
    Private strUser As String

    Public Property Category() As Integer
        Get
            Return Me.intCategory
        End Get
        Set(ByVal Value As Integer)
            Me.intCategory = Value
        End Set
    End Property

    Public Property ComputerName() As String
        Get
            Return Me.strComputerName
        End Get
        Set(ByVal Value As String)
            Me.strComputerName = Value
        End Set
    End Property

    Public Property EventCode() As Integer
        Get
            Return Me.intEventCode
        End Get
        Set(ByVal Value As Integer)
            Me.intEventCode = Value
        End Set
    End Property

    ''' <summary>
    ''' EventIdentifier is a Long while EventCode is an Integer; the two are set separately and
    ''' nothing here keeps them in step.
    ''' </summary>
    Public Property EventIdentifier() As Long
        Get
            Return Me.lngEventIdentifier
        End Get
        Set(ByVal Value As Long)
            Me.lngEventIdentifier = Value
        End Set
    End Property

    Public Property EventType() As Integer
        Get
            Return Me.intEventType
        End Get
        Set(ByVal Value As Integer)
            Me.intEventType = Value
        End Set
    End Property

    Public Property LogFile() As String
        Get
            Return Me.strLogFile
        End Get
        Set(ByVal Value As String)
            Me.strLogFile = Value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return Me.strMessage
        End Get
        Set(ByVal Value As String)
            Me.strMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' RecordNumber is an Integer while EventIdentifier is a Long. A record number larger than
    ''' Integer.MaxValue cannot be stored here, and the assignment fails before the setter runs.
    ''' </summary>
    Public Property RecordNumber() As Integer
        Get
            Return Me.intRecordNumber
        End Get
        Set(ByVal Value As Integer)
            Me.intRecordNumber = Value
        End Set
    End Property

    Public Property SourceName() As String
        Get
            Return Me.strSourceName
        End Get
        Set(ByVal Value As String)
            Me.strSourceName = Value
        End Set
    End Property

    Public Property Generated() As Date
        Get
            Return Me.dteGenerated
        End Get
        Set(ByVal Value As Date)
            Me.dteGenerated = Value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return Me.strType
        End Get
        Set(ByVal Value As String)
            Me.strType = Value
        End Set
    End Property

    Public Property User() As String
        Get
            Return Me.strUser
        End Get
        Set(ByVal Value As String)
            Me.strUser = Value
        End Set
    End Property

End Class

''' <summary>
''' File trigger details are held as independent strings. Nothing builds FullPath from Folder and
''' Name, so setting Folder to C:\in and Name to a.txt leaves FullPath at Nothing until it is set as
''' well.
''' </summary>
<Serializable()> _
Public Class FileTriggerResultClass
    Private strFolder As String
    Private strTriggerFolder As String
    Private strFileMask As String
    Private strName As String
    Private strFullPath As String
    ''' <summary>
    ''' Until set, typChangeType is 0, which matches no WatcherChangeTypes flag: Created is 1,
    ''' Deleted 2, Changed 4 and Renamed 8. An unset result therefore tests false against every flag
    ''' when checked with And.
    ''' </summary>
    Private typChangeType As System.IO.WatcherChangeTypes

    ''' <summary>
    ''' WatcherChangeTypes is a flags enum, so one value can combine several change kinds; test it
    ''' with And rather than with equality.
    ''' </summary>
    Public Property ChangeType() As System.IO.WatcherChangeTypes
        Get
            Return typChangeType
        End Get
        Set(ByVal Value As System.IO.WatcherChangeTypes)
            typChangeType = Value
        End Set
    End Property

    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(ByVal Value As String)
            strFolder = Value
        End Set
    End Property

    ''' <summary>
    ''' TriggerFolder and Folder are separate values with no link between them. Assigning one leaves
    ''' the other unchanged.
    ''' </summary>
    Public Property TriggerFolder() As String
        Get
            Return strTriggerFolder
        End Get
        Set(ByVal Value As String)
            strTriggerFolder = Value
        End Set
    End Property

    ''' <summary>
    ''' FileMask is stored as plain text. No wildcard pattern is parsed or matched against Name
    ''' here.
    ''' </summary>
    Public Property FileMask() As String
        Get
            Return strFileMask
        End Get
        Set(ByVal Value As String)
            strFileMask = Value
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

    Public Property FullPath() As String
        Get
            Return strFullPath
        End Get
        Set(ByVal Value As String)
            strFullPath = Value
        End Set
    End Property

End Class

''' <summary>
''' This class declares no members, so an instance carries no data and serializes with no fields.
''' </summary>
<Serializable()> _
Public Class IntervalTimeTriggerResultClass

End Class

''' <summary>
''' Like IntervalTimeTriggerResultClass, this class has no members. Any code that needs details from
''' it gets only the object's type.
''' </summary>
<Serializable()> _
Public Class CustomTimeTriggerResultClass

End Class

''' <summary>
''' Process details are four strings plus a creation date and an Integer process id. Every value is
''' stored unchanged.
''' </summary>
<Serializable()> _
Public Class ProcessTriggerResultClass
    Private strName As String
    Private strDescription As String
    Private strExecutablePath As String
    Private strCommandLine As String

    Private dteCreationDate As Date
    Private intProcessId As Integer

    ''' <summary>
    ''' With no access modifier a property in a class is Public, the same as ExecutablePath below.
    ''' </summary>
    Property Name() As String
        Get
            Return Me.strName
        End Get

        Set(ByVal Value As String)
            Me.strName = Value
        End Set
    End Property

    ''' <summary>
    ''' Description also has no access modifier, so it is Public in the same way as Name.
    ''' </summary>
    Property Description() As String
        Get
            Return Me.strDescription
        End Get

        Set(ByVal Value As String)
            Me.strDescription = Value
        End Set
    End Property

    Public Property ExecutablePath() As String
        Get
            Return Me.strExecutablePath
        End Get

        Set(ByVal Value As String)
            Me.strExecutablePath = Value
        End Set
    End Property

    ''' <summary>
    ''' CommandLine keeps the whole command line as one string. Nothing here splits it into the
    ''' executable and its arguments, or checks that it agrees with ExecutablePath.
    ''' </summary>
    Public Property CommandLine() As String
        Get
            Return Me.strCommandLine
        End Get

        Set(ByVal Value As String)
            Me.strCommandLine = Value
        End Set
    End Property

    ''' <summary>
    ''' CreationDate is Date.MinValue and ProcessId is 0 until set.
    ''' </summary>
    Public Property CreationDate() As Date
        Get
            Return Me.dteCreationDate
        End Get

        Set(ByVal Value As Date)
            Me.dteCreationDate = Value
        End Set
    End Property

    Public Property ProcessId() As Integer
        Get
            Return Me.intProcessId
        End Get

        Set(ByVal Value As Integer)
            Me.intProcessId = Value
        End Set
    End Property
End Class

''' <summary>
''' All four registry values are strings, including Hive. Numeric or binary registry data must be
''' turned into text before it is assigned to Value.
''' </summary>
<Serializable()> _
Public Class RegistryTriggerResultClass
    Private strHive As String
    Private strKeyPath As String
    Private strValueName As String
    Private strValue As String

    Public Property Hive() As String
        Get
            Return Me.strHive
        End Get
        Set(ByVal Value As String)
            Me.strHive = Value
        End Set
    End Property

    Public Property KeyPath() As String
        Get
            Return Me.strKeyPath
        End Get
        Set(ByVal Value As String)
            Me.strKeyPath = Value
        End Set
    End Property

    Public Property ValueName() As String
        Get
            Return Me.strValueName
        End Get
        Set(ByVal Value As String)
            Me.strValueName = Value
        End Set
    End Property

    ''' <summary>
    ''' In this setter the parameter is also named Value. Inside the Set block that name refers to
    ''' the parameter, so Me.strValue = Value stores the incoming argument rather than reading the
    ''' property back.
    ''' </summary>
    Public Property Value() As String
        Get
            Return Me.strValue
        End Get
        Set(ByVal Value As String)
            Me.strValue = Value
        End Set
    End Property
End Class

''' <summary>
''' Service details combine names, paths, exit codes, a process id and two forms of status. Every
''' field is set independently through its own property.
''' </summary>
<Serializable()> _
Public Class ServiceTriggerResultClass
    Private strName As String
    Private strDisplayName As String
    Private strDescription As String
    Private strPathName As String
    Private intExitCode As Integer
    Private intServiceSpecificExitCode As Integer
    Private intProcessId As Integer
    ''' <summary>
    ''' typState starts at 0, but the ServiceControllerStatus members run from Stopped at 1 to
    ''' Paused at 7. An unset State therefore equals none of the named statuses.
    ''' </summary>
    Private typState As System.ServiceProcess.ServiceControllerStatus
    Private strStatus As String

    ''' <summary>
    ''' Name, DisplayName and Description are unrelated strings. Setting Name fills in neither of
    ''' the other two.
    ''' </summary>
    Public Property Name() As String
        Get
            Return Me.strName
        End Get
        Set(ByVal Value As String)
            Me.strName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.strDescription
        End Get
        Set(ByVal Value As String)
            Me.strDescription = Value
        End Set
    End Property

    Public Property DisplayName() As String
        Get
            Return Me.strDisplayName
        End Get
        Set(ByVal Value As String)
            Me.strDisplayName = Value
        End Set
    End Property

    ''' <summary>
    ''' PathName is stored as given. Nothing strips quotes or arguments, or compares it to a process
    ''' ExecutablePath.
    ''' </summary>
    Public Property PathName() As String
        Get
            Return Me.strPathName
        End Get
        Set(ByVal Value As String)
            Me.strPathName = Value
        End Set
    End Property

    ''' <summary>
    ''' ProcessId reads 0 until set. That value cannot be told apart from an explicit assignment of
    ''' 0.
    ''' </summary>
    Public Property ProcessId() As Integer
        Get
            Return Me.intProcessId
        End Get
        Set(ByVal Value As Integer)
            Me.intProcessId = Value
        End Set
    End Property

    ''' <summary>
    ''' ExitCode and ServiceSpecificExitCode are kept apart and both read 0 until set.
    ''' </summary>
    Public Property ExitCode() As Integer
        Get
            Return Me.intExitCode
        End Get
        Set(ByVal Value As Integer)
            Me.intExitCode = Value
        End Set
    End Property

    Public Property ServiceSpecificExitCode() As Integer
        Get
            Return Me.intServiceSpecificExitCode
        End Get
        Set(ByVal Value As Integer)
            Me.intServiceSpecificExitCode = Value
        End Set
    End Property

    ''' <summary>
    ''' State holds the enum value and Status a separate string; each is set on its own and nothing
    ''' here keeps them in agreement.
    ''' </summary>
    Public Property State() As System.ServiceProcess.ServiceControllerStatus
        Get
            Return Me.typState
        End Get
        Set(ByVal Value As System.ServiceProcess.ServiceControllerStatus)
            Me.typState = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return Me.strStatus
        End Get
        Set(ByVal Value As String)
            Me.strStatus = Value
        End Set
    End Property

End Class

''' <summary>
''' Holds only the JobId of the other job behind the firing event.
''' </summary>
<Serializable()> _
Public Class VisualCronTriggerResultClass
    ''' <summary>
    ''' strJobId is Nothing until set. It is kept as a string and never parsed, so any text is
    ''' accepted as a job id.
    ''' </summary>
    Private strJobId As String

    ''' <summary>
    ''' Set is declared before Get; the order has no effect.
    ''' </summary>
    Public Property JobId() As String
        Set(ByVal Value As String)
            Me.strJobId = Value
        End Set
        Get
            Return Me.strJobId
        End Get
    End Property

End Class

#End Region

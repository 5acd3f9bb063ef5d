' Wraps one request or reply as a single serializable envelope. MessageType names which payload
' field is meant, and every payload field starts as Nothing until assigned. Some payloads come
' singly, some as arrays and some as List(Of T), so a reader must use the form each field
' declares. SetId stamps the envelope with a fresh GUID string and also returns it.
Imports System.Collections.Generic

<Serializable()> _
Public Class MessageClass

    ''' <summary>
    ''' Stays Nothing until SetId runs, so a message that never calls it carries no Id.
    ''' </summary>
    Public Id As String = Nothing
    'Vilken message som förväntas
    Public MessageType As MType = MType.XMLCommand

    Public Certificate As CertificateClass
    Public Condition As ConditionClass
    Public ConditionDelete As ConditionDeleteClass
    Public ConditionSet As ConditionSetClass
    ''' <summary>
    ''' ConditionSetArray, NetworkDriveArray and PGPKeyRingArray are List(Of T), while the other
    ''' collection payloads are plain arrays. None is created here, so each is Nothing until
    ''' assigned.
    ''' </summary>
    Public ConditionSetArray As List(Of ConditionSetClass)
    Public ConditionSetDelete As ConditionSetDeleteClass
    Public EmailSetting As EmailSettingClass
    Public EIProgress As ExportImportProgressClass
    Public Connection As ConnectionClass
    Public ConnectionArray As ConnectionClass()
    Public Job As JobClass
    Public JobArray As JobClass()
    Public KillProcess As KillVCProcessClass
    Public Log As LogClass
    Public ArrayOfLog As LogClass()
    Public License As LicenseClass
    Public Login As LoginClass
    Public LoginResult As LoginResultClass
    Public LogInfo As LogInfoClass
    Public MessageBox As MessageBoxClass
    Public MessageRequest As MessageRequestClass
    Public NetworkCredential As NetworkCredentialClass
    Public NetworkDrive As NetworkDriveClass
    Public NetworkDriveArray As List(Of NetworkDriveClass)
    Public NetworkDriveDelete As NetworkDriveDeleteClass
    Public Notification As NotificationClass
    Public NotificationArray As NotificationClass()
    Public PGPKeyRing As PGPKeyRingClass
    Public PGPKeyRingArray As List(Of PGPKeyRingClass)
    Public PGPKeyRingDelete As PGPKeyRingDeleteClass
    Public Ping As PingClass
    Public Processes As ProcessesClass
    Public SecUser As SecUserClass
    Public SecUsers As SecUserClass()
    Public ServerSettings As ServerSettingsClass
    Public JobStats As JobStatsClass
    Public Task As TaskClass
    Public TaskDelete As TaskDeleteClass
    Public TaskRun As TaskRunClass
    Public TaskState As TaskStateClass
    Public TaskStats As TaskStatsClass
    Public TestEmail As TestEmailClass
    Public TimeException As TimeExceptionClass
    Public TimeExceptionCollection As TimeExceptionCollectionClass
    Public TimeExceptionCollectionArray As TimeExceptionCollectionClass()
    Public Trigger As TriggerClass
    Public TriggerExpiration As TriggerExpirationClass
    Public TriggerResult As TriggerResultClass
    Public VCJobProcess As VCJobProcessClass
    Public VCJobProcessArray As VCJobProcessClass()
    Public VCTaskProcess As VCTaskProcessClass
    Public VCTaskProcessArray As VCTaskProcessClass()
    Public XMLCommand As XMLCommandClass

#Region "Methods"
    ''' <summary>
    ''' Overwrites any existing Id with a new GUID string and returns that same value, so each call
    ''' gives the message a different Id.
    ''' </summary>
    Public Function SetId() As String
        Id = Guid.NewGuid().ToString()
        Return Id
    End Function
#End Region

#Region "Enums"
    ''' <summary>
    ''' Values follow declaration order: ArrayOfLog is 0, and XMLCommand, the default for
    ''' MessageType, is 50. Inserting a member anywhere but the end shifts every later value, which
    ''' changes any stored or transmitted numeric form.
    ''' </summary>
    Public Enum MType

        ArrayOfLog
        Certificate
        Condition
        ConditionDelete
        ConditionSet
        ConditionSetArray
        ConditionSetDelete
        EIProgress
        Connection
        ConnectionArray
        Log
        Login
        Job
        JobArray
        JobStats
        KillProcess
        License
        LoginResult
        LogInfo
        MessageBox
        NetworkCredential
        Notification
        NotificationArray
        PGPKeyRing
        PGPKeyRingArray
        PGPKeyRingDelete
        Ping
        Processes
        MessageRequest
        NetworkDrive
        NetworkDriveArray
        NetworkDriveDelete
        SecUser
        SecUsers
        ServerSettings
        Task
        TaskDelete
        TaskRun
        TaskState
        TaskStats
        TestEmail
        TimeException
        TimeExceptionCollection
        TimeExceptionCollectionArray
        TriggerExpiration
        TriggerResult
        VCJobProcess
        VCJobProcessArray
        VCTaskProcess
        VCTaskProcessArray
        XMLCommand

    End Enum
#End Region
End Class

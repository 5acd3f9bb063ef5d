' Holds the settings of one schedule trigger: its identifier, owning job, description, active
' flag, first-run and expiry settings, an optional timeout span, and an event or time definition
' chosen by TriggerType. Clone builds a new instance field by field through the public properties
' and copies Id as well, so the copy keeps the source's identifier. TEvent and TTime are copied
' through their own CloneType, and only when they are set. Result is not copied.
Imports System
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.ServiceProcess

#Region " Core Classes "

<Serializable()> _
Public Class TriggerClass
    Implements ICloneable

    ''' <summary>
    ''' Each new instance gets a fresh GUID string. Clone overwrites it with the source Id.
    ''' </summary>
    Private strId As String = System.Guid.NewGuid.ToString
    Private strJobId As String
    Private strDescription As String
    Private bolActive As Boolean = True
    ''' <summary>
    ''' FirstRun and ExpirationDate both default to the local time at the moment the instance is
    ''' built.
    ''' </summary>
    Private dteFirstRun As Date = Date.Now
    Private dteExpirationDate As Date = Date.Now
    Private bolExpirationEnabled As Boolean


    ''' <summary>
    ''' These public fields default to Delete and DateTime. Clone copies both.
    ''' </summary>
    Public ExpireActionType As ExpireActionT = ExpireActionT.Delete

    Public ExpireType As ExpireT = ExpireT.DateTime

    ''' <summary>
    ''' Starts at 1 and has no range check, so zero or negative counts are stored as given.
    ''' </summary>
    Private intTimesUntilExpire As Integer = 1

    Private bolUseTimeOut As Boolean = False

    ''' <summary>
    ''' Until it is set, TimeOutTime holds Date.MaxValue, the latest representable date.
    ''' </summary>
    Private dteTimeOutTime As Date = Date.MaxValue
    ''' <summary>
    ''' The timeout span is kept as three separate integers with no normalisation, so a value such
    ''' as 90 minutes stays 90 rather than becoming 1 hour 30.
    ''' </summary>
    Private intTimeOutHours As Integer
    Private intTimeOutMinutes As Integer
    Private intTimeOutSeconds As Integer

    ''' <summary>
    ''' Clone does not copy Result, so a cloned trigger starts with Result set to Nothing.
    ''' </summary>
    Public Result As TriggerResultClass

    ''' <summary>
    ''' TriggerType is left uninitialised, so it defaults to TimeType, the first member with value
    ''' 0.
    ''' </summary>
    Public TriggerType As TriggerT
    Public TEvent As EventClass
    Public TTime As TimeClass

    Enum ExpireActionT
        Inactivate
        Delete
    End Enum

    Enum ExpireT
        Times
        DateTime
    End Enum

    Enum TimeOutActionT
        FireTrigger
        ResetCounter
    End Enum

    Enum TriggerT
        TimeType
        EventType
    End Enum


    ''' <summary>
    ''' Gives a typed copy by casting the Object returned by Clone.
    ''' </summary>
    Function CloneType() As TriggerClass
        Return CType(Clone, TriggerClass)
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' The new instance generates its own GUID in its field initialiser. The Id assignment
        ' below then replaces it.
        Dim objTrigger As New TriggerClass
        objTrigger.Active = Me.Active
        objTrigger.Description = Me.Description
        objTrigger.ExpirationDate = Me.ExpirationDate
        objTrigger.ExpirationEnabled = Me.ExpirationEnabled
        objTrigger.ExpireActionType = Me.ExpireActionType
        objTrigger.ExpireType = Me.ExpireType
        objTrigger.FirstRun = Me.FirstRun
        objTrigger.Id = Me.Id
        objTrigger.JobId = Me.JobId
        ' TEvent is copied only when it is set. If it is Nothing, the copy keeps Nothing rather
        ' than failing on the CloneType call.
        If Not TEvent Is Nothing Then objTrigger.TEvent = Me.TEvent.CloneType
        objTrigger.TriggerType = Me.TriggerType
        ' TTime gets the same guard, so a trigger with only one definition clones without error.
        If Not TTime Is Nothing Then objTrigger.TTime = Me.TTime.CloneType
        objTrigger.TimesUntilExpire = Me.TimesUntilExpire
        ' TimeOutTime is copied along with the three span parts, so a clone carries the same
        ' timeout state as its source.
        objTrigger.TimeOutTime = Me.TimeOutTime
        objTrigger.UseTimeOut = Me.UseTimeOut
        objTrigger.TimeOutHours = Me.TimeOutHours
        objTrigger.TimeOutMinutes = Me.TimeOutMinutes
        objTrigger.TimeOutSeconds = Me.TimeOutSeconds
        Return objTrigger
    End Function


    Public Property Id() As String
        Get
            Return Me.strId
        End Get
        Set(ByVal Value As String)
            Me.strId = Value
        End Set
    End Property

    Public Property JobId() As String
        Get
            Return Me.strJobId
        End Get
        Set(ByVal Value As String)
            Me.strJobId = Value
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

    Public Property Active() As Boolean
        Get
            Return Me.bolActive
        End Get
        Set(ByVal Value As Boolean)
            Me.bolActive = Value
        End Set
    End Property

    Public Property FirstRun() As Date
        Get
            Return Me.dteFirstRun
        End Get
        Set(ByVal Value As Date)
            Me.dteFirstRun = Value
        End Set
    End Property

    Public Property ExpirationEnabled() As Boolean
        Get
            Return Me.bolExpirationEnabled
        End Get
        Set(ByVal Value As Boolean)
            Me.bolExpirationEnabled = Value
        End Set
    End Property

    Public Property ExpirationDate() As Date
        Get
            Return Me.dteExpirationDate
        End Get
        Set(ByVal Value As Date)
            Me.dteExpirationDate = Value
        End Set
    End Property

    Public Property TimesUntilExpire() As Integer
        Get
            Return Me.intTimesUntilExpire
        End Get
        Set(ByVal Value As Integer)
            Me.intTimesUntilExpire = Value
        End Set
    End Property

    Public Property UseTimeOut() As Boolean
        Get
            Return Me.bolUseTimeOut
        End Get
        Set(ByVal Value As Boolean)
            Me.bolUseTimeOut = Value
        End Set
    End Property

    Public Property TimeOutHours() As Integer
        Get
            Return Me.intTimeOutHours
        End Get
        Set(ByVal Value As Integer)
            Me.intTimeOutHours = Value
        End Set
    End Property


    Public Property TimeOutMinutes() As Integer
        Get
            Return Me.intTimeOutMinutes
        End Get
        Set(ByVal Value As Integer)
            Me.intTimeOutMinutes = Value
        End Set
    End Property

    Public Property TimeOutSeconds() As Integer
        Get
            Return Me.intTimeOutSeconds
        End Get
        Set(ByVal Value As Integer)
            Me.intTimeOutSeconds = Value
        End Set
    End Property


    Public Property TimeOutTime() As Date
        Get
            Return Me.dteTimeOutTime
        End Get
        Set(ByVal Value As Date)
            Me.dteTimeOutTime = Value
        End Set
    End Property

End Class

#End Region

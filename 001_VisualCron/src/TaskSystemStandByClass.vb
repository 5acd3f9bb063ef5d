Option Strict On
''' <summary>
''' Every field is a string, Boolean, Integer, Date or enum, so the shallow Clone gives a copy that
''' shares nothing mutable with its source.
''' </summary>
<System.Serializable()> _
Public Class TaskSystemStandByClass
    Implements ICloneable

    Private strCredential As String = ""
    ''' <summary>
    ''' Gets or sets the credential to impersonate with.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal value As String)
            strCredential = value
        End Set
    End Property

    Private strHostName As String = ""
    ''' <summary>
    ''' Gets or sets the host.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HostName() As String
        Get
            Return strHostName
        End Get
        Set(ByVal value As String)
            strHostName = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True, so a new stand by task is forced unless this is turned off.
    ''' </summary>
    Private bolForce As Boolean = True
    ''' <summary>
    ''' Gets or sets if the stand by should be forced.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Force() As Boolean
        Get
            Return bolForce
        End Get
        Set(ByVal value As Boolean)
            bolForce = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False. The hour, minute, second and WakeUpAt fields keep their values whether or not
    ''' this is set.
    ''' </summary>
    Private bolWakeUp As Boolean = False
    ''' <summary>
    ''' Gets or sets if the stand by computer should WakeUp after a specific date/time.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WakeUp() As Boolean
        Get
            Return bolWakeUp
        End Get
        Set(ByVal value As Boolean)
            bolWakeUp = value
        End Set
    End Property

    ''' <summary>
    ''' The hour, minute and second fields accept any Integer, including negatives. Nothing here
    ''' checks a range or normalizes, so 90 minutes stays 90 rather than becoming 1 hour and 30
    ''' minutes.
    ''' </summary>
    Private intWakeUpAfterHours As Integer = 0
    ''' <summary>
    ''' Gets or sets computer should WakeUp after how many hours.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WakeUpAfterHours() As Integer
        Get
            Return intWakeUpAfterHours
        End Get
        Set(ByVal value As Integer)
            intWakeUpAfterHours = value
        End Set
    End Property

    Private intWakeUpAfterMinutes As Integer = 0
    ''' <summary>
    ''' Gets or sets computer should WakeUp after how many minutes.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WakeUpAfterMinutes() As Integer
        Get
            Return intWakeUpAfterMinutes
        End Get
        Set(ByVal value As Integer)
            intWakeUpAfterMinutes = value
        End Set
    End Property

    Private intWakeUpAfterSeconds As Integer = 0
    ''' <summary>
    ''' Gets or sets computer should WakeUp after how many seconds.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WakeUpAfterSeconds() As Integer
        Get
            Return intWakeUpAfterSeconds
        End Get
        Set(ByVal value As Integer)
            intWakeUpAfterSeconds = value
        End Set
    End Property

    ''' <summary>
    ''' Now is read when the instance is built, so a new object's wake time is its creation time,
    ''' which has already passed when a task runs later. Clone copies the value, so a clone keeps
    ''' its source's time.
    ''' </summary>
    Private dteWakeUpAt As Date = Now
    ''' <summary>
    ''' Gets or sets the date when the computer should WakeUp.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WakeUpAt() As Date
        Get
            Return dteWakeUpAt
        End Get
        Set(ByVal value As Date)
            dteWakeUpAt = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the scope for the action.
    ''' </summary>
    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    Public WakeUpType As EnumClass.WakeUpT = EnumClass.WakeUpT.AtDateTime

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

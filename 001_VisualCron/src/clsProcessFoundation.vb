' Holds two data classes for scheduling. EventProcessFoundationClass is a plain set of run state
' (a job and trigger reference, flags, a counter and a sleep time), given fixed starting values by
' its constructor. TimeClass describes when a time trigger fires. It has an interval mode with a
' value and day masks, and a specific mode that narrows years through seconds using All flags,
' between ranges and per-slot arrays. It also keeps a next run time. Option Strict On forbids
' implicit narrowing, which is why Clone results are cast with CType.
Option Strict On
Option Explicit On 

#Region " Start Process Foundation "
''' <summary>
''' Has no Serializable attribute and no Clone, unlike TimeClass; its public fields are read and
''' changed directly.
''' </summary>
Public Class EventProcessFoundationClass
    Public Job As JobClass, Trigger As TriggerClass, Active As Boolean, HasEnded As Boolean, Counter As Integer, SleepTime As Integer
    ''' <summary>
    ''' Job and Trigger start as Nothing and must be checked before use. Active starts True,
    ''' HasEnded False, Counter 0 and SleepTime 100.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.Job = Nothing
        Me.Trigger = Nothing
        Me.Active = True
        Me.HasEnded = False
        Me.Counter = 0
        Me.SleepTime = 100
    End Sub
End Class
#End Region
<Serializable()> Public Class TimeClass : Implements ICloneable
#Region " Properties "
    'interval
    Private bolIntervalDays(30) As Boolean, bolIntervalWeekDays(6) As Boolean
    ''' <summary>
    ''' TimeTriggerType chooses between Interval and Custom, and the other three selectors refine
    ''' that choice; all four get their starting values in the constructor.
    ''' </summary>
    Public TimeTriggerType As TimeTriggerT, IntervalType As IntervalT, SpecificType As SpecificT, FirstLastType As FirstLastT
    ''' <summary>
    ''' IntervalValue starts at 1 and FirstLastWeekDay at Monday; neither is range checked.
    ''' </summary>
    Public IntervalValue As Integer, FirstLastWeekDay As DayOfWeek
    ''' <summary>
    ''' Has no initializer, so it holds Date's default of midnight on 1 January of year 1 until set.
    ''' </summary>
    Public InitDate As Date
    'specific
    Private bolAllYears As Boolean = True, bolYearIsBetween As Boolean
    Private intYearBetweenStart As Integer, intYearBetweenStop As Integer
    ''' <summary>
    ''' In VB the number in parentheses is the upper bound, so intYears holds 20 entries (0 to 19),
    ''' all 0 at first. Likewise the month mask has 12 entries, the day masks 31, the weekday masks
    ''' 7, hours 24, and minutes and seconds 60 each.
    ''' </summary>
    Private intYears(19) As Integer
    Private bolAllMonths As Boolean = True, bolMonthIsBetween As Boolean
    Private intMonthBetweenStart As Integer, intMonthBetweenStop As Integer
    Private bolMonths(11) As Boolean
    Private bolAllDays As Boolean = True, bolDayType As Boolean, bolDayIsBetween As Boolean
    Private intDayBetweenStart As Integer, intDayBetweenStop As Integer
    Private bolDays(30) As Boolean, bolWeekDays(6) As Boolean
    Private bolAllHours As Boolean = True, bolHourIsBetween As Boolean
    Private intHourBetweenStart As Integer, intHourBetweenStop As Integer
    Private bolHours(23) As Boolean
    Private bolAllMinutes As Boolean = True, bolMinuteIsBetween As Boolean
    Private intMinuteBetweenStart As Integer, intMinuteBetweenStop As Integer
    Private bolMinutes(59) As Boolean
    ''' <summary>
    ''' AllSeconds is the only All flag that starts False. Together with the constructor setting
    ''' Seconds(0), a new instance selects only second index 0, while years through minutes stay on
    ''' All.
    ''' </summary>
    Private bolAllSeconds As Boolean, bolSeconds(59) As Boolean
    Private bolSecondIsBetween As Boolean
    Private intSecondBetweenStart As Integer, intSecondBetweenStop As Integer
    'system
    Private dteNextRun As DateTime
#Region " Days Of Intervals "
    ''' <summary>
    ''' The getter hands out the live array, so writing an element of the returned array changes
    ''' this object. The setter stores the caller's array as it is, with no length check. The other
    ''' array properties work the same way.
    ''' </summary>
    Public Property IntervalDays() As Boolean()
        Get
            Return Me.bolIntervalDays
        End Get
        Set(ByVal Value As Boolean())
            Me.bolIntervalDays = Value
        End Set
    End Property
    Public Property IntervalWeekDays() As Boolean()
        Get
            Return Me.bolIntervalWeekDays
        End Get
        Set(ByVal Value As Boolean())
            Me.bolIntervalWeekDays = Value
        End Set
    End Property
#End Region
#Region " Specific "
    Public Property AllYears() As Boolean
        Get
            Return Me.bolAllYears
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllYears = Value
        End Set
    End Property
    Public Property YearIsBetween() As Boolean
        Get
            Return Me.bolYearIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolYearIsBetween = Value
        End Set
    End Property
    Public Property AllMonths() As Boolean
        Get
            Return Me.bolAllMonths
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllMonths = Value
        End Set
    End Property
#End Region
#Region " Specific - Year "
    Public Property YearBetweenStart() As Integer
        Get
            Return Me.intYearBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intYearBetweenStart = Value
        End Set
    End Property
    Public Property YearBetweenStop() As Integer
        Get
            Return Me.intYearBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intYearBetweenStop = Value
        End Set
    End Property

    ''' <summary>
    ''' An Integer array of 20 slots, all 0 until set, instead of a flag mask like the other units.
    ''' </summary>
    Public Property Years() As Integer()
        Get
            Return Me.intYears
        End Get
        Set(ByVal Value As Integer())
            Me.intYears = Value
        End Set
    End Property
#End Region
#Region " Specific - Month "
    Public Property MonthsIsBetween() As Boolean
        Get
            Return Me.bolMonthIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolMonthIsBetween = Value
        End Set
    End Property
    Public Property MonthBetweenStart() As Integer
        Get
            Return Me.intMonthBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intMonthBetweenStart = Value
        End Set
    End Property
    Public Property MonthBetweenStop() As Integer
        Get
            Return Me.intMonthBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intMonthBetweenStop = Value
        End Set
    End Property
    Public Property Months() As Boolean()
        Get
            Return Me.bolMonths
        End Get
        Set(ByVal Value As Boolean())
            Me.bolMonths = Value
        End Set
    End Property
#End Region
#Region " Specific - Day "
    Public Property AllDays() As Boolean
        Get
            Return Me.bolAllDays
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllDays = Value
        End Set
    End Property
    Public Property DayType() As Boolean
        Get
            Return Me.bolDayType
        End Get
        Set(ByVal Value As Boolean)
            Me.bolDayType = Value
        End Set
    End Property
    Public Property DaysIsBetween() As Boolean
        Get
            Return Me.bolDayIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolDayIsBetween = Value
        End Set
    End Property
    Public Property DayBetweenStart() As Integer
        Get
            Return Me.intDayBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intDayBetweenStart = Value
        End Set
    End Property
    Public Property DayBetweenStop() As Integer
        Get
            Return Me.intDayBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intDayBetweenStop = Value
        End Set
    End Property
    Public Property Days() As Boolean()
        Get
            Return Me.bolDays
        End Get
        Set(ByVal Value As Boolean())
            Me.bolDays = Value
        End Set
    End Property
#End Region
#Region " Specific - Hour "
    Public Property AllHours() As Boolean
        Get
            Return Me.bolAllHours
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllHours = Value
        End Set
    End Property
    Public Property HoursIsBetween() As Boolean
        Get
            Return Me.bolHourIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolHourIsBetween = Value
        End Set
    End Property
    Public Property HourBetweenStart() As Integer
        Get
            Return Me.intHourBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intHourBetweenStart = Value
        End Set
    End Property
    Public Property HourBetweenStop() As Integer
        Get
            Return Me.intHourBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intHourBetweenStop = Value
        End Set
    End Property
    Public Property Hours() As Boolean()
        Get
            Return Me.bolHours
        End Get
        Set(ByVal Value As Boolean())
            Me.bolHours = Value
        End Set
    End Property
#End Region
#Region " Specific - Minutes "
    Public Property AllMinutes() As Boolean
        Get
            Return Me.bolAllMinutes
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllMinutes = Value
        End Set
    End Property
    Public Property MinutesIsBetween() As Boolean
        Get
            Return Me.bolMinuteIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolMinuteIsBetween = Value
        End Set
    End Property
    Public Property MinuteBetweenStart() As Integer
        Get
            Return Me.intMinuteBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intMinuteBetweenStart = Value
        End Set
    End Property
    Public Property MinuteBetweenStop() As Integer
        Get
            Return Me.intMinuteBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intMinuteBetweenStop = Value
        End Set
    End Property
    Public Property Minutes() As Boolean()
        Get
            Return Me.bolMinutes
        End Get
        Set(ByVal Value As Boolean())
            Me.bolMinutes = Value
        End Set
    End Property
#End Region
#Region " Specific - Seconds "
    Public Property AllSeconds() As Boolean
        Get
            Return Me.bolAllSeconds
        End Get
        Set(ByVal Value As Boolean)
            Me.bolAllSeconds = Value
        End Set
    End Property
    Public Property Seconds() As Boolean()
        Get
            Return Me.bolSeconds
        End Get
        Set(ByVal Value As Boolean())
            Me.bolSeconds = Value
        End Set
    End Property
    Public Property SecondsIsBetween() As Boolean
        Get
            Return Me.bolSecondIsBetween
        End Get
        Set(ByVal Value As Boolean)
            Me.bolSecondIsBetween = Value
        End Set
    End Property
    Public Property SecondBetweenStart() As Integer
        Get
            Return Me.intSecondBetweenStart
        End Get
        Set(ByVal Value As Integer)
            Me.intSecondBetweenStart = Value
        End Set
    End Property
    Public Property SecondBetweenStop() As Integer
        Get
            Return Me.intSecondBetweenStop
        End Get
        Set(ByVal Value As Integer)
            Me.intSecondBetweenStop = Value
        End Set
    End Property
#End Region
#Region " System "
    ''' <summary>
    ''' Backed by dteNextRun, which holds Date's default value until assigned.
    ''' </summary>
    Public Property DateNextExecution() As DateTime
        Get
            Return Me.dteNextRun
        End Get
        Set(ByVal Value As DateTime)
            Me.dteNextRun = Value
        End Set
    End Property
#End Region
#End Region
#Region " Enums "
    ''' <summary>
    ''' Member order sets the numbers: Custom is 0 and Interval 1; the constructor picks Interval.
    ''' </summary>
    Public Enum TimeTriggerT
        Custom
        Interval
    End Enum
    Public Enum IntervalT
        Daily
        Hourly
        Minutely
        Secondly
        SpecificDaysOfTheWeek
        SpecificDaysOfTheMonth
    End Enum
    Public Enum SpecificT
        Days
        LastDayOfTheMonth
        LastWorkDayOfTheMonth
        FirstLastWeekDay
    End Enum
    ''' <summary>
    ''' Numbered 0 to 4, from First through Fourth and then Last.
    ''' </summary>
    Public Enum FirstLastT
        First
        Second
        Third
        Fourth
        Last
    End Enum
#End Region
    ''' <summary>
    ''' Sets the selectors to Interval, Daily, Days and First, IntervalValue to 1 and the weekday to
    ''' Monday, then marks second 0. The arrays already exist from their declarations, so they are
    ''' filled with False or 0 apart from that one slot.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.TimeTriggerType = TimeTriggerT.Interval
        Me.IntervalType = IntervalT.Daily
        Me.SpecificType = SpecificT.Days
        Me.FirstLastType = FirstLastT.First
        Me.IntervalValue = 1
        Me.FirstLastWeekDay = DayOfWeek.Monday

        Me.bolSeconds(0) = True
    End Sub
    ''' <summary>
    ''' Typed wrapper over Clone that saves callers the cast Option Strict would otherwise require.
    ''' </summary>
    Public Function CloneType() As TimeClass
        Return CType(Me.Clone, TimeClass)
    End Function
    ''' <summary>
    ''' Starts from New TimeClass, so the constructor defaults, including Seconds(0), are in place
    ''' before each property is overwritten from the source. Each exposed array goes through
    ''' Array.Clone, giving the copy its own elements; for example, setting Hours(5) on the copy
    ''' leaves the source's Hours(5) unchanged.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim o As New TimeClass
        o.TimeTriggerType = Me.TimeTriggerType
        o.IntervalType = Me.IntervalType
        o.SpecificType = Me.SpecificType
        o.FirstLastType = Me.FirstLastType
        o.IntervalValue = Me.IntervalValue
        o.FirstLastWeekDay = Me.FirstLastWeekDay
        o.InitDate = Me.InitDate
        ' Array.Clone returns Object, and under Option Strict the CType back to Boolean() is
        ' required before the setter accepts it.
        o.IntervalDays = CType(Me.IntervalDays.Clone, Boolean())
        o.IntervalWeekDays = CType(Me.IntervalWeekDays.Clone, Boolean())
        o.AllDays = Me.AllDays
        o.AllHours = Me.AllHours
        o.AllMinutes = Me.AllMinutes
        o.AllMonths = Me.AllMonths
        o.AllSeconds = Me.AllSeconds
        o.AllYears = Me.AllYears
        o.DayBetweenStart = Me.DayBetweenStart
        o.DayBetweenStop = Me.DayBetweenStop
        ' The stored next run time is carried over as it is, not reset.
        o.DateNextExecution = Me.DateNextExecution
        o.Days = CType(Me.Days.Clone, Boolean())
        o.DaysIsBetween = Me.DaysIsBetween
        o.DayType = Me.DayType
        o.HourBetweenStart = Me.HourBetweenStart
        o.HourBetweenStop = Me.HourBetweenStop
        o.Hours = CType(Me.Hours.Clone, Boolean())
        o.HoursIsBetween = Me.HoursIsBetween
        o.MinuteBetweenStart = Me.MinuteBetweenStart
        o.MinuteBetweenStop = Me.MinuteBetweenStop
        o.Minutes = CType(Me.Minutes.Clone, Boolean())
        o.MinutesIsBetween = Me.MinutesIsBetween
        o.MonthBetweenStart = Me.MonthBetweenStart
        o.MonthBetweenStop = Me.MonthBetweenStop
        o.Months = CType(Me.Months.Clone, Boolean())
        o.MonthsIsBetween = Me.MonthsIsBetween
        o.SecondBetweenStart = Me.SecondBetweenStart
        o.SecondBetweenStop = Me.SecondBetweenStop
        o.Seconds = CType(Me.Seconds.Clone, Boolean())
        o.SecondsIsBetween = Me.SecondsIsBetween
        o.YearBetweenStart = Me.YearBetweenStart
        o.YearBetweenStop = Me.YearBetweenStop
        o.YearIsBetween = Me.YearIsBetween
        o.Years = CType(Me.Years.Clone, Integer())
        Return o
    End Function
End Class

' Stores one time exception as separate filters for years, months, days, hours, minutes and
' seconds. Each filter has an All flag, an IsBetween flag with start and stop integers, and an
' array. Years use an Integer array, while the other units use Boolean arrays with one slot per
' unit value. Every property reads or writes its backing field directly with no validation, so
' ranges, array lengths and the consistency between All, IsBetween and the arrays are left to
' callers. Clone builds a separate instance with its own array copies, and CollectionId is a plain
' string kept alongside Id.
Imports System.Data.Common
Imports System.ComponentModel
''' <summary>
''' The Description attribute from System.ComponentModel only supplies text for design-time tools
''' and has no effect on behaviour at run time.
''' </summary>
<Serializable(), Description("Time exception, member of collection")> Public Class TimeExceptionClass
	Implements ICloneable
	''' <summary>
	''' Name, Description, Id and CollectionId start as Nothing; unlike several sibling classes, no
	''' GUID is generated here.
	''' </summary>
	Private strName As String
	Private strDescription As String
	Private strId As String
	Private strCollectionId As String
	''' <summary>
	''' All the All flags start True for every unit, while the IsBetween flags start False and the
	''' Between bounds start at 0.
	''' </summary>
	Private bolAllYears As Boolean = True
	Private bolYearIsBetween As Boolean
	Private intYearBetweenStart As Integer
	Private intYearBetweenStop As Integer
	''' <summary>
	''' Dim intYears(19) gives 20 elements, indices 0 through 19, all 0, because Visual Basic takes
	''' the upper index rather than a count.
	''' </summary>
	Private intYears(19) As Integer

#Region "ICloneable"
	''' <summary>
	''' The scalar fields are copied one by one, and the Years, Months, Days, Hours, Minutes and
	''' Seconds arrays are copied too, so changing an element in one leaves the other alone.
	''' </summary>
	Public Shadows Function Clone() As Object Implements System.ICloneable.Clone
		' The new instance's default arrays are discarded as soon as the array properties are
		' assigned below.
		Dim timeException As New TimeExceptionClass()
		timeException.Name = Name
		timeException.Description = Description
		' Id and CollectionId are copied as they are, so the clone and the original carry the same
		' Id.
		timeException.Id = Id
		timeException.CollectionId = CollectionId
		timeException.AllDays = AllDays
		timeException.AllHours = AllHours
		timeException.AllMinutes = AllMinutes
		timeException.AllMonths = AllMonths
		timeException.AllSeconds = AllSeconds
		timeException.AllYears = AllYears
		timeException.DayBetweenStart = DayBetweenStart
		timeException.DayBetweenStop = DayBetweenStop
		' Clone is called on whatever array Days holds, so this method throws
		' NullReferenceException if Days, Hours, Minutes, Months, Seconds or Years was set to
		' Nothing.
		timeException.Days = CType(Days.Clone, Boolean())
		timeException.DaysIsBetween = DaysIsBetween
		timeException.DayType = DayType
		timeException.HourBetweenStart = HourBetweenStart
		timeException.HourBetweenStop = HourBetweenStop
		timeException.Hours = CType(Hours.Clone, Boolean())
		timeException.HoursIsBetween = HoursIsBetween
		timeException.MinuteBetweenStart = MinuteBetweenStart
		timeException.MinuteBetweenStop = MinuteBetweenStop
		timeException.Minutes = CType(Minutes.Clone, Boolean())
		timeException.MinutesIsBetween = MinutesIsBetween
		timeException.MonthBetweenStart = MonthBetweenStart
		timeException.MonthBetweenStop = MonthBetweenStop
		timeException.Months = CType(Months.Clone, Boolean())
		timeException.MonthsIsBetween = MonthsIsBetween
		timeException.SecondBetweenStart = SecondBetweenStart
		timeException.SecondBetweenStop = SecondBetweenStop
		timeException.Seconds = CType(Seconds.Clone, Boolean())
		timeException.SecondsIsBetween = SecondsIsBetween
		timeException.YearBetweenStart = YearBetweenStart
		timeException.YearBetweenStop = YearBetweenStop
		timeException.YearIsBetween = YearIsBetween
		' Years is cast to Integer() because it holds Integer elements; the other five arrays are
		' cast to Boolean().
		timeException.Years = CType(Years.Clone, Integer())

		Return timeException
	End Function
#End Region
    Public Property AllYears() As Boolean
        Get
            Return bolAllYears
        End Get
        Set(ByVal Value As Boolean)
            bolAllYears = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here makes YearIsBetween exclusive with AllYears, so both can be True at once.
    ''' </summary>
    Public Property YearIsBetween() As Boolean
        Get
            Return bolYearIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolYearIsBetween = Value
        End Set
    End Property

    ''' <summary>
    ''' Start and stop are not checked against each other, so a start of 9 and a stop of 3 is stored
    ''' unchanged; the same holds for every other Between pair.
    ''' </summary>
    Public Property YearBetweenStart() As Integer
        Get
            Return intYearBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intYearBetweenStart = Value
        End Set
    End Property

    Public Property YearBetweenStop() As Integer
        Get
            Return intYearBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intYearBetweenStop = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the stored array itself, so writing Years(0) = 5 through it changes
    ''' this object.
    ''' </summary>
    Public Property Years() As Integer()
        Get
            Return intYears
        End Get
        Set(ByVal Value As Integer())
            intYears = Value
        End Set
    End Property
    Private bolAllMonths As Boolean = True
    Private bolMonthIsBetween As Boolean
    Private intMonthBetweenStart As Integer
    Private intMonthBetweenStop As Integer
    ''' <summary>
    ''' bolMonths(11) gives 12 elements, indices 0 to 11, all False at first.
    ''' </summary>
    Private bolMonths(11) As Boolean

    Public Property AllMonths() As Boolean
        Get
            Return bolAllMonths
        End Get
        Set(ByVal Value As Boolean)
            bolAllMonths = Value
        End Set
    End Property
    ''' <summary>
    ''' The property is named MonthsIsBetween while its field is bolMonthIsBetween; DaysIsBetween,
    ''' HoursIsBetween, MinutesIsBetween and SecondsIsBetween follow the same plural-over-singular
    ''' pattern.
    ''' </summary>
    Public Property MonthsIsBetween() As Boolean
        Get
            Return bolMonthIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolMonthIsBetween = Value
        End Set
    End Property

    Public Property MonthBetweenStart() As Integer
        Get
            Return intMonthBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intMonthBetweenStart = Value
        End Set
    End Property

    Public Property MonthBetweenStop() As Integer
        Get
            Return intMonthBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intMonthBetweenStop = Value
        End Set
    End Property

    Public Property Months() As Boolean()
        Get
            Return bolMonths
        End Get
        Set(ByVal Value As Boolean())
            bolMonths = Value
        End Set
    End Property
    ''' <summary>
    ''' The day group adds DayType, a Boolean that this class only stores, next to the usual All
    ''' flag, IsBetween flag, bounds and array.
    ''' </summary>
    Private bolAllDays As Boolean = True
    Private bolDayType As Boolean
    Private bolDayIsBetween As Boolean
    Private intDayBetweenStart As Integer
    Private intDayBetweenStop As Integer
    ''' <summary>
    ''' bolDays(30) gives 31 elements, indices 0 to 30.
    ''' </summary>
    Private bolDays(30) As Boolean
    Private bolWeekDays(6) As Boolean

    Public Property AllDays() As Boolean
        Get
            Return bolAllDays
        End Get
        Set(ByVal Value As Boolean)
            bolAllDays = Value
        End Set
    End Property
    Public Property DayType() As Boolean
        Get
            Return bolDayType
        End Get
        Set(ByVal Value As Boolean)
            bolDayType = Value
        End Set
    End Property
    Public Property DaysIsBetween() As Boolean
        Get
            Return bolDayIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolDayIsBetween = Value
        End Set
    End Property

    Public Property DayBetweenStart() As Integer
        Get
            Return intDayBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intDayBetweenStart = Value
        End Set
    End Property

    Public Property DayBetweenStop() As Integer
        Get
            Return intDayBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intDayBetweenStop = Value
        End Set
    End Property

    ''' <summary>
    ''' Any length is accepted, so after assigning a 7-element array, code that indexes Days up to
    ''' 30 would fail with an index error.
    ''' </summary>
    Public Property Days() As Boolean()
        Get
            Return bolDays
        End Get
        Set(ByVal Value As Boolean())
            bolDays = Value
        End Set
    End Property
    Private bolAllHours As Boolean = True
    Private bolHourIsBetween As Boolean
    Private intHourBetweenStart As Integer
    Private intHourBetweenStop As Integer
    ''' <summary>
    ''' bolHours(23) gives 24 elements, indices 0 to 23.
    ''' </summary>
    Private bolHours(23) As Boolean

    Public Property AllHours() As Boolean
        Get
            Return bolAllHours
        End Get
        Set(ByVal Value As Boolean)
            bolAllHours = Value
        End Set
    End Property
    Public Property HoursIsBetween() As Boolean
        Get
            Return bolHourIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolHourIsBetween = Value
        End Set
    End Property

    Public Property HourBetweenStart() As Integer
        Get
            Return intHourBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intHourBetweenStart = Value
        End Set
    End Property

    Public Property HourBetweenStop() As Integer
        Get
            Return intHourBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intHourBetweenStop = Value
        End Set
    End Property

    Public Property Hours() As Boolean()
        Get
            Return bolHours
        End Get
        Set(ByVal Value As Boolean())
            bolHours = Value
        End Set
    End Property
    Private bolAllMinutes As Boolean = True
    Private bolMinuteIsBetween As Boolean
    Private intMinuteBetweenStart As Integer
    Private intMinuteBetweenStop As Integer
    ''' <summary>
    ''' bolMinutes(59) gives 60 elements, indices 0 to 59.
    ''' </summary>
    Private bolMinutes(59) As Boolean

    Public Property AllMinutes() As Boolean
        Get
            Return bolAllMinutes
        End Get
        Set(ByVal Value As Boolean)
            bolAllMinutes = Value
        End Set
    End Property
    Public Property MinutesIsBetween() As Boolean
        Get
            Return bolMinuteIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolMinuteIsBetween = Value
        End Set
    End Property

    Public Property MinuteBetweenStart() As Integer
        Get
            Return intMinuteBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intMinuteBetweenStart = Value
        End Set
    End Property

    Public Property MinuteBetweenStop() As Integer
        Get
            Return intMinuteBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intMinuteBetweenStop = Value
        End Set
    End Property

    Public Property Minutes() As Boolean()
        Get
            Return bolMinutes
        End Get
        Set(ByVal Value As Boolean())
            bolMinutes = Value
        End Set
    End Property

    Private bolAllSeconds As Boolean = True
    ''' <summary>
    ''' bolSeconds(59) gives 60 elements, indices 0 to 59; in this group the array is declared
    ''' before the IsBetween flag, which does not change behaviour.
    ''' </summary>
    Private bolSeconds(59) As Boolean
    Private bolSecondIsBetween As Boolean
    Private intSecondBetweenStart As Integer
    Private intSecondBetweenStop As Integer

    Public Property AllSeconds() As Boolean
        Get
            Return bolAllSeconds
        End Get
        Set(ByVal Value As Boolean)
            bolAllSeconds = Value
        End Set
    End Property

    Public Property Seconds() As Boolean()
        Get
            Return bolSeconds
        End Get
        Set(ByVal Value As Boolean())
            bolSeconds = Value
        End Set
    End Property
    Public Property SecondsIsBetween() As Boolean
        Get
            Return bolSecondIsBetween
        End Get
        Set(ByVal Value As Boolean)
            bolSecondIsBetween = Value
        End Set
    End Property

    Public Property SecondBetweenStart() As Integer
        Get
            Return intSecondBetweenStart
        End Get
        Set(ByVal Value As Integer)
            intSecondBetweenStart = Value
        End Set
    End Property

    Public Property SecondBetweenStop() As Integer
        Get
            Return intSecondBetweenStop
        End Get
        Set(ByVal Value As Integer)
            intSecondBetweenStop = Value
        End Set
    End Property

	Property Name() As String
		Get
			Return strName
		End Get
		Set(ByVal Value As String)
			strName = Value
		End Set
	End Property

	Property Description() As String
		Get
			Return strDescription
		End Get
		Set(ByVal Value As String)
			strDescription = Value
		End Set
	End Property

	''' <summary>
	''' Id has no default and is never generated here, so it stays Nothing until a caller sets it.
	''' </summary>
	Property Id() As String
		Get
			Return strId
		End Get
		Set(ByVal Value As String)
			strId = Value
		End Set
	End Property

	''' <summary>
	''' CollectionId is stored as given; this class does not check that any collection with that Id
	''' exists.
	''' </summary>
	Property CollectionId() As String
		Get
			Return strCollectionId
		End Get
		Set(ByVal Value As String)
			strCollectionId = Value
		End Set
	End Property

End Class

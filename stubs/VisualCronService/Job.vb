' Stand-in for the old version's service classes: one job of the old jobs.xml, with the fields the
' converter reads. The enum-valued settings hold the numbers of the new library's enums: LogonType
' 2 is WithProfile, KillType 2 is Kill, SendKeysType 1 is ApplicationTitle.
Public Class Job
    Public Id As String
    Public Name As String
    Public Description As String
    Public Active As Boolean
    Public NoExecutes As Long
    Public RunMissed As Boolean
    Public RunOnce As Boolean
    Public RunRandomValue As Integer
    Public UseRunRandomValue As Boolean
    Public Type As JobAPI.Types

    ' Schedule
    Public AllYears As Boolean = True, YearIsBetween As Boolean, YearBetweenStart As Integer, YearBetweenStop As Integer
    Public Years(19) As Integer
    Public AllMonths As Boolean = True, MonthsIsBetween As Boolean, MonthBetweenStart As Integer, MonthBetweenStop As Integer
    Public Months(11) As Boolean
    Public AllDays As Boolean = True, DayType As Boolean, DaysIsBetween As Boolean, DayBetweenStart As Integer, DayBetweenStop As Integer
    Public Days(30) As Boolean
    Public AllHours As Boolean = True, HoursIsBetween As Boolean, HourBetweenStart As Integer, HourBetweenStop As Integer
    Public Hours(23) As Boolean
    Public AllMinutes As Boolean = True, MinutesIsBetween As Boolean, MinuteBetweenStart As Integer, MinuteBetweenStop As Integer
    Public Minutes(59) As Boolean
    Public AllSeconds As Boolean, SecondsIsBetween As Boolean, SecondBetweenStart As Integer, SecondBetweenStop As Integer
    Public Seconds(59) As Boolean
    Public DateNextExecution As DateTime

    ' Command line
    Public CmdLine As String
    Public Arguments As String
    Public Priority As ProcessPriorityClass = ProcessPriorityClass.Normal
    Public UseWorkingDirectory As Boolean
    Public WorkingDirectory As String
    Public UseShellExecute As Boolean
    Public RunHidden As Boolean
    Public CheckIfRunning As Boolean
    Public JobProcessName As String
    Public UseKillAfterX As Boolean
    Public KillAfterX As Integer
    Public KillAfterXTimeType As JobAPI.TimeTypes
    Public UseCredentials As Boolean
    Public LogonType As Integer = 2
    Public UserName() As Byte
    Public PassWord() As Byte
    Public Domain As String = String.Empty

    ' HTTP
    Public HTTPMethod As String = "GET"
    Public HTTPURL As String
    Public HTTPParameters As String
    Public HTTPTimeOut As Integer = 600
    Public HTTPNetworkCredential As String = String.Empty

    ' Kill process
    Public KillType As Integer = 2
    Public ProcessToKill As String
    Public ProcessToKillCaseSensitive As Boolean

    ' Send keys
    Public SendKeysType As Integer = 1
    Public KeysToSend As String
    Public SendKeysCaseSensitive As Boolean
End Class

' Stand-in for the old version's service classes: the job types and time types that an old
' jobs.xml names.
Public Class JobAPI
    Public Enum Types
        CmdLine
        HTTP
        KillProcess
        Notification
        Service
        SendKeys
        WMI
    End Enum

    Public Enum TimeTypes
        Days
        Hours
        Minutes
        Seconds
    End Enum
End Class

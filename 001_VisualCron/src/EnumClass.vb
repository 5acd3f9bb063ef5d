''' <summary>
''' Groups five unrelated Integer enums under one serializable class; the class has no fields or
''' methods.
''' </summary>
<Serializable()> Public Class EnumClass
    Public Enum ExistActionT As Integer
        Overwrite
        OverwriteIfNewer
        Append
        Skip
    End Enum
    Public Enum Scope As Integer
        Local
        Remote
    End Enum
    Public Enum WakeUpT As Integer
        AtDateTime
        AtTime
        AfterTime
    End Enum
    Public Enum MonitorStateT As Integer
        ''' <summary>
        ''' On is in brackets because it is a Visual Basic keyword.
        ''' </summary>
        [On]
        Off
    End Enum
    Public Enum LogoffScope As Integer
        LogoffAllUsers
        LogoffCertainUser
    End Enum

End Class

''' <summary>
''' Holds the settings of a process kill task: the process name to match, whether matching is case
''' sensitive, how to stop the process, and what to do when several processes match. Clone is a
''' complete field copy because the fields are enums, a Boolean and a string.
''' </summary>
<Serializable()> _
Public Class TaskKillClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' The explicit values are 1 and 2, with no 0 member, so the field below starts at Kill to hold
    ''' a named value.
    ''' </summary>
    Public Enum KillT
        CloseMainWindow = 1
        Kill = 2
    End Enum

    ''' <summary>
    ''' TerminateAll = 0 is also the value of an unset MultipleActionT.
    ''' </summary>
    Public Enum MultipleActionT
        TerminateAll = 0
        TerminateOldest = 1
        TerminateNewest = 2
        Skip = 3
    End Enum

#End Region

#Region "Variables Declarations"
    Private typKillType As KillT = KillT.Kill
    Private typMultipleAction As MultipleActionT = MultipleActionT.TerminateAll
    Private strProcessToKill As String
    Private bolProcessToKillCaseSensitive As Boolean
#End Region


    Public Property KillType() As KillT
        Get
            Return typKillType
        End Get
        Set(ByVal Value As KillT)
            typKillType = Value
        End Set
    End Property

    Public Property MultipleAction() As MultipleActionT
        Get
            Return typMultipleAction
        End Get
        Set(ByVal Value As MultipleActionT)
            typMultipleAction = Value
        End Set
    End Property

    Public Property ProcessToKill() As String
        Get
            Return strProcessToKill
        End Get
        Set(ByVal Value As String)
            strProcessToKill = Value
        End Set
    End Property

    Public Property ProcessToKillCaseSensitive() As Boolean
        Get
            Return bolProcessToKillCaseSensitive
        End Get
        Set(ByVal Value As Boolean)
            bolProcessToKillCaseSensitive = Value
        End Set
    End Property

#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
#End Region
End Class

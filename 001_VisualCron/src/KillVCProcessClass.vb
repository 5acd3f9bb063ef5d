''' <summary>
''' Describes a request to stop processes. KillType picks one of four modes, and JobId, TaskId and
''' VCPId carry the identifiers.
''' </summary>
<Serializable()> _
Public Class KillVCProcessClass

    ''' <summary>
    ''' Defaults to KillTaskProcess, the last member with value 3. Values follow declaration order,
    ''' starting from KillJobProcesses at 0.
    ''' </summary>
    Public KillType As VCKillT = VCKillT.KillTaskProcess
    Private strJobId As String
    Private strTaskId As String
    ''' <summary>
    ''' VCPId is an Integer, so it reads 0 until set.
    ''' </summary>
    Private intVCPId As Integer


#Region "Properties"
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property
    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal Value As String)
            strTaskId = Value
        End Set
    End Property
    Public Property VCPId() As Integer
        Get
            Return intVCPId
        End Get
        Set(ByVal Value As Integer)
            intVCPId = Value
        End Set
    End Property
#End Region

#Region "Enums"
    Public Enum VCKillT
        KillJobProcesses
        KillTaskProcesses
        KillJobProcess
        KillTaskProcess
    End Enum
#End Region

End Class

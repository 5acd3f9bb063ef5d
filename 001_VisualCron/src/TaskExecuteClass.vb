' Holds the settings for starting a program: the command line and arguments, an optional working
' directory, process priority, whether to run hidden or through the shell, credential and logon
' choices, and a process name for a running check. Each property only stores its value, and
' nothing here checks combinations, such as UseWorkingDirectory set while WorkingDirectory is
' empty. Clone is a field-by-field copy, and that copy is complete because every field is a
' Boolean, an enum or an immutable string.
#Region "Imports"
Imports System.Diagnostics
#End Region

<Serializable()> _
Public Class TaskExecuteClass
    Implements ICloneable

#Region "Declarations"
    Private bolRunHidden As Boolean
    Private bolUseCredentials As Boolean
    ''' <summary>
    ''' This starts as String.Empty, not Nothing, while CmdLine, Arguments, WorkingDirectory and
    ''' ProcessName start as Nothing.
    ''' </summary>
    Private strNetworkCredential As String = String.Empty
    ''' <summary>
    ''' The initializer keeps this field on a named value. LogonT has no member equal to 0, so a
    ''' default LogonT would match neither name.
    ''' </summary>
    Private typLogonType As LogonT = LogonT.WithProfile
    ''' <summary>
    ''' API has the value 0, which is also what an unset RunAsT holds.
    ''' </summary>
    Private typRunAsType As RunAsT = RunAsT.API
    Private bolRemoveAfterExecution As Boolean
    Private strCmdLine As String
    Private strArguments As String
    Private bolUseShellExecute As Boolean = False
    Private bolUseWorkingDirectory As Boolean
    Private strWorkingDirectory As String
    ''' <summary>
    ''' The type is System.Diagnostics.ProcessPriorityClass, so only that enum's values, such as
    ''' Normal or High, can be stored.
    ''' </summary>
    Private typPriority As ProcessPriorityClass = ProcessPriorityClass.Normal
    Private bolCheckIfRunning As Boolean
    Private strProcessName As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Explicit values start at 1: NetworkCredentialsOnly = 1 and WithProfile = 2.
    ''' </summary>
    Public Enum LogonT
        NetworkCredentialsOnly = 1
        WithProfile = 2
    End Enum

    Public Enum RunAsT
        API = 0
        Managed = 1
    End Enum

    Public Property UseCredentials() As Boolean
        Get
            Return bolUseCredentials
        End Get
        Set(ByVal Value As Boolean)
            bolUseCredentials = Value
        End Set
    End Property

    Public Property NetworkCredential() As String
        Get
            Return strNetworkCredential
        End Get
        Set(ByVal Value As String)
            strNetworkCredential = Value
        End Set
    End Property

    Public Property UseWorkingDirectory() As Boolean
        Get
            Return bolUseWorkingDirectory
        End Get
        Set(ByVal Value As Boolean)
            bolUseWorkingDirectory = Value
        End Set
    End Property

    Public Property WorkingDirectory() As String
        Get
            Return strWorkingDirectory
        End Get
        Set(ByVal Value As String)
            strWorkingDirectory = Value
        End Set
    End Property

    Public Property Priority() As ProcessPriorityClass
        Get
            Return typPriority
        End Get
        Set(ByVal Value As ProcessPriorityClass)
            typPriority = Value
        End Set
    End Property

    Public Property CheckIfRunning() As Boolean
        Get
            Return bolCheckIfRunning
        End Get
        Set(ByVal Value As Boolean)
            bolCheckIfRunning = Value
        End Set
    End Property

    Public Property ProcessName() As String
        Get
            Return strProcessName
        End Get
        Set(ByVal Value As String)
            strProcessName = Value
        End Set
    End Property

    Public Property CmdLine() As String
        Get
            Return strCmdLine
        End Get
        Set(ByVal Value As String)
            strCmdLine = Value
        End Set
    End Property

    Public Property UseShellExecute() As Boolean
        Get
            Return bolUseShellExecute
        End Get
        Set(ByVal Value As Boolean)
            bolUseShellExecute = Value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return strArguments
        End Get
        Set(ByVal Value As String)
            strArguments = Value
        End Set
    End Property

    Public Property LogonType() As LogonT
        Get
            Return typLogonType
        End Get
        Set(ByVal Value As LogonT)
            typLogonType = Value
        End Set
    End Property

    Public Property RunAsType() As RunAsT
        Get
            Return typRunAsType
        End Get
        Set(ByVal Value As RunAsT)
            typRunAsType = Value
        End Set
    End Property

    Public Property RunHidden() As Boolean
        Get
            Return bolRunHidden
        End Get
        Set(ByVal Value As Boolean)
            bolRunHidden = Value
        End Set
    End Property

#End Region

#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
#End Region
End Class

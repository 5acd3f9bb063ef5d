''' <summary>
''' Holds the settings of a send keys task: the keys string, a SendKeysType that chooses between
''' ProcessName and ApplicationTitle, an application name, a class name, a process name and a
''' case-sensitivity flag. Clone is a complete field copy because the fields are an enum, strings
''' and a Boolean.
''' </summary>
<Serializable()> _
Public Class TaskSendKeysClass
    Implements ICloneable

#Region "Properties"
    ''' <summary>
    ''' The values follow position, ProcessName = 0 and ApplicationTitle = 1. The field below starts
    ''' at ApplicationTitle, not at the 0 value.
    ''' </summary>
    Public Enum SendKeysT
        ProcessName
        ApplicationTitle
    End Enum

#End Region

#Region "Variables Declarations"
    Private typSendKeysType As SendKeysT = SendKeysT.ApplicationTitle
    ''' <summary>
    ''' AppName, ClassName, ProcessName and Keys start as Nothing, and no setter checks or trims
    ''' them.
    ''' </summary>
    Private strAppName As String
    Private strClassName As String
    Private strProcessName As String
    Private strKeys As String
    Private bolCaseSensitive As Boolean
#End Region

#Region "Properties"
    Public Property SendKeysType() As SendKeysT
        Get
            Return typSendKeysType
        End Get
        Set(ByVal Value As SendKeysT)
            typSendKeysType = Value
        End Set
    End Property

    Public Property AppName() As String
        Get
            Return strAppName
        End Get
        Set(ByVal Value As String)
            strAppName = Value
        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return strClassName
        End Get
        Set(ByVal Value As String)
            strClassName = Value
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

    Public Property Keys() As String
        Get
            Return strKeys
        End Get
        Set(ByVal Value As String)
            strKeys = Value
        End Set
    End Property

    Public Property CaseSensitive() As Boolean
        Get
            Return bolCaseSensitive
        End Get
        Set(ByVal Value As Boolean)
            bolCaseSensitive = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
#End Region
End Class

Option Strict On
''' <summary>
''' Every field is a string, Boolean or enum, so the shallow Clone gives a copy that shares nothing
''' mutable with its source.
''' </summary>
<System.Serializable()> _
Public Class TaskSystemLogoffClass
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

    ''' <summary>
    ''' Starts empty rather than Nothing. LogOffScope starts at LogoffAllUsers.
    ''' </summary>
    Private strUserName As String = ""
    ''' <summary>
    ''' Gets or sets the UserName account to logoff.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UserName() As String
        Get
            Return strUserName
        End Get
        Set(ByVal value As String)
            strUserName = value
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
    ''' Starts True, so a new logoff task is forced unless this is turned off.
    ''' </summary>
    Private bolForce As Boolean = True
    ''' <summary>
    ''' Gets or sets if all users should be force logged off.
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
    ''' Gets or sets the scope for the action.
    ''' </summary>
    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    ''' <summary>
    ''' Gets or sets the LogOffScope type.
    ''' </summary>
    Public LogOffScope As EnumClass.LogoffScope = EnumClass.LogoffScope.LogoffAllUsers

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

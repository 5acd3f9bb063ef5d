Option Strict On
''' <summary>
''' Every field is a string or an enum, so the shallow Clone gives a copy that shares nothing
''' mutable with its source.
''' </summary>
<System.Serializable()> _
Public Class TaskServiceStopClass
    Implements ICloneable

    ''' <summary>
    ''' Credential, ServiceName and HostName start empty rather than Nothing. Scope starts at Local.
    ''' </summary>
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

    Private strServiceName As String = ""
    ''' <summary>
    ''' Gets or sets the service name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ServiceName() As String
        Get
            Return strServiceName
        End Get
        Set(ByVal value As String)
            strServiceName = value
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
    ''' Gets or sets the scope for the action.
    ''' </summary>
    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function

End Class

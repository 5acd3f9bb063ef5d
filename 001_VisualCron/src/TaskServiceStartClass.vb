Option Strict On
''' <summary>
''' Settings for starting a service. Credential, ServiceName and HostName start empty rather than
''' Nothing, and Scope starts at Local.
''' </summary>
<System.Serializable()> _
Public Class TaskServiceStartClass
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
    ''' Gets or sets the arguments.
    ''' </summary>
    ''' <remarks></remarks>
    Public Arguments As New List(Of ServiceArgumentClass)

    ''' <summary>
    ''' Gets or sets the scope for the action.
    ''' </summary>
    Public Scope As EnumClass.Scope = EnumClass.Scope.Local

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Dim objCl As TaskServiceStartClass
        ' MemberwiseClone leaves the clone sharing this instance's Arguments list, so the list is
        ' replaced below.
        objCl = CType(MemberwiseClone(), TaskServiceStartClass)

        Dim objNewList As New List(Of ServiceArgumentClass)

        ' Throws NullReferenceException if Arguments has been set to Nothing. Each argument is
        ' cloned, so editing the clone's items leaves the source's items alone. The list order is
        ' kept and is not re-sorted by Order.
        For Each item As ServiceArgumentClass In Me.Arguments

            objNewList.Add(CType(item.Clone, ServiceArgumentClass))

        Next

        objCl.Arguments = objNewList

        Return objCl

    End Function
End Class

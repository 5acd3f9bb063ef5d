''' <summary>
''' Serializable permission sets for one user, with one SecSettingClass per area such as jobs,
''' tasks, triggers, logs or variables. Each SecSettingClass holds a four-valued setting for each of
''' the five actions (add, edit, read, delete, execute). Each field is created with the instance,
''' and the constructor then overwrites all five settings of every area with a fixed default
''' profile. ActionT and PermissionT name the actions and areas, but nothing in this class maps an
''' enum member to a field.
''' </summary>
<Serializable()> Public Class SecPermissionsClass
    ''' <summary>
    ''' All 17 area fields are public and created inline, so they are never Nothing on a new
    ''' instance. A caller that replaces one with Nothing breaks code that reads its settings.
    ''' </summary>
    Public Jobs As New SecSettingClass
    Public Conditions As New SecSettingClass
    Public Notifications As New SecSettingClass
    Public Tasks As New SecSettingClass
    Public TECollections As New SecSettingClass
    Public TEExceptions As New SecSettingClass
    Public Triggers As New SecSettingClass

    Public ClientSettings As New SecSettingClass
    Public ServerSettings As New SecSettingClass
    Public UserAdministration As New SecSettingClass
    Public NetworkCredentials As New SecSettingClass
    Public Processes As New SecSettingClass
    Public ManageServers As New SecSettingClass
    Public Log As New SecSettingClass
    Public FTPConnections As New SecSettingClass
    Public Variables As New SecSettingClass
    Public PGPKeyRings As New SecSettingClass
    ''' <summary>
    ''' ActionT has the same five members as the five fields of SecSettingClass, in a different
    ''' order.
    ''' </summary>
    Public Enum ActionT
        Add
        Edit
        Delete
        Execute
        Read
    End Enum
    ''' <summary>
    ''' PermissionT has 17 members, one per area field, but in a different order from the field
    ''' declarations. Member names are used as they stand: NetworkCrendentials is the member that
    ''' stands beside the field NetworkCredentials.
    ''' </summary>
    Public Enum PermissionT
        Jobs
        Tasks
        Triggers
        Conditions
        Notifications
        TECollections
        TEExceptions
        ClientSettings
        ServerSettings
        PGPKeyRings
        Processes
        NetworkCrendentials
        ManageServers
        UserAdministration
        Log
        FTPConnections
        Variables
    End Enum

    ''' <summary>
    ''' Every one of the 17 areas gets all five actions set below, and only Yes, NAYes and NaNo are
    ''' used. As a result, no setting keeps the No default from SecSettingClass after construction.
    ''' </summary>
    Public Sub New()

        Jobs.Add = SecSettingClass.SecSettingT.Yes
        Jobs.Delete = SecSettingClass.SecSettingT.Yes
        Jobs.Edit = SecSettingClass.SecSettingT.Yes
        ' Read for Jobs is NAYes while the other four Jobs actions are Yes. Notifications,
        ' NetworkCredentials and Conditions use the same NAYes value for Read.
        Jobs.Read = SecSettingClass.SecSettingT.NAYes
        Jobs.Execute = SecSettingClass.SecSettingT.Yes

        Notifications.Add = SecSettingClass.SecSettingT.Yes
        Notifications.Edit = SecSettingClass.SecSettingT.Yes
        Notifications.Delete = SecSettingClass.SecSettingT.Yes
        Notifications.Read = SecSettingClass.SecSettingT.NAYes
        Notifications.Execute = SecSettingClass.SecSettingT.NaNo

        Tasks.Add = SecSettingClass.SecSettingT.Yes
        Tasks.Delete = SecSettingClass.SecSettingT.Yes
        Tasks.Edit = SecSettingClass.SecSettingT.Yes
        Tasks.Execute = SecSettingClass.SecSettingT.Yes
        Tasks.Read = SecSettingClass.SecSettingT.Yes

        TECollections.Add = SecSettingClass.SecSettingT.Yes
        TECollections.Delete = SecSettingClass.SecSettingT.Yes
        TECollections.Edit = SecSettingClass.SecSettingT.Yes
        TECollections.Execute = SecSettingClass.SecSettingT.NaNo
        TECollections.Read = SecSettingClass.SecSettingT.Yes

        TEExceptions.Add = SecSettingClass.SecSettingT.Yes
        TEExceptions.Delete = SecSettingClass.SecSettingT.Yes
        TEExceptions.Edit = SecSettingClass.SecSettingT.Yes
        TEExceptions.Execute = SecSettingClass.SecSettingT.NaNo
        TEExceptions.Read = SecSettingClass.SecSettingT.Yes

        Triggers.Add = SecSettingClass.SecSettingT.Yes
        Triggers.Delete = SecSettingClass.SecSettingT.Yes
        Triggers.Edit = SecSettingClass.SecSettingT.Yes
        Triggers.Execute = SecSettingClass.SecSettingT.NaNo
        Triggers.Read = SecSettingClass.SecSettingT.Yes

        ' The settings areas (ClientSettings, ServerSettings, ManageServers) allow only Edit and
        ' Read. Add, Delete and Execute are NaNo.
        ClientSettings.Add = SecSettingClass.SecSettingT.NaNo
        ClientSettings.Delete = SecSettingClass.SecSettingT.NaNo
        ClientSettings.Edit = SecSettingClass.SecSettingT.Yes
        ClientSettings.Read = SecSettingClass.SecSettingT.Yes
        ClientSettings.Execute = SecSettingClass.SecSettingT.NaNo

        ServerSettings.Add = SecSettingClass.SecSettingT.NaNo
        ServerSettings.Delete = SecSettingClass.SecSettingT.NaNo
        ServerSettings.Edit = SecSettingClass.SecSettingT.Yes
        ServerSettings.Read = SecSettingClass.SecSettingT.Yes
        ServerSettings.Execute = SecSettingClass.SecSettingT.NaNo

        ManageServers.Add = SecSettingClass.SecSettingT.NaNo
        ManageServers.Delete = SecSettingClass.SecSettingT.NaNo
        ManageServers.Edit = SecSettingClass.SecSettingT.Yes
        ManageServers.Read = SecSettingClass.SecSettingT.Yes
        ManageServers.Execute = SecSettingClass.SecSettingT.NaNo

        ' Log allows Read only, and the other four actions are NaNo.
        Log.Add = SecSettingClass.SecSettingT.NaNo
        Log.Delete = SecSettingClass.SecSettingT.NaNo
        Log.Edit = SecSettingClass.SecSettingT.NaNo
        Log.Read = SecSettingClass.SecSettingT.Yes
        Log.Execute = SecSettingClass.SecSettingT.NaNo

        UserAdministration.Add = SecSettingClass.SecSettingT.Yes
        UserAdministration.Delete = SecSettingClass.SecSettingT.Yes
        UserAdministration.Edit = SecSettingClass.SecSettingT.Yes
        UserAdministration.Execute = SecSettingClass.SecSettingT.NaNo
        UserAdministration.Read = SecSettingClass.SecSettingT.Yes

        ' Processes is the one area where Delete is Yes while Add and Edit are NaNo. Read is Yes
        ' as well.
        Processes.Add = SecSettingClass.SecSettingT.NaNo
        Processes.Delete = SecSettingClass.SecSettingT.Yes
        Processes.Edit = SecSettingClass.SecSettingT.NaNo
        Processes.Execute = SecSettingClass.SecSettingT.NaNo
        Processes.Read = SecSettingClass.SecSettingT.Yes

        NetworkCredentials.Add = SecSettingClass.SecSettingT.Yes
        NetworkCredentials.Delete = SecSettingClass.SecSettingT.Yes
        NetworkCredentials.Edit = SecSettingClass.SecSettingT.Yes
        NetworkCredentials.Execute = SecSettingClass.SecSettingT.NaNo
        NetworkCredentials.Read = SecSettingClass.SecSettingT.NAYes

        Conditions.Add = SecSettingClass.SecSettingT.Yes
        Conditions.Delete = SecSettingClass.SecSettingT.Yes
        Conditions.Edit = SecSettingClass.SecSettingT.Yes
        Conditions.Read = SecSettingClass.SecSettingT.NAYes
        Conditions.Execute = SecSettingClass.SecSettingT.NaNo

        FTPConnections.Add = SecSettingClass.SecSettingT.Yes
        FTPConnections.Delete = SecSettingClass.SecSettingT.Yes
        FTPConnections.Edit = SecSettingClass.SecSettingT.Yes
        FTPConnections.Read = SecSettingClass.SecSettingT.Yes
        FTPConnections.Execute = SecSettingClass.SecSettingT.NaNo

        ' Variables, like Log, allows Read only.
        Variables.Add = SecSettingClass.SecSettingT.NaNo
        Variables.Delete = SecSettingClass.SecSettingT.NaNo
        Variables.Edit = SecSettingClass.SecSettingT.NaNo
        Variables.Read = SecSettingClass.SecSettingT.Yes
        Variables.Execute = SecSettingClass.SecSettingT.NaNo

        PGPKeyRings.Add = SecSettingClass.SecSettingT.Yes
        PGPKeyRings.Edit = SecSettingClass.SecSettingT.Yes
        PGPKeyRings.Execute = SecSettingClass.SecSettingT.NaNo
        PGPKeyRings.Delete = SecSettingClass.SecSettingT.Yes
        PGPKeyRings.Read = SecSettingClass.SecSettingT.Yes
    End Sub
End Class


''' <summary>
''' Serializable holder of one area's settings for the five actions. Each starts at No, but
''' SecPermissionsClass's constructor overwrites all of them for the areas it creates.
''' </summary>
<Serializable()> Public Class SecSettingClass
    ''' <summary>
    ''' The four values are used as they stand, and nothing in this class interprets them.
    ''' </summary>
    Public Enum SecSettingT
        Yes
        No
        NAYes
        NaNo
    End Enum
    Public Add As SecSettingT = SecSettingT.No
    Public Edit As SecSettingT = SecSettingT.No
    Public Read As SecSettingT = SecSettingT.No
    Public Delete As SecSettingT = SecSettingT.No
    Public Execute As SecSettingT = SecSettingT.No
End Class

''' <summary>
''' Serializable user account. The Id is a string, and email, display name, user name and password
''' are held as Byte arrays whose encoding is not set here. The account also has an Active flag and
''' its own SecPermissionsClass. Clone copies the references rather than the contents, so a clone
''' and its source share their arrays and their permission object.
''' </summary>
<Serializable()> Public Class SecUserClass
    Implements ICloneable
    ''' <summary>
    ''' A fresh GUID per instance. Clone overwrites it with the source's Id, so a clone never keeps
    ''' its own generated one.
    ''' </summary>
    Private strId As String = System.Guid.NewGuid.ToString
    Private bytEmail() As Byte
    Private bytName() As Byte
    Private bytUserName() As Byte
    Private bytPassWord() As Byte
    Private bolActive As Boolean = True

    ''' <summary>
    ''' Created with the user, so a new user starts with the default permission profile from
    ''' SecPermissionsClass's constructor.
    ''' </summary>
    Public Sec As New SecPermissionsClass

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
    Public Property Email() As Byte()
        Get
            Return bytEmail
        End Get
        Set(ByVal Value() As Byte)
            bytEmail = Value
        End Set
    End Property
    Public Property Name() As Byte()
        Get
            Return bytName
        End Get
        Set(ByVal Value() As Byte)
            bytName = Value
        End Set
    End Property
    Public Property UserName() As Byte()
        Get
            Return bytUserName
        End Get
        Set(ByVal Value() As Byte)
            bytUserName = Value
        End Set
    End Property
    Public Property PassWord() As Byte()
        Get
            Return bytPassWord
        End Get
        Set(ByVal Value() As Byte)
            bytPassWord = Value
        End Set
    End Property
    Public Property Active() As Boolean
        Get
            Return bolActive
        End Get
        Set(ByVal Value As Boolean)
            bolActive = Value
        End Set
    End Property

    Public Function CloneType() As SecUserClass
        ' Relies on implicit narrowing of Clone's Object result, which needs Option Strict off.
        Return Clone()
    End Function
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' New SecUserClass first builds its own GUID and permission set, and the assignments below
        ' replace both.
        Dim obj As New SecUserClass
        obj.Id = Id
        obj.Name = Name
        obj.Email = Email
        obj.UserName = UserName
        obj.PassWord = PassWord
        obj.Active = Active
        ' Only the reference is copied, so both users point at one SecPermissionsClass. For
        ' example, setting clone.Sec.Jobs.Add to No also changes source.Sec.Jobs.Add. The Byte
        ' array assignments above share arrays the same way.
        obj.Sec = Sec
        Return obj
    End Function
End Class

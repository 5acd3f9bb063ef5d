Option Strict On
''' <summary>
''' Clone is shallow, so the clone and its source share one Settings list. Adding or removing an
''' entry through either one changes both.
''' </summary>
<System.Serializable()> _
Public Class TaskExportSettingsClass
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
    ''' Starts True, while Path stays Nothing until it is set.
    ''' </summary>
    Private bolUseDefaultPath As Boolean = True
    ''' <summary>
    ''' Gets or sets if a predefined path to store the archive should be used.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UseDefaultPath() As Boolean
        Get
            Return bolUseDefaultPath
        End Get
        Set(ByVal value As Boolean)
            bolUseDefaultPath = value
        End Set
    End Property

    Private strPath As String
    ''' <summary>
    ''' Gets or sets what name to put on the exported archive.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(ByVal value As String)
            strPath = value
        End Set
    End Property

    ''' <summary>
    ''' Starts True while the Settings list starts empty.
    ''' </summary>
    Private bolExportAllSettings As Boolean = True
    ''' <summary>
    ''' Gets or sets if all the settings should be exported.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ExportAllSettings() As Boolean
        Get
            Return bolExportAllSettings
        End Get
        Set(ByVal value As Boolean)
            bolExportAllSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Enumeration for available settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SettingsT
        ''' <summary>
        ''' Members count from 0 in declaration order. The Settings list accepts the same member
        ''' more than once.
        ''' </summary>
        Conditions
        Jobs
        Notifications
        TimeExceptions
        Credentials
        InternalSettings
        UserPermissions
        Connections
        PGPKeyRings
        Certificates
    End Enum
    ''' <summary>
    ''' Gets or sets which settings should be exported.
    ''' </summary>
    Public Settings As New List(Of SettingsT)

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

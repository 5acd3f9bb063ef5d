''' <summary>
''' Serializable progress record for an export or import. It holds the current stage, a flag for
''' clearing existing items (default True), the transferred file as a Byte array, and a list of
''' TaskExportSettingsClass.SettingsT values. Status starts at RequestingExport, not at the first
''' member SendingSettings, and File stays Nothing until a caller assigns the bytes.
''' </summary>
<Serializable()> Public Class ExportImportProgressClass
    Public Enum EIStatusT
        SendingSettings
        RequestingExport
        PreparingFiles
        TranferingFiles
        TransferDone
        ImportDone
        ErrorOccured
    End Enum

    Private bolClearExisting As Boolean = True
    Private typEIStatus As EIStatusT = EIStatusT.RequestingExport
    Private bytFile() As Byte = Nothing

    ''' <summary>
    ''' The list is created with the instance, so Settings is empty rather than Nothing on a new
    ''' object.
    ''' </summary>
    Public Settings As New List(Of TaskExportSettingsClass.SettingsT)

    Public Property ClearExisting() As Boolean
        Get
            Return bolClearExisting
        End Get
        Set(ByVal Value As Boolean)
            bolClearExisting = Value
        End Set
    End Property

    Public Property EIStatus() As EIStatusT
        Get
            Return typEIStatus
        End Get
        Set(ByVal Value As EIStatusT)
            typEIStatus = Value
        End Set
    End Property

    Public Property File() As Byte()
        Get
            Return bytFile
        End Get
        Set(ByVal Value() As Byte)
            bytFile = Value
        End Set
    End Property
End Class

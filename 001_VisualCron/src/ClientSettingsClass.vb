''' <summary>
''' Per-client preferences. Runtime serialization under &lt;Serializable()&gt; stores the private
''' fields by name, so renaming one changes the stored form.
''' </summary>
<Serializable()> Public Class ClientSettingsClass
    ''' <summary>
    ''' The three members take the implicit underlying values 0, 1 and 2 in declaration order, so
    ''' reordering them or inserting one ahead of another changes which style a stored number stands
    ''' for.
    ''' </summary>
    Public Enum ViewStyle
        JobTaskTaskProcess
        JobProcessTaskProcess
        TaskProcess
    End Enum
    ''' <summary>
    ''' The language id starts at 0 and the default account id starts as Nothing. Readers of
    ''' DefaultAccountId must handle Nothing until a value has been assigned.
    ''' </summary>
    Private intLanguageId As Integer
    Private strDefaultAccountId As String
    ''' <summary>
    ''' AutoConnect and UseCompression start False, while CheckForUpdates starts True. A fresh
    ''' instance therefore checks for updates but neither connects on its own nor compresses.
    ''' </summary>
    Private bolAutoConnect As Boolean = False
    Private bolUseCompression As Boolean = False
    Private bolCheckForUpdates As Boolean = True

    ''' <summary>
    ''' The log-to-file flag starts False by default. Tooltips start on.
    ''' </summary>
    Private bolClientLogToFile As Boolean
    Private bolShowToolTips As Boolean = True
    ''' <summary>
    ''' Starts at 60. The setter accepts any Integer, including zero or negative values.
    ''' </summary>
    Private intSTimeOut As Integer = 60

    ''' <summary>
    ''' Debug, info and error filtering all start False.
    ''' </summary>
    Private bolFilterDebug As Boolean
    Private bolFilterInfo As Boolean
    Private bolFilterError As Boolean
    ''' <summary>
    ''' FilterComm is the only filter that starts True. The other three start False.
    ''' </summary>
    Private bolFilterComm As Boolean = True

    ''' <summary>
    ''' These start at False, False and 0. Nothing in this class increments the startup count, so
    ''' any counting must be done by a caller through the setter.
    ''' </summary>
    Private bolImportantChangesShown As Boolean
    Private bolHasRegistred As Boolean
    Private intStartups As Integer
    ''' <summary>
    ''' All four window values start at -1, not 0. Code reading them must allow for -1 when no value
    ''' has been set.
    ''' </summary>
    Private intWPositionX As Integer = -1
    Private intWPositionY As Integer = -1
    Private intWWidth As Integer = -1
    Private intWHeight As Integer = -1
    ''' <summary>
    ''' Starts at 3. As with STimeOut, no range is enforced.
    ''' </summary>
    Private intProcessUpdateInterval As Integer = 3
    ''' <summary>
    ''' Unlike the other settings, this is a public field with no backing field or property.
    ''' Serialization stores it under this name, so renaming it changes the stored form. It starts
    ''' at JobProcessTaskProcess, the second enum member.
    ''' </summary>
    Public ProcessViewStyle As ViewStyle = ViewStyle.JobProcessTaskProcess
    ''' <summary>
    ''' Both column arrays start as Nothing until assigned, so readers must handle Nothing as well
    ''' as an empty array.
    ''' </summary>
    Private objJobColumns() As GridColumnClass
    Private objTaskColumns() As GridColumnClass

    ''' <summary>
    ''' Every property from here on is a plain pass-through. The setter stores the value exactly as
    ''' given, with no validation, range check or change notification, and the getter returns it
    ''' unchanged.
    ''' </summary>
    Public Property CheckForUpdates() As Boolean
        Get
            Return bolCheckForUpdates
        End Get
        Set(ByVal Value As Boolean)
            bolCheckForUpdates = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until a value has been set, because the field has no initializer.
    ''' </summary>
    Public Property DefaultAccountId() As String
        Get
            Return strDefaultAccountId
        End Get
        Set(ByVal Value As String)
            strDefaultAccountId = Value
        End Set
    End Property
    Public Property LanguageId() As Integer
        Get
            Return intLanguageId
        End Get
        Set(ByVal Value As Integer)
            intLanguageId = Value
        End Set
    End Property
    Public Property AutoConnect() As Boolean
        Get
            Return bolAutoConnect
        End Get
        Set(ByVal Value As Boolean)
            bolAutoConnect = Value
        End Set
    End Property
    Public Property UseCompression() As Boolean
        Get
            Return bolUseCompression
        End Get
        Set(ByVal Value As Boolean)
            bolUseCompression = Value
        End Set
    End Property
    Public Property ShowToolTips() As Boolean
        Get
            Return bolShowToolTips
        End Get
        Set(ByVal Value As Boolean)
            bolShowToolTips = Value
        End Set
    End Property
    Public Property STimeOut() As Integer
        Get
            Return intSTimeOut
        End Get
        Set(ByVal Value As Integer)
            intSTimeOut = Value
        End Set
    End Property
    Public Property ClientLogToFile() As Boolean
        Get
            Return bolClientLogToFile
        End Get
        Set(ByVal Value As Boolean)
            bolClientLogToFile = Value
        End Set
    End Property
    Public Property FilterDebug() As Boolean
        Get
            Return bolFilterDebug
        End Get
        Set(ByVal Value As Boolean)
            bolFilterDebug = Value
        End Set
    End Property
    Public Property FilterError() As Boolean
        Get
            Return bolFilterError
        End Get
        Set(ByVal Value As Boolean)
            bolFilterError = Value
        End Set
    End Property
    Public Property FilterComm() As Boolean
        Get
            Return bolFilterComm
        End Get
        Set(ByVal Value As Boolean)
            bolFilterComm = Value
        End Set
    End Property
    Public Property FilterInfo() As Boolean
        Get
            Return bolFilterInfo
        End Get
        Set(ByVal Value As Boolean)
            bolFilterInfo = Value
        End Set
    End Property
    ''' <summary>
    ''' A value of -1 passes straight through the getter, so callers see the unset marker rather
    ''' than a substituted default.
    ''' </summary>
    Public Property WPositionX() As Integer
        Get
            Return intWPositionX
        End Get
        Set(ByVal Value As Integer)
            intWPositionX = Value
        End Set
    End Property
    Public Property WPositionY() As Integer
        Get
            Return intWPositionY
        End Get
        Set(ByVal Value As Integer)
            intWPositionY = Value
        End Set
    End Property
    Public Property WWidth() As Integer
        Get
            Return intWWidth
        End Get
        Set(ByVal Value As Integer)
            intWWidth = Value
        End Set
    End Property
    Public Property WHeight() As Integer
        Get
            Return intWHeight
        End Get
        Set(ByVal Value As Integer)
            intWHeight = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored array reference itself. Changes a caller makes to its elements alter
    ''' these settings directly, with no call to the setter.
    ''' </summary>
    Public Property JobColumns() As GridColumnClass()
        Get
            Return objJobColumns
        End Get
        Set(ByVal Value As GridColumnClass())
            objJobColumns = Value
        End Set
    End Property
    ''' <summary>
    ''' Behaves like JobColumns: the stored array reference is shared with callers, and Nothing is
    ''' returned until an array is assigned.
    ''' </summary>
    Public Property TaskColumns() As GridColumnClass()
        Get
            Return objTaskColumns
        End Get
        Set(ByVal Value As GridColumnClass())
            objTaskColumns = Value
        End Set
    End Property
    Public Property ImportantChangesShown() As Boolean
        Get
            Return bolImportantChangesShown
        End Get
        Set(ByVal Value As Boolean)
            bolImportantChangesShown = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name matches the spelling of its field, and the stored form uses the field name
    ''' bolHasRegistred.
    ''' </summary>
    Public Property HasRegistred() As Boolean
        Get
            Return bolHasRegistred
        End Get
        Set(ByVal Value As Boolean)
            bolHasRegistred = Value
        End Set
    End Property
    Public Property Startups() As Integer
        Get
            Return intStartups
        End Get
        Set(ByVal Value As Integer)
            intStartups = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is returned as stored, so callers that use it as an interval receive zero or
    ''' negative numbers if such values were set.
    ''' </summary>
    Public Property ProcessUpdateInterval() As Integer
        Get
            Return intProcessUpdateInterval
        End Get
        Set(ByVal Value As Integer)
            intProcessUpdateInterval = Value
        End Set
    End Property
End Class

#Region "Imports"
Imports System.Xml.Serialization
#End Region

''' <summary>
''' Holds the settings for one HTTP task: request method, URL, parameters, timeout, a network
''' credential string, and whether and where to save the response content along with an
''' existing-file action. Every property is a plain get/set over a private field with no validation,
''' so any value a caller or deserializer supplies is stored as given. The class is marked
''' Serializable, and Clone gives an independent copy through MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskHTTPClass
    Implements ICloneable

#Region "Declarations"
    ''' <summary>
    ''' Method starts as "GET", and the setter stores any string unchanged, including Nothing or an
    ''' unrecognised verb.
    ''' </summary>
    Private strMethod As String = "GET"
    Private strURL As String = "http://"
    Private strParameters As String
    ''' <summary>
    ''' TimeOut starts at 600, and the setter accepts any Integer, including zero or negative
    ''' values.
    ''' </summary>
    Private intTimeOut As Integer = 600
    ''' <summary>
    ''' The credential strings start empty. Parameters, FileFolder and FileName start as Nothing
    ''' until they are set.
    ''' </summary>
    Private strNetworkCredential As String = String.Empty
    ''' <summary>
    ''' SaveContent starts False, so a new instance does not ask for content to be saved.
    ''' </summary>
    Private bolSaveContent As Boolean
    Private strFileCredential As String = String.Empty
    Private strFileFolder As String
    Private strFileName As String
    ''' <summary>
    ''' FileAutoName starts True while FileName is still Nothing.
    ''' </summary>
    Private bolFileAutoName As Boolean = True
    ''' <summary>
    ''' ExistAction is a public field rather than a property, and it defaults to Overwrite.
    ''' </summary>
    Public ExistAction As EnumClass.ExistActionT = EnumClass.ExistActionT.Overwrite
#End Region

#Region "Properties"
    Public Property Method() As String
        Get
            Return strMethod
        End Get
        Set(ByVal Value As String)
            strMethod = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return strURL
        End Get
        Set(ByVal Value As String)
            strURL = Value
        End Set
    End Property

    Public Property Parameters() As String
        Get
            Return strParameters
        End Get
        Set(ByVal Value As String)
            strParameters = Value
        End Set
    End Property

    Public Property TimeOut() As Integer
        Get
            Return intTimeOut
        End Get
        Set(ByVal Value As Integer)
            intTimeOut = Value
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

    Public Property SaveContent() As Boolean
        Get
            Return bolSaveContent
        End Get
        Set(ByVal Value As Boolean)
            bolSaveContent = Value
        End Set
    End Property

    Public Property FileCredential() As String
        Get
            Return strFileCredential
        End Get
        Set(ByVal Value As String)
            strFileCredential = Value
        End Set
    End Property

    Public Property FileFolder() As String
        Get
            Return strFileFolder
        End Get
        Set(ByVal Value As String)
            strFileFolder = Value
        End Set
    End Property

    Public Property FileAutoName() As Boolean
        Get
            Return bolFileAutoName
        End Get
        Set(ByVal Value As Boolean)
            bolFileAutoName = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return strFileName
        End Get
        Set(ByVal Value As String)
            strFileName = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Because each setter replaces a field rather than changing a shared object, setting a
    ''' property on the clone leaves the original untouched.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Every field is a string, integer, boolean or enum, so the shallow copy shares nothing
        ' that can change.
        Return Me.MemberwiseClone
    End Function
End Class

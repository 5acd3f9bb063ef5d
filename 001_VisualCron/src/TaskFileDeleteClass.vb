' Holds the settings of a file delete task: a folder, a file mask that defaults to *.*, whether to
' include subfolders, whether to use the recycle bin, and a credential string. Clone is a plain
' field copy, which is complete because all fields are strings or Booleans.
Imports System.Xml.Serialization

<Serializable()> _
Public Class TaskFileDeleteClass
    Implements ICloneable

#Region "Declarations"
    Private strFolder As String
    Private strMask As String = "*.*"
    ''' <summary>
    ''' Both flags start False, unlike the copy item's IncludeSubfolders, which starts True.
    ''' </summary>
    Private bolIncludeSubfolders As Boolean
    Private bolPlaceInRecycleBin As Boolean
    ''' <summary>
    ''' The credential starts as an empty string, while Folder starts as Nothing.
    ''' </summary>
    Private strCredential As String = ""
#End Region

#Region "Properties"
    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(ByVal Value As String)
            strFolder = Value
        End Set
    End Property

    Public Property Mask() As String
        Get
            Return strMask
        End Get
        Set(ByVal Value As String)
            strMask = Value
        End Set
    End Property

    Public Property IncludeSubfolders() As Boolean
        Get
            Return bolIncludeSubfolders
        End Get
        Set(ByVal Value As Boolean)
            bolIncludeSubfolders = Value
        End Set
    End Property

    Public Property PlaceInRecycleBin() As Boolean
        Get
            Return bolPlaceInRecycleBin
        End Get
        Set(ByVal Value As Boolean)
            bolPlaceInRecycleBin = Value
        End Set
    End Property

    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal Value As String)
            strCredential = Value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class

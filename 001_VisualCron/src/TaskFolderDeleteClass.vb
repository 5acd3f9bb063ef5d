' Holds the settings of a folder delete task: the folder path, a credential string, and flags for
' the recycle bin and for recursion. Clone copies every field, which is complete because all
' fields are strings or Booleans.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskFolderDeleteClass
    Implements ICloneable

#Region "Declarations"
    Private strFolder As String
    Private bolPlaceInRecycleBin As Boolean
    Private strCredential As String = ""
    ''' <summary>
    ''' Recursive starts True while PlaceInRecycleBin starts False, so a new instance has recursion
    ''' on and the recycle bin off until they are changed.
    ''' </summary>
    Private bolRecursive As Boolean = True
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
    Public Property Recursive() As Boolean
        Get
            Return bolRecursive
        End Get
        Set(ByVal Value As Boolean)
            bolRecursive = Value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class

' Holds the old and new folder paths and a credential string for a folder rename task, in the same
' shape as the file rename settings. The paths start as Nothing and the credential as an empty
' string. Clone is a complete field copy because every field is an immutable string.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskFolderRenameClass
    Implements ICloneable
#Region "Declarations"
    Private strOldPath As String
    Private strNewPath As String
    Private strCredential As String = ""
#End Region

#Region "Properties"
    Public Property OldPath() As String
        Get
            Return strOldPath
        End Get
        Set(ByVal Value As String)
            strOldPath = Value
        End Set
    End Property

    Public Property NewPath() As String
        Get
            Return strNewPath
        End Get
        Set(ByVal Value As String)
            strNewPath = Value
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

' Holds the folder path and credential string for a folder create task. Folder starts as Nothing
' and Credential as an empty string, and Clone's field copy is complete because both are immutable
' strings.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskFolderCreateClass
    Implements ICloneable
#Region "Declarations"
    Private strFolder As String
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

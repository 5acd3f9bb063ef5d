' Holds a file path and a credential string for a file read task. The credential starts empty and
' FilePath starts as Nothing, and Clone's field copy is complete because both fields are immutable
' strings.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskFileReadClass
    Implements ICloneable

#Region "Declarations"
    Private strCredential As String = ""
    Private strFilePath As String
#End Region

#Region "Properties"
    Public Property Credential() As String
        Get
            Return strCredential
        End Get
        Set(ByVal Value As String)
            strCredential = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return strFilePath
        End Get
        Set(ByVal Value As String)
            strFilePath = Value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

End Class

' Carries a JobId and TaskId string pair, both Nothing until set. It implements no Clone, so a
' copy must be made field by field.
Imports System.Xml.Serialization

<Serializable()> _
Public Class TaskDeleteClass

#Region "Declarations"
    Private strJobId As String
    Private strTaskId As String
#End Region

#Region "Properties"
    Public Property JobId() As String
        Get
            Return strJobId
        End Get
        Set(ByVal Value As String)
            strJobId = Value
        End Set
    End Property

    Public Property TaskId() As String
        Get
            Return strTaskId
        End Get
        Set(ByVal Value As String)
            strTaskId = Value
        End Set
    End Property
#End Region

End Class

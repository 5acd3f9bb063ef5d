''' <summary>
''' Carries only the Id of a key ring to delete, and it is Nothing until set.
''' </summary>
<Serializable()> _
Public Class PGPKeyRingDeleteClass

    Private strId As String

#Region "Propterties"
    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property
#End Region


End Class

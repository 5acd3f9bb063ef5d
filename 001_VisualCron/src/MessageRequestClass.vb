''' <summary>
''' Asks for one of three request kinds, defaulting to FTPConnectionsArray (0), with Info as an
''' accompanying string.
''' </summary>
<Serializable()> _
Public Class MessageRequestClass

    Public RequestType As RequestT = RequestT.FTPConnectionsArray
    Public Info As String

#Region "Enums"
    Public Enum RequestT
        FTPConnectionsArray
        FTPConnectionDelete
        PGPKeyRingArray
    End Enum
#End Region
End Class

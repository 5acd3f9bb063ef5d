''' <summary>
''' Declares no members, so an instance carries nothing beyond its type.
''' </summary>
<Serializable()> _
Public Class PingClass

End Class

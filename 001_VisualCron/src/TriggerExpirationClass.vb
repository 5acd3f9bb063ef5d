''' <summary>
''' Names a job and a trigger by string Id, plus a TriggerClass.ExpireActionT action.
''' </summary>
<Serializable()> _
Public Class TriggerExpirationClass

    Public ExpireActionType As TriggerClass.ExpireActionT

    Public JobId As String
    Public TriggerId As String


End Class

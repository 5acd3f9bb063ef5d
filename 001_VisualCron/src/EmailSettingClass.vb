''' <summary>
''' Serializable class with no members, so its instances carry no data.
''' </summary>
<Serializable()> Public Class EmailSettingClass

End Class

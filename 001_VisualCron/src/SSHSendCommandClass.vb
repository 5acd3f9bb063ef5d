' Declares a serializable class with no members, so instances carry no data.
Option Strict On
<System.Serializable()> _
Public Class SSHSendCommandClass
End Class

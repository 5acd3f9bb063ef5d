''' <summary>
''' Holds two compile-time string constants: a build date and a protocol version.
''' </summary>
Public Class BuildInfo
    Public Const BuildDate As String = "2007-03-16"
    Public Const ProtocolVersion As String = "4.6.2"
End Class

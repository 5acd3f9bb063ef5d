''' <summary>
''' Declares an empty custom attribute with no members, so it serves only as a marker.
''' </summary>
Public Class DoNotObfuscate
    Inherits Attribute
End Class

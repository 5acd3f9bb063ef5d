' Has no fields; Clone just returns a new empty instance.
Option Strict On
<System.Serializable()> _
Public Class TaskSystemLockClass
    Implements ICloneable

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function
End Class

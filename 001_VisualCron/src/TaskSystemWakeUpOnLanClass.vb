''' <summary>
''' Stores a single MAC string, empty by default and set without any format check; Clone uses
''' MemberwiseClone, which can share the string because strings are immutable.
''' </summary>
<Serializable()> Public Class TaskSystemWakeUpOnLanClass : Implements ICloneable
#Region " Properties "
    Private strMAC As String = ""
#Region " MAC "
    Public Property MAC() As String
        Get
            Return Me.strMAC
        End Get
        Set(ByVal Value As String)
            Me.strMAC = Value
        End Set
    End Property
#End Region
#End Region
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class

''' <summary>
''' Holds one wake-up setting: an on/off flag, an hours, minutes and seconds offset, and a fixed
''' date and time. WakeUpType picks which kind of wake-up applies and is AtDateTime unless set. The
''' properties only store and return their fields, with no range or sign checks. WakeUpAt starts at
''' the moment the object is built, because Now is read in the field initializer. Clone uses
''' MemberwiseClone, and since every field is a value type, the copy shares nothing with the source.
''' </summary>
<Serializable()> Public Class TaskSystemWakeUpClass : Implements ICloneable
#Region " Properties "
    Private bolWakeUp As Boolean = False
    Private intWakeUpAfterHours As Integer = 0, intWakeUpAfterMinutes As Integer = 0, intWakeUpAfterSeconds As Integer = 0
    Private dteWakeUpAt As Date = Now
    Public WakeUpType As EnumClass.WakeUpT = EnumClass.WakeUpT.AtDateTime
#Region " Wake Up "
    Public Property WakeUp() As Boolean
        Get
            Return Me.bolWakeUp
        End Get
        Set(ByVal Value As Boolean)
            Me.bolWakeUp = Value
        End Set
    End Property
#End Region
#Region " Wake Up After Hours "
    Public Property WakeUpAfterHours() As Integer
        Get
            Return Me.intWakeUpAfterHours
        End Get
        Set(ByVal Value As Integer)
            Me.intWakeUpAfterHours = Value
        End Set
    End Property
#End Region
#Region " Wake Up After Minutes "
    Public Property WakeUpAfterMinutes() As Integer
        Get
            Return Me.intWakeUpAfterMinutes
        End Get
        Set(ByVal Value As Integer)
            Me.intWakeUpAfterMinutes = Value
        End Set
    End Property
#End Region
#Region " Wake Up After Seconds "
    Public Property WakeUpAfterSeconds() As Integer
        Get
            Return Me.intWakeUpAfterSeconds
        End Get
        Set(ByVal Value As Integer)
            Me.intWakeUpAfterSeconds = Value
        End Set
    End Property
#End Region
#Region " Wake Up At "
    Public Property WakeUpAt() As Date
        Get
            Return Me.dteWakeUpAt
        End Get
        Set(ByVal Value As Date)
            Me.dteWakeUpAt = Value
        End Set
    End Property
#End Region
#End Region
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
End Class

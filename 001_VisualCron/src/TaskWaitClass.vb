' Holds a wait period as separate Integer parts for days, hours, minutes, seconds and
' milliseconds, all starting at 0. Clone is a complete field copy because every field is an
' Integer.
#Region "Imports"
Imports System.Xml.Serialization
#End Region

<Serializable()> _
Public Class TaskWaitClass
    Implements ICloneable

#Region "Declarations"
    ''' <summary>
    ''' Each part is stored as given, and no setter limits its range or carries over into the next
    ''' unit. For example, Minutes = 90 stays 90 rather than becoming 1 hour 30 minutes, and
    ''' negative values are kept as well.
    ''' </summary>
    Private intDays As Integer
    Private intHours As Integer
    Private intMinutes As Integer
    Private intSeconds As Integer
    Private intMilliSeconds As Integer
#End Region

#Region "Properties"
    Public Property Days() As Integer
        Get
            Return intDays
        End Get
        Set(ByVal Value As Integer)
            intDays = Value
        End Set
    End Property

    Public Property Hours() As Integer
        Get
            Return intHours
        End Get
        Set(ByVal Value As Integer)
            intHours = Value
        End Set
    End Property

    Public Property Minutes() As Integer
        Get
            Return intMinutes
        End Get
        Set(ByVal Value As Integer)
            intMinutes = Value
        End Set
    End Property

    Public Property Seconds() As Integer
        Get
            Return intSeconds
        End Get
        Set(ByVal Value As Integer)
            intSeconds = Value
        End Set
    End Property

    Public Property MilliSeconds() As Integer
        Get
            Return intMilliSeconds
        End Get
        Set(ByVal Value As Integer)
            intMilliSeconds = Value
        End Set
    End Property

#End Region

#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function
#End Region
End Class

''' <summary>
''' Describes a timeout as separate hours, minutes and seconds, plus the Use and ConsiderError
''' flags, all of which start at 0 or False.
''' </summary>
<Serializable()> _
Public Class TimeOutClass

    Private bolUse As Boolean
    ''' <summary>
    ''' The three parts are stored as given and never normalised, so Minutes = 90 stays 90 rather
    ''' than becoming 1 hour 30.
    ''' </summary>
    Private intHours As Integer
    Private intMinutes As Integer
    Private intSeconds As Integer
    Private bolConsiderError As Boolean

#Region "Properties"
    Public Property Use() As Boolean
        Get
            Return bolUse
        End Get
        Set(ByVal Value As Boolean)
            bolUse = Value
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
    Public Property ConsiderError() As Boolean
        Get
            Return bolConsiderError
        End Get
        Set(ByVal Value As Boolean)
            bolConsiderError = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' MemberwiseClone copies each field. All five are Booleans or Integers, so the copy shares
    ''' nothing with the original.
    ''' </summary>
    Public Function CloneType() As TimeOutClass

        Return MemberwiseClone()

    End Function
#End Region

End Class

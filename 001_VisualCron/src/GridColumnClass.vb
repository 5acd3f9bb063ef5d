''' <summary>
''' Stores one grid column's layout: Name, Width, Hidden, SortIndicator and VisiblePosition, each a
''' direct read and write of its field with no range checks.
''' </summary>
<Serializable()> Public Class GridColumnClass
    Private strName As String
    Private intWidth As Integer
    Private bolHidden As Boolean
    Private intSortIndicator As Integer
    ''' <summary>
    ''' Starts at -1, while Width and SortIndicator start at 0 and Hidden at False, so readers must
    ''' allow a negative position.
    ''' </summary>
    Private intVisiblePosition As Integer = -1

    Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property

    Property Width() As Integer
        Get
            Return intWidth
        End Get
        Set(ByVal Value As Integer)
            intWidth = Value
        End Set
    End Property

    ''' <summary>
    ''' SortIndicator is a bare Integer; nothing here limits which values it may take.
    ''' </summary>
    Property SortIndicator() As Integer
        Get
            Return intSortIndicator
        End Get
        Set(ByVal Value As Integer)
            intSortIndicator = Value
        End Set
    End Property

    Property Hidden() As Boolean
        Get
            Return bolHidden
        End Get
        Set(ByVal Value As Boolean)
            bolHidden = Value
        End Set
    End Property

    Property VisiblePosition() As Integer
        Get
            Return intVisiblePosition
        End Get
        Set(ByVal Value As Integer)
            intVisiblePosition = Value
        End Set
    End Property
End Class

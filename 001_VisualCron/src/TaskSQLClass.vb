' Holds the settings of an SQL task: a driver choice, the connection string as bytes, the command
' with its System.Data command type and timeout, and a parameter list. XmlInclude registers
' SQLParameterClass with XmlSerializer for this type. Clone gives the copy its own Parameters list
' holding the same parameter objects, while the clone and the original share the same connection
' string array.
#Region "Imports"
Imports System.Data
Imports System.Xml.Serialization
#End Region

<Serializable()> _
<XmlInclude(GetType(VisualCron.SQLParameterClass))> _
Public Class TaskSQLClass
    Implements ICloneable

#Region "Declarations"
    Public DriverManager As SQLParameterClass.DriverManagerT = SQLParameterClass.DriverManagerT.OLEDB
    Private bytConnectionString As Byte()
    ''' <summary>
    ''' Text is the default. Under System.Data's meaning of CommandType, StoredProcedure makes
    ''' Command the name of a procedure instead of SQL text.
    ''' </summary>
    Private typCommandType As System.Data.CommandType = System.Data.CommandType.Text
    Private strCommand As String
    Private intCommandTimeout As Integer = 0

    Public Parameters As New List(Of VisualCron.SQLParameterClass)

#End Region
#Region "Properties"

    Public Property ConnectionString() As Byte()
        Get
            Return bytConnectionString
        End Get
        Set(ByVal Value As Byte())
            bytConnectionString = Value
        End Set
    End Property

    Public Property CommandType() As CommandType
        Get
            Return typCommandType
        End Get
        Set(ByVal Value As CommandType)
            typCommandType = Value
        End Set
    End Property

    Public Property Command() As String
        Get
            Return strCommand
        End Get
        Set(ByVal Value As String)
            strCommand = Value
        End Set
    End Property

    Public Property CommandTimeout() As Integer
        Get
            Return intCommandTimeout
        End Get
        Set(ByVal Value As Integer)
            intCommandTimeout = Value
        End Set
    End Property
#End Region
#Region "Methods"
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskSQLClass = CType(Me.MemberwiseClone, TaskSQLClass)
        Lv_Clone.Parameters = New List(Of VisualCron.SQLParameterClass)(Me.Parameters)
        Return Lv_Clone
    End Function
#End Region
End Class

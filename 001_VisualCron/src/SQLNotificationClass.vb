' Describes an SQL command for a notification: driver choice, connection string bytes, command
' type, command text, timeout and a parameter list. XmlInclude and XmlArrayItem let XmlSerializer
' read and write the untyped Parameters ArrayList as SQLParameterClass items.
Imports System.Collections
Imports System.Data
Imports System.Xml.Serialization
Imports VisualCron.SQLParameterClass

<Serializable(), XmlInclude(GetType(SQLParameterClass))> _
Public Class SQLNotificationClass

    ''' <summary>
    ''' Defaults to OLEDB. The Imports of SQLParameterClass lets DriverManagerT appear unqualified
    ''' here.
    ''' </summary>
    Public DriverManager As DriverManagerT = SQLParameterClass.DriverManagerT.OLEDB
    Private bytConnectionString As Byte()
    Private typCommandType As CommandType = CommandType.Text
    Private strCommand As String
    ''' <summary>
    ''' A value of 0 is stored as given. In ADO.NET, a CommandTimeout of 0 means no time limit.
    ''' </summary>
    Private intCommandTimeout As Integer = 0
    <XmlArrayItem(GetType(SQLParameterClass))> Public Parameters As ArrayList = New ArrayList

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

End Class

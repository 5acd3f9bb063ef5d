' Describes one SQL parameter by name, string value and direction, with a GUID Id set in the
' constructor. DriverManager chooses ODBC or OLE DB, and a data type is kept for each of the two,
' both defaulting to BigInt.
Imports System.Data
<Serializable()> Public Class SQLParameterClass
	Public Sub New()
		strId = System.Guid.NewGuid.ToString()
	End Sub
	Public Enum DriverManagerT As Integer
		ODBC
		OLEDB
	End Enum
	Private strId As String
	Private strName As String
	''' <summary>
	''' The value is always held as a string, whatever data type is chosen.
	''' </summary>
	Private strValue As String
	Public DriverManager As DriverManagerT = DriverManagerT.ODBC
	Public ODBCDataType As Odbc.OdbcType = Odbc.OdbcType.BigInt
	Public OLEDBDataType As OleDb.OleDbType = OleDb.OleDbType.BigInt

	Public Direction As ParameterDirection = ParameterDirection.Input

    Public Property Id() As String
        Get
            Return strId
        End Get
        Set(ByVal Value As String)
            strId = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return strValue
        End Get
        Set(ByVal Value As String)
            strValue = Value
        End Set
    End Property

End Class

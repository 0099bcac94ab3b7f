' Stand-in for the OLE DB data provider (System.Data.OleDb) with the Jet engine behind it. Mono's
' System.Data declares these types but every member throws, even the constructor, and no Jet
' provider exists here: this one hands on to SQLite (Mono.Data.Sqlite). The database is the file
' that the connection string's Data source names, and the program's SQL runs there as given. Only
' the members SelvoNix calls.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend Sqlite As SqliteConnection

        Public Sub New()
            ConnectionString = ""
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        ' A missing file fails, as under Jet: SQLite is told not to create it.
        Public Sub Open()
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = ConnectionString
            If Not b.ContainsKey("Provider") Then Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.")
            ' Each Open builds a new SQLite connection from the Data Source alone. The Provider's
            ' value is never read, and a second Open replaces the first connection without closing
            ' it. The real OleDbConnection loads the named provider and throws
            ' InvalidOperationException when opened while already open.
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = CStr(b("Data Source")).Trim(), .FailIfMissing = True}.ConnectionString)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Private ReadOnly m_Connection As OleDbConnection
        Private ReadOnly m_Command As SqliteCommand

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            m_Command = New SqliteCommand(cmdText)
            m_Connection = connection
            Parameters = New OleDbParameterCollection(m_Command.Parameters)
        End Sub

        Public ReadOnly Property Parameters As OleDbParameterCollection

        ' The command runs on the connection as Open left it: unopened or closed, SQLite refuses it.
        Private Function Command() As SqliteCommand
            m_Command.Connection = m_Connection.Sqlite
            Return m_Command
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command().ExecuteNonQuery()
        End Function

        ''' <summary>
        ''' Values keep SQLite's types: an integer column or COUNT(*) comes back as a Long here,
        ''' where Jet through the real provider gives an Integer, so DirectCast to Integer fails
        ''' though CInt works.
        ''' </summary>
        Public Function ExecuteScalar() As Object
            Return Command().ExecuteScalar()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command().ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Command.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly m_Sqlite As SqliteParameterCollection

        Friend Sub New(ByVal sqlite As SqliteParameterCollection)
            m_Sqlite = sqlite
        End Sub

        ' OLE DB binds the values to the ? marks in order, whatever their names: SQLite does so with
        ' parameters that have no name.
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            ' The result is typed Object here, where the real AddWithValue returns an
            ' OleDbParameter.
            Return m_Sqlite.Add(New SqliteParameter With {.Value = value})
        End Function
    End Class

    Public Class OleDbDataReader
        Inherits DbDataReader
        Private ReadOnly r As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            r = reader
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return r.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return r.RecordsAffected
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return r(name)
            End Get
        End Property
        Public Overrides Sub Close()
            r.Close()
        End Sub
        Public Overrides Function GetSchemaTable() As DataTable
            Return r.GetSchemaTable()
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return r.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return r.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return r.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return r.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return r.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return r.GetDouble(ordinal)
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return r.GetEnumerator()
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return r.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return r.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return r.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return r.GetInt32(ordinal)
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return r.GetInt64(ordinal)
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return r.GetString(ordinal)
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return r.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return r.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function
        Public Overrides Function NextResult() As Boolean
            Return r.NextResult()
        End Function
        Public Overrides Function Read() As Boolean
            Return r.Read()
        End Function
    End Class

    ''' <summary>
    ''' Declares no members, where the real adapter has constructors that take a command, plus Fill
    ''' and Update; here it can only be named or created with no arguments.
    ''' </summary>
    Public Class OleDbDataAdapter
    End Class
End Namespace

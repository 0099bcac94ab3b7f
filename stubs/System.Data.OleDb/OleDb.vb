' Stand-in for the OLE DB data provider (System.Data.OleDb) with the Jet engine behind it. Mono's
' System.Data declares these types but every member throws, even the constructor, and no Jet
' provider exists here: connection strings are kept, and Open fails as it does on a machine without
' the provider, so the callers' own error handling runs. Only the members SelvoNix calls.
Imports System.Collections.Generic
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Private m_State As ConnectionState = ConnectionState.Closed

        Public Sub New()
            ConnectionString = ""
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                Return m_State
            End Get
        End Property

        Public Sub Open()
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = ConnectionString
            If Not b.ContainsKey("Provider") Then Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.")
            Throw New InvalidOperationException("The '" & CStr(b("Provider")) & "' provider is not registered on the local machine.")
        End Sub

        Public Sub Close()
            m_State = ConnectionState.Closed
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Private ReadOnly m_Connection As OleDbConnection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            m_Connection = connection
        End Sub

        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Private Sub CheckOpen(ByVal method As String)
            If m_Connection Is Nothing OrElse m_Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection.")
            End If
        End Sub

        Public Function ExecuteNonQuery() As Integer
            CheckOpen("ExecuteNonQuery")
            Return 0
        End Function

        Public Function ExecuteScalar() As Object
            CheckOpen("ExecuteScalar")
            Return Nothing
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            CheckOpen("ExecuteReader")
            Return Nothing
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly m_Items As New Dictionary(Of String, Object)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            m_Items(parameterName) = value
            Return value
        End Function
    End Class

    Public MustInherit Class OleDbDataReader
        Inherits DbDataReader
    End Class

    Public Class OleDbDataAdapter
    End Class
End Namespace

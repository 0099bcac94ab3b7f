' Stand-in for the Jet engine's replication objects (JRO.JetEngine): CompactDatabase writes the
' compacted database as a copy of the source named in its connection string.
Namespace JRO
    Public Class JetEngine
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            System.IO.File.Copy(DataSource(SourceConnection), DataSource(Destconnection), False)
        End Sub

        Private Shared Function DataSource(ByVal connection As String) As String
            Dim b As New System.Data.Common.DbConnectionStringBuilder()
            b.ConnectionString = connection
            Return CStr(b("Data Source")).Trim()
        End Function
    End Class
End Namespace

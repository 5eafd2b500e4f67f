' Stand-in for JRO's JetEngine (Jet Replication Objects), the Access database engine's
' compaction of an .mdb file: the source database is written, compacted, to the destination
' file by SQLite's VACUUM INTO. Both are named by the Data Source of an OLE DB connection string.
Imports System.Data.OleDb

Namespace Global.JRO

    Public Class JetEngine
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim conn As New OleDbConnection
            conn.ConnectionString = SourceConnection
            conn.Open()
            Try
                Dim cmd As New OleDbCommand("VACUUM INTO ?", conn)
                cmd.Parameters.AddWithValue("Destconnection", OleDbConnection.DataFile(Destconnection))
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End Sub
    End Class

End Namespace

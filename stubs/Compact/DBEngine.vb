' Stand-in for DAO's DBEngine (Microsoft.Office.Interop.Access.Dao), the Access database
' engine's compaction of an .accdb file: the source database is written, compacted, to the
' destination file by SQLite's VACUUM INTO. Locales, options and password are not used.
Imports System.Data.OleDb

Namespace Global.Microsoft.Office.Interop.Access.Dao

    Public Class DBEngine
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, ByVal DstLocale As Object,
                                   ByVal Options As Object, ByVal SrcLocale As Object)
            Dim conn As New OleDbConnection
            conn.ConnectionString = "Data Source=""" & SrcName & """"
            conn.Open()
            Try
                Dim cmd As New OleDbCommand("VACUUM INTO ?", conn)
                cmd.Parameters.AddWithValue("DstName", DstName.Replace("\"c, "/"c))
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End Sub
    End Class

End Namespace

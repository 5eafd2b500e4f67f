' Stand-in for the Access database engine (Jet 4.0 / ACE 12.0 OLE DB provider behind
' System.Data.OleDb): the program's Jet SQL runs on SQLite through Mono.Data.Sqlite, after
' JetSql.ToSqlite has turned the Jet-only forms it uses into SQLite's.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim n As Integer
            Using c As SqliteCommand = ToSqlite()
                n = c.ExecuteNonQuery()
            End Using
            Dim m As Match = Regex.Match(CommandText, "^\s*(INSERT\s+INTO|UPDATE)\s+\[?(\w+)", RegexOptions.IgnoreCase)
            If m.Success Then
                JetSql.NormalizeDates(Connection.Db, m.Groups(2).Value, m.Groups(1).Value.ToUpperInvariant() <> "UPDATE")
            End If
            Return n
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Using c As SqliteCommand = ToSqlite(), r As SqliteDataReader = c.ExecuteReader()
                Return New OleDbDataReader(r)
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Dim r As OleDbDataReader = ExecuteReader()
            If Not r.Read() Then Return Nothing
            Return r(0)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Parameters.Clear()
        End Sub

        ''' <summary>The SQLite command: SQL rewritten, "?" values bound in the order added.</summary>
        Private Function ToSqlite() As SqliteCommand
            Dim c As New SqliteCommand(JetSql.ToSqlite(CommandText), Connection.Db)
            If Transaction IsNot Nothing Then c.Transaction = Transaction.Db
            For Each value As Object In Parameters
                If TypeOf value Is Date Then value = JetSql.DateText(value)
                Dim p As New SqliteParameter
                p.Value = value
                c.Parameters.Add(p)
            Next
            Return c
        End Function
    End Class

    ''' <summary>
    ''' Values for the "?" markers of a command. As with Jet, only the order counts; the names
    ''' given are not used.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

End Namespace

' Stand-in for the Access database engine (Jet 4.0 / ACE 12.0 OLE DB provider behind
' System.Data.OleDb): the database file named by Data Source is an SQLite file, opened through
' Mono.Data.Sqlite. Provider and database password are taken as given and not used.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String
        Friend Db As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetSql.JetMid))
            SqliteFunction.RegisterFunction(GetType(JetSql.JetDate))
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        ''' <summary>Opens the file named by Data Source; like Jet, it never creates one.</summary>
        Public Sub Open()
            Dim file As String = DataFile(ConnectionString)
            If Not IO.File.Exists(file) Then
                Throw New IO.FileNotFoundException("Could not find file '" & file & "'.", file)
            End If
            Dim b As New SqliteConnectionStringBuilder
            b.DataSource = file
            Db = New SqliteConnection(b.ToString())
            Db.Open()
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then
                Db.Dispose()
                Db = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Db.BeginTransaction())
        End Function

        ''' <summary>
        ''' The "Tables" collection: one row per table or view whose name equals restriction 2,
        ''' compared without regard to case as Jet does.
        ''' </summary>
        Public Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            Dim da As New OleDbDataAdapter("SELECT name AS TABLE_NAME, UPPER(type) AS TABLE_TYPE FROM sqlite_master " &
                                           "WHERE type IN ('table', 'view') AND name = ? COLLATE NOCASE", Me)
            da.SelectCommand.Parameters.AddWithValue("TABLE_NAME", restrictionValues(2))
            Dim dt As New DataTable(collectionName)
            da.Fill(dt)
            Return dt
        End Function

        ''' <summary>The Data Source of a connection string, quotes removed, with '/' for '\'.</summary>
        Friend Shared Function DataFile(ByVal connectionString As String) As String
            Dim b As New Common.DbConnectionStringBuilder
            b.ConnectionString = connectionString
            Return CStr(b("Data Source")).Replace("\"c, "/"c)
        End Function
    End Class

    ''' <summary>A local transaction: the SQLite transaction of the connection's file.</summary>
    Public Class OleDbTransaction
        Friend ReadOnly Db As SqliteTransaction

        Friend Sub New(ByVal tx As SqliteTransaction)
            Db = tx
        End Sub

        Public Sub Commit()
            Db.Commit()
        End Sub

        Public Sub Rollback()
            Db.Rollback()
        End Sub
    End Class

End Namespace

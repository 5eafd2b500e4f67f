' Stand-in for the Access database engine (Jet 4.0 / ACE 12.0 OLE DB provider behind
' System.Data.OleDb): the Jet SQL forms and functions the program uses, served on SQLite, and
' Jet's date columns kept as one text form, "yyyy-MM-dd HH:mm:ss".
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Private Const DateForm As String = "yyyy-MM-dd HH:mm:ss"
        Private Const DateGlob As String = "[0-9][0-9][0-9][0-9]-[0-9][0-9]-[0-9][0-9] [0-9][0-9]:[0-9][0-9]:[0-9][0-9]"

        ''' <summary>
        ''' Jet SQL to SQLite SQL, outside string literals: "SELECT TOP n" becomes "LIMIT n",
        ''' "DELETE * FROM" becomes "DELETE FROM", the alias of "UPDATE t tx SET tx.c = ..." and
        ''' "DELETE FROM t tm WHERE tm.c = ..." is dropped, and a #m/d/yyyy# date becomes the
        ''' stored date text.
        ''' </summary>
        Friend Shared Function ToSqlite(ByVal sql As String) As String
            ' Even items are SQL, odd items are the '...' literals between them.
            Dim parts() As String = Regex.Split(sql, "('(?:[^']|'')*')")
            Dim limit As String = ""
            Dim m As Match = Regex.Match(parts(0), "^(\s*SELECT\s+)TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If m.Success Then
                parts(0) = m.Groups(1).Value & parts(0).Substring(m.Length)
                limit = " LIMIT " & m.Groups(2).Value
            End If
            parts(0) = Regex.Replace(parts(0), "^(\s*DELETE)\s+\*(\s+FROM)", "$1$2", RegexOptions.IgnoreCase)
            Dim tableAlias As String = ""
            m = Regex.Match(parts(0), "^(\s*(?:UPDATE|DELETE\s+FROM)\s+\w+)\s+(?!SET\b|WHERE\b)(\w+)(\s+(?:SET|WHERE)\b)", RegexOptions.IgnoreCase)
            If m.Success Then
                parts(0) = m.Groups(1).Value & m.Groups(3).Value & parts(0).Substring(m.Length)
                tableAlias = m.Groups(2).Value
            End If
            For i As Integer = 0 To parts.Length - 1 Step 2
                If tableAlias <> "" Then
                    parts(i) = Regex.Replace(parts(i), "\b" & tableAlias & "\.", "", RegexOptions.IgnoreCase)
                End If
                parts(i) = Regex.Replace(parts(i), "#([^#]*)#",
                                         Function(d) "'" & DateText(Date.Parse(d.Groups(1).Value, CultureInfo.InvariantCulture)) & "'")
            Next
            Return String.Join("", parts) & limit
        End Function

        Friend Shared Function DateText(ByVal d As Date) As String
            Return d.ToString(DateForm, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Reads date text as Jet takes it: the stored form (and other ISO forms) or the form of
        ''' the current culture (dd/MM/yyyy with or without a time in id-ID).
        ''' </summary>
        Friend Shared Function ParseDate(ByVal s As String, ByRef d As Date) As Boolean
            Return Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d)
        End Function

        ''' <summary>
        ''' Jet stores a date whatever text it was written as. After an INSERT into or UPDATE of
        ''' table, its DATETIME columns are brought to the stored form (text that is no date
        ''' becomes NULL): on the inserted row, or on every row not yet in that form.
        ''' </summary>
        Friend Shared Sub NormalizeDates(ByVal db As SqliteConnection, ByVal table As String, ByVal inserted As Boolean)
            Dim cols As New List(Of String)
            Using c As New SqliteCommand("PRAGMA table_info([" & table & "])", db), r As SqliteDataReader = c.ExecuteReader()
                While r.Read()
                    If r.GetString(2).ToUpperInvariant() = "DATETIME" Then cols.Add("[" & r.GetString(1) & "]")
                End While
            End Using
            If cols.Count = 0 Then Return
            Dim sql As String = "UPDATE [" & table & "] SET " &
                String.Join(", ", cols.Select(Function(col) col & " = JETDATE(" & col & ")")) & " WHERE " &
                If(inserted, "rowid = last_insert_rowid()",
                   String.Join(" OR ", cols.Select(Function(col) col & " NOT GLOB '" & DateGlob & "'")))
            Using c As New SqliteCommand(sql, db)
                c.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Jet's MID(text, start, length).</summary>
        <SqliteFunction(Name:="MID", Arguments:=3, FuncType:=FunctionType.Scalar)>
        Friend Class JetMid
            Inherits SqliteFunction

            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return Mid(CStr(args(0)), CInt(args(1)), CInt(args(2)))
            End Function
        End Class

        ''' <summary>JETDATE(value): the stored form of a date written as text, or NULL.</summary>
        <SqliteFunction(Name:="JETDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class JetDate
            Inherits SqliteFunction

            Public Overrides Function Invoke(ByVal args() As Object) As Object
                Dim d As Date
                If IsDBNull(args(0)) OrElse Not ParseDate(CStr(args(0)), d) Then Return DBNull.Value
                Return DateText(d)
            End Function
        End Class
    End Class

End Namespace

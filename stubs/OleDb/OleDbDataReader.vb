' Stand-in for the Access database engine (Jet 4.0 / ACE 12.0 OLE DB provider behind
' System.Data.OleDb): the rows of an SQLite query, read at once, with the types Jet gives for
' the declared column types (INTEGER is Jet's Long, Int32; DATETIME is a Date).
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly names As New List(Of String)
        Private ReadOnly types As New List(Of Type)
        Private ReadOnly rows As New List(Of Object())
        Private current As Integer = -1

        Friend Sub New(ByVal r As SqliteDataReader)
            Dim declared(r.FieldCount - 1) As String
            For i As Integer = 0 To r.FieldCount - 1
                names.Add(r.GetName(i))
                declared(i) = r.GetDataTypeName(i).Split("("c)(0).Trim().ToUpperInvariant()
                Select Case declared(i)
                    Case "DATETIME"
                        types.Add(GetType(Date))
                    Case "BYTE"
                        types.Add(GetType(Byte))
                    Case ""
                        types.Add(Nothing) ' a computed column: the type of its first value
                    Case Else
                        types.Add(If(r.GetFieldType(i) Is GetType(Long), GetType(Integer), r.GetFieldType(i)))
                End Select
            Next
            While r.Read()
                Dim row(r.FieldCount - 1) As Object
                For i As Integer = 0 To r.FieldCount - 1
                    row(i) = ValueOf(r, i, declared(i))
                    If types(i) Is Nothing AndAlso Not IsDBNull(row(i)) Then types(i) = row(i).GetType()
                Next
                rows.Add(row)
            End While
        End Sub

        Private Shared Function ValueOf(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal declared As String) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Select Case declared
                Case "DATETIME"
                    Dim d As Date
                    If JetSql.ParseDate(r.GetString(i), d) Then Return d
                    Return DBNull.Value
                Case "BYTE"
                    Return Convert.ToByte(r.GetValue(i))
            End Select
            Dim v As Object = r.GetValue(i)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rows.Count > 0
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return names.Count
            End Get
        End Property

        Public Function Read() As Boolean
            current += 1
            Return current < rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                If current < 0 OrElse current >= rows.Count Then
                    Throw New InvalidOperationException("No data exists for the row/column.")
                End If
                Return rows(current)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Dim i As Integer = names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw New IndexOutOfRangeException(name)
                Return Item(i)
            End Get
        End Property

        Public Function GetName(ByVal ordinal As Integer) As String
            Return names(ordinal)
        End Function

        Public Function GetFieldType(ByVal ordinal As Integer) As Type
            Return If(types(ordinal), GetType(Object))
        End Function

        Public ReadOnly Property IsClosed As Boolean

        ''' <summary>
        ''' Close only empties the rows, so a later Read returns False here, whereas the real
        ''' OleDbDataReader throws InvalidOperationException when Read is called on a closed reader.
        ''' </summary>
        Public Sub Close()
            rows.Clear()
            _IsClosed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace

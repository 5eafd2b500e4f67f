' Stand-in for the Access database engine (Jet 4.0 / ACE 12.0 OLE DB provider behind
' System.Data.OleDb): fills a DataTable from the rows of its select command, with the column
' types OleDbDataReader gives.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Adds the rows to dataTable, matching columns by name and adding the ones it lacks.
        ''' Returns the number of rows added.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim r As OleDbDataReader = SelectCommand.ExecuteReader()
            Dim cols(r.FieldCount - 1) As DataColumn
            For i As Integer = 0 To r.FieldCount - 1
                cols(i) = If(dataTable.Columns(r.GetName(i)), dataTable.Columns.Add(r.GetName(i), r.GetFieldType(i)))
            Next
            Dim n As Integer = 0
            While r.Read()
                Dim values(dataTable.Columns.Count - 1) As Object
                For i As Integer = 0 To r.FieldCount - 1
                    values(cols(i).Ordinal) = r(i)
                Next
                dataTable.LoadDataRow(values, True)
                n += 1
            End While
            r.Close()
            Return n
        End Function
    End Class

End Namespace

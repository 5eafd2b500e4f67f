''' <summary>
''' Lists the SSP payment records of the open SPT (V_ID_SPT_OPEN) in a grid with a checkbox column,
''' and lets the user refresh them, edit one record or delete several. getHeader must run before
''' getSSP, because getSSP builds each row's period text from ms1, ms2 and msTh. Clicking cells
''' toggles the checkboxes, and the click handler sets idSSPEdit and jnsSSPEdit only when exactly
''' one row is checked; btUbah hands these to frmInputSSP. After deleting, the form recalculates
''' through ssp.updateSSPInduk and reloads the grid, which clears every selection.
''' </summary>
Public Class frmDaftarSSP

    ''' <summary>
    ''' Masa pajak awal
    ''' </summary>
    Private ms1 As String

    ''' <summary>
    ''' Masa pajak akhir
    ''' </summary>
    Private ms2 As String

    ''' <summary>
    ''' Tahun masa pajak
    ''' </summary>
    Private msTh As String

    ''' <summary>
    ''' Pembetulan ke-
    ''' </summary>
    Private rev As String

    ''' <summary>
    ''' Id SSP untuk transaksi yang sedang diedit
    ''' </summary>
    Private idSSPEdit As String

    ''' <summary>
    ''' Jenis SSP untuk transaksi yang sedang diedit
    ''' </summary>
    Private jnsSSPEdit As String


    ''' <summary>
    ''' Fungsi yang dieksekusi sewaktu form ini dijalankan
    ''' </summary>
    Private Sub frmDaftarSSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' One errMsg is shared by both loads. If the header fails, the grid is not loaded at all.
        Dim errMsg As String = ""

        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then
            onError(errMsg, "err")
            Exit Sub
        End If

        If Not getSSP(errMsg) Then
            onError(errMsg, "err")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Fungsi yang dieksekusi sewaktu user mengklik tombol Refresh
    ''' </summary>
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        Dim errMsg As String = ""
        ' Reloading also resets the selection state and disables Ubah and Hapus, because getSSP
        ' rebuilds every row unchecked.
        If Not getSSP(errMsg) Then
            onError(errMsg, "err")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only "info" and "warn" pick a softer dialog. Any other kind, including the default "err",
    ''' shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Get header laporan
    ''' </summary>
    ''' <param name="id">Id SPT</param>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim com As New common
            ' Indexes 0, 1, 2 and 5 are read below, so a successful call must leave h with at
            ' least six elements. If it holds fewer, the IndexOutOfRangeException is caught and
            ' reported as a get_header failure.
            Dim h(0) As String

            If com.getHeader(errMsg, h, id) Then

                ms1 = h(0)
                ms2 = h(1)
                msTh = h(2)
                rev = h(5)

                lbBln1.Text = INT_TO_MONTH(ms1, "short")
                lbBln2.Text = INT_TO_MONTH(ms2, "short")
                lbThMasa.Text = msTh
                lbRev.Text = rev

                Return True
            Else
                ' On failure only the labels change to N/A. The period fields keep whatever they
                ' held before, so later rows still use those values.
                lbBln1.Text = "N/A"
                lbBln2.Text = "N/A"
                lbThMasa.Text = "N/A"
                lbRev.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Get data SSP
    ''' </summary>
    Private Function getSSP(ByRef errMsg As String) As Boolean
        ' On success errMsg stays "0". Callers decide success only from the Boolean result.
        errMsg = "0"

        Try
            ' The grid is about to be rebuilt with nothing checked. Edit and delete are therefore
            ' disabled, and the ids are reset to "-1", which means no record is selected.
            btUbah.Enabled = False
            btHapus.Enabled = False
            idSSPEdit = "-1"
            jnsSSPEdit = "-1"

            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = V_CONN
            ' OleDb binds the "?" placeholder by position to the parameter added next. Rows come
            ' back ordered by deposit date, then by id.
            cmd.CommandText = "SELECT * FROM trx_ssp WHERE id_spt = ?" & _
            " ORDER BY tglsetor, id"
            cmd.Parameters.AddWithValue("?", V_ID_SPT_OPEN)
            Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader

            dg.Rows.Clear()

            ' Column positions matter elsewhere: cell 0 is the checkbox, cell 8 is the record id
            ' (used by the delete and edit handlers), and cell 9 is the jns_ssp code passed to
            ' frmInputSSP.
            Dim row(9) As String

            Do While dr.Read
                row(0) = False
                row(1) = CStr(dr("tglsetor"))
                row(2) = ms1 & " s.d " & ms2 & " - " & msTh
                row(3) = CStr(dr("kdmap"))
                row(4) = CStr(dr("kd_jns_byr"))

                ' The jns_ssp codes "1" to "4" select the description shown in column 5.
                Select Case dr("jns_ssp")
                    Case "1"
                        row(5) = "SSP PPN yang telah dibayar"
                    Case "2"
                        row(5) = "SSP PPnBM yang telah dibayar"
                    Case "3"
                        row(5) = "SSP Atas Kegiatan Membangun Sendiri"
                    Case "4"
                        row(5) = "SSP Pembayaran Kembali PM PKP Gagal Produksi"
                End Select

                row(6) = FORMAT_RUPIAH(CStr(dr("jumbayar")))
                row(7) = CStr(dr("ntpn"))
                row(8) = CStr(dr("id"))
                row(9) = CStr(dr("jns_ssp"))

                dg.Rows.Add(row)
            Loop

            dr.Close()
            End Using

            Return True
        Catch ex As Exception
            errMsg = "Failed (get_ssp). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Private Sub dg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellClick
        ' Clicks on the header row (RowIndex -1) are ignored.
        If e.RowIndex < 0 OrElse dg.CurrentRow Is Nothing Then Exit Sub
        dg.Rows(dg.CurrentRow.Index).Selected = True
        ' Clicking any cell of a row flips its checkbox, not only a click on the checkbox column.
        dg.CurrentRow.Cells(0).Value = IIf(dg.CurrentRow.Cells(0).Value, False, True)

        Dim n As Integer = 0
        Dim id As String = "-1"
        Try
            ' The loop stops at the second checked row, because only the cases zero, one, or more
            ' than one matter. When exactly one row is checked, idSSPEdit and jnsSSPEdit hold that
            ' row's values.
            For i As Integer = 0 To dg.Rows.Count - 1
                If dg.Rows(i).Cells(0).Value Then
                    n += 1
                    idSSPEdit = dg.Rows(i).Cells(8).Value
                    jnsSSPEdit = dg.Rows(i).Cells(9).Value

                    If n > 1 Then
                        Exit For
                    End If
                End If
            Next

            ' Example: one checked row enables both buttons and keeps its id. Two checked rows
            ' leave only delete enabled and reset the ids to "-1", since editing needs a single
            ' record.
            Select Case n
                Case 0
                    btUbah.Enabled = False
                    btHapus.Enabled = False
                    idSSPEdit = "-1"
                    jnsSSPEdit = "-1"
                Case 1
                    btUbah.Enabled = True
                    btHapus.Enabled = True
                Case Else
                    btUbah.Enabled = False
                    btHapus.Enabled = True
                    idSSPEdit = "-1"
                    jnsSSPEdit = "-1"
            End Select
        Catch ex As Exception
            onError("Failed (cell_click). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (cell_click). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        ' The default button is No (Button2), so pressing Enter does not delete.
        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Warning, _
        MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim n As Integer = 0

            Try

                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = V_CONN

                ' One parameterized DELETE runs per checked row. n adds up the affected-row
                ' counts, so the message reports the records actually removed.
                For i As Integer = 0 To dg.Rows.Count - 1
                    If dg.Rows(i).Cells(0).Value Then
                        cmd.CommandText = "DELETE FROM trx_ssp WHERE id = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("?", dg.Rows(i).Cells(8).Value)
                        n += cmd.ExecuteNonQuery
                    End If
                Next

                Dim errMsg As String = ""
                Dim ssp As New ssp
                ' If the recalculation fails, the handler exits before the success message and
                ' before the reload. Deleted rows then stay visible until the user clicks Refresh.
                If Not ssp.updateSSPInduk(errMsg, V_ID_SPT_OPEN) Then
                    onError("Failed (update_induk). " & errMsg, "err")
                    Exit Sub
                End If

                MessageBox.Show(n.ToString & " record berhasil dihapus.", "Informasi", _
                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                MessageBoxDefaultButton.Button1)

                ' Reloading clears the checkboxes and disables both buttons again.
                If Not getSSP(errMsg) Then
                    onError(errMsg, "err")
                    Exit Sub
                End If

            Catch ex As Exception
                onError("Failed (delete_ssp). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (delete_ssp). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Dim f As New frmInputSSP
        ' btUbah is enabled only when exactly one row is checked, so the ids passed here are that
        ' row's values. The dialog is disposed and the grid reloaded so that any edit shows up.
        f.ShowDialog(jnsSSPEdit, True, idSSPEdit)
        f.Dispose()
        Dim errMsg As String = ""
        If Not getSSP(errMsg) Then
            onError(errMsg, "err")
            Exit Sub
        End If
    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim com As New common
        com.openHelp("")
    End Sub
End Class

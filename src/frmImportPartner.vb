' Loads partner records into the dgLoad preview grid from either a CSV/TXT file or a
' password-protected Access .mdb, and then saves each previewed row through csvPartner. ComboBox1
' picks the source (index 0 for CSV, index 1 for DB 1107). It sets the dialog filter, the label
' text and the branch taken in loadFile. Browse clears both grids and calls loadFile, which fills
' dgLoad with parsed rows and dgErr with rejected lines and enables Import. Import reads dgLoad
' back cell by cell. Load and import share the pb1 progress bar.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports eSPT._1111.common
Public Class frmImportPartner
    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub frmImportPartner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Choosing CSV as the default also raises SelectedIndexChanged, so Label1 starts with the
        ' CSV caption.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Dim str_file_path As String = ""
        Dim str_file As String = ""

        Try
            Dim objDlg As New OpenFileDialog
            objDlg.Title = "Open File"
            ' Any index other than 0 gets the .mdb filter, which matches the Else branch in
            ' loadFile.
            objDlg.Filter = IIf(ComboBox1.SelectedIndex = 0, "CSV/TXT Files|*.csv;*.txt", "DB 1107 Files|*.mdb")
            objDlg.FilterIndex = 1
            objDlg.RestoreDirectory = True

            If objDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                str_file_path = objDlg.FileName
                Dim objFile As New System.IO.FileInfo(str_file_path)
                str_file = objFile.Name
            End If

            ' On cancel the path stays empty, so txPath is blanked and the grids keep their
            ' previous contents.
            txPath.Text = str_file_path

            If Not str_file_path.Trim = "" Then
                dgLoad.Rows.Clear()
                dgErr.Rows.Clear()
                loadFile(str_file_path)
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (browse_file). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (browse_file). Message : " + ex.Message, "")
        End Try
    End Sub

    Private Sub loadFile(ByVal stFilePath As String)
        Try
            Dim csv As csvPartner
            Dim strError As String = ""
            ' VB array bounds are upper indexes, so head_err has slots 0 to 3 and row_data has
            ' slots 0 to 8. Both arrays are reused for every row.
            Dim head_err(3), row_data(8) As String
            Dim tot_err As Integer = 0
            Dim jml_loaded As Integer = 0

            If ComboBox1.SelectedIndex = 0 Then 'CSV
                Dim lines As List(Of String) = New List(Of String)()
                csv = New csvPartner
                Dim errParsing As String = ""

                If csv.readCSVImport(strError, lines, stFilePath) Then
                    If lines.Count - 1 > 65000 Then
                        SHOW_ERROR("Jumlah Data melebihi batas maksimal 65.000 baris !")
                        Return
                    Else
                        SHOW_INFO("Jumlah Data : " & (lines.Count - 1) & " baris")

                        pb1.Minimum = 0
                        pb1.Maximum = (lines.Count - 1)
                        pb1.Value = 0

                        ' Starting at 1 skips the header, and cnt becomes the data row number
                        ' recorded in dgErr. For example, the third data line is cnt = 3.
                        For cnt = 1 To lines.Count - 1
                            If csv.pastingLine(strError, lines(cnt), row_data, errParsing) Then
                                jml_loaded = jml_loaded + 1
                                ' Column 0 gets a running count of accepted rows only, so rejected
                                ' lines leave no gaps in the numbering.
                                row_data(0) = jml_loaded
                                dgLoad.Rows.Add(row_data)
                            Else 'error pada load masukin array baru
                                tot_err = tot_err + 1
                                head_err(0) = tot_err
                                head_err(1) = cnt
                                head_err(2) = errParsing

                                dgErr.Rows.Add(head_err)
                            End If

                            pb1.Value = pb1.Value + 1
                        Next

                        btImport.Enabled = True
                    End If
                Else
                    SHOW_ERROR(strError)
                End If
            Else 'Db 1107
                ' The path is wrapped in quotes so that spaces in it don't break the Jet
                ' connection string.
                Dim sqlDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & stFilePath & """;Persist Security Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                Using msCon_DB As New OleDbConnection
                msCon_DB.ConnectionString = sqlDB
                msCon_DB.Open()

                Dim myDataAdapter As New OleDbDataAdapter("SELECT * FROM partner_info", msCon_DB)
                Dim myDataTable As New DataTable()
                myDataAdapter.Fill(myDataTable)

                SHOW_INFO("Jumlah Data : " & myDataTable.Rows.Count() & " record")

                pb1.Minimum = 0
                pb1.Maximum = myDataTable.Rows.Count
                pb1.Value = 0

                For ii = 0 To myDataTable.Rows.Count - 1
                    row_data(0) = ii + 1
                    row_data(1) = FORMAT_NPWP(myDataTable.Rows(ii).Item("npwp_partner"))
                    row_data(2) = myDataTable.Rows(ii).Item("nama_wp_partner")
                    ' Null address, phone and postal code become empty strings. NPWP and name are
                    ' read without a null check.
                    row_data(3) = IIf(IsDBNull(myDataTable.Rows(ii).Item("alamat_partner")), "", myDataTable.Rows(ii).Item("alamat_partner"))
                    row_data(4) = IIf(IsDBNull(myDataTable.Rows(ii).Item("telepon_partner")), "", myDataTable.Rows(ii).Item("telepon_partner"))
                    row_data(5) = IIf(IsDBNull(myDataTable.Rows(ii).Item("kode_pos_partner")), "", myDataTable.Rows(ii).Item("kode_pos_partner"))
                    ' Column 6 is fixed at "0" here. In btImport_Click that value makes the NPWP
                    ' lose its dots and dashes.
                    row_data(6) = "0"
                    row_data(7) = "Wajib Pajak"

                    dgLoad.Rows.Add(row_data)

                    pb1.Value = pb1.Value + 1
                Next

                btImport.Enabled = True

                msCon_DB.Close()
                End Using
            End If
        Catch ex As Exception
            ' Rows added before the failure stay in dgLoad, but Import stays off until a
            ' successful load.
            btImport.Enabled = False
            SHOW_ERROR("Failed (load_file). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (load_file). Message : " + ex.Message, "")
        End Try
    End Sub

    Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Try
            Dim head_err(3) As String
            Dim cekPartnerAda As Boolean
            Dim npwp_bersih As String
            Dim total_error As Integer = 0
            Dim csv As New csvPartner

            dgErr.Rows.Clear()

            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            For i As Integer = 0 To (dgLoad.RowCount - 1)
                Dim row As DataGridViewRow = dgLoad.Rows(i)

                npwp_bersih = IIf(row.Cells(6).Value = "1", row.Cells(1).Value, Replace(Replace(row.Cells(1).Value, ".", "", 1, -1), "-", "", 1, -1).Trim)

                ' The existence check uses the same cleaned number and column 6 value that are
                ' passed to the insert below.
                cekPartnerAda = csv.cekPartnerAda(npwp_bersih, row.Cells(6).Value)

                ' Column 5 (postal code) is passed before column 4 (phone). The cleaned NPWP is
                ' passed twice.
                If Not csv.insertLawanTransaksi(npwp_bersih, row.Cells(2).Value, row.Cells(3).Value, row.Cells(5).Value, row.Cells(4).Value, row.Cells(6).Value, cekPartnerAda, npwp_bersih, False) Then
                    total_error = total_error + 1

                    head_err(0) = total_error
                    ' i + 1 is the row's 1-based position in dgLoad as it is currently sorted, not
                    ' its line number in the source file.
                    head_err(1) = i + 1
                    head_err(2) = "Tidak ada data yang tersimpan."

                    dgErr.Rows.Add(head_err)
                End If

                pb1.Value = pb1.Value + 1
            Next

            ' The success count is all rows minus failed inserts. An exception stops the loop and
            ' skips this summary.
            SHOW_INFO("Hasil Import CSV Lawan Transaksi : " & vbCrLf & "Jumlah Data = " & dgLoad.Rows.Count & " baris" & vbCrLf & "Berhasil Load = " & (dgLoad.Rows.Count - total_error) & " baris" & vbCrLf & "Gagal Load = " & total_error & " baris")
            ' Import is turned off after a run so the same rows cannot be saved again without
            ' reloading.
            btImport.Enabled = False
        Catch ex As Exception
            SHOW_ERROR("Failed (click_import). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (click_import). Message : " + ex.Message, "")
            btImport.Enabled = False
        End Try
    End Sub

    Private Sub dgLoad_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
        ' After a sort, column 0 is renumbered 1..n in display order, so the original load
        ' numbering is lost.
        For cnt As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(cnt).Cells(0).Value = cnt + 1
        Next
    End Sub

    Private Sub dgErr_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgErr.Sorted
        For cnt As Integer = 0 To dgErr.Rows.Count - 1
            dgErr.Rows(cnt).Cells(0).Value = cnt + 1
        Next
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cmn As New common
        cmn.openHelp("")
    End Sub

    ''' <summary>
    ''' Only the caption changes. The path, grids and Import state from an earlier load are kept.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = 0 Then 'CSV
            Label1.Text = "Lokasi File CSV"
        ElseIf ComboBox1.SelectedIndex = 1 Then 'DB 1107
            Label1.Text = "Lokasi DB 1107"
        End If
    End Sub
End Class

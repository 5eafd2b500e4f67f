' Loads a CSV or TXT file of VAT refund import rows into a grid, then validates and inserts each
' row and can optionally update transaction partner data. Browsing calls loadFile, which parses
' each data line through csvVAT. Parsed lines go to dgLoad and rejected lines go to dgErr, and the
' tax period controls are prefilled from the first loaded row. Import first checks the period
' controls with valMasaImport. It then stamps period, year and revision into every row, validates
' and inserts each row through csvFaktur, and finally offers updateLawanTransaksi. All phases
' share dgErr for failures and pb1 for progress.
Imports System.IO
Public Class frmImportVAT

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Dim openFile As OpenFileDialog
        Dim filePath As String = ""
        Dim fileName As String = ""
        Try
            openFile = New OpenFileDialog()
            openFile.Title = "Open File"
            openFile.Filter = "CSV/TXT Files|*.csv;*.txt"
            openFile.FilterIndex = 1
            openFile.RestoreDirectory = True
            ' If the dialog is cancelled, filePath stays empty, so txPath is cleared and the grids
            ' keep whatever they held before.
            If openFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filePath = openFile.FileName
                Dim objFile As New FileInfo(filePath)
                fileName = objFile.Name
            End If

            txPath.Text = filePath
            If Not filePath.Trim() = "" Then
                ' Both grids are emptied before parsing, so a second file replaces the first
                ' instead of appending to it.
                dgLoad.Rows.Clear()
                dgErr.Rows.Clear()

                loadFile(filePath)
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (browse_file). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (browse_file). Message : " + ex.Message, "")
        End Try
    End Sub

    Private Sub loadFile(ByVal stFilePath As String)
        Try

            Dim lstData As List(Of String) = New List(Of String)
            Dim objCSV As csvVAT = New csvVAT
            Dim stMsg As String = ""
            ' The two arrays are reused for every line, because each Rows.Add takes their current
            ' contents as the new row's cell values. arr_err has four slots, but only the first
            ' three are filled.
            Dim arr_err(3) As String
            Dim arr_ok(25) As String
            Dim errParsing As String = ""

            If objCSV.readCSVImport(stMsg, lstData, stFilePath) Then
                ' Index 0 of lstData is the header, so Count - 1 is the number of data rows. For
                ' example, 65001 lines give 65000 rows and are accepted, while 65002 lines are
                ' rejected.
                If lstData.Count - 1 > 65000 Then
                    'msgbox
                    SHOW_ERROR("Jumlah Data melebihi batas maksimal 65.000 baris !")
                    Exit Sub
                End If
                SHOW_INFO("Jumlah Data : " & lstData.Count - 1 & " baris")

                Dim errCount As Integer = 0
                Dim okCount As Integer = 0

                pb1.Minimum = 0
                ' The maximum equals the data row count, and the value is stepped once per row, so
                ' the bar is full after the last line.
                pb1.Maximum = lstData.Count - 1
                pb1.Value = 0
                For i As Integer = 1 To lstData.Count - 1 'skip judul kolom
                    ' pastingLine fills arr_ok from the line and reports the reason for a failure
                    ' in errParsing, while stMsg is what goes to the log.
                    If objCSV.pastingLine(stMsg, lstData.Item(i), arr_ok, errParsing) Then
                        okCount = okCount + 1

                        ' Column 0 holds the running count of good rows, not the file position.
                        ' Failed rows record the file position i instead, where 1 is the first
                        ' data line.
                        arr_ok(0) = okCount

                        dgLoad.Rows.Add(arr_ok)
                    Else
                        errCount = errCount + 1

                        arr_err(0) = errCount
                        arr_err(1) = i
                        arr_err(2) = errParsing

                        dgErr.Rows.Add(arr_err)

                        'masukin ke log
                        INSERT_LOG_TRACE("Load CSV Impor VAT Refund Baris ke-" & i & " " & stMsg, "")

                    End If
                    pb1.Value = pb1.Value + 1
                Next

                If dgLoad.Rows.Count > 0 Then
                    btImport.Enabled = True

                    ' Cell 16 is split on "/", with the second part used as the month number and
                    ' the third as the year. For example, "15/03/2014" selects index 2 and year
                    ' 2014. Setting cbMasa1 also moves cbMasa2 through its change handler.
                    Dim arrPeriod As String() = Split(dgLoad.Rows(0).Cells(16).Value, "/")
                    cbMasa1.SelectedIndex = arrPeriod(1) - 1
                    txtTh.Text = arrPeriod(2)
                End If
            Else
                SHOW_ERROR(stMsg)
            End If

        Catch ex As Exception
            ' Any failure while loading leaves Import disabled, even if some rows were already
            ' added.
            btImport.Enabled = False
            SHOW_ERROR("Failed (load_file). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (load_file). Message : " + ex.Message, "")
        End Try

    End Sub

    Private Sub btImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Try
            If valMasaImport() = True Then
                Dim arr_err(3) As String
                Dim objVAT As csvFaktur = New csvFaktur
                Dim stMsg As String = ""
                Dim idPengganti As String = ""
                Dim errCount As Integer = 0
                Dim isOK As Boolean

                ' Errors from loading are discarded, so dgErr lists only failures from this run.
                dgErr.Rows.Clear()

                pb1.Minimum = 0
                pb1.Maximum = dgLoad.RowCount
                pb1.Value = 0

                'VALIDASI DAN PROSES 
                '---------------------    
                For i As Integer = 0 To dgLoad.RowCount - 1
                    stMsg = ""

                    'ambil masa pajak dari combo box
                    dgLoad.Rows(i).Cells(18).Value = ((cbMasa1.SelectedIndex + 1).ToString().PadLeft(2, "0"c)) & (cbMasa2.SelectedIndex + 1).ToString().PadLeft(2, "0"c)
                    dgLoad.Rows(i).Cells(19).Value = txtTh.Text

                    'ambil pembetulan dari text box
                    dgLoad.Rows(i).Cells(21).Value = txtRev.Text

                    'VALIDASI
                    If objVAT.validasiImportCSV(stMsg, dgLoad.Rows(i), idPengganti) = False Then
                        'MASUKIN KE LIST ERROR
                        errCount = errCount + 1

                        arr_err(0) = errCount
                        arr_err(1) = i + 1
                        arr_err(2) = stMsg

                        dgErr.Rows.Add(arr_err)

                        'masukin ke log
                        INSERT_LOG_TRACE("Impor VAT Refund Baris ke-" & (i + 1) & " " & stMsg, "")


                    Else
                        'PROSES
                        stMsg = ""
                        ' A row is inserted only after it passes validation. Both kinds of failure
                        ' are counted in the same errCount.
                        isOK = objVAT.insertPKImporCSV(stMsg, dgLoad.Rows(i), idPengganti)
                        If isOK = False Then
                            'MASUKIN KE LIST ERROR
                            errCount = errCount + 1

                            arr_err(0) = errCount
                            arr_err(1) = i + 1
                            arr_err(2) = stMsg

                            dgErr.Rows.Add(arr_err)

                            'masukin ke log
                            INSERT_LOG_TRACE("Impor VAT Refund Baris ke-" & (i + 1) & " " & stMsg, "")

                        End If
                    End If
                    pb1.Value = pb1.Value + 1
                Next

                ' The success figure is the total rows minus errCount, so it counts rows that
                ' passed both validation and insert.
                SHOW_INFO("Hasil Import CSV VAT Refund : " & vbCrLf & _
                        "Jumlah Data = " & dgLoad.Rows.Count & " baris" & vbCrLf & _
                        "Berhasil Load = " & dgLoad.Rows.Count - errCount & " baris" & vbCrLf & _
                        "Gagal Load = " & errCount & " baris")

                ' The second button (No) is the default, so pressing Enter skips the partner
                ' update.
                Dim kon As Integer = MessageBox.Show("Update data lawan transaksi ?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If kon = Windows.Forms.DialogResult.Yes Then
                    updateLawanTransaksi()
                End If


                ' Import stays disabled after a run until loadFile enables it again for a new
                ' file.
                btImport.Enabled = False

            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (click_import). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (click_import). Message : " + ex.Message, "")
            btImport.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Runs csvPartner.updateFromCSVFaktur over every loaded row, including rows that failed to
    ''' import. Failures are appended to dgErr without clearing it, so they follow any import
    ''' errors, and the row number is the grid position plus one.
    ''' </summary>
    Private Sub updateLawanTransaksi()
        Try
            Dim arr_err(3) As String
            Dim objPartner As csvPartner = New csvPartner
            Dim stMsg As String = ""
            Dim errCount As Integer = 0

            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            For i As Integer = 0 To dgLoad.RowCount - 1
                stMsg = ""
                If objPartner.updateFromCSVFaktur(stMsg, dgLoad.Rows(i)) = False Then
                    errCount = errCount + 1

                    arr_err(0) = errCount
                    arr_err(1) = i + 1
                    arr_err(2) = stMsg

                    dgErr.Rows.Add(arr_err)
                End If
                pb1.Value = pb1.Value + 1
            Next

            SHOW_INFO("Hasil Update Lawan Transaksi : " & vbCrLf & _
                    "Gagal diupdate = " & errCount)


        Catch ex As Exception
            SHOW_ERROR("Failed (sync_partner). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (sync_partner). Message : " + ex.Message, "")
            btImport.Enabled = False
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when both months are selected, the year is exactly four characters and at
    ''' least 2011, and the revision is zero or more. For example, "2010" and "211" are both
    ''' rejected. If Double.Parse throws on non-numeric text, the catch returns False.
    ''' </summary>
    Private Function valMasaImport() As Boolean
        Try

            ' An index of -1 means no month is chosen. Load always preselects one, so this mainly
            ' catches a cleared selection.
            If cbMasa1.SelectedIndex = -1 Then
                SHOW_ERROR("Pilih Masa Pajak 1")
                cbMasa1.Focus()
                cbMasa1.SelectAll()

                Return False
            End If

            If cbMasa2.SelectedIndex = -1 Then
                SHOW_ERROR("Pilih Masa Pajak 2")
                cbMasa2.Focus()
                cbMasa2.SelectAll()

                Return False
            End If

            ' OrElse stops at the first failing test, so Double.Parse is reached only for a
            ' non-empty, four-character year.
            If txtTh.Text.Trim = "" OrElse txtTh.Text.Length <> 4 OrElse Double.Parse(txtTh.Text) < 2011 Then
                SHOW_ERROR("Tahun Pajak salah.")

                txtTh.Focus()
                txtTh.SelectAll()

                Return False
            End If

            If txtRev.Text.Trim = "" OrElse Double.Parse(txtRev.Text) < 0 Then
                txtRev.Focus()
                txtRev.SelectAll()

                SHOW_ERROR("Pembetulan salah.")
                Return False
            End If



            Return True
        Catch ex As Exception
            SHOW_ERROR("Failed (validasi_masa). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (validasi_masa). Message : " + ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills both month lists with the same twelve entries, in order, so index + 1 is the month
    ''' number used in loadFile and btImport_Click. The defaults are the first month, the current
    ''' year and revision "0".
    ''' </summary>
    Private Sub frmImportVAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 1 To 12
            cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
        Next

        For i = 1 To 12
            cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
        Next

        cbMasa1.SelectedIndex = 0
        cbMasa2.SelectedIndex = 0
        txtTh.Text = Now().Date.ToString("yyyy")
        txtRev.Text = "0"

    End Sub

    Private Sub cbMasa1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa1.KeyPress
        ' Pressing Enter moves focus along cbMasa1, cbMasa2, txtTh, txtRev and then btImport.
        If e.KeyChar = Chr(13) Then
            cbMasa2.Focus()
            cbMasa2.SelectAll()
        End If
    End Sub

    Private Sub cbMasa2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa2.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTh.Focus()
            txtTh.SelectAll()
        End If
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            btImport.Focus()
        End If
    End Sub

    Private Sub dgLoad_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
        'untuk ordering gridnya
        For i As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub dgErr_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgErr.Sorted
        'untuk ordering gridnya
        For i As Integer = 0 To dgErr.Rows.Count - 1
            dgErr.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cmm As New common
        cmm.openHelp("")
    End Sub

    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        ' The two combo boxes are kept on the same month. The back-and-forth stops because
        ' assigning an index that is already selected raises no further change event.
        cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
    End Sub

    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
    End Sub
End Class

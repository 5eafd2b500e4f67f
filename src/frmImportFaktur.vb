''' <summary>
''' Loads a CSV/TXT file of tax invoice lines into the dgLoad grid, checks each line, and imports
''' the loaded rows into the database. The browse button calls loadFile, which parses each line
''' through csvFaktur and sends it either to dgLoad or, with a reason, to dgErr. The import button
''' then runs importFaktur or importFakturPengganti, which validate each dgLoad row, stage it in
''' temp tables, run four checking passes and insert what passed; it can also update trading
''' partners through updateLawanTransaksi. The Show overload must be used to open the form, because
''' the isImporPengganti flag it sets picks both the parser and the importer. hasPosting turns False
''' after any import, so closing the form then offers to run posting again; fileNameImport names the
''' log files written during import.
''' </summary>
Public Class frmImportFaktur
    Private isImporPengganti As Boolean
    Private hasPosting As Boolean = True
    Private fileNameImport As String

    ' <added on 20131009>
    ' dipanggil dari menu Import Data Faktur Pajak Pengganti (isImporPengganti=True)
    ' atau menu Import Data Faktur Pajak (isImporPengganti=False)
    Public Overloads Sub Show(ByVal imporPengganti As Boolean)
        ' Everything later reads this flag: loadFile picks pastingLineFPengganti or pastingLine
        ' with it, and btImport_Click picks importFakturPengganti or importFaktur. Opening the
        ' form with the plain Show leaves it False, the default for a Boolean field.
        isImporPengganti = imporPengganti
        If isImporPengganti Then
            Me.Text = "Import Data Faktur Pajak Penghanti"
        Else
            Me.Text = "Import Data Faktur Pajak"
        End If
        ' The form opens modeless, so this method returns as soon as the form is shown.
        MyBase.Show()
    End Sub
    ' </added on 20131009>

    Private Sub frmImportFaktur_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Passing False means a close with no pending posting does nothing more here. If an import
        ' has happened and posting has not been redone, the Yes/No/Cancel question is still asked
        ' on the way out.
        askNotPosting(False)
        Me.Dispose()
    End Sub

    Private Sub btKeluar_Click(sender As Object, e As EventArgs) Handles btKeluar.Click
        ' Passing True makes askNotPosting close the form itself when there is nothing to re-post.
        ' With pending changes, the form closes only on No, or on Yes followed by a posting dialog
        ' that returns Yes; Cancel leaves it open.
        askNotPosting(True)
    End Sub

    ' diasumsikan ketika buka menu import ini(pengganti maupun bukan) data sekarang
    ' adalah sudah dalam kondisi posting
    Private Sub askNotPosting(onClickButton As Boolean)
        Dim respon As Integer
        ' hasPosting starts True, so the question only appears after btImport_Click has cleared
        ' it.
        If hasPosting = False Then
            respon = MessageBox.Show("Ada perubahan data." & vbCrLf & "Apakah Anda akan lakukan Posting ulang ?", "Perhatian", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If respon = Windows.Forms.DialogResult.Yes Then
                If tampilkanPosting() = Windows.Forms.DialogResult.Yes Then
                    ' The flag is cleared and the form closed only when the posting dialog returns
                    ' Yes, so a cancelled posting does not make the FormClosed handler ask again.
                    hasPosting = True
                    Me.Close()
                End If
            ElseIf respon = Windows.Forms.DialogResult.No Then ' No
                ' Answering No also sets the flag before Close, for the same reason as the Yes
                ' branch: the FormClosed handler then does not prompt a second time.
                hasPosting = True
                Me.Close()
            End If
        Else
            If onClickButton Then
                Me.Close()
            End If
        End If
    End Sub

    Private Function tampilkanPosting() As Integer
        Dim result As Integer
        Dim tahunBuku As String

        ' This reads the first loaded row, so with no rows in dgLoad it posts nothing. Column 18 is
        ' the period, 19 the year and 21 is passed as tahunBuku.
        If dgLoad.Rows.Count = 0 Then
            ' Returning No here means askNotPosting neither sets hasPosting nor closes the form
            ' when Yes was chosen on an empty grid.
            Return Windows.Forms.DialogResult.No
        End If
        Dim masaPajak As String = dgLoad.Rows(0).Cells(18).Value
        Dim thPjk1 As String = dgLoad.Rows(0).Cells(19).Value
        tahunBuku = dgLoad.Rows(0).Cells(21).Value

        Dim f1111 As New frmPosting
        ' Subtracting 1 from each two-character substring turns the string into a number, giving
        ' zero-based start and end months. For example, masaPajak "0303" passes 2 and 2. The
        ' dialog's result is handed back for askNotPosting to compare with Yes.
        result = f1111.ShowDialog(masaPajak.Substring(0, 2) - 1, masaPajak.Substring(2, 2) - 1, thPjk1, tahunBuku)
        f1111.Dispose()
        f1111 = Nothing
        Return result

    End Function
    Private Sub btBrowse_Click(sender As Object, e As EventArgs) Handles btBrowse.Click
        ' The month and year must be chosen before a file is picked, because loadFile compares
        ' every line against them.
        If cbMsPjk1.SelectedIndex = -1 Or txtThPjk.Text.Trim = "" Then
            SHOW_INFO("Masa Pajak dan Tahun Pajak wajib diisi.")
        Else
            Dim open_file As OpenFileDialog
            Dim LocFile As String = ""
            Dim namaFile As String = ""

            Dim fi As IO.FileInfo

            Try
                open_file = New OpenFileDialog
                open_file.Title = "Open File"
                open_file.Filter = "CSV/TXT Files|*.csv;*.txt"
                open_file.FilterIndex = 1
                open_file.RestoreDirectory = True

                If open_file.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    LocFile = open_file.FileName
                    fi = New IO.FileInfo(LocFile)
                    namaFile = fi.Name
                End If
                ' If the dialog is cancelled, the path box is cleared and the empty path skips
                ' loading, so the grids keep what was loaded before.
                txPath.Text = LocFile
                If Not LocFile.Trim = "" Then
                    ' Both grids are emptied first, so dgLoad and dgErr only ever hold the lines
                    ' of one file.
                    dgLoad.Rows.Clear()
                    dgErr.Rows.Clear()

                    Call loadFile(LocFile)

                    ' loadFile enables btImport when it finishes, so it is disabled again here if
                    ' any line failed. A file with errors therefore cannot be imported, and
                    ' fileNameImport keeps its previous value.
                    If dgErr.Rows.Count > 0 Then
                        SHOW_ERROR("Terdapat kesalahan pada file CSV, mohon perbaiki terlebih dahulu.")
                        btImport.Enabled = False
                    Else
                        fileNameImport = namaFile
                    End If
                End If


            Catch ex As Exception
                SHOW_ERROR("Failed (browse_file). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (browse_file). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    Private Sub loadFile(ByVal stFilePath As String)
        Try
            Dim lstDataLine As New List(Of String)
            Dim bacaCSV As New csvFaktur
            Dim stError As String = ""
            ' Four slots are allocated and the first three fill the dgErr columns: error sequence,
            ' file line number and message. dataLine has 26 slots and is reused for every parsed
            ' line.
            Dim arrData(3) As String
            Dim dataLine(25) As String
            Dim errParsing As String = ""
            Dim valid As Boolean

            Dim row As Integer
            Dim countErr As Integer
            Dim countValid As Integer

            ' lstDataLine(0) is treated as a header. The counts, the 65,000-line limit and the
            ' loop below all start from index 1.
            If bacaCSV.readCSVImport(stError, lstDataLine, stFilePath) Then
                If lstDataLine.Count - 1 > 65000 Then
                    SHOW_ERROR("Jumlah Data melebihi batas maksimal 65.000 baris !")
                    Exit Sub
                End If

                SHOW_INFO("Jumlah Data : " & lstDataLine.Count - 1 & " baris")

                '-- tambahan cek list PK ==> May 06, 2013
                Dim satuBarisPK(lstDataLine.Count) As String
                Dim indexPK As Integer = 0
                Dim satuBarisPM(lstDataLine.Count) As String
                Dim indexPM As Integer = 0
                '-- end tambahan cek list PK ==> May 06, 2013
                countErr = 0
                countValid = 0

                pb1.Minimum = 0
                ' The maximum equals the number of loop iterations, because the bar advances once
                ' per line, blank lines included.
                pb1.Maximum = lstDataLine.Count - 1
                pb1.Value = 0

                '** NTPN 12|13 cek jatah
                Dim isAda As Boolean = False
                Dim cekJatah As New faktur
                ' The allotment ranges are read once before the loop and reused for every PK line.
                Dim dtJatah As DataTable = cekJatah.getListJatah("")
                '** NTPN 12|13

                For row = 1 To lstDataLine.Count - 1
                    If Not lstDataLine(row).Trim = "" Then
                        If isImporPengganti Then
                            valid = bacaCSV.pastingLineFPengganti(stError, lstDataLine(row), dataLine, errParsing)
                        Else
                            valid = bacaCSV.pastingLine(stError, lstDataLine(row), dataLine, errParsing)
                        End If

                        If valid Then
                            ' Both halves of column 18 must equal the selected month. Choosing the
                            ' third month (index 2) accepts only "0303", and column 19 must match
                            ' the typed year exactly after trimming.
                            If Not CInt(Mid(dataLine(18), 1, 2)) = cbMsPjk1.SelectedIndex + 1 Or Not CInt(Mid(dataLine(18), 3, 2)) = cbMsPjk1.SelectedIndex + 1 Or Not dataLine(19) = txtThPjk.Text.Trim Then
                                errParsing = "Masa/Tahun Pajak pada CSV tidak sesuai."
                                valid = False
                            End If
                        End If

                        ' The allotment check applies only to periods after March 2013. Month 4 of
                        ' 2013 or any month of 2014 is checked, while month 3 of 2013 is not. A
                        ' year that is not a number makes CInt throw, which the outer Catch
                        ' reports.
                        If valid And ((cbMsPjk1.SelectedIndex + 1 > 3 And CInt(txtThPjk.Text) = 2013) Or CInt(txtThPjk.Text) > 2013) Then
                            If dataLine(1) = "PK" And dataLine(3) = "5" And dataLine(7) = "1" And dataLine(9) = "0" Then
                                '** NTPN --|12 cek jatah
                                Dim nilai As Decimal = CDec(Replace(Replace(Mid(dataLine(13), 5, 40), "-", ""), ".", ""))
                                isAda = False
                                For Each rw As DataRow In dtJatah.Rows
                                    ' Columns 1 and 2 of each allotment row are cleaned the same
                                    ' way and act as inclusive bounds. The first range containing
                                    ' the value ends the search.
                                    If (nilai >= CDec(Replace(Replace(rw(1), "-", ""), ".", "")) And nilai <= CDec(Replace(Replace(rw(2), "-", ""), ".", ""))) Then
                                        isAda = True
                                        Exit For
                                    End If
                                Next
                                If Not isAda Then
                                    errParsing = "Nomor Seri Faktur " & dataLine(13) & " tidak sesuai dengan jatah."
                                    valid = False
                                End If
                                '** NTPN --|12 cek jatah
                            End If
                        End If

                        If valid Then
                            '-- tambahan cek list PK (semula cek PK dengan PK).
                            '-- Sekarang cek PK dengan PM dan cek PM dengan PM (:-D).
                            If dataLine(1) = "PK" And dataLine(3) = "5" And dataLine(7) = "1" And dataLine(9) = "0" Then   '-- cek PK dengan PK

                                ' Only PK lines matching this condition are registered, so a
                                ' repeated column 13 among them rejects the later line and keeps
                                ' the first. Unused slots are Nothing, so they never match.
                                If Array.IndexOf(satuBarisPK, dataLine(13)) = -1 Then
                                    satuBarisPK(indexPK) = dataLine(13)
                                    indexPK += 1
                                Else
                                    errParsing = "Nomor Dokumen PK (" & dataLine(13) & ") Lebih Dari Satu pada satu file CSV."
                                    valid = False
                                End If
                            Else   '-- cek PK dengan PM dan cek PM dengan PM

                                '' -- Jika PM Normal
                                '' -- Perhitungan kolom lama, ketika ini dianggap PM Normal, maka:
                                ''     1. Kode Transaksi = '01'
                                ''     2. Kode Status = '1'

                                '' -- Perhitungan kolom baru 300314
                                ''         - Kode Transaksi = 2 atau 3
                                ''         - Kode Status Faktur
                                ''               = 1 (Normal)
                                ''               = 4 (Pengganti)
                                ''               = 5 (Pembetulan)
                                '' Perhitungan penentuan PM Normal menghasilkan, jika:
                                ''     1. Kode Transaksi = 2 atau 3
                                ''     2. Kode Status = '1'

                                If dataLine(1) = "PM" And (dataLine(3) = "2" Or dataLine(3) = "3") And dataLine(7) = "1" Then

                                    ' The PM key joins columns 13, 10 and 3 with "|". The same
                                    ' document number is allowed again if column 10 or column 3
                                    ' differs; only an exact repeat of all three is rejected.
                                    If Array.IndexOf(satuBarisPM, dataLine(13) & "|" & dataLine(10) & "|" & dataLine(3)) = -1 Then
                                        satuBarisPM(indexPM) = dataLine(13) & "|" & dataLine(10) & "|" & dataLine(3)
                                        indexPM += 1
                                    Else
                                        errParsing = "Nomor Dokumen PM (" & dataLine(13) & ") Lebih Dari Satu pada satu file CSV."
                                        valid = False
                                    End If
                                End If
                                '-- end tambahan cek list PK (semula cek PK dengan PK).
                                '-- Sekarang cek PK dengan PM dan cek PM dengan PM (:-D).


                            End If
                        End If

                        If valid Then
                            countValid += 1
                            dataLine(0) = CType(countValid, String)
                            dgLoad.Rows.Add(dataLine)
                        Else
                            countErr += 1
                            arrData(0) = CType(countErr, String)
                            arrData(1) = CType(row + 1, String)
                            arrData(2) = errParsing
                            dgErr.Rows.Add(arrData)

                            INSERT_LOG_TRACE("Baris ke " & row + 1 & " " & errParsing & _
                                             vbCrLf & stError, IO.Path.GetFileName(stFilePath) & "_SCANCSV")
                        End If
                    End If

                    pb1.Value = pb1.Value + 1
                Next row

                ' This is reached even when some lines failed, which is why btBrowse_Click checks
                ' dgErr afterwards.
                btImport.Enabled = True
            Else
                SHOW_ERROR(stError)
            End If

        Catch ex As Exception
            btImport.Enabled = False
            ' A fault during loading adds one error row with an empty line number, so the browse
            ' handler also sees dgErr as non-empty.
            dgErr.Rows.Add(New String() {CType(dgErr.Rows.Count + 1, String), "", ex.Message})
            SHOW_ERROR("Failed (load_file). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (load_file). Message : " & ex.Message, _
                             IO.Path.GetFileName(stFilePath) & "_SCANCSV")
        End Try
    End Sub

    Private Sub btImport_Click(sender As Object, e As EventArgs) Handles btImport.Click
        If isImporPengganti Then
            importFakturPengganti()
        Else
            importFaktur()
        End If
        ' <added on 20130924>
        hasPosting = False
        ' </added on 20130924>
    End Sub

    ' <added on 20130927>
    Private Sub importFakturPengganti()
        Dim idBaris As String
        Dim answer As Integer
        Dim prefixNtpk As String
        Dim cekBarisDokPrnh As String
        Dim namaTabel As String
        Dim ntpk As String
        Dim noDokParts() As String

        Try
            Dim arrData(3) As String
            Dim scanCsv As New csvFaktur
            Dim errMessage As String = ""
            Dim errorCount As Integer = 0

            ' Only dgErr is reset; dgLoad keeps the rows loaded by the last browse, and those rows
            ' are what gets imported.
            dgErr.Rows.Clear()

            ' process validasi.
            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            ' hapus tabel temp
            scanCsv.hapusTemp()

            For i As Integer = 0 To dgLoad.RowCount - 1
                errMessage = ""
                cekBarisDokPrnh = Nothing
                If Not scanCsv.validasiImportPengganti(errMessage, dgLoad.Rows(i), cekBarisDokPrnh) Then
                    ' bila tidak lolos
                    errorCount += 1

                    arrData(0) = CType(errorCount, String)
                    arrData(1) = CType(i + 2, String)
                    arrData(2) = errMessage

                    dgErr.Rows.Add(arrData)

                    INSERT_LOG_TRACE("Impor Baris ke-" & (i + 2) & " " & errMessage, fileNameImport & "_IMPORTCSV")
                Else
                    ' bila lolos
                    errMessage = ""
                    Dim valueLoadCSV As DataGridViewRow = dgLoad.Rows(i)

                    If valueLoadCSV.Cells(1).Value = "PK" Then
                        ' A PK row goes to FPS when column 3 is "5" and column 7 is "1", or column
                        ' 7 is "4" or "5" with column 12 "0". Every other PK row goes to NFPS with
                        ' an empty ntpk.
                        If IIf(valueLoadCSV.Cells(3).Value = "5" And _
                           (valueLoadCSV.Cells(7).Value = "1" Or _
                            (valueLoadCSV.Cells(7).Value = "4" And valueLoadCSV.Cells(12).Value = "0") Or _
                            (valueLoadCSV.Cells(7).Value = "5" And valueLoadCSV.Cells(12).Value = "0")), True, False) Then
                            namaTabel = "FPS"
                            ' "-1" marks "no prefix". ntpk gets "06" in front only when column 3
                            ' is "5" and column 9 is "1".
                            prefixNtpk = IIf(valueLoadCSV.Cells(3).Value = "5" And valueLoadCSV.Cells(9).Value = "1", "06", "-1")
                            noDokParts = Split(ADD_QUOTE_ON_SQL(valueLoadCSV.Cells(13).Value), ".")

                            ntpk = ""
                            If prefixNtpk <> "-1" Then
                                ntpk &= prefixNtpk
                            End If
                            ' The document number must contain at least two dots. For example,
                            ' "010.000-13.00000001" with the prefix gives "06000-13.00000001";
                            ' fewer parts throw into the Catch.
                            ntpk &= noDokParts(1) & "." & noDokParts(2)
                        Else
                            namaTabel = "NFPS"
                            ntpk = ""
                        End If

                        idBaris = ""
                    Else
                        ntpk = ""
                        ' A PM row with column 3 "1" goes to NB2B3. Any other value goes to B2B3
                        ' and also becomes idBaris.
                        If valueLoadCSV.Cells(3).Value = "1" Then
                            namaTabel = "NB2B3"
                            idBaris = ""
                        Else
                            namaTabel = "B2B3"
                            idBaris = valueLoadCSV.Cells(3).Value
                        End If
                    End If
                    valueLoadCSV = Nothing

                    ' cekBarisDokPrnh is reset to Nothing before each validation. It therefore
                    ' carries only what this row's validation produced into staging.
                    scanCsv.insertTempImport(dgLoad.Rows(i), namaTabel, ntpk, idBaris, cekBarisDokPrnh)
                End If
                pb1.Value = pb1.Value + 1
            Next

            '' --- start bagian 2 dan 3.

            '' ===== start cek referensi dan isi detil. ========================================

            pb1.Value = 0

            ' final check sebelum insert transaksi.
            For i As Integer = 1 To 4
                ' return lole krn cek bag 1
                scanCsv.validateTempImport(errMessage, i, pb1, cbMsPjk1.SelectedIndex + 1, CType(txtThPjk.Text, Integer))
                If Not errMessage = "" Then
                    ' errMessage is read back as "|"-terminated records of "index;message". The
                    ' loop stops at Count - 2 to skip the empty piece after the last "|". For
                    ' example, "3;Err A|7;Err B|" yields line numbers 4 and 8.
                    Dim satuBaris() As String = errMessage.Split("|")
                    Dim satuKolom() As String
                    For j As Integer = 0 To satuBaris.Count - 2
                        satuKolom = satuBaris(j).Split(";")
                        errorCount += 1
                        arrData(0) = CType(errorCount, String)
                        ' satuKolom(0) + 1 adds numerically because the string is converted to a
                        ' number. The result is the reported line number.
                        arrData(1) = CType(satuKolom(0) + 1, String)
                        arrData(2) = satuKolom(1)

                        dgErr.Rows.Add(arrData)

                        INSERT_LOG_TRACE("Impor Baris ke-" & satuKolom(0) + 1 & " " & satuKolom(1), fileNameImport & "_IMPORTCSV")
                    Next
                End If
                pb1.Value = 0
            Next
            ' The four passes must finish before this insert. The summary below then reports total
            ' rows minus errorCount as loaded.
            scanCsv.insertValidatedImport(pb1, dgErr, errorCount)
            pb1.Value = 0
            SHOW_INFO("Hasil Import CSV Faktur Pajak : " & vbCrLf & _
                     "Jumlah Data = " & CType(dgLoad.Rows.Count, String) & " baris" & vbCrLf & _
                     "Berhasil Load = " & CType(dgLoad.Rows.Count - errorCount, String) & " baris" & vbCrLf & _
                     "Gagal Load = " & CType(errorCount, String) & " baris")
            '' ===== end cek referensi dan isi detil. ========================================

            answer = MessageBox.Show("Update data lawan transaksi ?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer = Windows.Forms.DialogResult.Yes Then
                Call updateLawanTransaksi()
            End If

            ' Import stays disabled until a new browse loads a file again, whether the run
            ' finished or failed.
            btImport.Enabled = False
        Catch ex As Exception
            SHOW_ERROR("Failed (click_import_pengganti). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (click_import_pengganti). Message : " & ex.Message, fileNameImport & "_IMPORTCSV")
            btImport.Enabled = False
        End Try
    End Sub
    ' </added on 20130927>

    Private Sub importFaktur()
        Dim msgRslt As Integer
        Dim result As Boolean
        Dim cekBarisDokPrnh As String
        Dim idBaris As String
        Dim namaTabel As String
        Dim ntpk As String
        Dim noDokParts() As String

        Try
            Dim arrData(3) As String
            Dim scanCsv As New csvFaktur
            Dim errMessage As String = ""
            Dim errorCount As Integer = 0

            dgErr.Rows.Clear()

            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            ' Against the database version named by this literal, each row is validated and
            ' inserted directly, with no temp staging or later passes. Every other version uses
            ' the staged path below.
            If V_VERSI_DB = "R261110" Then
                For i As Integer = 0 To dgLoad.RowCount - 1
                    errMessage = ""
                    cekBarisDokPrnh = Nothing
                    If Not scanCsv.validasiImportCSV(errMessage, dgLoad.Rows(i), cekBarisDokPrnh) Then
                        errorCount += 1
                        arrData(0) = CType(errorCount, String)
                        arrData(1) = CType((i + 2), String)
                        arrData(2) = errMessage

                        dgErr.Rows.Add(arrData)
                        INSERT_LOG_TRACE("Impor Baris ke-" & (i + 2) & " " & errMessage, fileNameImport & "_IMPORTCSV")
                    Else
                        errMessage = ""
                        If dgLoad.Rows(i).Cells(1).Value = "PK" Then
                            '' -- Prepare Before Insert
                            result = scanCsv.insertPKImporCSV(errMessage, dgLoad.Rows(i), cekBarisDokPrnh)
                        Else
                            result = scanCsv.insertPMImporCSV(errMessage, dgLoad.Rows(i), cekBarisDokPrnh)
                        End If
                        ' A row that passes validation can still fail its insert. It then counts
                        ' as an error with the insert's message, and the summary reflects that.
                        If Not result Then
                            errorCount += 1
                            arrData(0) = CType(errorCount, String)
                            arrData(1) = CType((i + 2), String)
                            arrData(2) = errMessage

                            dgErr.Rows.Add(arrData)
                            INSERT_LOG_TRACE("Impor Baris ke-" & (i + 2) & " " & errMessage, fileNameImport & "_IMPORTCSV")
                        End If
                    End If
                    pb1.Value = pb1.Value + 1
                Next
                SHOW_INFO("Hasil Import CSV Faktur Pajak : " & vbCrLf & _
                         "Jumlah Data = " & CType(dgLoad.Rows.Count, String) & " baris" & vbCrLf & _
                         "Berhasil Load = " & CType(dgLoad.Rows.Count - errorCount, String) & " baris" & vbCrLf & _
                         "Gagal Load = " & CType(errorCount, String) & " baris")
            Else
                ' hapus tabel temp
                scanCsv.hapusTemp()

                For i As Integer = 0 To dgLoad.RowCount - 1
                    errMessage = ""
                    cekBarisDokPrnh = Nothing
                    If Not scanCsv.validasiImportCSVNew(errMessage, dgLoad.Rows(i), cekBarisDokPrnh) Then
                        ' bila tidak lolos
                        errorCount += 1
                        arrData(0) = CType(errorCount, String)
                        arrData(1) = CType((i + 2), String)
                        arrData(2) = errMessage

                        dgErr.Rows.Add(arrData)

                        INSERT_LOG_TRACE("Impor Baris ke-" & (i + 2) & " " & errMessage, fileNameImport & "_IMPORTCSV")
                    Else
                        ' bila lolos
                        errMessage = ""
                        Dim valueLoadCSV As DataGridViewRow = dgLoad.Rows(i)

                        If valueLoadCSV.Cells(1).Value = "PK" Then
                            If IIf(valueLoadCSV.Cells(3).Value = "5" And _
                               (valueLoadCSV.Cells(7).Value = "1" Or _
                                (valueLoadCSV.Cells(7).Value = "4" And valueLoadCSV.Cells(12).Value = "0") Or _
                                (valueLoadCSV.Cells(7).Value = "5" And valueLoadCSV.Cells(12).Value = "0")), True, False) Then
                                namaTabel = "FPS"
                                noDokParts = Split(ADD_QUOTE_ON_SQL(valueLoadCSV.Cells(13).Value), ".")

                                ntpk = ""
                                ' In this path, ntpk is always the second and third dot-separated
                                ' parts of the document number, with no "06" prefix.
                                ntpk &= noDokParts(1) & "." & noDokParts(2)
                            Else
                                namaTabel = "NFPS"
                                ntpk = ""
                            End If
                            idBaris = ""
                        Else
                            ntpk = ""
                            If valueLoadCSV.Cells(3).Value = "1" Then
                                namaTabel = "NB2B3"
                                idBaris = ""
                            Else
                                namaTabel = "B2B3"
                                idBaris = valueLoadCSV.Cells(3).Value
                            End If
                        End If
                        valueLoadCSV = Nothing

                        scanCsv.insertTempImport(dgLoad.Rows(i), namaTabel, ntpk, idBaris, cekBarisDokPrnh)
                    End If

                    pb1.Value = pb1.Value + 1
                Next

                '' --- start bagian 2 dan 3.
                '' === start cek referensi dan isi detil. ========================================

                pb1.Value = 0

                ' final check sebelum insert transaksi.
                For i As Integer = 1 To 4
                    ' return lole krn cek bag 1
                    scanCsv.validateTempImport(errMessage, i, pb1, cbMsPjk1.SelectedIndex + 1, CType(txtThPjk.Text, Integer))
                    If Not errMessage = "" Then
                        Dim satuBaris() As String = errMessage.Split("|")
                        Dim satuKolom() As String
                        For j As Integer = 0 To satuBaris.Count - 2
                            satuKolom = satuBaris(j).Split(";")
                            errorCount += 1
                            arrData(0) = CType(errorCount, String)
                            arrData(1) = CType(satuKolom(0) + 1, String)
                            arrData(2) = satuKolom(1)

                            dgErr.Rows.Add(arrData)

                            INSERT_LOG_TRACE("Impor Baris ke-" & satuKolom(0) + 1 & " " & satuKolom(1), fileNameImport & "_IMPORTCSV")
                        Next
                    End If
                    pb1.Value = 0
                Next

                ' This uses the same four-pass check and final insert as importFakturPengganti, so
                ' both sequences must stay in step.
                scanCsv.insertValidatedImport(pb1, dgErr, errorCount)
                pb1.Value = 0
                SHOW_INFO("Hasil Import CSV Faktur Pajak : " & vbCrLf & _
                         "Jumlah Data = " & CType(dgLoad.Rows.Count, String) & " baris" & vbCrLf & _
                         "Berhasil Load = " & CType(dgLoad.Rows.Count - errorCount, String) & " baris" & vbCrLf & _
                         "Gagal Load = " & CType(errorCount, String) & " baris")
                '' === end cek referensi dan isi detil. ========================================
            End If

            msgRslt = MessageBox.Show("Update data lawan transaksi ?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If msgRslt = Windows.Forms.DialogResult.Yes Then
                Call updateLawanTransaksi()
            End If

            btImport.Enabled = False
        Catch ex As Exception
            SHOW_ERROR("Failed (click_import). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (click_import). Message : " & ex.Message, fileNameImport & "_IMPORTCSV")
            btImport.Enabled = False
        End Try
    End Sub

    Private Sub updateLawanTransaksi()
        Dim errMessage As String
        Dim errorCount As Integer

        Try
            Dim arrData(3) As String
            ' Partner data is updated from every row in dgLoad, including rows that failed the
            ' import.
            Dim scanCsv As New csvPartner

            errMessage = ""
            errorCount = 0

            pb1.Minimum = 0
            pb1.Maximum = dgLoad.RowCount
            pb1.Value = 0

            ' errorCount starts again at 0 and dgErr is not cleared, so partner failures are
            ' appended after the import errors with their own numbering. Each failure records i +
            ' 1 as its line.
            For i As Integer = 0 To dgLoad.RowCount - 1
                errMessage = ""
                If Not scanCsv.updateFromCSVFaktur(errMessage, dgLoad.Rows(i)) Then
                    errorCount += 1
                    arrData(0) = CType(errorCount, String)
                    arrData(1) = CType(i + 1, String)
                    arrData(2) = errMessage

                    dgErr.Rows.Add(arrData)
                End If
                pb1.Value = pb1.Value + 1
            Next
            SHOW_INFO("Hasil Update Lawan Transaksi : " & vbCrLf & _
                      "Gagal diupdate = " & CType(errorCount, String))
        Catch ex As Exception
            SHOW_ERROR("Failed (sync_partner). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (sync_partner). Message : " & ex.Message, "")
            ' A fault here also disables import, even though the import itself has already
            ' finished.
            btImport.Enabled = False
        End Try
    End Sub

    Private Sub dgLoad_Sorted(sender As Object, e As EventArgs) Handles dgLoad.Sorted
        ' Sorting reorders the rows, so column 0 is rewritten to follow the display order. This
        ' replaces the sequence set in loadFile.
        For i As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub dgErr_Sorted(sender As Object, e As EventArgs) Handles dgErr.Sorted
        ' The error grid is renumbered the same way; its line-number column is left unchanged.
        For i As Integer = 0 To dgErr.Rows.Count - 1
            dgErr.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub btHelp_Click(sender As Object, e As EventArgs) Handles btHelp.Click
        Dim com As New common
        com.openHelp("")
    End Sub
End Class

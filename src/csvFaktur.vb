Imports System.Data.OleDb
Imports System.IO
Partial Public Class csvFaktur
    Inherits csv

    ''' <summary>
    ''' Validates one semicolon-separated import line that must describe a replacement document. On
    ''' success it fills arrSukses with the values that the validasi and insert methods later read
    ''' as grid cells of the same index. On any rejection it sets errParsing, leaves arrSukses
    ''' partly filled and returns False. errMsg is never written here.
    ''' </summary>
    Public Function pastingLineFPengganti(ByRef errMsg As String, ByVal strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim cmn As New common
            ' Twenty-six slots, indexes 0 to 25. Both parsers write slots 1 to 19 and 21 to 24, so
            ' slots 0, 20 and 25 stay Nothing after a successful parse.
            ReDim arrSukses(26 - 1)
            Dim clsFaktur As New faktur

            'Separator = ";"
            Dim arrStr() As String = Split(strLine, ";")
            ' Exactly 19 fields are required, so an extra trailing separator or a missing column
            ' falls to the "Format CSV tidak dikenali" branch. Field order follows the header that
            ' createCSVFaktur writes: 0 kode pajak, 1 transaction, 2 status, 3 document, 4 VAT
            ' flag, 5 NPWP or passport, 6 name, 7 document number, 8 jenis dokumen, 9 replaced
            ' number, 10 replacement kind, 11 document date, 12 SSP date, 13 masa, 14 year, 15
            ' revision, 16 to 18 DPP, PPN, PPnBM.
            If arrStr.Count = 19 Then
                'cek karakter A / B sebagai penentu header
                If arrStr(0) = "A" Then  'DARI PENJUALAN (PK)
                    ' Both slots get the same PK/PM marker, and the validasi and insert methods
                    ' branch on slot 1.
                    arrSukses(1) = "PK"
                    arrSukses(2) = "PK"
                    If arrStr(1) = "2" Then 'Penyerahan Dalam Negeri Dengan Faktur Pajak
                        ' CSV transaction code 2 is stored as 5, and parsTrans maps a stored 5
                        ' back to 2 when createCSVFaktur writes a file, so the two mappings must
                        ' change together.
                        arrSukses(3) = "5"
                        arrSukses(4) = "Penyerahan Dalam Negeri Dengan Faktur Pajak"

                        ' The status code is stored exactly as given, and the Select only checks
                        ' it against the allowed set to pick its label. Code 5 is not in the set,
                        ' so a status 5 line is rejected.
                        arrSukses(5) = arrStr(2)
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "2"
                                arrSukses(6) = "Kepada Pemungut Bendaharawan"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "7"
                                arrSukses(6) = "Penyerahan yang PPN-nya Tidak Dipungut"
                            Case "8"
                                arrSukses(6) = "Penyerahan yang PPN-nya Dibebaskan"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Status untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        ' Only document code 5 passes for PK in this method, so every accepted PK
                        ' line here is a replacement invoice. Codes 1 to 4 are rejected here but
                        ' accepted by pastingLine.
                        Select Case arrStr(3)
                            Case "5"
                                arrSukses(8) = "Faktur Pajak Pengganti"
                            Case Else
                                errParsing = "Kode Dokumen untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    Else    'kode tidak dikenal
                        ' Only PK transaction 2 is accepted here, while pastingLine also accepts
                        ' transaction 1 for export.
                        errParsing = "Kode Transaksi untuk Pajak Keluaran tidak dikenali : " & arrStr(1)
                        Return False
                    End If

                    'tambahan SE S-01/PJ.031/2011
                    If arrStr(1) = "2" And arrStr(2) <> "6" And arrStr(4) = "1" Then
                        ' A VAT flag of 1 is allowed only with status 6. For example, transaction
                        ' 2 with status 1 and flag 1 is rejected, while status 6 with flag 1
                        ' passes and the flag goes to slot 9.
                        errParsing = "Flag VAT Refund = 1 hanya untuk Penyerahan Dalam Negeri Dengan Faktur Pajak yang Statusnya Penyerahan Lainnya"
                        Return False
                    Else
                        arrSukses(9) = arrStr(4)
                    End If

                    'tambahan SE S-06/PJ.31/2011
                    If arrStr(4) = "1" And Double.Parse(arrStr(17)) < V_VAT_REFUND Then
                        ' VB's And does not short-circuit, so Double.Parse on the PPN field runs
                        ' for every PK line, even when the VAT flag is 0. A non-numeric PPN
                        ' therefore throws here and is reported through the Catch rather than by
                        ' the "Format PPN salah" check further down.
                        errParsing = "Untuk VAT Refund, PPN minimal Rp. " & FORMAT_RUPIAH(V_VAT_REFUND)
                        Return False
                    End If

                    'validasi mandatory
                    If arrStr(7).Trim = "" Then
                        ' The number is checked here only for being non-blank. Its format is
                        ' judged next by faktur.validasiFakturBaru.
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If

                    'validasi format faktur
                    If ((arrStr(3) = "1" Or (arrStr(3) = "4" And arrStr(8) = "0") Or (arrStr(3) = "5" And arrStr(8) = "0")) And (Not clsFaktur.validasiFakturBaru(arrStr(7)))) Then
                        ' The new-format check covers document 1, and documents 4 and 5 only when
                        ' jenis dokumen (field 8) is 0. With jenis dokumen 1, a replacement number
                        ' is not format-checked.
                        errParsing = "Format Faktur salah : " & arrStr(7)
                        Return False
                    End If

                    'validasi jenis dokumen 1 atau 4
                    If ((arrStr(3) = "2" Or arrStr(3) = "3" Or arrStr(3) = "6" Or arrStr(3) = "7") And Not (arrStr(8) = "1")) Then
                        ' Documents 2, 3, 6 and 7 must carry jenis dokumen 1. Any other value is
                        ' refused with the field's text in the message.
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrStr(8)
                        Return False
                    End If

                    If arrStr(9).Trim = "" Then
                        ' Every line in this method describes a replacement, so the replaced
                        ' number in field 9 is always mandatory. pastingLine requires it only for
                        ' return and replacement codes.
                        errParsing = "Kolom Dokumen Pengganti kosong"
                        Return False
                    End If

                    ' Replacement kind 0 means the replaced number must pass the same format check
                    ' as a new faktur. Kind 1 skips that check.
                    If (arrStr(10) = "0" And Not clsFaktur.validasiFakturBaru(arrStr(9))) Then
                        errParsing = "Format Faktur Pengganti salah : " & arrStr(9)
                        Return False
                    End If

                    ' Field 4 doubles as the NPWP/passport switch: with flag 0, field 5 is an
                    ' NPWP; with flag 1, it is a passport number kept as written.
                    If arrStr(4) = "0" Then
                        If arrStr(5).Trim = "" Then
                            ' A blank NPWP is not rejected but replaced by the zero-filled
                            ' fifteen-character value, so slot 10 is never empty in the NPWP case.
                            arrStr(5) = "000000000000000"
                        Else
                            ' cekNPWP receives only the first nine characters of the trimmed NPWP
                            ' plus two empty strings. The zero-filled value is accepted whatever
                            ' cekNPWP returns, though it is still called because And does not
                            ' short-circuit.
                            If Not cmn.cekNPWP(Mid(arrStr(5).Trim, 1, 9), "", "") And Not arrStr(5) = "000000000000000" Then
                                errParsing = "NPWP tidak valid : " & arrStr(5)
                                Return False
                            End If
                        End If

                        ' Slot 10 holds FORMAT_NPWP display text. insertTempImport and the insert
                        ' methods strip "." and "-" again before storing, so only those two
                        ' separators are removed on the way to the database.
                        arrSukses(10) = FORMAT_NPWP(arrStr(5))
                    Else
                        If arrStr(5).Trim = "" Then
                            errParsing = "Nomor Paspor tidak boleh kosong."
                            Return False
                        End If
                        ' A passport gets no format check and goes to slot 10 unchanged.
                        ' insertTempImport keys on the same flag (cell 9) and stores it without
                        ' stripping.
                        arrSukses(10) = arrStr(5)
                    End If

                    arrSukses(11) = arrStr(6)

                    arrSukses(12) = arrStr(8)

                    arrSukses(13) = arrStr(7)
                    ' Replacement kind 1 is stored as 2, and 0 stays 0, so field 10 "1" gives slot
                    ' 14 "2". insertPKImporCSV and insertPMImporCSV write slot 14 to
                    ' jns_dok_pengganti, and parsDokGanti turns any value other than "0" back into
                    ' 1 on export.
                    arrSukses(14) = IIf(arrStr(10) = "1", "2", arrStr(10))

                    arrSukses(15) = arrStr(9)

                    If arrStr(11).Trim = "" Then
                        errParsing = "Tanggal Dokumen kosong"
                        Return False
                    ElseIf Not validasiTgl(arrStr(11)) Then
                        errParsing = "Format Tanggal Dokumen salah : " & arrStr(11)
                        Return False
                    Else
                        ' validasiTgl decides which date text is accepted. Later code splits slot
                        ' 16 on "/" and reads part 1 as the month and part 2 as the year, so
                        ' accepted dates have to be day/month/year with slashes.
                        arrSukses(16) = arrStr(11)
                    End If

                    ' PK lines never carry an SSP date, so slot 17 is always empty for them.
                    arrSukses(17) = ""
                ElseIf arrStr(0) = "B" Then 'DARI PEMBELIAN (PM)
                    ' For PM the transaction code goes to slot 3 unchanged, unlike PK where it is
                    ' remapped. parsTrans maps PM codes 1 to 3 to themselves.
                    arrSukses(1) = "PM"
                    arrSukses(2) = "PM"

                    arrSukses(3) = arrStr(1)

                    If arrStr(1) = "2" Then
                        arrSukses(4) = "Perolehan BKP/JKP Dalam Negeri"
                        arrSukses(5) = arrStr(2)
                        ' The PM status set for transaction 2 is narrower than for transaction 3:
                        ' codes 2, 7 and 8 are rejected here but accepted under transaction 3.
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Status untuk Perolehan BKP/JKP Dalam Negeri tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        ' Document 7 is the PM replacement code, the counterpart of PK code 5. No
                        ' other document code passes for PM in this method.
                        Select Case arrStr(3)
                            Case "7"
                                arrSukses(8) = "Faktur Pajak Pengganti"
                            Case Else
                                errParsing = "Kode Dokumen untuk Perolehan BKP/JKP Dalam Negeri tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    ElseIf arrStr(1) = "3" Then
                        arrSukses(4) = "Pajak Masukan yang Tidak Dapat Dikreditkan dan/atau Pajak Masukan dan PPnBM yang Atas Impor atau Perolehan Mendapat Fasilitas"
                        arrSukses(5) = arrStr(2)
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "2"
                                arrSukses(6) = "Kepada Pemungut Bendaharawan"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "7"
                                arrSukses(6) = "Penyerahan yang PPN-nya Tidak Dipungut"
                            Case "8"
                                arrSukses(6) = "Penyerahan yang PPN-nya Dibebaskan"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Dokumen untuk Pajak Masukan yang Tidak Dikreditkan tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        Select Case arrStr(3)
                            Case "7"
                                arrSukses(8) = "Faktur Pajak Pengganti"
                            Case Else
                                errParsing = "Kode Dokumen untuk Pajak Masukan yang Tidak Dikreditkan tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    Else  'tidak dikenal
                        errParsing = "Kode Transaksi untuk Pajak Masukan tidak dikenali : " & arrStr(1)
                        Return False
                    End If
                    ' PM lines never use the VAT refund flag, so slot 9 is forced to "0" whatever
                    ' field 4 contains.
                    arrSukses(9) = "0"

                    'validasi mandatory
                    If arrStr(7).Trim = "" Then
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If

                    'validasi format faktur
                    If ((arrStr(3) = "1" Or (arrStr(3) = "6" And arrStr(8) = "0") Or (arrStr(3) = "7" And arrStr(8) = "0")) And (Not clsFaktur.validasiFakturBaru(arrStr(7)))) Then
                        ' For PM the new-format faktur check covers document 1, and documents 6
                        ' and 7 with jenis dokumen 0. These are the PM counterparts of PK codes 1,
                        ' 4 and 5.
                        errParsing = "Format Faktur salah : " & arrStr(7)
                        Return False
                    End If

                    'validasi jenis dokumen 1 atau 4
                    If ((arrStr(3) = "2" Or arrStr(3) = "3" Or arrStr(3) = "4" Or arrStr(3) = "5") And Not (arrStr(8) = "1")) Then
                        ' PM documents 2 to 5 must carry jenis dokumen 1.
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrStr(8)
                        Return False
                    End If

                    If arrStr(9).Trim = "" Then
                        errParsing = "Kolom Dokumen Pengganti kosong"
                        Return False
                    End If

                    If (arrStr(10) = "0" And Not clsFaktur.validasiFakturBaru(arrStr(9))) Then
                        errParsing = "Format Faktur Pengganti salah : " & arrStr(9)
                        Return False
                    End If

                    If arrStr(5).Trim = "" And (Not arrSukses(7) = "2") And (Not arrSukses(7) = "3") Then
                        ' Slot 7 already holds field 3 here, so the test reads the document code.
                        ' The NPWP may be blank only for PM documents 2 and 3.
                        errParsing = "NPWP tidak boleh kosong."
                        Return False
                    Else
                        arrSukses(10) = FORMAT_NPWP(arrStr(5))
                    End If

                    arrSukses(10) = FORMAT_NPWP(arrStr(5))

                    arrSukses(11) = arrStr(6)

                    arrSukses(12) = arrStr(8)

                    arrSukses(13) = arrStr(7)
                    arrSukses(14) = IIf(arrStr(10) = "1", "2", arrStr(10))

                    arrSukses(15) = arrStr(9)

                    If arrStr(11).Trim = "" Then
                        errParsing = "Tanggal Dokumen kosong"
                        Return False
                    ElseIf Not validasiTgl(arrStr(11)) Then
                        errParsing = "Format Tanggal Dokumen salah : " & arrStr(11)
                        Return False
                    Else
                        arrSukses(16) = arrStr(11)
                    End If

                    arrSukses(17) = ""
                Else
                    ' The comparison is exact, so any first field other than upper-case A or B is
                    ' rejected, including lower-case letters.
                    errParsing = "Kode Pajak tidak dikenali : " & arrStr(0)
                    Return False
                End If


                'validasi masa pajak
                If Not arrStr(13).Length = 4 Or Not IsNumeric(arrStr(13)) Then
                    ' The masa must be exactly four characters and IsNumeric must accept it.
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                End If

                Dim arrMasa() As String = {Mid(arrStr(13), 1, 2), Mid(arrStr(13), 3, 2), Nothing}
                If arrMasa(0).Trim = "" Or arrMasa(1).Trim = "" Or Not IsNumeric(arrMasa(0).Trim) Or Not IsNumeric(arrMasa(1).Trim) Then
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                End If
                ' Both months must lie between 1 and 12, and the first may not exceed the last.
                ' "0103" passes as months 1 to 3, while "0301" and "1300" fail. The four
                ' characters go to slot 18 unchanged, and later code splits them with Mid at the
                ' same positions.
                If Not ((Double.Parse(arrMasa(0)) > 0 And Double.Parse(arrMasa(0)) < 13 And Double.Parse(arrMasa(1)) > 0 And Double.Parse(arrMasa(1)) < 13) And (Double.Parse(arrMasa(0)) <= Double.Parse(arrMasa(1)))) Then
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                Else
                    arrSukses(18) = arrStr(13)
                End If
                'validasi tahun pajak
                If Not IsNumeric(arrStr(14)) Or Not arrStr(14).Length = 4 Then
                    ' The year must be four numeric characters and not below the minimum year
                    ' written in the code.
                    errParsing = "Format Tahun Pajak salah : " & arrStr(14)
                    Return False
                ElseIf Double.Parse(arrStr(14)) < 2011 Then
                    errParsing = "Tahun Pajak harus 2011 keatas."
                    Return False
                Else
                    arrSukses(19) = arrStr(14)
                End If
                'validasi pembetulan
                If Not IsNumeric(arrStr(15)) Then
                    ' The revision must be numeric and not negative. It is not checked for being a
                    ' whole number.
                    errParsing = "Format Pembetulan salah : " & arrStr(15)
                    Return False
                ElseIf Double.Parse(arrStr(15)) < 0 Then
                    errParsing = "Format Pembetulan salah : " & arrStr(15)
                    Return False
                Else
                    arrSukses(21) = arrStr(15)
                End If

                'validasi dpp 
                If Not IsNumeric(arrStr(16)) Then
                    errParsing = "Format DPP salah : " & arrStr(16)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(16)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(16)) < 0) Then
                    ' And binds tighter than Or, so a negative amount is refused only in two
                    ' cases: PK transaction 2 with a document other than 2, or PM with a
                    ' transaction other than 1 and a document other than 4. Negative DPP passes
                    ' for PK returns (document 2), PM returns (document 4), PM imports
                    ' (transaction 1) and PK transaction 1. For example, a B line with transaction
                    ' 1 and DPP -500 passes, but transaction 2 with document 1 and DPP -500 fails.
                    errParsing = "Selain Nota Retur / Nota Pembatalan, DPP tidak boleh kurang dari NOL : " & arrStr(16)
                    Return False
                Else
                    ' Slots 22 to 24 hold FORMAT_RUPIAH text, and the insert methods pass it
                    ' through PENGHILANG_TITIK before it reaches SQL.
                    arrSukses(22) = FORMAT_RUPIAH(arrStr(16))
                End If


                'validasi ppn 
                If Not IsNumeric(arrStr(17)) Then
                    errParsing = "Format PPN salah : " & arrStr(17)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(17)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(17)) < 0) Then
                    errParsing = "Selain Nota Retur / Nota Pembatalan, PPN tidak boleh kurang dari NOL : " & arrStr(17)
                    Return False
                Else
                    arrSukses(23) = FORMAT_RUPIAH(arrStr(17))
                End If

                'validasi ppnbm 
                If Not IsNumeric(arrStr(18)) Then
                    errParsing = "Format PPnBM salah : " & arrStr(18)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(18)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(18)) < 0) Then
                    errParsing = "Selain Nota Retur / Nota Pembatalan, PPnBM tidak boleh kurang dari NOL : " & arrStr(18)
                    Return False
                Else
                    arrSukses(24) = FORMAT_RUPIAH(arrStr(18))
                End If

                'create success result
                Return True
            Else
                errParsing = "Format CSV tidak dikenali : " & strLine
                Return False
            End If
        Catch ex As Exception
            ' Any exception ends here, including a Double.Parse failure on a field parsed before
            ' its IsNumeric test. The message is logged with INSERT_LOG_TRACE and returned in
            ' errParsing, while errMsg stays untouched.
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            INSERT_LOG_TRACE(errParsing, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' General line parser for all PK and PM document kinds, with the same arrSukses layout and
    ''' error contract as pastingLineFPengganti. It also accepts export (PK 1) and import (PM 1)
    ''' lines. It requires the replaced-document field only for return and replacement codes. PK
    ''' document 5 and PM document 7 are not in its accepted sets.
    ''' </summary>
    Public Function pastingLine(ByRef errMsg As String, ByVal strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim cmn As New common
            ReDim arrSukses(26 - 1)
            Dim clsFaktur As New faktur

            'Separator = ";"
            Dim arrStr() As String = Split(strLine, ";")
            If arrStr.Count = 19 Then
                'cek karakter A / B sebagai penentu header
                If arrStr(0) = "A" Then  'DARI PENJUALAN (PK)
                    arrSukses(1) = "PK"
                    arrSukses(2) = "PK"
                    If arrStr(1) = "1" Then 'ekspor
                        ' Export is CSV transaction 1 and is stored as 4, which parsTrans maps
                        ' back to 1. Its status slot holds text (BKP, BKP TB or JKP) rather than a
                        ' number. insertPKImporCSV moves that text into ket and stores status 13.
                        arrSukses(3) = "4"
                        arrSukses(4) = "Ekspor"
                        If arrStr(2) = "1" Then
                            arrSukses(5) = "BKP"
                            arrSukses(6) = "Ekspor BKP Berwujud"
                        ElseIf arrStr(2) = "2" Then
                            arrSukses(5) = "BKP TB"
                            arrSukses(6) = "Ekspor BKP Tidak Berwujud"
                        ElseIf arrStr(2) = "3" Then
                            arrSukses(5) = "JKP"
                            arrSukses(6) = "Ekspor JKP"
                        Else
                            errParsing = "Kode Status untuk Ekspor tidak dikenali : " & arrStr(2)
                            Return False
                        End If
                        If arrStr(3) = "6" Then
                            ' Export requires CSV document 6, which is stored as 7, and parsDok
                            ' maps a PK 7 back to 6.
                            arrSukses(7) = "7"
                            arrSukses(8) = "Dokumen Ekspor"
                        Else
                            errParsing = "Kode Dokumen untuk Ekspor tidak dikenali : " & arrStr(3)
                            Return False
                        End If
                    ElseIf arrStr(1) = "2" Then 'Penyerahan Dalam Negeri Dengan Faktur Pajak
                        arrSukses(3) = "5"
                        arrSukses(4) = "Penyerahan Dalam Negeri Dengan Faktur Pajak"

                        arrSukses(5) = arrStr(2)
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "2"
                                arrSukses(6) = "Kepada Pemungut Bendaharawan"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "7"
                                arrSukses(6) = "Penyerahan yang PPN-nya Tidak Dipungut"
                            Case "8"
                                arrSukses(6) = "Penyerahan yang PPN-nya Dibebaskan"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Status untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        Select Case arrStr(3)
                            ' PK domestic documents 1 to 4 are stored unchanged. Document 5 is not
                            ' in this set, so in this class PK replacement lines are accepted only
                            ' by pastingLineFPengganti.
                            Case "1"
                                arrSukses(8) = "Faktur Pajak"
                            Case "2"
                                arrSukses(8) = "Nota Retur / Nota Pembatalan"
                            Case "3"
                                arrSukses(8) = "Dokumen yang Dipersamakan Dengan Faktur Pajak"
                            Case "4"
                                arrSukses(8) = "Faktur Batal"
                            Case Else
                                errParsing = "Kode Dokumen untuk Penyerahan Dalam Negeri Dengan Faktur Pajak tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    Else    'kode tidak dikenal
                        errParsing = "Kode Transaksi untuk Pajak Keluaran tidak dikenali : " & arrStr(1)
                        Return False
                    End If

                    'tambahan SE S-01/PJ.031/2011
                    If arrStr(1) = "2" And arrStr(2) <> "6" And arrStr(4) = "1" Then
                        errParsing = "Flag VAT Refund = 1 hanya untuk Penyerahan Dalam Negeri Dengan Faktur Pajak yang Statusnya Penyerahan Lainnya"
                        Return False
                    Else
                        ' The flag reaches slot 9 as written, and insertPKImporCSV later copies
                        ' cell 9 into npwp_or_tin for non-export rows.
                        arrSukses(9) = arrStr(4)
                    End If

                    'tambahan SE S-06/PJ.31/2011
                    If arrStr(4) = "1" And Double.Parse(arrStr(17)) < V_VAT_REFUND Then
                        ' Export lines reach this parse too, so their PPN field must also be
                        ' numeric before this check runs.
                        errParsing = "Untuk VAT Refund, PPN minimal Rp. " & FORMAT_RUPIAH(V_VAT_REFUND)
                        Return False
                    End If

                    'validasi mandatory
                    If arrStr(7).Trim = "" Then
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If

                    'validasi format faktur
                    If ((arrStr(1) = "1") And ((arrStr(2) = "2" And Not arrStr(7).StartsWith("EBKP")) Or (arrStr(2) = "3" And Not arrStr(7).StartsWith("EJKP")))) Then
                        ' For export, status 2 numbers must start with EBKP and status 3 numbers
                        ' with EJKP, and StartsWith is case-sensitive. Status 1 has no prefix
                        ' rule. The message takes slot 6, the export label chosen above.
                        errParsing = "Format Dokumen " & arrSukses(6) & " salah : " & arrStr(7)
                        Return False
                    End If

                    'validasi format faktur
                    If ((arrStr(3) = "1" Or (arrStr(3) = "4" And arrStr(8) = "0") Or (arrStr(3) = "5" And arrStr(8) = "0")) And (Not clsFaktur.validasiFakturBaru(arrStr(7)))) Then
                        ' Export lines use document 6, which this condition never matches, so
                        ' their number is not checked as a new faktur. Domestic document 1 always
                        ' is.
                        errParsing = "Format Faktur salah : " & arrStr(7)
                        Return False
                    End If

                    'validasi jenis dokumen 1 atau 4
                    If ((arrStr(3) = "2" Or arrStr(3) = "3" Or arrStr(3) = "6" Or arrStr(3) = "7") And Not (arrStr(8) = "1")) Then
                        ' Export document 6 is in this set, so every export line must carry jenis
                        ' dokumen 1.
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrStr(8)
                        Return False
                    End If

                    ' Field 9 is required only for returns (2) and replacements (5). For every
                    ' other document it is blanked, so slot 15 stays empty even if the file has a
                    ' value there.
                    If arrStr(3) = "2" Or arrStr(3) = "5" Then
                        If arrStr(9).Trim = "" Then
                            errParsing = "Pilihan dokumen 'Faktur Pajak Pengganti / Nota Retur' tetapi Kolom Dokumen Pengganti/Diretur kosong"
                            Return False
                        End If

                        If (arrStr(10) = "0" And Not clsFaktur.validasiFakturBaru(arrStr(9))) Then
                            errParsing = "Format Faktur Pengganti salah : " & arrStr(9)
                            Return False
                        End If
                    Else
                        arrStr(9) = ""
                    End If

                    If arrStr(4) = "0" Then
                        If arrStr(5).Trim = "" Then
                            arrStr(5) = "000000000000000"
                        Else
                            If Not cmn.cekNPWP(Mid(arrStr(5).Trim, 1, 9), "", "") And Not arrStr(5) = "000000000000000" Then
                                errParsing = "NPWP tidak valid : " & arrStr(5)
                                Return False
                            End If
                        End If

                        arrSukses(10) = FORMAT_NPWP(arrStr(5))
                    Else
                        If arrStr(5).Trim = "" Then
                            errParsing = "Nomor Paspor tidak boleh kosong."
                            Return False
                        End If
                        arrSukses(10) = arrStr(5)
                    End If

                    arrSukses(11) = arrStr(6)

                    arrSukses(12) = arrStr(8)

                    arrSukses(13) = arrStr(7)
                    arrSukses(14) = IIf(arrStr(10) = "1", "2", arrStr(10))

                    arrSukses(15) = arrStr(9)

                    If arrStr(11).Trim = "" Then
                        errParsing = "Tanggal Dokumen kosong"
                        Return False
                    ElseIf Not validasiTgl(arrStr(11)) Then
                        errParsing = "Format Tanggal Dokumen salah : " & arrStr(11)
                        Return False
                    Else
                        arrSukses(16) = arrStr(11)
                    End If

                    arrSukses(17) = ""
                ElseIf arrStr(0) = "B" Then 'DARI PEMBELIAN (PM)
                    arrSukses(1) = "PM"
                    arrSukses(2) = "PM"

                    ' The PM transaction code is stored as given, as in pastingLineFPengganti.
                    arrSukses(3) = arrStr(1)

                    If arrStr(1) = "1" Then
                        'impor
                        arrSukses(4) = "Impor BKP dan Pemanfaatan BKP Tidak Berwujud Dari Luar Daerah Pabean serta Pemanfaatan JKP dari Luar Daerah Pabean"
                        ' Import statuses 1 to 3 become stored statuses 10 to 12. insertPMImporCSV
                        ' turns these into ket BKP, BKP TB and JKP, and parsStat maps 10 to 12
                        ' back to 1 to 3 under transaction 1.
                        If arrStr(2) = "1" Then
                            arrSukses(5) = "10"
                            arrSukses(6) = "Impor BKP"
                        ElseIf arrStr(2) = "2" Then
                            arrSukses(5) = "11"
                            arrSukses(6) = "Pemanfaatan BKP Tidak Berwujud"
                        ElseIf arrStr(2) = "3" Then
                            arrSukses(5) = "12"
                            arrSukses(6) = "Pemanfaatan JKP"
                        Else
                            errParsing = "Kode Status untuk Impor tidak dikenali : " & arrStr(2)
                            Return False
                        End If
                        arrSukses(7) = arrStr(3)
                        ' Status 1 requires document 2 (PIB and SSP), and statuses 2 and 3 require
                        ' document 3 (SSP). The first test labels every survivor "PIB dan SSP",
                        ' and the second overwrites that label for statuses 2 and 3. For example,
                        ' status 2 with document 2 passes the first test but fails the second.
                        If arrStr(2) = "1" And Not arrStr(3) = "2" Then
                            errParsing = "Kode Dokumen untuk Impor tidak dikenali : " & arrStr(3)
                            Return False
                        Else
                            arrSukses(8) = "PIB dan SSP"
                        End If

                        If (arrStr(2) = "2" Or arrStr(2) = "3") And Not arrStr(3) = "3" Then
                            errParsing = "Kode Dokumen untuk Impor tidak dikenali : " & arrStr(3)
                            Return False
                        ElseIf arrStr(2) = "2" Or arrStr(2) = "3" Then
                            arrSukses(8) = "Surat Setoran Pajak"
                        End If
                    ElseIf arrStr(1) = "2" Then
                        arrSukses(4) = "Perolehan BKP/JKP Dalam Negeri"
                        arrSukses(5) = arrStr(2)
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Status untuk Perolehan BKP/JKP Dalam Negeri tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        ' PM domestic documents 1, 4, 5 and 6 are accepted. The replacement code 7
                        ' is accepted only by pastingLineFPengganti.
                        Select Case arrStr(3)
                            Case "1"
                                arrSukses(8) = "Faktur Pajak"
                            Case "4"
                                arrSukses(8) = "Nota Retur / Nota Pembatalan"
                            Case "5"
                                arrSukses(8) = "Dokumen yang Dipersamakan Dengan Faktur Pajak"
                            Case "6"
                                arrSukses(8) = "Faktur Batal"
                            Case Else
                                errParsing = "Kode Dokumen untuk Perolehan BKP/JKP Dalam Negeri tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    ElseIf arrStr(1) = "3" Then
                        arrSukses(4) = "Pajak Masukan yang Tidak Dapat Dikreditkan dan/atau Pajak Masukan dan PPnBM yang Atas Impor atau Perolehan Mendapat Fasilitas"
                        arrSukses(5) = arrStr(2)
                        Select Case arrStr(2)
                            Case "1"
                                arrSukses(6) = "Kepada Pihak yang Bukan Pemungut PPN"
                            Case "2"
                                arrSukses(6) = "Kepada Pemungut Bendaharawan"
                            Case "3"
                                arrSukses(6) = "Kepada Pemungut Selain Bendaharawan"
                            Case "4"
                                arrSukses(6) = "DPP Nilai Lain"
                            Case "6"
                                arrSukses(6) = "Penyerahan Lainnya"
                            Case "7"
                                arrSukses(6) = "Penyerahan yang PPN-nya Tidak Dipungut"
                            Case "8"
                                arrSukses(6) = "Penyerahan yang PPN-nya Dibebaskan"
                            Case "9"
                                arrSukses(6) = "Penyerahan Aktiva (pasal 16D UU PPN)"
                            Case Else
                                errParsing = "Kode Dokumen untuk Pajak Masukan yang Tidak Dikreditkan tidak dikenali : " & arrStr(2)
                                Return False
                        End Select
                        arrSukses(7) = arrStr(3)
                        ' Transaction 3 accepts the widest set of document codes, including the
                        ' import codes 2, 3 and 8.
                        Select Case arrStr(3)
                            Case "1"
                                arrSukses(8) = "Faktur Pajak"
                            Case "2"
                                arrSukses(8) = "PIB dan SSP"
                            Case "3"
                                arrSukses(8) = "Surat Setoran Pajak"
                            Case "4"
                                arrSukses(8) = "Nota Retur / Nota Pembatalan"
                            Case "5"
                                arrSukses(8) = "Dokumen yang Dipersamakan Dengan Faktur Pajak"
                            Case "6"
                                arrSukses(8) = "Faktur Batal"
                            Case "8"
                                arrSukses(8) = "PIB"
                            Case Else
                                errParsing = "Kode Dokumen untuk Pajak Masukan yang Tidak Dikreditkan tidak dikenali : " & arrStr(3)
                                Return False
                        End Select
                    Else  'tidak dikenal
                        errParsing = "Kode Transaksi untuk Pajak Masukan tidak dikenali : " & arrStr(1)
                        Return False
                    End If
                    arrSukses(9) = "0"

                    'validasi mandatory
                    If arrStr(7).Trim = "" Then
                        errParsing = "Nomor Dokumen tidak boleh kosong."
                        Return False
                    End If

                    'validasi format faktur
                    If ((arrStr(3) = "1" Or (arrStr(3) = "6" And arrStr(8) = "0") Or (arrStr(3) = "7" And arrStr(8) = "0")) And (Not clsFaktur.validasiFakturBaru(arrStr(7)))) Then
                        errParsing = "Format Faktur salah : " & arrStr(7)
                        Return False
                    End If

                    'validasi jenis dokumen 1 atau 4
                    If ((arrStr(3) = "2" Or arrStr(3) = "3" Or arrStr(3) = "4" Or arrStr(3) = "5") And Not (arrStr(8) = "1")) Then
                        errParsing = "Pilihan Jenis Dokumen Salah : " & arrStr(8)
                        Return False
                    End If

                    ' For PM, returns use document 4 and replacements document 7. For other codes
                    ' field 9 is blanked, as in the PK branch.
                    If arrStr(3) = "4" Or arrStr(3) = "7" Then
                        If arrStr(9).Trim = "" Then
                            errParsing = "Pilihan dokumen 'Faktur Pajak Pengganti / Nota Retur' tetapi Kolom Dokumen Pengganti/Diretur kosong"
                            Return False
                        End If

                        If (arrStr(10) = "0" And Not clsFaktur.validasiFakturBaru(arrStr(9))) Then
                            errParsing = "Format Faktur Pengganti salah : " & arrStr(9)
                            Return False
                        End If
                    Else
                        arrStr(9) = ""
                    End If

                    ' Document 2 and 3 lines carry PIB/SSP references instead of a counterpart, so
                    ' a blank NPWP is allowed only for them.
                    If arrStr(5).Trim = "" And (Not arrSukses(7) = "2") And (Not arrSukses(7) = "3") Then
                        errParsing = "NPWP tidak boleh kosong."
                        Return False
                    Else
                        arrSukses(10) = FORMAT_NPWP(arrStr(5))
                    End If

                    arrSukses(10) = FORMAT_NPWP(arrStr(5))

                    arrSukses(11) = arrStr(6)

                    arrSukses(12) = arrStr(8)

                    arrSukses(13) = arrStr(7)
                    arrSukses(14) = IIf(arrStr(10) = "1", "2", arrStr(10))

                    arrSukses(15) = arrStr(9)

                    ' Which date goes where depends on the PM document. Document 3 (SSP only)
                    ' fills slot 17 and leaves slot 16 blank; document 2 needs both dates; any
                    ' other needs only field 11. The validasi methods check slots 16 and 17 only
                    ' when they are non-blank, and insertPMImporCSV picks the stored date from the
                    ' same codes.
                    If arrStr(3) = "3" Then
                        If arrStr(12).Trim = "" Then
                            errParsing = "Pilihan dokumen SSP tetapi Tanggal SSP kosong"
                            Return False
                        ElseIf Not validasiTgl(arrStr(12)) Then
                            errParsing = "Format Tanggal SSP salah : " & arrStr(12)
                            Return False
                        Else
                            arrSukses(16) = ""
                            arrSukses(17) = arrStr(12)
                        End If
                    ElseIf arrStr(3) = "2" Then
                        If arrStr(11).Trim = "" Or arrStr(12).Trim = "" Then
                            errParsing = "Tanggal PIB dan / atau SSP kosong"
                            Return False
                        ElseIf Not validasiTgl(arrStr(11)) Then
                            errParsing = "Format Tanggal PIB salah : " & arrStr(11)
                            Return False
                        ElseIf Not validasiTgl(arrStr(12)) Then
                            errParsing = "Format Tanggal SSP salah : " & arrStr(12)
                            Return False
                        Else
                            arrSukses(16) = arrStr(11)
                            arrSukses(17) = arrStr(12)
                        End If
                    Else
                        If arrStr(11).Trim = "" Then
                            errParsing = "Tanggal Dokumen kosong"
                            Return False
                        ElseIf Not validasiTgl(arrStr(11)) Then
                            errParsing = "Format Tanggal Dokumen salah : " & arrStr(11)
                            Return False
                        Else
                            arrSukses(16) = arrStr(11)
                            arrSukses(17) = ""
                        End If
                    End If
                Else
                    errParsing = "Kode Pajak tidak dikenali : " & arrStr(0)
                    Return False
                End If


                'validasi masa pajak
                If Not arrStr(13).Length = 4 Or Not IsNumeric(arrStr(13)) Then
                    ' From here to the end, the masa, year, revision and amount checks are the
                    ' same as in pastingLineFPengganti, so a rule change has to be made in both
                    ' methods.
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                End If

                Dim arrMasa() As String = {Mid(arrStr(13), 1, 2), Mid(arrStr(13), 3, 2), Nothing}
                If arrMasa(0).Trim = "" Or arrMasa(1).Trim = "" Or Not IsNumeric(arrMasa(0).Trim) Or Not IsNumeric(arrMasa(1).Trim) Then
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                End If
                If Not ((Double.Parse(arrMasa(0)) > 0 And Double.Parse(arrMasa(0)) < 13 And Double.Parse(arrMasa(1)) > 0 And Double.Parse(arrMasa(1)) < 13) And (Double.Parse(arrMasa(0)) <= Double.Parse(arrMasa(1)))) Then
                    errParsing = "Format Masa Pajak salah : " & arrStr(13)
                    Return False
                Else
                    arrSukses(18) = arrStr(13)
                End If
                'validasi tahun pajak
                If Not IsNumeric(arrStr(14)) Or Not arrStr(14).Length = 4 Then
                    errParsing = "Format Tahun Pajak salah : " & arrStr(14)
                    Return False
                ElseIf Double.Parse(arrStr(14)) < 2011 Then
                    errParsing = "Tahun Pajak harus 2011 keatas."
                    Return False
                Else
                    arrSukses(19) = arrStr(14)
                End If
                'validasi pembetulan
                If Not IsNumeric(arrStr(15)) Then
                    errParsing = "Format Pembetulan salah : " & arrStr(15)
                    Return False
                ElseIf Double.Parse(arrStr(15)) < 0 Then
                    errParsing = "Format Pembetulan salah : " & arrStr(15)
                    Return False
                Else
                    arrSukses(21) = arrStr(15)
                End If

                'validasi dpp 
                If Not IsNumeric(arrStr(16)) Then
                    errParsing = "Format DPP salah : " & arrStr(16)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(16)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(16)) < 0) Then
                    errParsing = "Selain Nota Retur / Nota Pembatalan, DPP tidak boleh kurang dari NOL : " & arrStr(16)
                    Return False
                Else
                    arrSukses(22) = FORMAT_RUPIAH(arrStr(16))
                End If


                'validasi ppn 
                If Not IsNumeric(arrStr(17)) Then
                    errParsing = "Format PPN salah : " & arrStr(17)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(17)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(17)) < 0) Then
                    errParsing = "Selain Nota Retur / Nota Pembatalan, PPN tidak boleh kurang dari NOL : " & arrStr(17)
                    Return False
                Else
                    arrSukses(23) = FORMAT_RUPIAH(arrStr(17))
                End If

                'validasi ppnbm 
                If Not IsNumeric(arrStr(18)) Then
                    errParsing = "Format PPnBM salah : " & arrStr(18)
                    Return False
                ElseIf ((arrStr(0) = "A" And arrStr(1) = "2") And (Not arrStr(3) = "2")) And (Double.Parse(arrStr(18)) < 0) _
                Or ((arrStr(0) = "B" And Not arrStr(1) = "1") And (Not arrStr(3) = "4")) And (Double.Parse(arrStr(18)) < 0) Then
                    errParsing = "Selain Nota Retur / Nota Pembatalan, PPnBM tidak boleh kurang dari NOL : " & arrStr(18)
                    Return False
                Else
                    arrSukses(24) = FORMAT_RUPIAH(arrStr(18))
                End If

                'create success result
                Return True
            Else
                errParsing = "Format CSV tidak dikenali : " & strLine
                Return False
            End If
        Catch ex As Exception
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            INSERT_LOG_TRACE(errParsing, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates a grid row already filled from arrSukses, where cell index equals slot index,
    ''' against stored data. It runs digit rules for new-format numbers, checks dates against the
    ''' masa and enforces a single-month masa for replacements. It also checks that the replaced
    ''' document exists and, on success, returns that row's id in idPengganti. Failures set errMsg
    ''' and return False.
    ''' </summary>
    Public Function validasiImportPengganti(ByRef errMsg As String, ByVal dt As DataGridViewRow, ByRef idPengganti As String) As Boolean
        Try
            Dim clsFaktur As New faktur

            Dim arrValuePengganti(6 - 1) As String
            ' Mid splits the four-character masa into first and last month strings, so "0303"
            ' gives "03" and "03". They are compared as text, and both parsers guarantee the four
            ' characters.
            Dim msBlnF As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim msBln2F As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim pjkF As String = dt.Cells(19).Value
            Dim revF As String = dt.Cells(21).Value
            ' The flag is True when jenis dokumen (cell 12) is "0", the case in which the parsers
            ' ran validasiFakturBaru. It triggers validasiDigitFaktur with the tax year and is
            ' also passed to noDokPenggantiExist.
            Dim flgCekExistByPass As Boolean = IIf(dt.Cells(12).Value = "0", True, False)

            If flgCekExistByPass Then
                If Not clsFaktur.validasiDigitFaktur(errMsg, dt.Cells(13).Value, pjkF) Then
                    Return False
                End If
            End If

            If dt.Cells(1).Value = "PK" Then
                Dim arrTgl() As String = Split(dt.Cells(16).Value, "/")

                ' validasiTglPK receives the date, both months, the year, the document code and
                ' the revision, and its rules live in faktur.
                If Not clsFaktur.validasiTglPK(errMsg, dt.Cells(16).Value, msBlnF, msBln2F, pjkF, dt.Cells(7).Value, revF) Then
                    Return False
                ElseIf ((dt.Cells(7).Value = "5") And (Not msBlnF = msBln2F)) Then
                    ' A replacement must sit in a single-month masa, so "0303" passes and "0103"
                    ' fails.
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If

                If dt.Cells(7).Value = "5" Then
                    ' Slots 0 to 3 carry the masa months, year and revision into
                    ' noDokPenggantiExist. On success the code reads slot 4 as the replaced row's
                    ' id and returns it through idPengganti.
                    arrValuePengganti(0) = msBlnF
                    arrValuePengganti(1) = msBln2F
                    arrValuePengganti(2) = pjkF
                    arrValuePengganti(3) = revF

                    ' For PK the NPWP and transaction arguments are empty strings, so the lookup
                    ' uses the replaced number (cell 15), the flag and the period. The PM call
                    ' below also passes the NPWP and transaction code.
                    If Not clsFaktur.noDokPenggantiExist(arrValuePengganti, dt.Cells(1).Value, flgCekExistByPass, dt.Cells(15).Value, "", "") Then
                        errMsg = "Nomor Dokumen yang diganti tidak terdaftar pada masa pajak ini : " & dt.Cells(15).Value
                        Return False
                    Else
                        idPengganti = arrValuePengganti(4)
                    End If
                End If
            Else
                ' PM dates are optional here because the parser leaves slot 16 or 17 blank
                ' depending on the document. Each non-blank date is checked with a label,
                ' "Dokumen" or "SSP", that validasiTglPM receives.
                If (Not dt.Cells(16).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(16).Value, "Dokumen", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                If (Not dt.Cells(17).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(17).Value, "SSP", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                ' The PM replacement code 7 follows the same single-month rule as PK code 5.
                If ((dt.Cells(7).Value = "7") And (Not msBlnF = msBln2F)) Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If

                If dt.Cells(7).Value = "7" Then
                    arrValuePengganti(0) = msBlnF
                    arrValuePengganti(1) = msBln2F
                    arrValuePengganti(2) = pjkF
                    arrValuePengganti(3) = revF

                    If Not clsFaktur.noDokPenggantiExist(arrValuePengganti, dt.Cells(1).Value, flgCekExistByPass, dt.Cells(15).Value, dt.Cells(10).Value, dt.Cells(3).Value) Then
                        errMsg = "Nomor Dokumen yang diganti tidak terdaftar : " & dt.Cells(15).Value
                        Return False
                    Else
                        idPengganti = arrValuePengganti(4)
                    End If
                End If
            End If
            Return True
        Catch ex As Exception
            errMsg = "Failed (validasi_load_pengganti). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs the same digit, date and single-month checks as validasiImportPengganti but never looks
    ''' up a replaced document, so idPengganti is left as the caller passed it.
    ''' </summary>
    Public Function validasiImportCSVNew(ByRef errMsg As String, ByVal dt As DataGridViewRow, ByRef idPengganti As String) As Boolean
        Try
            Dim clsFaktur As New faktur

            Dim arrValuePengganti(6 - 1) As String
            Dim msBlnF As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim msBln2F As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim pjkF As String = dt.Cells(19).Value
            Dim revF As String = dt.Cells(21).Value
            Dim flgCekExistByPass As Boolean = IIf(dt.Cells(12).Value = "0", True, False)

            If flgCekExistByPass Then
                If Not clsFaktur.validasiDigitFaktur(errMsg, dt.Cells(13).Value, pjkF) Then
                    Return False
                End If
            End If

            If dt.Cells(1).Value = "PK" Then
                Dim arrTgl() As String = Split(dt.Cells(16).Value, "/")

                If Not clsFaktur.validasiTglPK(errMsg, dt.Cells(16).Value, msBlnF, msBln2F, pjkF, dt.Cells(7).Value, revF) Then
                    Return False
                ElseIf ((dt.Cells(7).Value = "5") And (Not msBlnF = msBln2F)) Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If
            Else
                If (Not dt.Cells(16).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(16).Value, "Dokumen", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                If (Not dt.Cells(17).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(17).Value, "SSP", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                If ((dt.Cells(7).Value = "7") And (Not msBlnF = msBln2F)) Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (validasi_load_new). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds a duplicate check before the date checks: a document number already stored is rejected
    ''' with the stored masa, year and revision in the message. It does not look up replaced
    ''' documents and leaves idPengganti unchanged.
    ''' </summary>
    Public Function validasiImportCSV(ByRef errMsg As String, ByVal dt As DataGridViewRow, ByRef idPengganti As String) As Boolean
        Try
            Dim clsFaktur As New faktur
            Dim arrValueExist(6 - 1) As String
            Dim arrValuePengganti(6 - 1) As String
            Dim msBlnF As String = Mid(dt.Cells(18).Value, 1, 2)
            Dim msBln2F As String = Mid(dt.Cells(18).Value, 3, 2)
            Dim pjkF As String = dt.Cells(19).Value
            Dim revF As String = dt.Cells(21).Value
            Dim arrTgl() As String
            Dim flgCekExist As Boolean
            Dim kdFk As String
            Dim flgCekExistByPass As Boolean = IIf(dt.Cells(12).Value = "0", True, False)

            If flgCekExistByPass Then
                If Not clsFaktur.validasiDigitFaktur(errMsg, dt.Cells(13).Value, pjkF) Then
                    Return False
                End If
            End If

            If dt.Cells(1).Value = "PK" Then
                ' For PK the duplicate lookup runs only for stored transaction 5 with document 1,
                ' or documents 4 and 5 with jenis dokumen 0. Exports (stored transaction 4) skip
                ' it, and so does transaction 5, document 4, jenis dokumen 1.
                flgCekExist = IIf(dt.Cells(3).Value = "5" And (dt.Cells(7).Value = "1" Or (dt.Cells(7).Value = "4" And dt.Cells(12).Value = "0") Or (dt.Cells(7).Value = "5" And dt.Cells(12).Value = "0")), True, False)
                ' kdFk is "06" only for transaction 5 rows with VAT flag 1, and "-1" otherwise.
                ' noDokPKExist receives it unchanged.
                kdFk = IIf(dt.Cells(3).Value = "5" And dt.Cells(9).Value = "1", "06", "-1")

                If flgCekExist Then
                    ' noDokPKExist returns True when the number is found. The message then reads
                    ' slots 0 to 3 of arrValueExist as the stored first month, last month, year
                    ' and revision.
                    If clsFaktur.noDokPKExist(arrValueExist, dt.Cells(13).Value, flgCekExist, False, kdFk, False) Then
                        errMsg = "Nomor Dokumen PK : " & dt.Cells(13).Value & " telah terinput pada masa : " & arrValueExist(0) & "-" & arrValueExist(1) & " " & arrValueExist(2) & " rev " & arrValueExist(3)
                        Return False
                    End If
                End If

                arrTgl = Split(dt.Cells(16).Value, "/")

                If Not clsFaktur.validasiTglPK(errMsg, dt.Cells(16).Value, msBlnF, msBln2F, pjkF, dt.Cells(7).Value, revF) Then
                    Return False
                ElseIf ((dt.Cells(7).Value = "5") And (Not msBlnF = msBln2F)) Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If
            Else
                ' For PM the lookup runs only when jenis dokumen is not 1 and the document is 1,
                ' or is 6 or 7 with jenis dokumen 0. A document 1 line with jenis dokumen 1 is
                ' therefore not looked up.
                flgCekExist = IIf((Not dt.Cells(12).Value = "1") And (dt.Cells(7).Value = "1" Or (dt.Cells(7).Value = "6" And dt.Cells(12).Value = "0") Or (dt.Cells(7).Value = "7" And dt.Cells(12).Value = "0")), True, False)

                If flgCekExist Then
                    ' The NPWP is passed with dots and dashes removed. The transaction code is
                    ' passed as an empty string for transaction 1 and unchanged otherwise.
                    If clsFaktur.noDokPMExist(arrValueExist, dt.Cells(13).Value, True, Replace(Replace(dt.Cells(10).Value, ".", ""), "-", ""), False, IIf(dt.Cells(3).Value = "1", "", dt.Cells(3).Value), False) Then
                        errMsg = "Nomor Dokumen PM : " & dt.Cells(13).Value & " telah terinput pada masa : " & arrValueExist(0) & "-" & arrValueExist(1) & " " & arrValueExist(2) & " rev " & arrValueExist(3)
                        Return False
                    End If
                End If

                If (Not dt.Cells(16).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(16).Value, "Dokumen", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                If (Not dt.Cells(17).Value = "") Then
                    If Not clsFaktur.validasiTglPM(errMsg, dt.Cells(17).Value, "SSP", dt.Cells(3).Value, dt.Cells(5).Value, dt.Cells(7).Value, msBlnF, msBln2F, pjkF) Then
                        Return False
                    End If
                End If

                If ((dt.Cells(7).Value = "7") And (Not msBlnF = msBln2F)) Then
                    errMsg = "Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa 1 = Bulan Masa 2."
                    Return False
                End If


            End If
            Return True
        Catch ex As Exception
            errMsg = "Failed (validasi_load). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Public Sub hapusOpsi1()
        Dim strSQL As String = "SELECT tm.[0] AS id FROM trx_bukti_potong AS tx, tmp_import_faktur AS tm WHERE (((tx.[no_dok])=[tm].[13]) AND ((tx.[jns_dok])<>1) AND ((tx.[jns_trans])='PK') AND ((tx.[fg_aktif])=0) AND ((tx.[fg_locked])=0))"
    End Sub
    ''' <summary>
    ''' Runs one of four join queries between trx_bukti_potong and tmp_import_faktur, whose columns
    ''' [0], [1], [2], [7], [13] and [16] hold the grid cells of the same index. Each matching temp
    ''' row is deleted and reported in retVal as "nomor;message|". The exception is a replacement
    ''' document dated on or after the hard-coded cutoff, which stays. opsi selects the temp rows by
    ''' their fps column: 1 FPS and 2 NFPS for PK, 3 B2B3 and 4 NB2B3 for PM.
    ''' </summary>
    Public Sub validateTempImport(ByRef retVal As String, ByVal opsi As Integer, ByVal pb As ProgressBar, ByVal msBln As Integer, ByVal msTh As Integer)
        Dim cmd As New OleDbCommand
        Dim sqlDA As OleDbDataAdapter = Nothing
        Dim strSQL As String = ""
        Dim dt As New DataTable
        Try
            cmd.Connection = V_CONN

            Select Case opsi
                Case 1
                    ' Option 1 compares characters 5 to 20 of the stored number with the temp
                    ' row's pk_non_fps column. It considers only stored document 1, or documents 4
                    ' and 5 with jns_dok2 1, and only rows whose fg_aktif and fg_locked are both
                    ' 0.
                    strSQL = "SELECT tm.[0] AS nomor, masa_bln1, masa_thn, rev, tm.[2] AS jns_trans, tm.[7] AS jns_dok, tm.[16] AS tgl_dok " & _
                                "FROM trx_bukti_potong tx, tmp_import_faktur tm " & _
                                "WHERE (jns_dok = 1 OR (jns_dok = 5  AND jns_dok2 = 1) OR (jns_dok = 4 AND jns_dok2 = 1)) AND MID(no_dok,5,16) = tm.[pk_non_fps] AND jns_trans = 'PK' AND fg_aktif = 0 " & _
                                "AND fg_locked = 0 AND tm.fps = 'FPS' AND tm.[1] = 'PK'"
                Case 2
                    ' Option 2 matches the whole stored number for PK documents other than 1.
                    strSQL = "SELECT tm.[0] AS nomor, masa_bln1, masa_thn, rev, tm.[2] AS jns_trans, tm.[7] AS jns_dok, tm.[16] AS tgl_dok " & _
                                " FROM trx_bukti_potong tx, tmp_import_faktur tm " & _
                                "WHERE no_dok = tm.[13] AND jns_dok <> 1 AND jns_trans = 'PK' AND fg_aktif = 0 AND fg_locked = 0 " & _
                                "AND tm.fps = 'NFPS' AND tm.[1] = 'PK'"
                Case 3
                    ' Option 3 also requires equal NPWP and a stored id_trans equal to the temp
                    ' row's b2b3 column, and it does not look at fg_aktif.
                    strSQL = "SELECT tm.[0] AS nomor, masa_bln1, masa_thn, rev, tm.[2] AS jns_trans, tm.[7] AS jns_dok, tm.[16] AS tgl_dok " & _
                                " FROM trx_bukti_potong tx, tmp_import_faktur tm " & _
                                "WHERE no_dok = tm.[13] AND fg_locked = 0 " & _
                                "AND npwp = tm.[10] AND id_trans = tm.b2b3 AND tm.[1] = 'PM' AND tm.fps = 'B2B3'"
                Case 4
                    ' Option 4 matches on document number and NPWP only.
                    strSQL = "SELECT tm.[0] AS nomor, masa_bln1, masa_thn, rev, tm.[2] AS jns_trans, tm.[7] AS jns_dok, tm.[16] AS tgl_dok " & _
                                " FROM trx_bukti_potong tx, tmp_import_faktur tm " & _
                                "WHERE no_dok = tm.[13] AND fg_locked = 0 AND npwp = tm.[10] AND tm.[1] = 'PM' AND tm.fps = 'NB2B3'"

            End Select

            ' And binds before Or, so the later branch covers a month above 3 in the boundary year
            ' or any later year. Stored rows are then compared only on the same side of that
            ' boundary as the period being imported. For example, msBln 4 in the boundary year
            ' checks only stored rows with both months above 3 in that year, or any later year.
            ' Any opsi other than 1 to 4 leaves only this filter as the command text, so Fill
            ' fails and the Catch rethrows.
            If msBln > 3 And msTh = 2013 Or msTh > 2013 Then
                strSQL += " AND ((masa_bln1 > 3 AND masa_bln2 > 3 AND masa_thn = 2013) OR masa_thn > 2013) "
            Else
                strSQL += " AND ((masa_bln1 <= 3 AND masa_bln2 <= 3 AND masa_thn = 2013) OR masa_thn < 2013) "
            End If

            cmd.CommandText = strSQL
            sqlDA = New OleDbDataAdapter(cmd)
            sqlDA.Fill(dt)
            ' The bar restarts at 0 and wraps to 0 again at Maximum, so result sets longer than
            ' the bar keep it moving. retVal is reset on each call, not appended to.
            pb.Value = 0
            retVal = ""
            For x As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(x)
                    ' Replacement documents (PK 5, PM 7) dated on or after the cutoff are kept
                    ' even when they match. CDate parses tgl_dok with the current culture.
                    If ((.Item("jns_trans") = "PK" And .Item("jns_dok") = "5") Or (.Item("jns_trans") = "PM" And .Item("jns_dok") = "7")) And CDate(.Item("tgl_dok")) >= CDate("1/April/2013") Then
                        'dokumen pengganti mulai April 2013 tidak dihapus
                    Else
                        ' One OleDbCommand serves the select and every delete, so its parameters
                        ' are cleared before each single positional value is added.
                        cmd.CommandText = "DELETE FROM tmp_import_faktur tm WHERE tm.[0] = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@nomor", .Item(0).ToString())
                        cmd.ExecuteNonQuery()
                        ' Item(1), Item(2) and Item(3) are masa_bln1, masa_thn and rev from the
                        ' select list, and "|" separates the entries.
                        retVal &= .Item(0) & ";" & "Faktur sudah pernah terinput pada masa " & .Item(1) & "-" & .Item(2) & " rev " & .Item(3) & "|"
                    End If
                End With

                If pb.Value = pb.Maximum Then
                    pb.Value = 0
                End If

                pb.Value += 1
            Next
        Catch ex As Exception
            ' The original exception becomes a plain Exception whose message ends with " ~" and
            ' the opsi number. The inner exception is not kept.
            Throw New Exception(ex.Message & " ~" & opsi)
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the whole temp table, with nothing filtered by user or period.
    ''' </summary>
    Public Sub hapusTemp()
        Dim cmd As New OleDbCommand
        Try
            cmd.Connection = V_CONN
            cmd.CommandText = "DELETE FROM tmp_import_faktur"
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
        End Try
    End Sub
    Public Function insertTempImport(ByVal dt As DataGridViewRow, ByVal fps As String, ByVal likeFps As String, ByVal b2b3 As String, ByVal idPengganti As String) As Boolean
        Dim cmd As New OleDbCommand
        Dim strSQL As String
        Try
            Dim npwpOrPaspor As String
            ' With VAT flag 0 the NPWP is stored as digits only, while a passport keeps its text.
            ' Options 3 and 4 of validateTempImport compare this column with
            ' trx_bukti_potong.npwp, which the insert methods also store stripped.
            If dt.Cells(9).Value = "0" Then
                npwpOrPaspor = Replace(Replace(dt.Cells(10).Value, ".", ""), "-", "")
            Else
                npwpOrPaspor = dt.Cells(10).Value
            End If


            cmd.Connection = V_CONN
            If b2b3 = "" Then
                strSQL = "INSERT INTO tmp_import_faktur VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
                strSQL &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
                strSQL &= "?, ?, ?, ?, ?, ?, ?, null, ?)"
            Else
                strSQL = "INSERT INTO tmp_import_faktur VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
                strSQL &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, "
                strSQL &= "?, ?, ?, ?, ?, ?, ?, ?, ?)"
            End If

            ' Positions 1 to 25 take cells 0 to 24, with amounts passed through PENGHILANG_TITIK,
            ' and positions 26 and 27 take fps and likeFps. Position 28 is b2b3, or a literal null
            ' when b2b3 is empty, and position 29 is idPengganti. That gives 28 or 29 parameters
            ' against 29 columns, so the table's column order must match this list.
            Dim values() As Object = {dt.Cells(0).Value, dt.Cells(1).Value, dt.Cells(2).Value, dt.Cells(3).Value, dt.Cells(4).Value, _
                                      dt.Cells(5).Value, dt.Cells(6).Value, dt.Cells(7).Value, dt.Cells(8).Value, dt.Cells(9).Value, _
                                      npwpOrPaspor, dt.Cells(11).Value, dt.Cells(12).Value, dt.Cells(13).Value, dt.Cells(14).Value, _
                                      dt.Cells(15).Value, dt.Cells(16).Value, dt.Cells(17).Value, dt.Cells(18).Value, dt.Cells(19).Value, _
                                      dt.Cells(20).Value, dt.Cells(21).Value, PENGHILANG_TITIK(dt.Cells(22).Value), _
                                      PENGHILANG_TITIK(dt.Cells(23).Value), PENGHILANG_TITIK(dt.Cells(24).Value), _
                                      fps, likeFps}
            For Each value As Object In values
                ' OleDb binds "?" parameters by position, not name, and "" & value turns Nothing
                ' into an empty string rather than NULL.
                cmd.Parameters.AddWithValue("?", "" & value)
            Next
            If b2b3 <> "" Then
                cmd.Parameters.AddWithValue("?", b2b3)
            End If
            cmd.Parameters.AddWithValue("?", "" & idPengganti)

            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
            Return True
        Finally
            cmd.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Moves every temp row into trx_bukti_potong through insertPKImporCSV or insertPMImporCSV,
    ''' using a hidden DataGridView so those methods can read cells by index. A failure does not
    ''' stop the loop. It adds a row to dgErr with the 0-based index, the 1-based line and the
    ''' message, raises cntErr (which is never reset here) and is logged. Rows with IDPENGGANTI set
    ''' then flag the replaced row and, for PK, may add a reference row in the document date's own
    ''' period.
    ''' </summary>
    Public Sub insertValidatedImport(ByVal pb As ProgressBar, ByRef dgErr As DataGridView, ByRef cntErr As Integer)
        Dim cmd As New OleDbCommand
        Dim dgx As New DataGridView
        Dim dt As New DataTable
        Try
            cmd.Connection = V_CONN
            cmd.CommandText = "SELECT * FROM tmp_import_faktur"

            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(dt)
            Dim errMsg As String = ""
            Dim ns_errMsg(3) As String
            Dim arr_tot(25) As String
            Dim row As Integer
            Dim jns_pk_pm As String
            Dim rev As String
            Dim arrTgl(3) As String
            Dim clsSPT As New spt

            ' The grid needs its columns before Rows.Insert can take the value array.
            dgx.ColumnCount = 25

            For row = 0 To dt.Rows.Count - 1
                arr_tot(0) = dt.Rows(row)(0)
                arr_tot(1) = dt.Rows(row)(1)
                arr_tot(2) = dt.Rows(row)(2)
                arr_tot(3) = dt.Rows(row)(3)
                arr_tot(4) = dt.Rows(row)(4)
                arr_tot(5) = dt.Rows(row)(5)
                arr_tot(6) = dt.Rows(row)(6)
                arr_tot(7) = dt.Rows(row)(7)
                arr_tot(8) = dt.Rows(row)(8)
                arr_tot(9) = dt.Rows(row)(9)
                arr_tot(10) = dt.Rows(row)(10)
                arr_tot(11) = dt.Rows(row)(11)
                arr_tot(12) = dt.Rows(row)(12)
                arr_tot(13) = dt.Rows(row)(13)
                arr_tot(14) = dt.Rows(row)(14)
                arr_tot(15) = dt.Rows(row)(15)
                arr_tot(16) = dt.Rows(row)(16)
                arr_tot(17) = dt.Rows(row)(17)
                arr_tot(18) = dt.Rows(row)(18)
                arr_tot(19) = dt.Rows(row)(19)
                arr_tot(20) = dt.Rows(row)(20)
                arr_tot(21) = dt.Rows(row)(21)
                arr_tot(22) = dt.Rows(row)(22)
                arr_tot(23) = dt.Rows(row)(23)
                arr_tot(24) = dt.Rows(row)(24)
                ' Each row is inserted at position 0, so dgx.Rows(0) is always the row just built.
                ' Earlier rows stay in the grid until it is disposed.
                dgx.Rows.Insert(0, arr_tot)
                errMsg = ""
                Dim flgPksuccess As Boolean
                jns_pk_pm = ""
                If dt.Rows(row)(1) = "PK" Then
                    ' The first insert passes Nothing as idPengganti, so it writes no id_edit
                    ' column and does not zero the replaced row.
                    flgPksuccess = insertPKImporCSV(errMsg, dgx.Rows(0), Nothing)
                    jns_pk_pm = "PK"
                Else
                    flgPksuccess = insertPMImporCSV(errMsg, dgx.Rows(0), Nothing)
                    jns_pk_pm = "PM"
                End If

                If Not flgPksuccess Then
                    cntErr += 1
                    ns_errMsg(0) = row
                    ns_errMsg(1) = row + 1
                    ns_errMsg(2) = errMsg
                    dgErr.Rows.Add(ns_errMsg)
                    INSERT_LOG_TRACE("Impor Baris ke-" & row + 1 & " " & errMsg, "")
                End If

                ' flagFDiganti receives the id, PK or PM, and the revision from column 21. It runs
                ' whether or not the insert above succeeded.
                If Not dt.Rows(row)("IDPENGGANTI") = "" Then
                    Dim clsFaktur As New faktur
                    clsFaktur.flagFDiganti(dt.Rows(row)("IDPENGGANTI"), jns_pk_pm, dt.Rows(row)(21))

                    If jns_pk_pm = "PK" Then
                        ' The document date is split on "/" into day, month and year, and the
                        ' masa's last two digits give its last month. A reference row is built
                        ' only when that month or the year differs from the date's. For example, a
                        ' date with month 02 and masa "0303" differ, so a row for masa "0202" is
                        ' built.
                        arrTgl = Split(dt.Rows(row)(16), "/")
                        Dim msBln As Integer = Convert.ToInt16(Right(dt.Rows(row)(18), 2))

                        If Not Double.Parse(msBln) = Double.Parse(arrTgl(1)) Or Not dt.Rows(row)(19) = arrTgl(2) Then
                            ' The reference row takes the revision that spt.getMaxRev returns for
                            ' the date's month and year.
                            rev = clsSPT.getMaxRev(arrTgl(1), arrTgl(2))

                            arr_tot(0) = dt.Rows(row)(0)
                            arr_tot(1) = dt.Rows(row)(1)
                            arr_tot(2) = dt.Rows(row)(2)
                            arr_tot(3) = dt.Rows(row)(3)

                            arr_tot(4) = dt.Rows(row)(4)
                            arr_tot(5) = dt.Rows(row)(5)
                            arr_tot(6) = dt.Rows(row)(6)
                            arr_tot(7) = dt.Rows(row)(7)
                            arr_tot(8) = dt.Rows(row)(8)
                            arr_tot(9) = dt.Rows(row)(9)
                            arr_tot(10) = dt.Rows(row)(10)
                            arr_tot(11) = dt.Rows(row)(11)
                            arr_tot(12) = dt.Rows(row)(12)
                            arr_tot(13) = dt.Rows(row)(13)
                            arr_tot(14) = dt.Rows(row)(14)
                            arr_tot(15) = dt.Rows(row)(15)
                            arr_tot(16) = dt.Rows(row)(16)
                            arr_tot(17) = dt.Rows(row)(17)
                            ' The masa becomes the date's month twice, so "02" gives "0202", and
                            ' the year comes from the date. All three amounts are zero, so the
                            ' reference row adds nothing to the totals.
                            arr_tot(18) = arrTgl(1) & arrTgl(1)
                            arr_tot(19) = arrTgl(2)
                            arr_tot(20) = dt.Rows(row)(20)
                            arr_tot(21) = rev
                            arr_tot(22) = "0"
                            arr_tot(23) = "0"
                            arr_tot(24) = "0"

                            dgx.Rows.Insert(0, arr_tot)
                            errMsg = ""
                            ' This insert passes IDPENGGANTI, so for document 5 insertPKImporCSV
                            ' writes id_edit and zeroes the replaced row's amounts.
                            flgPksuccess = insertPKImporCSV(errMsg, dgx.Rows(0), dt.Rows(row)("IDPENGGANTI"))

                            If Not flgPksuccess Then
                                cntErr += 1
                                ns_errMsg(0) = row
                                ns_errMsg(1) = row + 1
                                ns_errMsg(2) = errMsg
                                dgErr.Rows.Add(ns_errMsg)

                                INSERT_LOG_TRACE("Impor Baris ke-" & row + 1 & " membuat faktur referance di masa" & arrTgl(1) & "-" & arrTgl(2) & "rev:" & rev & "." & errMsg, "")
                            End If
                        End If
                    End If

                End If

                ' The bar advances once per temp row without wrapping, so its Maximum must cover
                ' the row count or setting Value throws.
                pb.Value += 1

            Next


        Finally
            cmd.Dispose()
            dgx.Dispose()
            dt.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one PK grid row to trx_bukti_potong. Masa, year, revision, transaction, status,
    ''' document code and amounts are spliced into the SQL text. NPWP, name, number, date, ket and
    ''' user names go in as positional parameters. For document 5 with an id it also zeroes the
    ''' replaced row, and under the period rule below it adds a zero-amount copy in the document
    ''' date's own period. Errors are logged, returned in errMsg and give False.
    ''' </summary>
    Public Function insertPKImporCSV(ByRef errMsg As String, ByVal dt As DataGridViewRow, ByVal idPengganti As String) As Boolean
        Try
            Dim addSQL As String = ""
            Dim status As String
            Dim npwpF, dokF As String
            Dim namaF As String
            Dim insRow As Integer
            Dim tglDokF, ketF As String
            Dim npwpOrTin As String
            Dim addHeader As String = ""
            Dim addFooter As String = ""
            Dim msBlnF, msBln2F, pjkF, revFix As String
            Dim footerValues As New System.Collections.Generic.List(Of Object)

            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            dokF = dt.Cells(7).Value
            tglDokF = dt.Cells(16).Value
            namaF = dt.Cells(11).Value
            msBlnF = Mid(dt.Cells(18).Value, 1, 2)
            msBln2F = Mid(dt.Cells(18).Value, 3, 2)
            pjkF = dt.Cells(19).Value
            revFix = dt.Cells(21).Value

            ' Export rows (stored transaction 4) keep their status text in ket and store status
            ' 13. createCSVFaktur passes ket to parsStat for transaction 4, so this pairing must
            ' stay in step.
            If dt.Cells(3).Value = "4" Then
                status = "13"
                ketF = dt.Cells(5).Value
                npwpF = ""
                npwpOrTin = "0"
            Else
                status = dt.Cells(5).Value
                ketF = ""
                npwpOrTin = dt.Cells(9).Value
                ' npwp_or_tin repeats the VAT flag: with 1 the passport text is kept, and with 0
                ' the NPWP's dots and dashes are removed.
                If npwpOrTin = "1" Then
                    npwpF = dt.Cells(10).Value
                Else
                    npwpF = Replace(Replace(dt.Cells(10).Value, ".", ""), "-", "").Trim
                End If

                If dokF = "4" Then
                    addHeader = ", jns_dok2"
                    ' For document 4, jns_dok2 is jenis dokumen plus one, so 0 becomes 1 and 1
                    ' becomes 2. parsJnsDok turns a stored 1 back into 0 and anything else into 1.
                    ' A non-numeric cell makes Int throw into the Catch.
                    addFooter = ", " & Int(dt.Cells(12).Value) + 1

                ElseIf dokF = "2" Or dokF = "5" Then

                    addHeader = ", jns_dok2"
                    addFooter = ", ?"
                    ' For returns and replacements, jns_dok2 takes the replacement kind with 0
                    ' raised to 1, and jns_dok_pengganti keeps the kind as is. Kind "2" writes 2
                    ' and 2, while kind "0" writes 1 and 0. ket holds the replaced number, which
                    ' parsDokGanti writes back out.
                    footerValues.Add(IIf(dt.Cells(14).Value = "0", "1", dt.Cells(14).Value))
                    ketF = dt.Cells(15).Value
                    addHeader &= ", jns_dok_pengganti"
                    addFooter &= ", ?"
                    footerValues.Add(dt.Cells(14).Value)
                    If dokF = "5" And Not idPengganti Is Nothing Then
                        addHeader &= ", id_edit"
                        ' id_edit is spliced in as text, so idPengganti has to be a bare numeric
                        ' id.
                        addFooter &= ", " & idPengganti
                    End If


                End If
            End If


            addSQL = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" & addHeader & ") VALUES ("
            ' The masa months are spliced in as written, e.g. "03", which the SQL reads as the
            ' number 3.
            addSQL = addSQL & "" & msBlnF & ", " & msBln2F & ", " & pjkF & ", " & revFix & ", "
            addSQL = addSQL & "'PK', " & dt.Cells(3).Value & ", " & status & ", " & dokF & ", "
            addSQL = addSQL & "?, ?, "
            addSQL = addSQL & "?, ?, "
            ' The amounts pass through PENGHILANG_TITIK and are then spliced in as literals, not
            ' parameters.
            addSQL = addSQL & "" & PENGHILANG_TITIK(dt.Cells(22).Value) & ", " & PENGHILANG_TITIK(dt.Cells(23).Value) & ", " & PENGHILANG_TITIK(dt.Cells(24).Value) & ", ?, "
            ' date_created and date_update are quoted dd/MM/yyyy HH:mm:ss text from two separate
            ' Date.Now readings.
            addSQL = addSQL & "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, '"
            addSQL = addSQL & "" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, "
            addSQL = addSQL & "" & npwpOrTin & ", 0" & addFooter & ")"

            cmd.CommandText = addSQL
            ' The parameter order must follow the "?" order in the text: npwp, nama, no_dok,
            ' tgl_dok, ket, user_created, user_update, then the footer values. The name is cut to
            ' 50 characters and upper-cased, and the number is upper-cased.
            cmd.Parameters.AddWithValue("?", npwpF.Trim)
            cmd.Parameters.AddWithValue("?", Mid(namaF.Trim, 1, 50).ToUpper)
            cmd.Parameters.AddWithValue("?", Trim(dt.Cells(13).Value).ToUpper)
            cmd.Parameters.AddWithValue("?", "" & tglDokF)
            cmd.Parameters.AddWithValue("?", ketF.Trim)
            cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
            cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
            For Each footerValue As Object In footerValues
                cmd.Parameters.AddWithValue("?", "" & footerValue)
            Next
            insRow = cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If dokF = "5" And Not idPengganti Is Nothing Then
                ' When a replacement carries the replaced row's id, that row's amounts are set to
                ' zero. Its fg_aktif becomes 0 for revision "0" and 1 otherwise.
                addSQL = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=" & IIf(revFix = "0", "0", "1") & " WHERE id=" & idPengganti
                cmd.CommandText = addSQL
                cmd.ExecuteNonQuery()
            End If

            Dim arrPK() As String = Split(tglDokF, "/")
            ' A second, zero-amount row is added for document 5 with a non-zero revision whose
            ' first masa month or year differs from the document date's. The date must also fall
            ' before the hard-coded cutoff. The month test compares text, so a date month written
            ' as "3" differs from masa "03".
            If Not revFix = "0" And dokF = "5" And (Not msBlnF = arrPK(1) Or Not pjkF = arrPK(2)) And CDate(tglDokF) < CDate("01/04/2013") Then
                cmd.CommandText = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, jns_dok2, jns_dok_pengganti, fg_posting) VALUES ("
                ' Double.Parse drops leading zeros from the date's month and year. Both masa
                ' months take the date's month, and the revision is 0.
                cmd.CommandText = cmd.CommandText & "" & Double.Parse(arrPK(1)) & ", " & Double.Parse(arrPK(1)) & ", " & Double.Parse(arrPK(2)) & ", 0, "
                cmd.CommandText = cmd.CommandText & "'PK', " & dt.Cells(3).Value & ", " & status & ", " & dokF & ", "
                cmd.CommandText = cmd.CommandText & "?, ?, "
                cmd.CommandText = cmd.CommandText & "?, ?, "
                cmd.CommandText = cmd.CommandText & "0, " & "0, 0, ?, "
                cmd.CommandText = cmd.CommandText & "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, '"
                cmd.CommandText = cmd.CommandText & "" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, "
                ' Here jns_dok2 and jns_dok_pengganti both receive the raw replacement kind,
                ' without the 0-to-1 raise used in the main insert.
                cmd.CommandText = cmd.CommandText & "" & npwpOrTin & ", ?, ?, 0)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", npwpF.Trim)
                cmd.Parameters.AddWithValue("?", namaF.Trim.ToUpper)
                cmd.Parameters.AddWithValue("?", ("" & dt.Cells(13).Value).ToUpper)
                cmd.Parameters.AddWithValue("?", "" & tglDokF)
                cmd.Parameters.AddWithValue("?", "" & ketF)
                cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
                cmd.Parameters.AddWithValue("?", "" & dt.Cells(14).Value)
                cmd.Parameters.AddWithValue("?", "" & dt.Cells(14).Value)
                cmd.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            errMsg = "DB command failed (save_pk). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' PM counterpart of insertPKImporCSV with the same SQL shape and parameter order. It takes the
    ''' SSP date for document 3 and sets ket from the import status or the replaced number. It
    ''' stores no NPWP for documents 2 and 3, adds tgl_dok2 for document 2, and touches the replaced
    ''' row only when the revision is above zero.
    ''' </summary>
    Public Function insertPMImporCSV(ByRef errMsg As String, ByVal dt As DataGridViewRow, ByVal idPengganti As String) As Boolean
        Try
            Dim addSQL As String = ""
            Dim status As String
            Dim npwpF, dokF As String
            Dim namaF As String
            Dim insRow As Integer
            Dim tglDokF, ketF As String
            Dim npwpOrTin As String
            Dim addHeader As String = ""
            Dim addFooter As String = ""
            Dim msBlnF As String
            Dim msBln2F As String
            Dim pjkF As String
            Dim revFix As String
            Dim footerValues As New System.Collections.Generic.List(Of Object)

            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            dokF = dt.Cells(7).Value
            namaF = dt.Cells(11).Value
            msBlnF = Mid(dt.Cells(18).Value, 1, 2)
            msBln2F = Mid(dt.Cells(18).Value, 3, 2)
            pjkF = dt.Cells(19).Value
            revFix = dt.Cells(21).Value
            status = dt.Cells(5).Value
            ' Document 3 has only an SSP date (cell 17), so that date becomes tgl_dok, and
            ' parsTglDok writes it back into the SSP column.
            If dokF = "3" Then
                tglDokF = dt.Cells(17).Value
            Else
                tglDokF = dt.Cells(16).Value
            End If


            ketF = ""
            ' Import statuses 10 to 12 put BKP, BKP TB or JKP into ket. Any other status leaves
            ' ket empty, and returns and replacements overwrite it next.
            Select Case dt.Cells(5).Value
                Case "10"
                    ketF = "BKP"
                Case "11"
                    ketF = "BKP TB"
                Case "12"
                    ketF = "JKP"
            End Select

            If dokF = "4" Or dokF = "7" Then
                ketF = dt.Cells(15).Value
            End If

            namaF = dt.Cells(11).Value
            ' Documents 2 and 3 store no NPWP and npwp_or_tin 1. All other documents store the
            ' stripped NPWP and 0, whatever the VAT flag in cell 9 says.
            If dokF = "2" Or dokF = "3" Then
                npwpF = ""
                npwpOrTin = "1"
            Else
                npwpF = Replace(Replace(dt.Cells(10).Value, ".", ""), "-", "").Trim
                npwpOrTin = "0"
            End If

            If dokF = "6" Then
                addHeader = ", jns_dok2"
                ' Document 6 gets jns_dok2 as jenis dokumen plus one, the same rule as PK document
                ' 4. parsJnsDok reverses it for PM code 6.
                addFooter = ", " & Int(dt.Cells(12).Value) + 1
            ElseIf dokF = "4" Or dokF = "7" Then

                addHeader = ", jns_dok2"
                addFooter = ", ?"
                footerValues.Add(IIf(dt.Cells(14).Value = "0", "1", dt.Cells(14).Value))

                addHeader &= ", jns_dok_pengganti"
                addFooter &= ", ?"
                footerValues.Add(dt.Cells(14).Value)

                ' id_edit needs a revision above zero as well as an id, so a revision 0
                ' replacement leaves the replaced row untouched.
                If dokF = "7" And Double.Parse(revFix) > 0 And Not idPengganti Is Nothing Then

                    addHeader &= ", id_edit"
                    addFooter &= ", " & idPengganti
                End If
            ElseIf dokF = "2" Then
                addHeader = ", tgl_dok2"
                addFooter = ", ?"
                ' For document 2 the SSP date goes to tgl_dok2 beside the PIB date in tgl_dok.
                ' parsTglDok writes them back as the document and SSP columns.
                footerValues.Add(dt.Cells(17).Value)

            End If

            addSQL = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" & addHeader & ") VALUES ("
            addSQL = addSQL & "" & msBlnF & ", " & msBln2F & ", " & pjkF & ", " & revFix & ", "
            addSQL = addSQL & "'PM', " & dt.Cells(3).Value & ", " & status & ", " & dokF & ", "
            addSQL = addSQL & "?, ?, "
            addSQL = addSQL & "?, ?, "
            addSQL = addSQL & "" & PENGHILANG_TITIK(dt.Cells(22).Value) & ", " & PENGHILANG_TITIK(dt.Cells(23).Value) & ", " & PENGHILANG_TITIK(dt.Cells(24).Value) & ", ?, "
            addSQL = addSQL & "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, '"
            addSQL = addSQL & "" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', ?, "
            addSQL = addSQL & "" & npwpOrTin & ", 0" & addFooter & ")"

            cmd.CommandText = addSQL
            cmd.Parameters.AddWithValue("?", npwpF.Trim)
            cmd.Parameters.AddWithValue("?", Mid(namaF.Trim, 1, 50).ToUpper)
            cmd.Parameters.AddWithValue("?", Trim(dt.Cells(13).Value).ToUpper)
            cmd.Parameters.AddWithValue("?", "" & tglDokF)
            cmd.Parameters.AddWithValue("?", ketF.Trim)
            cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
            cmd.Parameters.AddWithValue("?", "" & V_U_NAME_LOGIN)
            For Each footerValue As Object In footerValues
                cmd.Parameters.AddWithValue("?", "" & footerValue)
            Next
            insRow = cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            If dokF = "7" And Double.Parse(revFix) > 0 And Not idPengganti Is Nothing Then
                ' Unlike the PK update, this always sets fg_aktif to 1 and also resets fg_posting
                ' to 0 on the replaced row.
                addSQL = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1, fg_posting = 0 WHERE id=" & idPengganti
                cmd.CommandText = addSQL
                cmd.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            errMsg = "DB command failed (save_pm). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Exports the stored rows of one period as a semicolon file in the 19-field layout that
    ''' pastingLine reads, reversing the storage mappings through the pars helpers. Rows are taken
    ''' in id order and numbered from 1, and only those from r1 to r2 inclusive are written, so r1 =
    ''' 1 and r2 = 100 gives the first hundred. The file is overwritten, with the header line first.
    ''' </summary>
    Public Function createCSVFaktur(ByRef errMsg As String, ByVal path As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, _
                             ByRef pb1 As ProgressBar, ByVal r1 As Integer, ByVal r2 As Integer) As Boolean
        Try
            ' The period values are spliced into the SQL as given, so they have to be numeric
            ' text.
            Dim sqlDA As New OleDbDataAdapter("SELECT * FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & rev & " ORDER BY id", V_CONN)
            Dim dt As New DataTable
            sqlDA.Fill(dt)

            Dim str_content As String = ""
            Dim dr As DataRow
            Dim jns_trans As String
            For x As Integer = 0 To dt.Rows.Count - 1
                If r1 <= x + 1 And x + 1 <= r2 Then
                    dr = dt.Rows(x)

                    ' jns_trans is "1" for PK and "2" for PM, and every pars helper takes it as
                    ' its first key.
                    jns_trans = IIf(dr("jns_trans") = "PK", "1", "2")
                    ' For export rows the status comes from ket, and otherwise from id_trans_dtl.
                    ' A null jns_dok2 or jns_dok_pengganti becomes "", and a null tgl_dok2 becomes
                    ' a fixed placeholder date that parsTglDok uses only for PM document 2.
                    ' parsTglDok ends with ";", so the padded months follow directly, e.g. ms1 "3"
                    ' and ms2 "3" give "0303".
                    str_content &= parsPKPM(jns_trans) & ";" & parsTrans(jns_trans, dr("id_trans")) & ";" & parsStat(jns_trans, dr("id_trans"), IIf(dr("id_trans") = "4", dr("ket"), dr("id_trans_dtl"))) & ";" _
                                & parsDok(jns_trans, dr("jns_dok")) & ";" & dr("npwp_or_tin") & ";" & dr("npwp") & ";" & dr("nama") & ";" & dr("no_dok") & ";" & parsJnsDok(jns_trans, dr("jns_dok"), IIf(IsDBNull(dr("jns_dok2")), "", dr("jns_dok2"))) & ";" _
                                & parsDokGanti(jns_trans, dr("jns_dok"), IIf(IsDBNull(dr("jns_dok_pengganti")), "", dr("jns_dok_pengganti")), dr("ket")) & ";" _
                                & parsTglDok(jns_trans, dr("jns_dok"), dr("tgl_dok"), IIf(IsDBNull(dr("tgl_dok2")), "01-01-1990", dr("tgl_dok2"))) _
                                & ms1.PadLeft(2, "0") & ms2.PadLeft(2, "0") & ";" & msTh.PadLeft(4, "0") & ";" & rev & ";" & dr("dpp") & ";" & dr("ppn") & ";" & dr("ppnbm")
                    str_content &= vbCrLf
                    dr = Nothing
                End If

                ' The bar advances for every row read, including rows outside r1 to r2, and twice
                ' more around the write. Its Maximum must therefore be at least the row count plus
                ' 2.
                pb1.Value += 1
            Next

            Dim writerCSV As New StreamWriter(path, False)
            ' The header names the 19 fields in the same order that pastingLine splits them.
            writerCSV.WriteLine("Kode Pajak;Kode Transaksi;Kode Status;Kode Dokumen;Flag VAT;NPWP / Nomor Paspor;Nama Lawan Transaksi;Nomor Faktur / Dokumen;Jenis Dokumen;" & _
                                "Nomor Faktur Pengganti / Retur;Jenis Dokumen Dokumen Pengganti / Retur;Tanggal Faktur / Dokumen;Tanggal SSP;Masa Pajak;Tahun Pajak;" & _
                                "Pembetulan;DPP;PPN;PPnBM")
            writerCSV.WriteLine(str_content)
            pb1.Value += 1
            writerCSV.Flush()
            writerCSV.Close()
            writerCSV.Dispose()
            pb1.Value += 1

            Return True
        Catch ex As Exception
            errMsg = "Failed (file_handler). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The string key converts implicitly to an integer index, so "1" gives "A" and "2" gives "B".
    ''' Slots 0 and 3 are Nothing, and any other number throws.
    ''' </summary>
    Private Function parsPKPM(ByVal key As String) As String
        Dim arr(4 - 1) As String
        arr("1") = "A"
        arr("2") = "B"
        Return arr(key)
    End Function

    ''' <summary>
    ''' Maps a stored id_trans back to the CSV transaction code: PK 4 gives 1 and 5 gives 2, while
    ''' PM 1 to 3 stay the same. Any other pair inside the bounds gives Nothing, and a second key of
    ''' 7 or more throws IndexOutOfRangeException.
    ''' </summary>
    Private Function parsTrans(ByVal key1 As String, ByVal key2 As String) As String
        Dim arr(4 - 1, 7 - 1) As String
        arr("1", "4") = "1"
        arr("1", "5") = "2"
        arr("2", "1") = "1"
        arr("2", "2") = "2"
        arr("2", "3") = "3"
        Return arr(key1, key2)
    End Function

    ''' <summary>
    ''' For export rows the caller passes ket, so the BKP, BKP TB and JKP labels return 1 to 3
    ''' before the table is built. Otherwise the stored status maps back per transaction. PK 5 and
    ''' PM 2 and 3 keep their codes, and PM 1 maps 10, 11 and 12 to 1, 2 and 3, e.g. ("2", "1",
    ''' "11") gives "2". In-range pairs without an entry give Nothing.
    ''' </summary>
    Private Function parsStat(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As String
        Dim arr(4 - 1, 7 - 1, 14 - 1) As String
        If key3 = "BKP" Then
            Return "1"
        ElseIf key3 = "BKP TB" Then
            Return "2"
        ElseIf key3 = "JKP" Then
            Return "3"
        End If

        arr("1", "5", "1") = "1"
        arr("1", "5", "2") = "2"
        arr("1", "5", "3") = "3"
        arr("1", "5", "4") = "4"
        arr("1", "5", "6") = "6"
        arr("1", "5", "7") = "7"
        arr("1", "5", "8") = "8"
        arr("1", "5", "9") = "9"

        arr("2", "1", "10") = "1"
        arr("2", "1", "11") = "2"
        arr("2", "1", "12") = "3"

        arr("2", "2", "1") = "1"
        arr("2", "2", "3") = "3"
        arr("2", "2", "4") = "4"
        arr("2", "2", "6") = "6"
        arr("2", "2", "9") = "9"

        arr("2", "3", "1") = "1"
        arr("2", "3", "2") = "2"
        arr("2", "3", "3") = "3"
        arr("2", "3", "4") = "4"
        arr("2", "3", "6") = "6"
        arr("2", "3", "7") = "7"
        arr("2", "3", "8") = "8"
        arr("2", "3", "9") = "9"
        Return arr(key1, key2, key3)
    End Function

    ''' <summary>
    ''' Only PK's stored 7 changes, back to export code 6, and every other listed code maps to
    ''' itself. Unlisted in-range pairs such as ("1", "6") give Nothing.
    ''' </summary>
    Private Function parsDok(ByVal key1 As String, ByVal key2 As String) As String
        Dim arr(4 - 1, 9 - 1) As String
        arr("1", "1") = "1"
        arr("1", "2") = "2"
        arr("1", "3") = "3"
        arr("1", "4") = "4"
        arr("1", "5") = "5"
        arr("1", "7") = "6"


        arr("2", "1") = "1"
        arr("2", "2") = "2"
        arr("2", "3") = "3"
        arr("2", "4") = "4"
        arr("2", "5") = "5"
        arr("2", "6") = "6"
        arr("2", "7") = "7"
        arr("2", "8") = "8"

        Return arr(key1, key2)
    End Function

    ''' <summary>
    ''' Returns jenis dokumen 0 for document 1, or for the replacement and return-type codes (PK 4
    ''' and 5, PM 6 and 7) whose stored jns_dok2 is "1", and 1 otherwise. For example, PK document 4
    ''' stored with jns_dok2 2 gives "1". A null jns_dok2 arrives as "" and gives "1" for every
    ''' document except 1.
    ''' </summary>
    Private Function parsJnsDok(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As String
        If key1 = "1" Then
            If key2 = "1" Or (key2 = "4" And key3 = "1") Or (key2 = "5" And key3 = "1") Then
                Return "0"

            Else
                Return "1"
            End If
        Else
            If key2 = "1" Or (key2 = "6" And key3 = "1") Or (key2 = "7" And key3 = "1") Then
                Return "0"
            Else
                Return "1"
            End If
        End If

    End Function

    ''' <summary>
    ''' For PK 2 and 5 and PM 4 and 7, returns the replaced number from ket and a kind flag: 0 when
    ''' jns_dok_pengganti is "0", and 1 otherwise. A stored 2 therefore goes back out as 1. Other
    ''' documents get ";", two empty fields.
    ''' </summary>
    Private Function parsDokGanti(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String, ByVal key4 As String) As String

        If key1 = "1" Then
            If key2 = "2" Or key2 = "5" Then
                If key3 = "0" Then
                    Return key4 & ";0"
                Else
                    Return key4 & ";1"
                End If
            Else
                Return ";"
            End If
        Else
            If key2 = "4" Or key2 = "7" Then
                If key3 = "0" Then
                    Return key4 & ";0"
                Else
                    Return key4 & ";1"
                End If
            Else
                Return ";"
            End If
        End If
    End Function

    ''' <summary>
    ''' Supplies fields 11 and 12 plus the separator before the masa. PK always gives "date;;". PM
    ''' document 2 gives "date;ssp;", PM document 3 gives ";ssp;" with the stored date in the SSP
    ''' column, and other PM documents give "date;;".
    ''' </summary>
    Private Function parsTglDok(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String, ByVal key4 As String) As String
        If key1 = "1" Then
            Return key3 & ";;"
        Else
            If key2 = "2" Then
                Return key3 & ";" & key4 & ";"
            ElseIf key2 = "3" Then
                Return ";" & key3 & ";"
            Else
                Return key3 & ";;"
            End If
        End If
    End Function
End Class

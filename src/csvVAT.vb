' Parses one comma-separated VAT Refund line into a 26-slot result array for the caller. It checks
' that the three id parts join to V_NPWP, fills in fixed transaction codes and labels, and
' validates the counterparty. It then builds the invoice number and checks it through
' faktur.validasiFakturBaru, and checks the document date and the two amounts. Any failed check
' sets errParsing and returns False immediately, and exceptions are logged through
' INSERT_LOG_TRACE.
Partial Public Class csvVAT
    Inherits csv

    ''' <summary>
    ''' Only a line with exactly 13 fields is accepted. Fields 0 to 2 are the id parts, 4 the
    ''' counterparty id, 5 the name, 6 to 8 the invoice parts, 9 and 10 the amounts and 11 the date;
    ''' fields 3 and 12 are not read. Slots 0 and 25 are never set.
    ''' </summary>
    Public Function pastingLine(ByRef errMsg As String, ByVal strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim lines() As String
            ReDim arrSukses(25)

            Dim common As New common
            Dim faktur As New faktur

            lines = Split(strLine, ",")

            If lines.Count = 13 Then

                'npwp cabang
                If Not IsNumeric(lines(0)) Or lines(0).Trim.Length <> 9 Then
                    errParsing = "Format NPWP-1 salah : " & lines(0)
                    Return False
                End If
                If Not common.cekNPWP(lines(0), "", "") Then
                    errParsing = "NPWP tidak valid : " & lines(0)
                    Return False
                End If

                If Not IsNumeric(lines(1)) Or lines(1).Trim.Length <> 3 Then
                    errParsing = "Format NPWP-2 salah : " & lines(1)
                    Return False
                End If
                If Not IsNumeric(lines(2)) Or lines(2).Trim.Length <> 3 Then
                    errParsing = "Format NPWP-3 salah : " & lines(2)
                    Return False
                End If

                ' The untrimmed parts are concatenated and compared with V_NPWP. A line with parts
                ' 123456789, 000 and 000 is accepted only if V_NPWP is "123456789000000".
                If (lines(0) & lines(1) & lines(2)) <> V_NPWP Then
                    errParsing = "Data Transaksi pada CSV tidak sesuai untuk NPWP pada eSPT ini : " & FORMAT_NPWP(lines(0) & lines(1) & lines(2))
                    Return False
                End If
                arrSukses(1) = FORMAT_NPWP(lines(0) & lines(1) & lines(2)) 'f_npwp_cabang

                'kd transaksi
                arrSukses(1) = "PK" 'ditentukan sendiri oleh CSV
                ' Slots 2 to 9 are fixed values; the transaction code, type codes and their labels
                ' are never taken from the line.
                arrSukses(2) = "PK"
                arrSukses(3) = "5"
                arrSukses(4) = "Penyerahan Dalam Negeri Dengan Faktur Pajak" 'f_ket_transaksi
                arrSukses(5) = "6"
                arrSukses(6) = "Penyerahan Lainnya" 'f_ket_kd_js
                arrSukses(7) = "1"
                arrSukses(8) = "Faktur Pajak" 'f_ket_kd_fj
                arrSukses(9) = "1" 'f_kd_stat_cab selalu pusat. transaksi ini tidak ada di SPT masa PPN 1111A1 yg artinya transaksi di cabang

                'lawan transaksi
                If lines(4).Trim = "" Then
                    errParsing = "Nomor Paspor tidak boleh kosong."
                    Return False
                Else
                    arrSukses(10) = lines(4)
                End If
                If lines(5).Trim = "" Then
                    errParsing = "Nama Lawan Transaksi tidak boleh kosong."
                    Return False
                Else
                    arrSukses(11) = lines(5)
                End If
                arrSukses(12) = "0"

                ' Example: field 6 "060001", field 7 "24" and field 8 "12345678" give
                ' "060.001-24.12345678". A field 6 shorter than six characters yields a shorter
                ' second segment, which validasiFakturBaru then judges.
                Dim faktur_pajak_baru As String = Mid(lines(6), 1, 3) & "." & Mid(lines(6), 4, 3) & "-" & lines(7) & "." & lines(8)
                If Not faktur.validasiFakturBaru(faktur_pajak_baru) Then
                    errParsing = "Format faktur salah : " & faktur_pajak_baru
                    Return False
                End If

                ' The second character of field 6 must be "6", as in the example above; otherwise
                ' the line is rejected even when the number format is valid.
                If Mid(lines(6), 2, 1) <> "6" Then
                    errParsing = "Kode Faktur bukan untuk transaksi VAT Refund : " & faktur_pajak_baru
                    Return False
                Else
                    arrSukses(13) = faktur_pajak_baru
                End If

                arrSukses(14) = "" 'nomor form aslinya 090
                arrSukses(15) = "" 'f_faktur_diganti, barang tidak kembali

                'f_tgl_faktur
                If lines(11).Trim = "" Then
                    errParsing = "Tanggal Dokumen kosong"
                    Return False
                End If

                If Not validasiTgl(lines(11)) Then
                    errParsing = "Format Tanggal Dokumen salah : " & lines(11)
                    Return False
                End If

                arrSukses(16) = Mid(lines(11), 1, 10) 'klaim pengembalian selalu 1 faktur

                'f_faktur_lain diatas
                arrSukses(17) = ""
                arrSukses(18) = "" 'kode_valuta, selalu KOSONG untuk rupiah
                arrSukses(19) = "" 'kurs_pajak, selalu KOSONG untuk rupiah
                arrSukses(20) = "" 'harga_dasar_emas
                arrSukses(21) = "" 'nilai_lain, selalu KOSONG untuk rupiah

                'dpp
                If Not IsNumeric(lines(9)) Then
                    errParsing = "Format DPP salah : " & lines(9)
                    Return False
                ElseIf Double.Parse(lines(9)) <= 0 Then
                    errParsing = "DPP harus lebih besar dari NOL : " & lines(9)
                    Return False
                Else
                    arrSukses(22) = FORMAT_RUPIAH(lines(9))
                End If

                'ppn
                If Not IsNumeric(lines(10)) Then
                    errParsing = "Format PPN salah : " & lines(10)
                    Return False
                ElseIf Double.Parse(lines(10)) <= 0 Then
                    errParsing = "PPN harus lebih besar dari NOL : " & lines(10)
                    Return False
                Else
                    arrSukses(23) = FORMAT_RUPIAH(lines(10))
                End If

                ' Slot 24 is a constant "0"; no field of the line feeds it.
                arrSukses(24) = "0" 'PPnBM selalu NOL untuk VAT Refund
                Return True

            Else
                'error format CSV. File ini bukan CSV VAT Refund
                errParsing = "Format CSV VAT Refund tidak dikenali : " & strLine
                Return False
            End If

        Catch ex As Exception
            ' An unexpected exception from a parse or a helper call becomes an errParsing message
            ' and is logged, so the caller only ever sees False.
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            INSERT_LOG_TRACE(errParsing, "")
            Return False
        End Try
    End Function

End Class

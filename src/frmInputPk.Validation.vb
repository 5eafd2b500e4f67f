' Validates the entries for one transaction document on frmInputPk and builds the SQL that inserts
' or updates a replacement document row in trx_bukti_potong. valInpPk runs checks in a fixed
' order. It covers transaction type, export or domestic details, document number and date,
' replacement or return rules, serial-number allotment, duplicate serials and amounts. It stops at
' the first failure with a warning and focus on the offending control. The two SQL builders read
' the same form controls, so they must run while the form still holds the validated values.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports CAPICOM

Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

#Region "PROPERTY"
#End Region

#Region "FUNGSI"
    ''' <summary>
    ''' Returns True only when every check passes; each failure shows a warning, usually focuses the
    ''' control, and returns False at once. noDok is the composed document number being saved. isFPS
    ''' turns on the allotment and duplicate-serial checks near the end. The faktur helper f does
    ''' the database-backed checks (validasiTglPK, noDokPKExist, getValNR, getListJatah), and bln
    ''' carries the period to them.
    ''' </summary>
    Private Function valInpPk(ByVal isFPS As Boolean, ByVal noDok As String) As Boolean
        Dim errMsg As String = ""
        ' Six slots (indices 0 to 5): month 1, month 2, year and revision are filled before each
        ' noDokPKExist call; bln(4) is read afterwards.
        Dim bln(5) As String
        Dim f As faktur
        Try
            f = New faktur
            If txtJnsTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Jenis Transaksi.")
                txtJnsTrans.Focus()
                txtJnsTrans.SelectAll()
                Return False
            ElseIf txtJnsTrans.Text = "4" Then
                If txtNmWPEks.Text.Trim = "" Then
                    SHOW_WARNING("Nama WP tidak boleh kosong.")
                    txtNmWPEks.Focus()
                    txtNmWPEks.SelectAll()
                    Return False
                ElseIf cbKetEks.SelectedIndex = -1 Then
                    SHOW_WARNING("Pilih Jenis Transaksi Ekspor.")
                    cbKetEks.Focus()
                    cbKetEks.SelectAll()
                    Return False
                ElseIf txtNoPEB.Text.Trim = "" And cbKetEks.SelectedIndex = 0 Then
                    SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                    txtNoPEB.Focus()
                    txtNoPEB.SelectAll()
                    Return False
                ElseIf dokEks2.Text.Trim = "" And cbKetEks.SelectedIndex <> 0 Then
                    SHOW_WARNING("Nomor PEB tidak boleh kosong.")
                    dokEks2.Focus()
                    dokEks2.SelectAll()
                    Return False
                ElseIf dtPEB.Text.Trim = "" Then
                    SHOW_WARNING("Tanggal PEB tidak boleh kosong.")
                    dtPEB.Focus()
                    Return False
                ElseIf Not f.validasiTglPK(errMsg, dtPEB.Text, MONTH_TO_INT(lbBln1.Text, "short"), MONTH_TO_INT(lbBln2.Text, "short"), lbThMasa.Text, txtDok.Text, lbRev.Text) Then
                    SHOW_WARNING(errMsg)
                    dtPEB.Focus()
                    Return False
                ElseIf errMsg = C_TGL_PK_MUNDUR Then
                    Dim jawab As Integer = MessageBox.Show("Tanggal Dokumen (" & dtPEB.Text & ") tidak sesuai dengan Masa Pajak" & vbNewLine & "Anda yakin akan menyimpan dokumen ini ?", "Konfirmasi", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If jawab = DialogResult.Cancel Then
                        dtPEB.Focus()
                        Return False
                    End If
                End If
            ElseIf txtJnsTrans.Text = "5" Then
                If txtDtlTrans.Text.Trim = "" Then
                    SHOW_WARNING("Pilih Detail Transaksi.")
                    txtDtlTrans.Focus()
                    txtDtlTrans.SelectAll()
                    Return False
                ElseIf txtDok.Text.Trim = "" Then
                    SHOW_WARNING("Pilih Dokumen Transaksi.")
                    txtDok.Focus()
                    txtDok.SelectAll()
                    Return False
                ElseIf (txtDok.Text = "4" Or txtDok.Text = "5") And txtDokC.Text.Trim = "" Then
                    SHOW_WARNING("Pilih Dokumen Batal/Pengganti.")
                    txtDokC.Focus()
                    txtDokC.SelectAll()
                    Return False
                ElseIf txtNamaWP.Text.Trim = "" Then
                    If Not chkTin.Checked And txtNPWP.Text <> "00.000.000.0-000.000" Then
                        SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                        txtNPWP.Focus()
                        txtNPWP.SelectAll()
                        Return False
                    ElseIf chkTin.Checked Then
                        SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                        txtTin.Focus()
                        txtTin.SelectAll()
                        Return False
                    End If
                End If

                ' no dok
                If txtDok1.Visible Then
                    Dim thPajak As String = lbThMasa.Text
                    Dim abadTh As String = Mid(thPajak, 1, 2)
                    If txtDok1.Text.Trim = "" Or txtDok2.Text.Trim = "" Or txtDok3.Text.Trim = "" Then
                        SHOW_WARNING("Nomor Dokumen salah.")
                        txtDok1.Focus()
                        txtDok1.SelectAll()
                        ' The two-digit year in txtDok2 is widened with the century from the
                        ' period year. For example, with period "2013" and txtDok2 "14", the value
                        ' 2014 > 2013 is rejected unless revision > 0 and document is "5". With
                        ' txtDok2 "11", 2013 − 2011 = 2 > 1 fails the next check, while "12"
                        ' passes both.
                        Return False
                    ElseIf Double.Parse(abadTh + txtDok2.Text) > Double.Parse(thPajak) Then
                        '' validasi untuk pembetulan th. sebelumnya
                        If Double.Parse(lbRev.Text) > 0 And txtDok.Text = "5" Then

                        Else
                            SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan.")
                            txtDok2.Focus()
                            txtDok2.SelectAll()
                            Return False
                        End If
                    ElseIf Double.Parse(thPajak) - Double.Parse(abadTh + txtDok2.Text) > 1 Then
                        SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan.")
                        txtDok2.Focus()
                        txtDok2.SelectAll()
                        Return False
                    ElseIf Double.Parse(txtDok3.Text.Trim) = 0 Then
                        SHOW_WARNING("Nomor seri Faktur tidak boleh 0.")
                        txtDok3.Focus()
                        txtDok3.SelectAll()
                        Return False
                    End If
                ElseIf txtDokLain.Text.Trim = "" Then
                    SHOW_WARNING("Nomor Dokumen tidak boleh kosong.")
                    txtDokLain.Focus()
                    txtDokLain.SelectAll()
                    Return False
                End If

                ' validasi tgl dok
                If Not f.validasiTglPK(errMsg, dtDok.Text, MONTH_TO_INT(lbBln1.Text, "short"), MONTH_TO_INT(lbBln2.Text, "short"), lbThMasa.Text, txtDok.Text, lbRev.Text) Then
                    SHOW_WARNING(errMsg)
                    dtDok.Focus()
                    Return False
                ElseIf errMsg = C_TGL_PK_MUNDUR Then
                    Dim jawab As Integer = MessageBox.Show("Tanggal Dokumen (" & dtDok.Text & ") tidak sesuai dengan Masa Pajak" & vbNewLine & "Anda yakin akan menyimpan dokumen ini ?", "Konfirmasi", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If jawab = DialogResult.Cancel Then
                        dtDok.Focus()
                        Return False
                    End If
                End If
                ' Document "5" is allowed only for a single-month period, compared by label text.
                If txtDok.Text = "5" And lbBln1.Text <> lbBln2.Text Then
                    SHOW_WARNING("Pilihan Dokumen Pengganti hanya dapat dipilih untuk Bulan Masa1 = Bulan Masa2.")
                    Return False
                End If

                ' For documents "2" and "5", getNoDok(True) gives the number of the document being
                ' replaced or returned. It must differ from noDok. The focus target then depends
                ' on whether txtDokC is "1".
                If txtDok.Text = "2" Or txtDok.Text = "5" Then
                    Dim noDokPK As String = getNoDok(True)
                    If noDok = noDokPK Then
                        SHOW_WARNING("Nomor Dokumen Pengganti/Retur tidak boleh sama dengan Dokumen Yang Diganti/retur.")
                        If txtDokC.Text = "1" Then
                            dokC0.Focus()
                            dokC0.SelectAll()
                        Else
                            txtGantiDok.Focus()
                            txtGantiDok.SelectAll()
                        End If
                        Return False
                    End If
                    ' VB's And does not short-circuit, so noDokPKExist below runs on every pass
                    ' through this block, whatever txtDok and txtDokC hold. getValNR, with its
                    ' Double.Parse arguments, runs only for document 2 against txtDokC "1".
                    bln(0) = MONTH_TO_INT(lbBln1.Text, "short")
                    bln(1) = MONTH_TO_INT(lbBln2.Text, "short")
                    bln(2) = lbThMasa.Text
                    bln(3) = lbRev.Text
                    ' validasi dok pengganti
                    If txtDok.Text = "5" And txtDokC.Text = "1" And Not f.noDokPKExist(bln, noDokPK, Not txtGantiDok.Visible, True, "-1", True) Then
                        ' An unregistered replaced document is rejected only when dokC2 parses to
                        ' 11 or more; below that the check passes silently.
                        If Double.Parse(dokC2.Text) >= 11 Then
                            SHOW_WARNING("Nomor Dokumen yang diganti/retur tidak terdaftar.")
                            dokC0.Focus()
                            dokC0.SelectAll()
                            Return False
                        End If
                    End If
                    ' bln(4) is never assigned in this method, so idPengganti receives whatever
                    ' noDokPKExist left in that slot.
                    idPengganti = bln(4)
                    ' validasi dpp, ppn, ppnbm tidak boleh melebihi dok ganti
                    If txtDok.Text = "2" AndAlso txtDokC.Text = "1" AndAlso Not f.getValNR(errMsg, noDokPK, "PK", "", Double.Parse(PENGHILANG_TITIK(txtDPP.Text)), Double.Parse(PENGHILANG_TITIK(txtPPN.Text)), Double.Parse(PENGHILANG_TITIK(txtPPnBM.Text)), "", editMode, dppEdit, ppnEdit, ppnbmEdit) Then
                        If Double.Parse(dokC2.Text) >= 11 Then
                            ' The first 35 characters of getValNR's message are trimmed and
                            ' compared. When that text matches the literal, it is replaced with a
                            ' not-found message before display.
                            If Trim(Microsoft.VisualBasic.Left(errMsg, 35)) = "sudah pernah diretur sejumlah Rp. 0" Then
                                errMsg = "Faktur yang di retur tidak ditemukan."
                            End If
                            SHOW_WARNING(errMsg)
                            dokC0.Focus()
                            dokC0.SelectAll()
                            Return False
                        End If
                    End If
                End If
            End If
            ' jika bukan pengembalian atau detail transaksi dokumen bukan 06
            If isFPS And txtDtlTrans.Text <> "6" And Not chkTin.Checked And ((MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CDbl(lbThMasa.Text) > 2012) Or CDbl(lbThMasa.Text) > 2013) Then
                ' Takes noDok from its fifth character on, drops dashes and dots, and reads the
                ' digits as a Decimal. For example, "123-45.678" becomes 12345678. A non-numeric
                ' remainder throws into the Catch.
                Dim nsfp As Decimal = CDec(Replace(Replace(Mid(noDok, 5, 40), "-", ""), ".", ""))
                Dim jatahExist As Boolean = False
                Dim jatah As DataTable = f.getListJatah("")
                For Each row As DataRow In jatah.Rows
                    ' Each allotment row gives an inclusive range in columns 1 and 2, normalised
                    ' the same way. The first range containing nsfp ends the loop. An empty table
                    ' leaves jatahExist False, which triggers the warning.
                    If nsfp >= CDec(Replace(Replace(CStr(row(1)), "-", ""), ".", "")) And nsfp <= CDec(Replace(Replace(CStr(row(2)), "-", ""), ".", "")) Then
                        jatahExist = True
                        Exit For
                    End If
                Next
                If Not jatahExist Then
                    SHOW_WARNING("Nomor Seri Faktur tidak sesuai dengan jatah.")
                    Return False
                End If
            End If
            bln(0) = MONTH_TO_INT(lbBln1.Text, "short")
            bln(1) = MONTH_TO_INT(lbBln2.Text, "short")
            bln(2) = lbThMasa.Text
            bln(3) = lbRev.Text
            ' IIf evaluates both arguments. The last flag is True only in edit mode when noDok and
            ' noDokAwal match from the ninth character on. The "06" code is passed only for type
            ' "5" TIN entries.
            If isFPS And f.noDokPKExist(bln, noDok, isFPS, False, IIf(txtJnsTrans.Text = "5" And chkTin.Checked, "06", "-1"), IIf(editMode And Mid(noDok, 9, Len(noDok)) = Mid(noDokAwal, 9, Len(noDokAwal)), True, False)) Then
                ' A duplicate serial is tolerated for type "5" document "5" in two cases. The
                ' first is when the period meets the same cut-off as the allotment check. The
                ' second is when the document date is on or after the fixed date literal, which
                ' CDate parses with the current culture. Any other duplicate is rejected.
                If ((MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CDbl(lbThMasa.Text) > 2012) Or CDbl(lbThMasa.Text) > 2013) And txtJnsTrans.Text = "5" And txtDok.Text = "5" Then

                Else
                    If txtJnsTrans.Text = "5" And txtDok.Text = "5" And CDate(dtDok.Text) >= CDate("01/04/2013") Then

                    Else
                        ' The message reports the period held in bln after the noDokPKExist call.
                        SHOW_WARNING("Nomor Seri Faktur sudah pernah direkam pada masa " & INT_TO_MONTH(bln(0), "short") & "-" & bln(2) & " Pembetulan " & bln(3) & ".")
                        txtDok3.Focus()
                        txtDok3.SelectAll()
                        Return False
                    End If
                End If
            End If
            ' DPP is rejected when empty or "(0)", and when "0" on any document other than "4".
            ' For document "5" with dokC0 visible, the rejection applies only when dokC2 is 11 or
            ' more.
            If (txtDok.Text <> "4" And txtDPP.Text.Trim = "0") Or txtDPP.Text.Trim = "" Or txtDPP.Text.Trim = "(0)" Then
                If txtDok.Text = "5" And dokC0.Visible Then
                    If Double.Parse(dokC2.Text) >= 11 Then
                        SHOW_WARNING("DPP tidak boleh kosong / nol.")
                        txtDPP.Focus()
                        txtDPP.SelectAll()
                        Return False
                    End If
                Else
                    SHOW_WARNING("DPP tidak boleh kosong / nol.")
                    txtDPP.Focus()
                    txtDPP.SelectAll()
                    Return False
                End If
            End If

            ' validasi vat refund
            If chkTin.Checked And Double.Parse(PENGHILANG_TITIK(txtPPN.Text)) < V_VAT_REFUND Then
                SHOW_WARNING("PPN untuk VAT Refund minimal Rp. " & FORMAT_RUPIAH(V_VAT_REFUND))
                txtPPN.Focus()
                txtPPN.SelectAll()
                Return False
            ElseIf txtPPN.Text.Trim = "" Then
                SHOW_WARNING("PPN tidak boleh kosong.")
                txtPPN.Focus()
                txtPPN.SelectAll()
                Return False
            End If

            If txtPPnBM.Text.Trim = "" Then
                SHOW_WARNING("PPnBM tidak boleh kosong.")
                txtPPnBM.Focus()
                txtPPnBM.SelectAll()
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Any exception in the checks, such as a Double.Parse or CDec failure on a field, is
            ' reported and logged. The method then returns False, so callers treat it as a failed
            ' validation.
            onError("Failed (validating). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (validating). Message : " & ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the INSERT text for a replacement row with zero DPP, PPN and PPnBM, revision 0 and
    ''' fg_posting 0. dtlTrx, dok and isTin are inserted without quotes, so they must already be
    ''' numeric text. Text values go through ADD_QUOTE_ON_SQL, and nama, no_dok and ket are
    ''' upper-cased.
    ''' </summary>
    Private Function sqlInsertPkPengganti(ByVal ket As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                          ByVal tin As String, ByVal nama As String, ByVal isTin As String, ByVal idGanti As String) As String
        ' The period comes from dtDok, not from the tglDok argument. Both masa_bln1 and masa_bln2
        ' take the second part and masa_thn the third. For example, "15/03/2014" gives 3, 3, 2014.
        ' Fewer than three parts throws IndexOutOfRangeException.
        Dim arrTgl() As String = Split(dtDok.Text, "/")
        Return "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, " & _
            "date_update, user_update, npwp_or_tin, jns_dok2, jns_dok_pengganti, fg_posting) VALUES (" & Double.Parse(arrTgl(1)) & ", " & Double.Parse(arrTgl(1)) & ", " & Double.Parse(arrTgl(2)) & ", 0, " & _
            "'PK', " & Double.Parse(txtJnsTrans.Text) & ", " & dtlTrx & ", " & dok & ", '" & ADD_QUOTE_ON_SQL(tin.Trim) & "', '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
            "'" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', '" & ADD_QUOTE_ON_SQL(tglDok) & "', 0, " & _
            "0, 0, '" & ADD_QUOTE_ON_SQL(ket).ToUpper & "', " & _
            "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', '" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', " & _
            "" & isTin & ", " & Double.Parse(txtDokC.Text) & ", " & IIf(txtGantiDok.Visible, "2", "0") & ", " & _
            "0)"
    End Function

    ''' <summary>
    ''' Builds an UPDATE for the row whose id parses from idTrx; a non-numeric idTrx throws. It
    ''' rewrites party, number, date and document codes from the form, resets amounts to 0, ket to
    ''' empty and fg_posting to 0. It does not change the period, revision or creation fields.
    ''' jns_dok_pengganti is "2" when txtGantiDok is visible, otherwise "0", as in the insert.
    ''' </summary>
    Private Function sqlUpdatePkPengganti(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                          ByVal tin As String, ByVal nama As String, ByVal isTin As String) As String
        Return "UPDATE trx_bukti_potong tx SET  id_trans = " & Double.Parse(txtJnsTrans.Text) & ", id_trans_dtl = " & dtlTrx & ", jns_dok = " & dok & ", " & _
            " npwp = '" & ADD_QUOTE_ON_SQL(tin.Trim) & "', nama = '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', " & _
            " tgl_dok = '" & ADD_QUOTE_ON_SQL(tglDok) & "', dpp = 0, ppn = 0, " & _
            " ppnbm = 0, ket = '', date_update = '" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
            " user_update = '" & ADD_QUOTE_ON_SQL(V_U_NAME_LOGIN) & "', npwp_or_tin = " & isTin & ", jns_dok2 = " & Double.Parse(txtDokC.Text) & ", " & _
            " jns_dok_pengganti = " & IIf(txtGantiDok.Visible, "2", "0") & ", fg_posting = 0 " & _
            " WHERE tx.id = " & Double.Parse(idTrx)
    End Function


#End Region
End Class

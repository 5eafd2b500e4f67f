Imports System.Data.OleDb
Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a numeric field into text that can go straight into SQL. Only an optional leading sign
    ''' is accepted, so the value is trimmed first, and the invariant culture keeps the output free
    ''' of group separators. For example, " -007 " gives "-7", while "1.000", "1,5" or "" throw. A
    ''' value beyond the Long range throws as well. Any such exception goes to the caller's Catch,
    ''' and in inpPk that happens before a transaction is opened.
    ''' </summary>
    Private Function angkaSql(ByVal nilai As String) As String
        Return Long.Parse(nilai.Trim, Globalization.NumberStyles.AllowLeadingSign, _
                          Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Builds the INSERT text for a new trx_bukti_potong row from the form. Document codes 2, 4 and
    ''' 5 append extra columns to a fixed list. columnDokGanti and sqlDokGanti grow together, so the
    ''' column list and the value list stay the same length. For example, code "5" with txtGantiDok
    ''' visible, txtDokC "3" and idGanti "17" appends ", jns_dok2, jns_dok_pengganti, id_edit" and
    ''' ", 3, 2, 17". Code "4" adds only jns_dok2.
    ''' </summary>
    Private Function sqlInsertPk(ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, ByVal ket As String, _
                                 ByVal tin As String, ByVal nama As String, ByVal isTin As String, _
                                 ByVal idGanti As String) As String
        Dim columnDokGanti As String = ""
        Dim sqlDokGanti As String = ""
        If txtDok.Text = "2" Or txtDok.Text = "4" Or txtDok.Text = "5" Then
            columnDokGanti = ", jns_dok2"
            sqlDokGanti = ", " & angkaSql(txtDokC.Text)
            If txtDok.Text = "2" Or txtDok.Text = "5" Then
                columnDokGanti = columnDokGanti & ", jns_dok_pengganti"
                ' Records 2 when the replacing-document box is shown and 0 otherwise.
                sqlDokGanti = sqlDokGanti & ", " & IIf(txtGantiDok.Visible = True, "2", "0")
                ' id_edit is written only for code 5 and only when a replaced record id is held.
                If txtDok.Text = "5" And Not idGanti Is Nothing Then
                    columnDokGanti = columnDokGanti & ", id_edit"
                    sqlDokGanti = sqlDokGanti & ", " & angkaSql(idGanti)
                End If
            End If
        End If
        ' The values follow the column order exactly. Name, document number and note pass through
        ' ADD_QUOTE_ON_SQL and are then uppercased; tin and tglDok have their quotes doubled
        ' inline. The amounts go through PENGHILANG_TITIK and are placed unquoted as numbers. Both
        ' timestamps are written as "dd/MM/yyyy HH:mm:ss" text, and fg_posting always starts at 0.
        Return "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, " & _
                    "id_trans_dtl, jns_dok, npwp, nama, no_dok, tgl_dok, dpp, " & _
                    "ppn, ppnbm, ket, date_created, user_created, date_update, user_update, " & _
                    "npwp_or_tin, fg_posting" & columnDokGanti & ") VALUES (" & _
                    MONTH_TO_INT(lbBln1.Text, "short") & ", " & _
                    MONTH_TO_INT(lbBln2.Text, "short") & ", " & _
                    lbThMasa.Text & ", " & _
                    lbRev.Text & ", 'PK', " & _
                    angkaSql(txtJnsTrans.Text) & ", " & _
                    angkaSql(dtlTrx) & ", " & _
                    angkaSql(dok) & ", '" & _
                    tin.Trim.Replace("'", "''") & "', '" & _
                    ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', '" & _
                    ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', '" & _
                    tglDok.Replace("'", "''") & "', " & _
                    PENGHILANG_TITIK(txtDPP.Text) & ", " & _
                    PENGHILANG_TITIK(txtPPN.Text) & ", " & _
                    PENGHILANG_TITIK(txtPPnBM.Text) & ", '" & _
                    ADD_QUOTE_ON_SQL(ket).ToUpper & "', '" & _
                    Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & _
                    V_U_NAME_LOGIN & "', '" & _
                    Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" & _
                    V_U_NAME_LOGIN & "', " & _
                    isTin & ", " & _
                    "0" & _
                    sqlDokGanti & ")"
    End Function

    ''' <summary>
    ''' Builds the UPDATE text for the record whose id is idTrx. It has the same optional tail for
    ''' codes 2, 4 and 5 as sqlInsertPk, here written as "column = value" pairs. Period months,
    ''' year, revision, jns_trans, date_created and user_created are not in the SET list, so an edit
    ''' keeps the record's period and creator. fg_posting is reset to 0 on every edit.
    ''' </summary>
    Private Function sqlUpdatePk(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                 ByVal ket As String, ByVal tin As String, ByVal nama As String, ByVal isTin As String, _
                                 ByVal idGanti As String) As String
        Dim columnDokGanti As String = ""
        If txtDok.Text = "2" Or txtDok.Text = "4" Or txtDok.Text = "5" Then
            columnDokGanti = ", jns_dok2 = " & angkaSql(txtDokC.Text)
            If txtDok.Text = "2" Or txtDok.Text = "5" Then
                columnDokGanti = columnDokGanti & ", jns_dok_pengganti = " & IIf(txtGantiDok.Visible = True, "2", "0")
                If txtDok.Text = "5" And Not idGanti Is Nothing Then
                    columnDokGanti = columnDokGanti & ", id_edit = " & angkaSql(idGanti)
                End If
            End If
        End If
        Return "UPDATE trx_bukti_potong tx SET " & _
                    " id_trans = " & angkaSql(txtJnsTrans.Text) & ", " & _
                    "id_trans_dtl = " & angkaSql(dtlTrx) & ", " & _
                    "jns_dok = " & angkaSql(dok) & ",  " & _
                    "npwp = '" & tin.Trim.Replace("'", "''") & "', " & _
                    "nama = '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " & _
                    "no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok(False)).ToUpper & "', " & _
                    " tgl_dok = '" & tglDok.Replace("'", "''") & "', " & _
                    "dpp = " & PENGHILANG_TITIK(txtDPP.Text) & ", " & _
                    "ppn = " & PENGHILANG_TITIK(txtPPN.Text) & ", " & _
                    " ppnbm = " & PENGHILANG_TITIK(txtPPnBM.Text) & ", " & _
                    "ket = '" & ADD_QUOTE_ON_SQL(ket).ToUpper & "', " & _
                    "date_update = '" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " & _
                    " user_update = '" & V_U_NAME_LOGIN & "', " & _
                    "npwp_or_tin = " & isTin & ", " & _
                    "fg_posting = 0" & columnDokGanti & " " & _
                    "WHERE tx.id = " & angkaSql(idTrx)
    End Function

    ''' <summary>
    ''' Saves the form as one trx_bukti_potong row and applies any follow-up changes to a replaced
    ''' record, all inside a single transaction. The flow is: pick the export or domestic field set,
    ''' build the INSERT or UPDATE text, run it, adjust the replaced record for code 5, then commit.
    ''' Auto-numbering and the closing dialogs run only after the commit.
    ''' </summary>
    Private Sub inpPk()
        Dim sql As String = ""
        Dim dtlTrans, dok, tglDok, ket, isTin, tin, nama As String
        ' Stays Nothing until BeginTransaction succeeds, so the Catch rolls back only when a
        ' transaction is actually open.
        Dim trans As OleDbTransaction = Nothing
        Try
            Dim pk As New faktur
            Dim Cmd As New OleDbCommand

            ' Uses the shared application connection, which must already be open.
            Cmd.Connection = V_CONN

            ' Transaction type "4" reads the export panel. There the note comes from cbKetEks:
            ' index 0 gives "BKP" and index 1 gives "BKP TB". Any other index, including -1 when
            ' nothing is picked, gives "JKP".
            If txtJnsTrans.Text = "4" Then
                dtlTrans = txtDtlTransEks.Text
                dok = txtDokEks.Text
                tglDok = dtPEB.Text
                Select Case cbKetEks.SelectedIndex
                    Case 0 : ket = "BKP"
                    Case 1 : ket = "BKP TB"
                    Case Else : ket = "JKP"
                End Select

                ' Export rows carry no tax number and are flagged as NPWP (isTin "0").
                tin = ""
                nama = txtNmWPEks.Text
                isTin = "0"

            Else
                dtlTrans = txtDtlTrans.Text
                dok = txtDok.Text
                tglDok = dtDok.Text

                ket = ""

                nama = txtNamaWP.Text
                If chkTin.Checked = True Then
                    tin = txtTin.Text.Trim
                    isTin = "1"
                Else
                    tin = Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim
                    isTin = "0"
                End If

                ' For codes 2 and 5 the note holds getNoDok(True). That is the same value
                ' getDppRefPengganti matches against no_dok.
                If txtDok.Text = "2" Or txtDok.Text = "5" Then ket = getNoDok(True)

            End If

            ' Edit mode updates the row held in idFK; otherwise a new row is inserted. idPengganti
            ' is passed either way, but the builders use it only for code 5.
            If editMode = True Then
                sql = sqlUpdatePk(idFK, dtlTrans, dok, tglDok, ket, tin, nama, isTin, idPengganti)
            Else
                sql = sqlInsertPk(dtlTrans, dok, tglDok, ket, tin, nama, isTin, idPengganti)
            End If

            ' The transaction starts only after the SQL text is built. A parse failure in angkaSql
            ' therefore leaves nothing open to roll back.
            trans = V_CONN.BeginTransaction()
            ' OleDb requires a command on a connection with a pending transaction to carry that
            ' transaction, or execution throws.
            Cmd.Transaction = trans
            Cmd.CommandText = sql
            Cmd.ExecuteNonQuery()


            'UPDATE BP PENGGANTI HARUS DAPAT UBAH AWAL DARI BUKAN PENGGANTI
            If txtDok.Text = "5" And Not idPengganti Is Nothing Then
                ' The test is true for periods from April 2013 onward: both months after March in
                ' 2013, or any later year. Months 4–6 of 2013 pass. Months 3–4 of 2013 fail,
                ' because both months must exceed 3. Any month of 2014 passes.
                If (MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) Or (CInt(lbThMasa.Text) > 2013) Then
                    '1 April 2013 pengembalian ke master data bukan penghapusan aktifkan pk
                    sql = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1 " & _
                                "WHERE id=" & idPengganti
                    ' From April 2013 the replaced record is zeroed and set active with
                    ' fg_aktif=1, rather than removed.
                    Cmd.CommandText = sql
                    Cmd.ExecuteNonQuery()
                Else
                    '1 April 2013 (hapus) pk
                    sql = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=" & _
                                    IIf(lbRev.Text = "0", "0", "1") & " " & _
                                    "WHERE id=" & idPengganti
                    ' Before April 2013 the replaced record is zeroed, and fg_aktif becomes 0 for
                    ' revision "0" and 1 for any other revision text.
                    Cmd.CommandText = sql
                    Cmd.ExecuteNonQuery()

                    ' Splits the document date on "/" and reads index 1 as the month and index 2
                    ' as the year, so tglDok must be day/month/year text. For "15/02/2013", month
                    ' 2 and year "2013" are compared with the period.
                    Dim arrTglDok() As String = Split(tglDok, "/")

                    'cek apakah masa PK yang digantikan ada, jika tidak buatkan
                    If Not editMode And _
                        (Double.Parse(CStr(MONTH_TO_INT(lbBln1.Text, "short"))) <> Double.Parse(arrTglDok(1)) Or lbThMasa.Text <> arrTglDok(2)) And _
                        CDate(tglDok) < CDate("01/04/2013") Then

                        'buatkan masa cadangan PK pengganti
                        Cmd.CommandText = sqlInsertPkPengganti(ket, dtlTrans, dok, tglDok, tin, _
                                                               nama, isTin, idPengganti)
                        ' The extra record is written only for a new entry whose document month or
                        ' year differs from the period and whose date is before 1 April 2013. For
                        ' example, in period March 2013, a document dated 15/02/2013 differs in
                        ' month and is earlier, so the insert runs inside the same transaction.
                        Cmd.ExecuteNonQuery()
                    End If
                End If
            End If
            'UPDATE PK YANG DIGANTIKAN JADI TIDAK AKTIF KARENA PENGGANTI DIHAPUS
            If editMode And dokEditAwal <> txtDok.Text And dokEditAwal = "5" And Not idPengganti Is Nothing Then
                ' In edit mode, when the document code was 5 on opening and is now something else,
                ' the record it had replaced is set inactive.
                sql = "UPDATE trx_bukti_potong SET fg_aktif=0 " & _
                            "WHERE id=" & idPengganti
                Cmd.CommandText = sql
                Cmd.ExecuteNonQuery()
            End If

            ' Every statement above is committed together, or none is kept.
            trans.Commit()
            ' Cleared straight after Commit. A later exception, for example from auto-numbering or
            ' emptyForm, then reaches the Catch without a rollback attempt on the committed
            ' transaction, although the error message is still shown.
            trans = Nothing
            successInputEdit = True

            ' The invoice counter advances only for new records and only after the commit. It uses
            ' series "6" for passport entries and "1" otherwise, the same series
            ' chkTin_CheckedChanged reads from.
            If Not editMode And isFaktur() = True And V_AUTO_NUM = True Then
                pk.updateFakturNo(IIf(chkTin.Checked = True, "6", "1"), True, "")
            End If

            If Not editMode Then

                ' Answering Yes clears the form through emptyForm(True) and keeps it open for
                ' another entry. Answering No closes it.
                If MessageBox.Show("Data berhasil disimpan." & vbCrLf & vbCrLf & _
                        "Input lagi ?", "Informasi", MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    emptyForm(True)
                Else
                    Me.Close()
                End If
            Else
                ' After an edit the form always closes once the message is acknowledged.
                MessageBox.Show("Data berhasil disimpan.", "Informasi", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Close()
            End If

        Catch ex As Exception
            ' The rollback has its own Try, so a failed rollback cannot replace the original error
            ' in the message and log below.
            If Not trans Is Nothing Then
                Try
                    trans.Rollback()
                Catch
                End Try
            End If
            onError("DB command failed (save_pk). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("DB command failed (save_pk). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Amount boxes follow one pattern: Enter and Click strip the formatting for editing, and Leave
    ''' formats again.
    ''' </summary>
    Private Sub txtDPP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Enter
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text)
        txtDPP.SelectAll()
    End Sub

    ''' <summary>
    ''' NUMBER_ONLY filters the key. Enter (13) moves on to PPN, the next box in the amount chain.
    ''' </summary>
    Private Sub txtDPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPP.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtPPN.Focus()
            txtPPN.Select()
        End If
    End Sub

    ''' <summary>
    ''' Fills PPN from DPP when DPP is numeric. Export type "4" always gets PPN 0. Otherwise PPN is
    ''' DPP times V_TARIF_PPN percent, rounded down. With DPP 1234567 and a rate of 10, the result
    ''' is 123456.7, which becomes 123456. Text that is not numeric is only reformatted. Any
    ''' exception is reported instead of thrown.
    ''' </summary>
    Private Sub txtDPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Leave
        Try
            If IsNumeric(txtDPP.Text) Then
                If txtJnsTrans.Text = "4" Then
                    txtPPN.Text = "0"
                Else
                    ' Code 2 shows a positive DPP in brackets, and this happens before PPN is
                    ' worked out.
                    If (txtDok.Text = "2" And CDbl(txtDPP.Text) > 0) Then txtDPP.Text = "(" & txtDPP.Text & ")"
                    If CDbl(txtDPP.Text) = 0 Then
                        txtPPN.Text = 0
                    Else
                        txtPPN.Text = FORMAT_RUPIAH(Math.Floor(CDbl(txtDPP.Text) * V_TARIF_PPN / 100))
                    End If
                End If
            End If
            ' DPP is formatted on every leave, whether or not PPN was recalculated.
            txtDPP.Text = FORMAT_RUPIAH(txtDPP.Text)
        Catch ex As Exception
            onError("Failed (math_ppn). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (math_ppn). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub txtPPN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Leave
        ' An empty box becomes "0" before CDbl, because CDbl throws on an empty string.
        If txtPPN.Text.Trim = "" Then txtPPN.Text = "0"
        ' Code 2 wraps a positive PPN in brackets after formatting. Zero or negative values are
        ' only formatted.
        If (txtDok.Text = "2" And CDbl(txtPPN.Text) > 0) Then
            txtPPN.Text = "(" & FORMAT_RUPIAH(txtPPN.Text) & ")"
        Else
            txtPPN.Text = FORMAT_RUPIAH(txtPPN.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from PPN to PPnBM.
    ''' </summary>
    Private Sub txtPPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPN.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtPPnBM.Focus()
            txtPPnBM.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Strips the formatting so the raw number can be edited.
    ''' </summary>
    Private Sub txtPPN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Enter
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text)
        txtPPN.SelectAll()
    End Sub

    Private Sub txtNPWP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Enter
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Enter
        txtDok1.SelectAll()
    End Sub

    Private Sub txtDok2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Enter
        txtDok2.SelectAll()
    End Sub

    Private Sub txtDok3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Enter
        txtDok3.SelectAll()
    End Sub

    ''' <summary>
    ''' Strips the formatting so the raw number can be edited, as for the other amount boxes.
    ''' </summary>
    Private Sub txtPPnBM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Enter
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text)
        txtPPnBM.SelectAll()
    End Sub

    ''' <summary>
    ''' Same rules as PPN: empty becomes "0", and code 2 brackets a positive amount.
    ''' </summary>
    Private Sub txtPPnBM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Leave
        If txtPPnBM.Text.Trim = "" Then txtPPnBM.Text = "0"
        If (txtDok.Text = "2" And CDbl(txtPPnBM.Text) > 0) Then
            txtPPnBM.Text = "(" & FORMAT_RUPIAH(txtPPnBM.Text) & ")"
        Else
            txtPPnBM.Text = FORMAT_RUPIAH(txtPPnBM.Text)
        End If
    End Sub

    ''' <summary>
    ''' PPnBM is the last amount, so Enter moves focus to the save button.
    ''' </summary>
    Private Sub txtPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPnBM.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            btnSimpan.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter and Click handlers from here on select the whole text, so typing replaces the value
    ''' instead of adding to it.
    ''' </summary>
    Private Sub txtJnsTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Enter
        txtJnsTrans.SelectAll()
    End Sub

    Private Sub txtJnsTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Click
        txtJnsTrans.SelectAll()
    End Sub

    Private Sub txtDtlTrans_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Enter
        txtDtlTrans.SelectAll()
    End Sub

    Private Sub txtDtlTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Click
        txtDtlTrans.SelectAll()
    End Sub

    Private Sub txtDok_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Enter
        txtDok.SelectAll()
    End Sub

    Private Sub txtDok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Click
        txtDok.SelectAll()
    End Sub

    Private Sub txtDokC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Enter
        txtDokC.SelectAll()
    End Sub

    Private Sub txtDokC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Click
        txtDokC.SelectAll()
    End Sub

    Private Sub txtNPWP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Click
        txtNPWP.SelectAll()
    End Sub

    Private Sub txtDok1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Click
        txtDok1.SelectAll()
    End Sub

    ''' <summary>
    ''' One handler serves both txtDok2 and txtDok0, and the sender decides which box is selected.
    ''' </summary>
    Private Sub txtDok2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Click, txtDok0.Click
        If sender Is txtDok0 Then
            txtDok0.SelectAll()
        Else
            txtDok2.SelectAll()
        End If
    End Sub

    Private Sub txtDok3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Click
        txtDok3.SelectAll()
    End Sub

    ''' <summary>
    ''' Click strips the formatting as Enter does, so clicking into a formatted box also allows raw
    ''' editing.
    ''' </summary>
    Private Sub txtDPP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Click
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text)
        txtDPP.SelectAll()
    End Sub

    Private Sub txtPPN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Click
        txtPPN.Text = PENGHILANG_TITIK(txtPPN.Text)
        txtPPN.SelectAll()
    End Sub

    Private Sub txtPPnBM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Click
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text)
        txtPPnBM.SelectAll()
    End Sub

    ''' <summary>
    ''' Pads the last segment to 8 digits, so "123" becomes "00000123". For code 5 in a period from
    ''' April 2013 on, the typed number is also copied into the dokC boxes and the replaced invoice
    ''' is looked up.
    ''' </summary>
    Private Sub txtDok3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Leave
        txtDok3.Text = txtDok3.Text.PadLeft(8, "0")

        If ((MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) Or (CInt(lbThMasa.Text) > 2013)) And txtDok.Text = "5" Then
            ' Keeps the first two characters of txtDok0 and pads them on the right to three with
            ' "0", so "011" becomes "010" and "07" becomes "070".
            dokC0.Text = Mid(txtDok0.Text, 1, 2).PadRight(3, "0")
            dokC1.Text = txtDok1.Text
            dokC2.Text = txtDok2.Text
            dokC3.Text = txtDok3.Text

            ' The lookup runs only after all four dokC boxes are filled.
            Call getDppRefPengganti()

        End If
    End Sub

    ''' <summary>
    ''' The middle segment is padded to 2 digits, so "5" becomes "05".
    ''' </summary>
    Private Sub txtDok2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Leave
        txtDok2.Text = txtDok2.Text.PadLeft(2, "0")
    End Sub

    ''' <summary>
    ''' The first segment is padded to 3 digits, so "10" becomes "010".
    ''' </summary>
    Private Sub txtDok1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Leave
        txtDok1.Text = txtDok1.Text.PadLeft(3, "0")
    End Sub

    ''' <summary>
    ''' Switches between passport and NPWP entry. The label and the visible box change, and all
    ''' identity fields are cleared so no value from the other mode remains.
    ''' </summary>
    Private Sub chkTin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTin.CheckedChanged
        txtTin.Visible = chkTin.Checked
        txtNPWP.Visible = Not (chkTin.Checked)
        lbNoTrx.Text = IIf(chkTin.Checked = True, "No. Paspor Lawan Trx.", "N.P.W.P Lawan Trx.")

        txtNPWP.Text = ""
        txtTin.Text = ""
        txtNamaWP.Text = ""

        Dim pk As New faktur

        ' With auto-numbering on, the last segment takes the next number from series "6" for
        ' passport or "1" for NPWP, padded to 8 digits.
        If V_AUTO_NUM = True Then txtDok3.Text = pk.getFakturNo(IIf(chkTin.Checked = True, "6", "1")).PadLeft(8, "0")

    End Sub

    ''' <summary>
    ''' Enter goes to the name box only when the NPWP box holds the literal below. For any other
    ''' text, focus skips to txtDokLain when it is visible, or to txtDok1.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            If Not txtNPWP.Text = "00.000.000.0-000.000" Then
                If txtDokLain.Visible = True Then
                    txtDokLain.Focus()
                    txtDokLain.SelectAll()
                Else
                    txtDok1.Focus()
                    txtDok1.SelectAll()
                End If
            Else
                txtNamaWP.Focus()
                txtNamaWP.SelectAll()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The name box and the passport box send Enter to the same next field the NPWP box uses.
    ''' </summary>
    Private Sub txtNamaWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamaWP.KeyPress
        If e.KeyChar = Chr(13) Then
            If txtDokLain.Visible = True Then
                txtDokLain.Focus()
                txtDokLain.SelectAll()
            Else
                txtDok1.Focus()
                txtDok1.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to whichever identity box the check state shows.
    ''' </summary>
    Private Sub chkTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkTin.KeyPress
        If e.KeyChar = Chr(13) Then
            If chkTin.Checked = True Then
                txtTin.Focus()
                txtTin.SelectAll()
            Else
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = Chr(13) Then
            If txtDokLain.Visible = True Then
                txtDokLain.Focus()
                txtDokLain.SelectAll()
            Else
                txtDok1.Focus()
                txtDok1.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three number segments chain on Enter: txtDok1, then txtDok2, then txtDok3.
    ''' </summary>
    Private Sub txtDok1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtDok2.Focus()
            txtDok2.SelectAll()
        End If
    End Sub

    Private Sub txtDok2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtDok3.Focus()
            txtDok3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' After the last segment, focus goes to the replaced-number boxes when dokC0 is enabled, and
    ''' to the document date otherwise.
    ''' </summary>
    Private Sub txtDok3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            If dokC0.Enabled = True Then
                dokC0.Focus()
                dokC0.SelectAll()
            Else
                dtDok.Focus()
                dtDok.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to dokC0 when it is enabled and visible, else to txtGantiDok when that is
    ''' visible, else to the document date.
    ''' </summary>
    Private Sub txtDokLain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokLain.KeyPress
        If e.KeyChar = Chr(13) Then

            If dokC0.Enabled = True And dokC0.Visible = True Then
                dokC0.Focus()
                dokC0.SelectAll()
            Else
                If txtGantiDok.Visible = True Then
                    txtGantiDok.Focus()
                    txtGantiDok.SelectAll()
                Else
                    dtDok.Focus()
                    dtDok.Select()
                End If
            End If

        End If
    End Sub

    Private Sub txtGantiDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGantiDok.KeyPress
        If e.KeyChar = Chr(13) Then
            dtDok.Focus()
            dtDok.Select()
        End If
    End Sub


    ''' <summary>
    ''' The document date leads into the amount boxes.
    ''' </summary>
    Private Sub dtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDok.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDPP.Focus()
            txtDPP.Select()
        End If
    End Sub


    ''' <summary>
    ''' Export chain: name, then the note type, then the number, then the export date, then DPP.
    ''' </summary>
    Private Sub txtNmWPEks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmWPEks.KeyPress
        If e.KeyChar = Chr(13) Then
            cbKetEks.Focus()
            cbKetEks.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' With nothing selected, Enter does nothing. Index 0 goes to the single number box. Other
    ''' indexes go to dokEks2, because cbKetEks_SelectedIndexChanged has already fixed the prefix in
    ''' dokEks1.
    ''' </summary>
    Private Sub cbKetEks_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbKetEks.KeyPress
        If e.KeyChar = Chr(13) Then
            If Not cbKetEks.SelectedIndex = -1 Then
                If cbKetEks.SelectedIndex = "0" Then
                    txtNoPEB.Focus()
                    txtNoPEB.SelectAll()
                Else
                    dokEks2.Focus()
                    dokEks2.SelectAll()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves txtNoPEB and dokEks1, and both move to the export date.
    ''' </summary>
    Private Sub txtNoPEB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoPEB.KeyPress, dokEks1.KeyPress
        If e.KeyChar = Chr(13) Then
            dtPEB.Focus()
            dtPEB.Select()
        End If
    End Sub

    Private Sub dtPEB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtPEB.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDPP.Focus()
            txtDPP.Select()
        End If
    End Sub


    ''' <summary>
    ''' The combo boxes below move focus only once an item is selected.
    ''' </summary>
    Private Sub cbDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDtlTrans.KeyPress
        If e.KeyChar = Chr(13) Then
            If Not cbDtlTrans.SelectedIndex = -1 Then
                txtDok.Focus()
                txtDok.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDok.KeyPress
        If e.KeyChar = Chr(13) Then
            If Not cbDok.SelectedIndex = -1 Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDokC.KeyPress
        If e.KeyChar = Chr(13) Then
            If Not cbDokC.SelectedIndex = -1 Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When pnTrans1 is visible, Enter starts the export chain at the export name box. Otherwise it
    ''' goes to the domestic detail box.
    ''' </summary>
    Private Sub cbJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsTrans.KeyPress
        If e.KeyChar = Chr(13) Then
            If Not cbJnsTrans.SelectedIndex = -1 Then
                If pnTrans1.Visible = True Then
                    txtNmWPEks.Focus()
                    txtNmWPEks.SelectAll()
                Else
                    txtDtlTrans.Focus()
                    txtDtlTrans.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub dokC0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Click
        dokC0.SelectAll()
    End Sub

    Private Sub dokC0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Enter
        dokC0.SelectAll()
    End Sub

    ''' <summary>
    ''' The replaced-number boxes chain on Enter in the order dokC0, dokC1, dokC2, dokC3, then the
    ''' document date.
    ''' </summary>
    Private Sub dokC0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC0.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            dokC1.Focus()
            dokC1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Pads the first replaced segment to 3 digits.
    ''' </summary>
    Private Sub dokC0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Leave
        dokC0.Text = dokC0.Text.PadLeft(3, "0")
    End Sub

    Private Sub dokC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Click
        dokC1.SelectAll()
    End Sub

    Private Sub dokC1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Enter
        dokC1.SelectAll()
    End Sub

    Private Sub dokC1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            dokC2.Focus()
            dokC2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Pads the second replaced segment to 3 digits.
    ''' </summary>
    Private Sub dokC1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC1.Leave
        dokC1.Text = dokC1.Text.PadLeft(3, "0")
    End Sub

    Private Sub dokC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Click
        dokC2.SelectAll()
    End Sub

    Private Sub dokC2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Enter
        dokC2.SelectAll()
    End Sub

    Private Sub dokC2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            dokC3.Focus()
            dokC3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Pads the third replaced segment to 2 digits, matching txtDok2.
    ''' </summary>
    Private Sub dokC2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC2.Leave
        dokC2.Text = dokC2.Text.PadLeft(2, "0")
    End Sub

    Private Sub dokC3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Click
        dokC3.SelectAll()
    End Sub

    Private Sub dokC3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Enter
        dokC3.SelectAll()
    End Sub

    Private Sub dokC3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            dtDok.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pads the last replaced segment to 8 digits. Unlike txtDok3_Leave, it always runs the lookup,
    ''' whatever the period or document code.
    ''' </summary>
    Private Sub dokC3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Leave
        dokC3.Text = dokC3.Text.PadLeft(8, "0")
        Call getDppRefPengganti()
    End Sub

End Class

' Drives the transaction entry of the output-tax invoice form as a cascade of code boxes paired
' with combo boxes: the transaction type picks the detail list, and the transaction type plus the
' detail pick the document list. Each text box's TextChanged handler checks the typed code against
' its combo's "id - name" items, selects the match and loads the next level. The combo's
' SelectedIndexChanged handler writes the chosen code back into the box, which starts the same
' chain. Transaction code "4" sends the flow through the export panel and its own boxes.
' initEditForm fills the boxes from a stored record, and every lookup shares the connection
' V_CONN.
Imports System.Data.OleDb
Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the record picked by idFK into the form. Assigning each code box fires its TextChanged
    ''' cascade, which reloads the next combo list, so the detail and document codes are assigned
    ''' only after their lists exist. The values loaded here then replace the defaults that the
    ''' cascade selected.
    ''' </summary>
    Private Sub initEditForm()
        Try
            Me.Text = "Edit Faktur Pajak Keluaran"

            ' The comma joins act as inner joins, so a record with no matching row in any of the
            ' three reference tables returns nothing and ends in the missing-data message.
            Dim SQL As String = "SELECT tx.id_trans AS id_trx, rt.nm_transaksi AS nm_trx, tx.id_trans_dtl AS id_trx_dtl, rl.nm_transaksi AS nm_trx_dtl,  " + _
                                "tx.jns_dok AS id_dok, rd.nama_dokumen AS nm_dok, tx.jns_dok2 AS id_dok2,  " + _
                                "tx.npwp_or_tin AS nptin, tx.npwp AS npwp, tx.nama AS nama,  " + _
                                "tx.no_dok AS no_dok, tx.tgl_dok AS tgl_dok, tx.dpp AS dpp, tx.ppn AS ppn, tx.ppnbm AS ppnbm,  " + _
                                "tx.jns_dok_pengganti AS dok_pengganti, tx.ket AS ket, tx.id_edit AS id_edit  " + _
                                "FROM trx_bukti_potong tx, ref_trans rt, ref_trans_dtl rl, ref_fktr_pk rd  " + _
                                "WHERE tx.id = ? AND tx.id_trans = rt.id_transaksi AND tx.id_trans_dtl = rl.id_transaksi  " + _
                                "AND tx.jns_dok = rd.id"
            Dim CMD As New OleDbCommand(SQL, V_CONN)
            ' OleDb binds parameters by position, so this single value fills the one "?" and its
            ' name plays no part.
            CMD.Parameters.AddWithValue("?", idFK)
            Using dr As OleDbDataReader = CMD.ExecuteReader
            If dr.HasRows Then
                dr.Read()
                cbJnsTrans.Text = dr("id_trx") & " - " & dr("nm_trx")
                txtJnsTrans.Text = dr("id_trx")

                If dr("id_trx") = "4" Then
                    'Faktur untuk barang ekspor
                    txtDtlTransEks.Text = dr("id_trx_dtl")
                    ' In the export branch the document code, name and date go to the export
                    ' controls. The detail and document combo boxes are not touched here.
                    txtDokEks.Text = dr("id_dok")
                    ' dokEditAwal and noDokAwal keep the stored document code and number.
                    ' cekDtlTrans later reads the first three characters of noDokAwal.
                    dokEditAwal = dr("id_dok")
                    txtNmWPEks.Text = dr("nama")
                    noDokAwal = dr("no_dok")
                    dtPEB.Text = dr("tgl_dok")

                    ' ket decides how the number is shown. "BKP" puts the whole number in
                    ' txtNoPEB, while the other two cases keep it from the fifth character on, so
                    ' "ABCD123" shows as "123". Any other ket leaves cbKetEks as it was.
                    Select Case dr("ket")
                        Case "BKP"
                            cbKetEks.SelectedIndex = 0
                            txtNoPEB.Text = dr("no_dok")

                        Case "BKP TB"
                            cbKetEks.SelectedIndex = 1
                            dokEks2.Text = Mid(dr("no_dok"), 5)

                        Case "JKP"
                            cbKetEks.SelectedIndex = 2
                            dokEks2.Text = Mid(dr("no_dok"), 5)

                    End Select

                Else
                    cbDtlTrans.Text = dr("id_trx_dtl") & " - " & dr("nm_trx_dtl")
                    txtDtlTrans.Text = dr("id_trx_dtl")

                    cbDok.Text = dr("id_dok") & " - " & dr("nm_dok")
                    txtDok.Text = dr("id_dok")
                    dokEditAwal = dr("id_dok")

                    ' id_dok2 is treated as 1-based, so a stored 1 selects the first entry that
                    ' addDokPengganti put in cbDokC.
                    If txtDokC.Enabled Then
                        addDokPengganti()
                        cbDokC.SelectedIndex = dr("id_dok2") - 1
                    End If

                    ' The npwp column feeds txtNPWP when nptin is "0" and feeds txtTin otherwise,
                    ' with chkTin set to match.
                    If dr("nptin") = "0" Then
                        chkTin.Checked = False
                        txtNPWP.Text = dr("npwp")
                        If dr("npwp") = "000000000000000" Then
                            'tidak ada NPWP
                            txtNamaWP.ReadOnly = False
                        End If
                    Else
                        chkTin.Checked = True
                        txtTin.Text = dr("npwp")
                    End If

                    txtNamaWP.Text = dr("nama")
                    noDokAwal = dr("no_dok")
                    Dim sp(), tmpDok2() As String
                    ' These document cases match the document test in isFaktur. Their number is
                    ' split on "-" and then on ".", so "010.000-24.12345678" fills txtDok0 to
                    ' txtDok3 with "010", "000", "24" and "12345678". Any other number goes whole
                    ' into txtDokLain.
                    If (dr("id_dok") = "1" Or (dr("id_dok") = "4" And txtDokC.Text = "1") _
                    Or (dr("id_dok") = "5" And txtDokC.Text = "1")) Then
                        Dim spd() As String
                        spd = Split(dr("no_dok"), "-")
                        sp = Split(spd(0), ".")
                        tmpDok2 = Split(spd(1), ".")
                        txtDok0.Text = sp(0)
                        txtDok1.Text = sp(1)
                        txtDok2.Text = tmpDok2(0)
                        txtDok3.Text = tmpDok2(1)

                    Else
                        txtDokLain.Text = dr("no_dok")
                    End If

                    ' Document codes 2 and 5 also pass the stored dok_pengganti and ket to
                    ' fakturGantiLamaBaru.
                    If dr("id_dok") = "2" Or dr("id_dok") = "5" Then
                        'panggil data dok penggantinya
                        fakturGantiLamaBaru(dr("dok_pengganti"), dr("ket"))
                    End If
                    dtDok.Text = dr("tgl_dok")
                End If
                ' dppEdit, ppnEdit and ppnbmEdit keep the raw amounts, while the boxes get the
                ' text produced by FORMAT_RUPIAH.
                dppEdit = dr("dpp")
                txtDPP.Text = FORMAT_RUPIAH(dr("dpp"))

                ppnEdit = dr("ppn")
                txtPPN.Text = FORMAT_RUPIAH(dr("ppn"))

                ppnbmEdit = dr("ppnbm")
                txtPPnBM.Text = FORMAT_RUPIAH(dr("ppnbm"))

                ' A null id_edit is stored as "-1".
                idPengganti = IIf(IsDBNull(dr("id_edit")), "-1", dr("id_edit"))
            Else
                'pesan error disini
                onError("Missing data on DB (get_fk_edit).", "err")
            End If
            End Using

        Catch ex As Exception
            onError("Failed (get_fk_edit). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_fk_edit). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only for transaction "5" when the document is "1", or is "4" or "5" with
    ''' txtDokC set to "1". For example, transaction 5 with document 4 and txtDokC "2" gives False.
    ''' </summary>
    Private Function isFaktur() As Boolean
        Return IIf(txtJnsTrans.Text = "5" And (txtDok.Text = "1" Or (txtDok.Text = "4" And txtDokC.Text = "1") Or (txtDok.Text = "5" And txtDokC.Text = "1")), True, False)
    End Function

    ''' <summary>
    ''' Fills cbJnsTrans with the PK transaction types in no_trans order. Selecting index 1, the
    ''' second item, fires cbJnsTrans_SelectedIndexChanged, which sets txtJnsTrans and runs
    ''' cekJnsTrans.
    ''' </summary>
    Private Sub getJnsTrans()
        Try
            Dim SQL As String = "SELECT id_transaksi, no_trans, nm_transaksi " + _
                                "FROM ref_trans WHERE jns_trans = 'PK' ORDER BY no_trans"
            Dim CMD As New OleDbCommand(SQL, V_CONN)
            Using dr As OleDbDataReader = CMD.ExecuteReader
            cbJnsTrans.Items.Clear()
            If dr.HasRows Then
                While dr.Read
                    cbJnsTrans.Items.Add(dr("id_transaksi") & " - " & dr("nm_transaksi"))
                End While
                dr.Close()
                cbJnsTrans.SelectedIndex = 1
            Else
                onError("Missing data on DB (get_trans).", "err")
            End If
            End Using
        Catch ex As Exception
            onError("Failed (get_trans). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_trans). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub cbJnsTrans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbJnsTrans.SelectedIndexChanged
        ' Takes the code before the first " - " of the chosen "id - name" item.
        Dim item() As String = Split(cbJnsTrans.Items(cbJnsTrans.SelectedIndex), " - ")
        txtJnsTrans.Text = item(0)
    End Sub

    Private Sub txtJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJnsTrans.KeyPress
        NUMBER_ONLY(e, False)
        txtJnsTrans.SelectAll()
        ' Enter moves focus from the code box to its combo box.
        If e.KeyChar = Chr(13) Then
            cbJnsTrans.Focus()
        End If
    End Sub

    Private Sub txtJnsTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Leave

    End Sub

    Private Sub txtJnsTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.TextChanged
        ' Blank text is skipped, so the reset to "" inside cekJnsTrans does not start another
        ' check.
        If txtJnsTrans.Text.Trim <> "" Then
            cekJnsTrans(False)
        End If
    End Sub

    ''' <summary>
    ''' Searches the combo items in a loop for the typed code. Selecting the match writes the same
    ''' code back into the box, so its text does not change and the chain stops. pindahKolom only
    ''' moves focus, and the TextChanged handler passes False.
    ''' </summary>
    Private Sub cekJnsTrans(Optional ByVal pindahKolom As Boolean = False)
        Try
            btnSimpan.Enabled = True
            Dim ketemu As Boolean
            Dim item() As String
            ketemu = False

            Dim i As Integer
            For i = 0 To cbJnsTrans.Items.Count - 1
                item = Split(cbJnsTrans.Items(i).ToString, " - ")
                If txtJnsTrans.Text.Trim = item(0).Trim Then
                    ketemu = True
                    cbJnsTrans.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not ketemu Then
                onError("Jenis Transaksi tidak tersedia.", "info")
                txtJnsTrans.Text = ""
                txtJnsTrans.Focus()
            Else
                ' Transaction "4" shows the export panel and sets PPN and PPnBM to "0". Any other
                ' code shows the local panel and makes PPN editable.
                If txtJnsTrans.Text.Trim = "4" Then
                    'transaksi faktur ekspor
                    pnTrans1.Visible = True
                    pnTrans2.Visible = False
                    txtPPN.Text = "0"
                    txtPPnBM.Text = "0"

                    If pindahKolom Then
                        txtNmWPEks.Focus()
                        txtNmWPEks.SelectAll()
                    End If
                Else
                    'transaksi faktur lokal
                    pnTrans1.Visible = False
                    pnTrans2.Visible = True
                    txtPPN.ReadOnly = False
                    txtPPN.BackColor = Color.White
                    If pindahKolom Then
                        txtDtlTrans.Focus()
                        txtDtlTrans.SelectAll()
                    End If
                End If
                ' Both branches reload the detail list after switching panels.
                getDtlTrans()
            End If
        Catch ex As Exception
            onError("Failed (cek_trans). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_trans). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail codes mapped to the current transaction. For "4" only the first row is read
    ''' into txtDtlTransEks, and its TextChanged moves on to getDocs. Otherwise cbDtlTrans is
    ''' refilled and its first item selected, which goes through cbDtlTrans_SelectedIndexChanged to
    ''' cekDtlTrans.
    ''' </summary>
    Private Sub getDtlTrans()
        Try
            btnSimpan.Enabled = True
            Dim SQL As String = "SELECT mp.id_trans_dtl, tr.nm_transaksi FROM map_trans_dtl mp, ref_trans_dtl tr " + _
                                "WHERE mp.id_trans = ? AND id_trans_dtl = id_transaksi  ORDER BY id_trans_dtl"
            Dim CMD As New OleDbCommand(SQL, V_CONN)
            CMD.Parameters.AddWithValue("?", txtJnsTrans.Text.Trim)
            Using dr As OleDbDataReader = CMD.ExecuteReader
            cbDtlTrans.Items.Clear()
            If dr.HasRows Then
                If txtJnsTrans.Text = "4" Then
                    dr.Read()
                    Dim idDtlEks As String = dr("id_trans_dtl")
                    dr.Close()
                    txtDtlTransEks.Text = idDtlEks
                    Exit Sub
                End If
                While dr.Read
                    cbDtlTrans.Items.Add(dr("id_trans_dtl") & " - " & dr("nm_transaksi"))
                End While
                dr.Close()
                cbDtlTrans.SelectedIndex = 0
            Else
                onError("Missing data on DB (get_detail).", "err")
            End If
            End Using
        Catch ex As Exception
            onError("Failed (get_detail). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_detail). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub cbDtlTrans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDtlTrans.SelectedIndexChanged
        Dim item() As String = Split(cbDtlTrans.Items(cbDtlTrans.SelectedIndex), " - ")
        txtDtlTrans.Text = item(0)
    End Sub

    Private Sub txtDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtlTrans.KeyPress
        NUMBER_ONLY(e, False)
        txtDtlTrans.SelectAll()
        ' Enter moves focus on to the document code box.
        If e.KeyChar = Chr(13) Then
            txtDok.Focus()
            txtDok.SelectAll()
        End If
    End Sub

    Private Sub txtDtlTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Leave

    End Sub

    Private Sub txtDtlTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.TextChanged
        If txtDtlTrans.Text.Trim <> "" Then
            cekDtlTrans()
        End If
    End Sub

    Private Sub txtDtlTransEks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTransEks.TextChanged
        ' The export detail box uses the same check, which for transaction "4" goes straight to
        ' getDocs.
        If txtDtlTransEks.Text.Trim <> "" Then
            cekDtlTrans()
        End If
    End Sub

    Private Sub cekDtlTrans()
        Try
            btnSimpan.Enabled = True
            ' For export transactions, the detail code already set by getDtlTrans is used without
            ' a check.
            If txtJnsTrans.Text = "4" Then
                'untuk transaksi eksport gk berubah dlm edit
                getDocs()
                Exit Sub
            End If
            Dim ketemu As Boolean
            Dim item() As String
            ketemu = False
            Dim i As Integer
            For i = 0 To cbDtlTrans.Items.Count - 1
                item = Split(cbDtlTrans.Items(i).ToString, " - ")
                If txtDtlTrans.Text.Trim = item(0).Trim Then
                    ketemu = True
                    cbDtlTrans.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not ketemu Then
                onError("Detail Transaksi tidak tersedia.", "info")
                txtDtlTrans.Text = ""
                txtDtlTrans.Focus()
            Else
                ' chkTin is enabled only for detail "6". Any other detail clears and disables it,
                ' so the TIN box is not used.
                getDocs()
                If txtDtlTrans.Text = "6" Then
                    chkTin.Enabled = True
                Else
                    chkTin.Checked = False
                    chkTin.Enabled = False
                End If

                ' txtDok here already holds the code that getDocs selected. The prefix is "0",
                ' then the detail code, then "1" for document 5 or "0" otherwise, so detail 1 with
                ' document 5 gives "011". In edit mode with document 4, when the third character
                ' of the stored number is "1", its first three characters are kept instead.
                If editMode And Mid(noDokAwal, 3, 1) = "1" And txtDok.Text = "4" Then
                    'Panggil data asli di session paling awal
                    txtDok0.Text = Mid(noDokAwal, 1, 3)
                Else
                    txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "5", "1", "0")
                End If


            End If
        Catch ex As Exception
            onError("Failed (cek_detail). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_detail). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the documents mapped to the transaction and detail pair, with the parameters bound in
    ''' that order. For export, the detail comes from txtDtlTransEks and only the first id_dok is
    ''' written to txtDokEks, leaving cbDok unchanged.
    ''' </summary>
    Private Sub getDocs()
        Try
            btnSimpan.Enabled = True
            Dim SQL As String = "SELECT mp.id_dok, rf.nama_dokumen FROM map_trans_dok mp, ref_fktr_pk rf " + _
                                "WHERE mp.id_trans = ? AND mp.id_trans_dtl = ? AND id_dok = id " _
                                & " ORDER BY id_dok"
            Dim CMD As New OleDbCommand(SQL, V_CONN)
            CMD.Parameters.AddWithValue("?", txtJnsTrans.Text.Trim)
            CMD.Parameters.AddWithValue("?", IIf(txtJnsTrans.Text = "4", txtDtlTransEks.Text.Trim, txtDtlTrans.Text.Trim))
            Using dr As OleDbDataReader = CMD.ExecuteReader
            If dr.HasRows Then
                If txtJnsTrans.Text = "4" Then
                    dr.Read()
                    txtDokEks.Text = dr("id_dok")
                    Exit Sub
                End If
                cbDok.Items.Clear()
                While dr.Read
                    cbDok.Items.Add(dr("id_dok") & " - " & dr("nama_dokumen"))
                End While
                dr.Close()
                ' Selecting the first document fires cbDok_SelectedIndexChanged, which sets txtDok
                ' and runs cekDocs.
                cbDok.SelectedIndex = 0
            Else
                onError("Missing data on DB (get_docs).", "err")
            End If
            End Using
        Catch ex As Exception
            onError("Failed (get_docs). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_docs). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub cbDok_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDok.SelectedIndexChanged
        ' Copies the code part of the chosen document item into txtDok.
        Dim item() As String = Split(cbDok.Items(cbDok.SelectedIndex), " - ")
        txtDok.Text = item(0)
    End Sub

    Private Sub txtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok.KeyPress
        NUMBER_ONLY(e, False)
        txtDok.SelectAll()
        ' Enter moves focus on to the NPWP box.
        If e.KeyChar = Chr(13) Then
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Leave

    End Sub

    Private Sub txtDok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.TextChanged
        If txtDok.Text.Trim <> "" Then
            cekDocs()
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed document code against cbDok's items in a loop, as cekJnsTrans does, and on
    ''' a match passes the code as an integer to changeViewDocs.
    ''' </summary>
    Private Sub cekDocs()
        Try
            btnSimpan.Enabled = True
            Dim ketemu As Boolean
            Dim item() As String
            ketemu = False
            Dim i As Integer
            For i = 0 To cbDok.Items.Count - 1
                item = Split(cbDok.Items(i).ToString, " - ")
                If txtDok.Text.Trim = item(0).Trim Then
                    ketemu = True
                    cbDok.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not ketemu Then
                onError("Dokumen tidak tersedia.", "info")
                ' An unknown code clears the box. Because the handler skips blank text, clearing
                ' it does not call cekDocs again.
                txtDok.Text = ""
                txtDok.Focus()
            Else
                changeViewDocs(CInt(txtDok.Text.Trim))
            End If
        Catch ex As Exception
            onError("Failed (cek_docs). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_docs). Message : " & ex.Message, "")
        End Try
    End Sub

End Class

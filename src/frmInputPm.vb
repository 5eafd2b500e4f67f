''' <summary>
''' Records or edits one input-tax entry in trx_bukti_potong through a chain of dependent pick
''' lists. ShowDialog stores the period labels and the edit flag, and the Load handler reads them to
''' fill the transaction types, reset the form and, in edit mode, load the stored row. Each
''' confirmed code triggers the next step: the transaction type loads its details, a detail loads
''' its documents, and the document code sets the layout in changeViewDocs, which may add the
''' replacement-document list. Saving builds the document numbers with getNoDok, checks them with
''' valInpPm, and writes one or more statements in inpPm. The successInputEdit flag becomes the Yes
''' or No dialog result when the form closes.
''' </summary>
Public Class frmInputPm
    ''' <summary>
    ''' idFK is the row id given by the caller ("-1" when not editing) and is concatenated into the
    ''' edit SELECT and the UPDATE WHERE clause. idPengganti holds the id of the row being replaced:
    ''' it is loaded from id_edit in edit mode ("-1" when that column is null), and valInpPm
    ''' overwrites it from param(4) for codes 4 and 7.
    ''' </summary>
    Dim idFK, idPengganti As String
    ''' <summary>
    ''' These keep the document code and document number as first loaded in edit mode. Later checks
    ''' compare against them: the duplicate check lets the row keep its own number, the prefix is
    ''' preserved for code 6, and fg_aktif is reset when an edit moves away from code 7.
    ''' </summary>
    Dim dokEditAwal, noDokAwal As String
    ''' <summary>
    ''' editMode chooses UPDATE over INSERT. inpSplitB2B3 is set by valInpPm when the user accepts
    ''' the PPN split, and it makes inpPm insert a second row. hasInit is False while Load runs and
    ''' True afterwards.
    ''' </summary>
    Dim editMode, inpSplitB2B3, hasInit As Boolean
    ''' <summary>
    ''' Holds the DPP as typed, before valInpPm shrank it for a split, so that sqlInsertPm can work
    ''' out the remainder row from the original amount.
    ''' </summary>
    Dim inpDPPAwalSplit As Double
    ''' <summary>
    ''' Set once the main INSERT or UPDATE has executed. The FormClosed handler turns it into the
    ''' dialog result.
    ''' </summary>
    Dim successInputEdit As Boolean = False
    ''' <summary>
    ''' The amounts as stored when the row was loaded for editing. valInpPm passes them to getValNR
    ''' together with editMode.
    ''' </summary>
    Dim dppEdit, ppnEdit, ppnbmEdit As Double

    ''' <summary>
    ''' Fills the period labels and mode fields before the form loads, because the Load handler
    ''' (emptyForm, getJnsTrans cascade) reads lbThMasa, lbBln1 and editMode. The value returned
    ''' here is replaced by FormClosed with Yes or No. If an exception occurs, the error is shown
    ''' and the function falls through to the default DialogResult.
    ''' </summary>
    Overloads Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, ByVal isEdit As Boolean, Optional ByVal idEdit As String = "-1") As Windows.Forms.DialogResult

        Try
            lbBln1.Text = ms1
            lbBln2.Text = ms2
            lbThMasa.Text = msTh
            lbRev.Text = rev
            editMode = isEdit
            idFK = idEdit

            ' The labels and flags above must already be set here, since showing the form raises
            ' Load, which uses them at once.
            Return MyBase.ShowDialog()

        Catch ex As Exception
            onError("Failed to show form.", "err")
        End Try

    End Function

    ''' <summary>
    ''' Closing by any path ends up here, so the caller sees Yes if at least one save statement ran
    ''' during this session and No otherwise.
    ''' </summary>
    Private Sub frmInputPm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If successInputEdit Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    ''' <summary>
    ''' The order matters. getJnsTrans fills cbJnsTrans and starts the type, detail and document
    ''' cascade; emptyForm then resets the fields that the cascade does not own; initEditForm last
    ''' overwrites everything with the stored row.
    ''' </summary>
    Private Sub frmInputPm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hasInit = False

        ' getJnsTrans selects an item, which through the SelectedIndexChanged and TextChanged
        ' handlers also loads the detail and document lists before emptyForm runs.
        Call getJnsTrans()
        Call emptyForm()

        If editMode Then
            Call initEditForm()
        End If

        hasInit = True

    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Disables the save button first. The "info" and "warn" kinds turn it back on after the
    ''' message, while any other kind (the default "err") leaves it off until a later step such as
    ''' cekJnsTrans or getDocs enables it again.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")

        btnSimpan.Enabled = False

        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
                btnSimpan.Enabled = True
            Case "warn"
                SHOW_WARNING(errMsg)
                btnSimpan.Enabled = True
            Case Else
                SHOW_ERROR(errMsg)
        End Select

    End Sub

    ''' <summary>
    ''' With insertLagi True (the "input again" path after a save), the number prefix, year digits,
    ''' NPWP, name and both dates are kept, so consecutive entries for the same partner need only
    ''' the new number and amounts. The amounts, single-field numbers and replaced-number parts are
    ''' always cleared.
    ''' </summary>
    Private Sub emptyForm(Optional ByVal insertLagi As Boolean = False)

        txtDPP.Text = "0"
        txtPPN.Text = "0"
        txtPPnBM.Text = "0"
        ' PPnBM can be edited only when V_FG_PPNBB is True. Read-only fields get the same
        ' light-yellow background used elsewhere in the form.
        txtPPnBM.ReadOnly = Not V_FG_PPNBB
        txtPPnBM.BackColor = IIf(txtPPnBM.ReadOnly, Color.LightYellow, Color.White)
        txtDok3.Text = ""
        txtDokLain.Text = ""
        txtFGantiDok.Text = ""
        dokC0.Text = ""
        dokC1.Text = ""
        dokC2.Text = ""
        dokC3.Text = ""

        If Not insertLagi Then
            txtDok1.Text = "000"
            ' Presets the two-digit year part of the document number from the reporting year, for
            ' example "2014" gives "14".
            txtDok2.Text = Mid(lbThMasa.Text, 3, 2)
            txtNPWP.Text = ""
            txtNamaWP.Text = ""
            ' Starts the document date on day 1 of the first period month. For example, a first
            ' month that MONTH_TO_INT maps to 3 in 2014 gives "01/03/2014", with the month padded
            ' to two digits.
            dtDok.Text = "01/" + MONTH_TO_INT(lbBln1.Text, "short").ToString.PadLeft(2, "0"c) + "/" + lbThMasa.Text
            dtSSP.Text = dtDok.Text
        End If

        ' Puts the cursor on the transaction-type code so entry can begin by keyboard.
        txtJnsTrans.Focus()
        txtJnsTrans.SelectAll()

    End Sub

    ''' <summary>
    ''' Loads the row idFK with its reference names and pushes the ids into the code text boxes.
    ''' Each assignment raises TextChanged and runs the same cascade as manual entry, which clears
    ''' and reselects the dependent lists and makes changeViewDocs rewrite the layout and amounts.
    ''' The number, dates and amounts are therefore assigned only after the codes. Errors are shown
    ''' and logged, and the form stays open with whatever was filled.
    ''' </summary>
    Private Sub initEditForm()

        Try
            Me.Text = "Edit Faktur Pajak Masukan"

            Dim sqlSelect As String = "SELECT tx.id_trans AS id_trx, rt.nm_transaksi AS nm_trx, tx.id_trans_dtl AS id_trx_dtl, rl.nm_transaksi AS nm_trx_dtl, " _
                                    & " tx.jns_dok AS id_dok, rd.nama_dokumen AS nm_dok, tx.jns_dok2 AS id_dok2, " _
                                    & " tx.npwp_or_tin AS nptin, tx.npwp AS npwp, tx.nama AS nama, " _
                                    & " tx.no_dok AS no_dok, tx.tgl_dok AS tgl_dok, tx.dpp AS dpp, tx.ppn AS ppn, tx.ppnbm AS ppnbm, " _
                                    & " tx.jns_dok_pengganti AS dok_pengganti, tx.ket AS ket, tx.tgl_dok2 AS tgl_dok2, tx.id_edit AS id_edit " _
                                    & " FROM trx_bukti_potong tx, ref_trans rt, ref_trans_dtl rl, ref_fktr_pm rd " _
                                    & " WHERE tx.id = " + idFK + " AND tx.id_trans = rt.id_transaksi AND tx.id_trans_dtl = rl.id_transaksi " _
                                    & " AND tx.jns_dok = rd.id"

            ' The adapter fills a DataTable and a reader walks it. Only the first row is used,
            ' which is enough because the WHERE clause selects one id.
            Dim tblEdit As New DataTable
            Dim da As New OleDb.OleDbDataAdapter(sqlSelect, V_CONN)
            da.Fill(tblEdit)
            Dim reader As DataTableReader = tblEdit.CreateDataReader
            If reader.HasRows Then
                reader.Read()

                cbJnsTrans.Text = reader.Item("id_trx") & " - " & reader.Item("nm_trx")
                ' This assignment starts the cascade through cekJnsTrans, which reloads the detail
                ' list and clears txtDtlTrans before the stored detail is written next.
                txtJnsTrans.Text = reader.Item("id_trx")

                cbDtlTrans.Text = reader.Item("id_trx_dtl") & " - " & reader.Item("nm_trx_dtl")
                txtDtlTrans.Text = reader.Item("id_trx_dtl")

                cbDok.Text = reader.Item("id_dok") & " - " & reader.Item("nm_dok")
                ' Writing the document code runs cekDocs and changeViewDocs again with the stored
                ' code. For codes 4, 6 and 7 this enables txtDokC and loads cbDokC, which the next
                ' check depends on.
                txtDok.Text = reader.Item("id_dok")
                dokEditAwal = reader.Item("id_dok")

                ' txtDokC is enabled only when changeViewDocs called addDokPengganti. The stored
                ' id_dok2 is turned into a list position by subtracting 1, for example stored 2
                ' selects index 1, which assumes the list ordered by id starts at 1 with no gaps.
                If txtDokC.Enabled Then
                    cbDokC.SelectedIndex = reader.Item("id_dok2") - 1
                End If

                txtNPWP.Text = reader.Item("npwp")
                txtNamaWP.Text = reader.Item("nama")

                noDokAwal = reader.Item("no_dok")

                Dim arrNoDok() As String, arrNoDok2() As String, arrNoDok3() As String = Nothing

                ' A four-part number such as "010.000-14.00000001" is split at "-" into "010.000"
                ' and "14.00000001", and each half at "." into "010","000" and "14","00000001".
                ' This is the inverse of the format that getNoDok builds.
                If isFaktur() Then
                    arrNoDok = Split(reader.Item("no_dok"), "-")
                    arrNoDok2 = Split(arrNoDok(0), ".")
                    arrNoDok3 = Split(arrNoDok(1), ".")
                    txtDok0.Text = arrNoDok2(0)
                    txtDok1.Text = arrNoDok2(1)
                    txtDok2.Text = arrNoDok3(0)
                    txtDok3.Text = arrNoDok3(1)
                Else
                    txtDokLain.Text = reader.Item("no_dok")
                End If

                ' For codes 4 and 7, dok_pengganti holds the 0 or 2 written by the insert and
                ' update builders, and ket holds the replaced number because inpPm stores noDokC
                ' there. fakturGantiLamaBaru shows the matching layout and fills it.
                If reader.Item("id_dok") = "4" Or reader.Item("id_dok") = "7" Then
                    fakturGantiLamaBaru(reader.Item("dok_pengganti"), reader.Item("ket"))
                End If

                ' This mirrors how inpPm and the SQL builders store dates. Code 2 keeps the dtSSP
                ' date in tgl_dok and the dtDok date in tgl_dok2, code 3 has only the dtSSP date,
                ' and every other code uses dtDok.
                If Not txtDok.Text = "3" Then
                    If txtDok.Text = "2" Then
                        dtSSP.Text = reader.Item("tgl_dok")
                        dtDok.Text = reader.Item("tgl_dok2")
                    Else
                        dtDok.Text = reader.Item("tgl_dok")
                    End If
                Else
                    dtSSP.Text = reader.Item("tgl_dok")
                End If

                ' The amounts are written last because changeViewDocs, run by the cascade above,
                ' rewrote or zeroed the amount boxes. The raw values are kept for the getValNR
                ' comparison.
                dppEdit = reader.Item("dpp")
                txtDPP.Text = FORMAT_RUPIAH(reader.Item("dpp"))
                ppnEdit = reader.Item("ppn")
                txtPPN.Text = FORMAT_RUPIAH(reader.Item("ppn"))
                ppnbmEdit = reader.Item("ppnbm")
                txtPPnBM.Text = FORMAT_RUPIAH(reader.Item("ppnbm"))

                ' A null id_edit becomes "-1", so idPengganti is never Nothing after a successful
                ' edit load.
                idPengganti = IIf(IsDBNull(reader.Item("id_edit")), "-1", reader.Item("id_edit"))

            Else
                onError("Missing data on DB (get_fm_edit).", "err")
            End If

        Catch ex As Exception
            onError("Failed (get_fk_edit). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_fk_edit). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' The four-part number applies to code 1, and to codes 6 and 7 when the replacement code is 1.
    ''' For example, code 6 with replacement code 2 returns False, and txtDokLain is used instead.
    ''' </summary>
    Private Function isFaktur() As Boolean
        Return IIf(txtDok.Text = "1" Or (txtDok.Text = "6" And txtDokC.Text = "1") Or (txtDok.Text = "7" And txtDokC.Text = "1"), True, False)
    End Function

    ''' <summary>
    ''' Fills cbJnsTrans with "id - name" items for the PM transaction types, ordered by no_trans,
    ''' and shortens one phrase in the names. Selecting index 1 (the second item) starts the
    ''' cascade. With fewer than two rows that assignment throws, and the catch block reports it.
    ''' </summary>
    Private Sub getJnsTrans()

        Try
            Dim sqlSelect As String = "SELECT id_transaksi, no_trans, nm_transaksi FROM ref_trans WHERE jns_trans = 'PM' ORDER BY no_trans"
            Dim cmd = New OleDb.OleDbCommand(sqlSelect, V_CONN)
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader
            txtJnsTrans.Text = ""
            cbJnsTrans.Items.Clear()
            If reader.HasRows() Then

                While reader.Read
                    ' The " - " separator in each item is what every SelectedIndexChanged handler
                    ' and check routine splits on to recover the id.
                    cbJnsTrans.Items.Add(reader.Item("id_transaksi") & " - " & Replace(reader.Item("nm_transaksi"), "Yang Tidak Dapat", "Yang Tidak"))
                End While
                reader.Close()

                cbJnsTrans.SelectedIndex = 1
            Else
                reader.Close()
                onError("Missing data on DB (get_trans).", "err")
            End If

        Catch ex As Exception
            onError("Failed (get_trans). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_trans). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the id part of the chosen item into txtJnsTrans, whose TextChanged handler then
    ''' validates it and loads the details.
    ''' </summary>
    Private Sub cbJnsTrans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbJnsTrans.SelectedIndexChanged
        Dim arrJns() As String = Split(cbJnsTrans.Items(cbJnsTrans.SelectedIndex), " - ")
        txtJnsTrans.Text = arrJns(0)
    End Sub

    ''' <summary>
    ''' After filtering the key through NUMBER_ONLY, the whole text is selected before the character
    ''' is inserted. Each typed digit therefore replaces the content, which makes the type a
    ''' one-character code. Enter moves on to the detail field.
    ''' </summary>
    Private Sub txtJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJnsTrans.KeyPress

        NUMBER_ONLY(e, False)

        txtJnsTrans.SelectAll()

        If e.KeyChar = ChrW(Keys.Return) Then
            txtDtlTrans.Focus()
            txtDtlTrans.SelectAll()
        End If

    End Sub

    Private Sub txtJnsTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.Leave
    End Sub

    ''' <summary>
    ''' Blank text is ignored, because cekJnsTrans clears the box on an unknown code and must not be
    ''' called again by that clearing.
    ''' </summary>
    Private Sub txtJnsTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsTrans.TextChanged
        If Not txtJnsTrans.Text.Trim = "" Then
            Call cekJnsTrans()
        End If
    End Sub

    ''' <summary>
    ''' Searches the loaded list for the typed id and selects the matching item. An unknown id shows
    ''' an info message, clears the box and stops before the detail list is touched. A known id
    ''' reloads the details each time, even if the selection did not change.
    ''' </summary>
    Private Sub cekJnsTrans()

        Try
            btnSimpan.Enabled = True

            Dim isExist As Boolean = False
            For i = 0 To cbJnsTrans.Items.Count - 1
                Dim arrJnsT() As String = Split(cbJnsTrans.Items(i).ToString, " - ")
                If txtJnsTrans.Text.Trim = arrJnsT(0).Trim Then
                    isExist = True
                    cbJnsTrans.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not isExist Then
                onError("Jenis Transaksi tidak tersedia.", "info")
                txtJnsTrans.Text = ""
                txtJnsTrans.Focus()
                Exit Sub
            End If

            Call getDtlTrans()

        Catch ex As Exception
            onError("Failed (cek_trans). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_trans). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the details mapped to the current type, with the type id inserted as a numeric
    ''' literal, and clears the old detail code and list first. Selecting the first item fires
    ''' cbDtlTrans_SelectedIndexChanged, which goes on through cekDtlTrans into getDocs. No mapped
    ''' details produces the "err" kind, which leaves save disabled.
    ''' </summary>
    Private Sub getDtlTrans()

        Try
            btnSimpan.Enabled = True

            Dim sqlSelect As String = "SELECT mp.id_trans_dtl, tr.nm_transaksi FROM map_trans_dtl mp, ref_trans_dtl tr WHERE mp.id_trans = " _
                                    & txtJnsTrans.Text.Trim & " AND id_trans_dtl = id_transaksi " _
                                    & " ORDER BY id_trans_dtl"

            Dim cmd = New OleDb.OleDbCommand(sqlSelect, V_CONN)
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader
            txtDtlTrans.Text = ""
            cbDtlTrans.Items.Clear()
            If reader.HasRows Then

                While reader.Read
                    cbDtlTrans.Items.Add(reader.Item("id_trans_dtl") & " - " & reader.Item("nm_transaksi"))
                End While
                reader.Close()

                cbDtlTrans.SelectedIndex = 0
            Else
                reader.Close()
                onError("Missing data on DB (get_detail).", "err")
            End If

        Catch ex As Exception
            onError("Failed (get_detail). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_detail). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the id part of the chosen detail into txtDtlTrans, which triggers its validation and
    ''' the document reload.
    ''' </summary>
    Private Sub cbDtlTrans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDtlTrans.SelectedIndexChanged
        Dim arrJns() As String = Split(cbDtlTrans.Items(cbDtlTrans.SelectedIndex), " - ")
        txtDtlTrans.Text = arrJns(0)
    End Sub

    ''' <summary>
    ''' For type 1 the detail ids have two characters. The text is selected only once it already
    ''' holds two, so the second digit is appended to the first and a third keypress starts over.
    ''' For other types each digit replaces the content.
    ''' </summary>
    Private Sub txtDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDtlTrans.KeyPress

        NUMBER_ONLY(e, False)

        If txtJnsTrans.Text = "1" Then
            If txtDtlTrans.Text.Length = 2 Then txtDtlTrans.SelectAll()
        Else
            txtDtlTrans.SelectAll()
        End If

        If e.KeyChar = ChrW(Keys.Return) Then
            txtDok.Focus()
            txtDok.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' For type 1, leaving the field with anything other than exactly two characters is treated as
    ''' an unknown detail and clears the box.
    ''' </summary>
    Private Sub txtDtlTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.Leave
        If txtJnsTrans.Text = "1" And Not txtDtlTrans.Text.Length = 2 Then
            onError("Detail Transaksi tidak tersedia.", "info")
            txtDtlTrans.Text = ""
            txtDtlTrans.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For type 1 the check waits until two characters are present, so the first digit alone does
    ''' not raise "not available".
    ''' </summary>
    Private Sub txtDtlTrans_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDtlTrans.TextChanged
        If Not txtDtlTrans.Text.Trim = "" Then
            If txtJnsTrans.Text = "1" Then
                If txtDtlTrans.Text.Length = 2 Then
                    Call cekDtlTrans()
                End If
            Else
                Call cekDtlTrans()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the detail against its list, then loads the documents (which runs changeViewDocs
    ''' through the cascade), and finally recomputes the first part of the document number.
    ''' </summary>
    Private Sub cekDtlTrans()

        Try
            btnSimpan.Enabled = True

            Dim isExist As Boolean = False
            For i = 0 To cbDtlTrans.Items.Count - 1
                Dim arrJnsT() As String = Split(cbDtlTrans.Items(i).ToString, " - ")
                If txtDtlTrans.Text.Trim = arrJnsT(0).Trim Then
                    isExist = True
                    cbDtlTrans.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not isExist Then
                onError("Detail Transaksi tidak tersedia.", "info")
                txtDtlTrans.Text = ""
                txtDtlTrans.Focus()
                Exit Sub
            End If

            Call getDocs()

            ' The prefix is "0", then the detail id, then "1" for code 7 or "0" otherwise. For
            ' example, detail "1" gives "010" for code 1 and "011" for code 7. When editing a code
            ' 6 row whose stored number has "1" as its third character, the stored first three
            ' characters are kept instead.
            If editMode And Mid(noDokAwal, 3, 1) = "1" And txtDok.Text = "6" Then
                txtDok0.Text = Mid(noDokAwal, 1, 3)
            Else
                txtDok0.Text = "0" + txtDtlTrans.Text & IIf(txtDok.Text = "7", "1", "0")
            End If

        Catch ex As Exception
            onError("Failed (cek_detail). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_detail). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the documents allowed for the current type and detail pair, clearing the old code
    ''' first. Selecting the first item runs cekDocs and changeViewDocs, so the layout always
    ''' matches a valid code after a detail changes.
    ''' </summary>
    Private Sub getDocs()

        Try
            btnSimpan.Enabled = True

            Dim sqlSelect As String = "SELECT mp.id_dok, rf.nama_dokumen FROM map_trans_dok mp, ref_fktr_pm rf " _
                                    & "WHERE mp.id_trans = " & txtJnsTrans.Text.Trim _
                                    & " AND mp.id_trans_dtl = " & txtDtlTrans.Text.Trim _
                                    & " AND id_dok = id " _
                                    & " ORDER BY id_dok"

            Dim cmd = New OleDb.OleDbCommand(sqlSelect, V_CONN)
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader
            txtDok.Text = ""
            cbDok.Items.Clear()
            If reader.HasRows Then

                While reader.Read
                    cbDok.Items.Add(reader.Item("id_dok") & " - " & reader.Item("nama_dokumen"))
                End While
                reader.Close()

                cbDok.SelectedIndex = 0
            Else
                reader.Close()
                onError("Missing data on DB (get_docs).", "err")
            End If

        Catch ex As Exception
            onError("Failed (get_docs). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_docs). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the id part of the chosen document into txtDok, which triggers cekDocs.
    ''' </summary>
    Private Sub cbDok_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDok.SelectedIndexChanged
        Dim arrDok() As String = Split(cbDok.Items(cbDok.SelectedIndex), " - ")
        txtDok.Text = arrDok(0)
    End Sub

    ''' <summary>
    ''' Like the type field, this is a one-character code: each digit replaces the content, and
    ''' Enter moves to the NPWP.
    ''' </summary>
    Private Sub txtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok.KeyPress

        NUMBER_ONLY(e, False)

        txtDok.SelectAll()

        If e.KeyChar = ChrW(Keys.Return) Then
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.Leave
    End Sub

    ''' <summary>
    ''' Blank text is ignored so that the clearing done by getDocs and cekDocs does not call the
    ''' check again.
    ''' </summary>
    Private Sub txtDok_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok.TextChanged
        If Not txtDok.Text.Trim = "" Then
            Call cekDocs()
        End If
    End Sub

    ''' <summary>
    ''' Validates the typed document code against the loaded list before changeViewDocs reshapes the
    ''' form. An unknown code is cleared and refocused.
    ''' </summary>
    Private Sub cekDocs()

        Try
            btnSimpan.Enabled = True

            Dim isExist As Boolean = False
            For i = 0 To cbDok.Items.Count - 1
                Dim arrDok() As String = Split(cbDok.Items(i).ToString, " - ")
                If txtDok.Text.Trim = arrDok(0).Trim Then
                    isExist = True
                    cbDok.SelectedIndex = i
                    Exit For
                End If
            Next

            If Not isExist Then
                onError("Dokumen tidak tersedia.", "info")
                txtDok.Text = ""
                txtDok.Focus()
                Exit Sub
            End If

            changeViewDocs(CInt(txtDok.Text.Trim))

        Catch ex As Exception
            onError("Failed (cek_docs). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_docs). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Resets every control to the default layout first: four-part number, NPWP lookup on, name
    ''' read-only, only dtDok enabled, amounts editable and positive, replacement controls off. The
    ''' code-specific changes are then applied. Because each call starts from this baseline,
    ''' switching codes undoes the earlier layout.
    ''' </summary>
    Private Sub changeViewDocs(ByVal dok As Integer)

        Try
            txtDokC.Enabled = False
            txtDokC.BackColor = Color.LightYellow
            txtDokC.Text = ""
            cbDokC.Text = ""
            cbDokC.Items.Clear()
            cbDokC.Enabled = False
            cbDokC.BackColor = Color.LightYellow

            txtNPWP.ReadOnly = False
            Button1.Enabled = True

            txtNamaWP.ReadOnly = True
            txtNamaWP.BackColor = Color.LightYellow

            txtDok0.Visible = True
            txtDok1.Visible = True
            txtDok2.Visible = True
            txtDok3.Visible = True

            txtDokLain.Visible = False
            txtFGantiDok.Visible = False

            dokC0.Visible = True
            dokC1.Visible = True
            dokC2.Visible = True
            dokC3.Visible = True

            dokC0.Enabled = False
            dokC0.BackColor = Color.LightYellow
            dokC1.Enabled = False
            dokC1.BackColor = Color.LightYellow
            dokC2.Enabled = False
            dokC2.BackColor = Color.LightYellow
            dokC3.Enabled = False
            dokC3.BackColor = Color.LightYellow

            txtFGantiDok.Visible = False

            lbDok.Text = "Nomor Dokumen"
            lblTgkDok.Text = "Tanggal Dokumen"

            dtDok.Enabled = True
            dtSSP.Enabled = False

            txtDPP.ReadOnly = False
            txtDPP.BackColor = Color.White
            txtPPN.ReadOnly = False
            txtPPN.BackColor = Color.White

            ' Each amount becomes its absolute value. Amounts negated for code 4 are therefore
            ' positive again when another code is chosen, and choosing code 4 twice does not flip
            ' them back to positive.
            txtDPP.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtDPP.Text)) * 1))
            txtPPN.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtPPN.Text)) * 1))
            txtPPnBM.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtPPnBM.Text)) * 1))
            Label16.Text = "No. Seri yang Diganti"

            ' Codes 2, 3, 4, 5 and 8 all use the single number field. Codes 2, 3 and 8 take a
            ' typed name with the NPWP locked and the lookup button off. Codes 2 and 8 relabel the
            ' number and date, code 2 adds dtSSP, and code 3 uses only dtSSP. Code 5 keeps the
            ' baseline apart from the single field.
            Select Case dok
                Case 2, 3, 8, 4, 5
                    If dok = 2 Then
                        txtNPWP.ReadOnly = True
                        txtNamaWP.ReadOnly = False
                        txtNamaWP.BackColor = Color.White
                        Button1.Enabled = False

                        lbDok.Text = "Nomor PIB"
                        lblTgkDok.Text = "Tanggal PIB"

                        dtSSP.Enabled = True
                    ElseIf dok = 3 Then
                        txtNPWP.ReadOnly = True
                        txtNamaWP.ReadOnly = False
                        txtNamaWP.BackColor = Color.White
                        Button1.Enabled = False

                        dtDok.Enabled = False
                        dtSSP.Enabled = True
                    ElseIf dok = 8 Then
                        txtNPWP.ReadOnly = True
                        txtNamaWP.ReadOnly = False
                        txtNamaWP.BackColor = Color.White
                        Button1.Enabled = False

                        lbDok.Text = "Nomor PIB"
                        lblTgkDok.Text = "Tanggal PIB"
                    ElseIf dok = 4 Then
                        ' Code 4 stores negative amounts, for example 1000 becomes -1000. The
                        ' replacement list is loaded, and the four replaced-number parts become
                        ' editable.
                        txtDPP.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtDPP.Text)) * -1)
                        txtPPN.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtPPN.Text)) * -1)
                        txtPPnBM.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtPPnBM.Text)) * -1)
                        Label16.Text = "No. Seri yang Diretur"
                        Label10.Text = "Dok. yang Diretur"
                        Call addDokPengganti()
                        dokC0.Enabled = True
                        dokC0.BackColor = Color.White
                        dokC1.Enabled = True
                        dokC1.BackColor = Color.White
                        dokC2.Enabled = True
                        dokC2.BackColor = Color.White
                        dokC3.Enabled = True
                        dokC3.BackColor = Color.White
                    End If

                    txtDokLain.Visible = True
                    txtDok0.Visible = False
                    txtDok1.Visible = False
                    txtDok2.Visible = False
                    txtDok3.Visible = False
                ' Code 6 forces every amount to zero and locks DPP and PPN. The replacement list
                ' is still loaded so that cekDokC can choose the number layout.
                Case 6
                    txtDPP.Text = "0"
                    txtPPN.Text = "0"
                    txtPPnBM.Text = "0"
                    txtDPP.ReadOnly = True
                    txtDPP.BackColor = Color.LightYellow
                    txtPPN.ReadOnly = True
                    txtPPN.BackColor = Color.LightYellow
                    Label10.Text = "Dok. yang Batal"
                    Call addDokPengganti()
                ' Code 7 enables the four replaced-number parts only for periods outside the
                ' tested range (both months above 3 in 2013, or any later year). Inside that range
                ' the parts stay locked and are copied from the document's own number by
                ' txtDok3_Leave or txtDokLain_Leave.
                Case 7
                    Label10.Text = "Dok. yang Diganti"
                    Call addDokPengganti()
                    If (MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) _
                        Or CInt(lbThMasa.Text) > 2013 Then
                    Else
                        dokC0.Enabled = True
                        dokC0.BackColor = Color.White
                        dokC1.Enabled = True
                        dokC1.BackColor = Color.White
                        dokC2.Enabled = True
                        dokC2.BackColor = Color.White
                        dokC3.Enabled = True
                        dokC3.BackColor = Color.White
                    End If
            End Select

            ' Recomputes the prefix here as well, because the code may change after the detail was
            ' chosen, and the last digit depends on whether the code is 7.
            If editMode And Mid(noDokAwal, 3, 1) = "1" And txtDok.Text = "6" Then
                txtDok0.Text = Mid(noDokAwal, 1, 3)
            Else
                txtDok0.Text = "0" + txtDtlTrans.Text & IIf(txtDok.Text = "7", "1", "0")
            End If

        Catch ex As Exception
            onError("Failed (change_docs). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (change_docs). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Fills cbDokC from ref_dok_pengganti ordered by id and enables both replacement controls.
    ''' Selecting index 0 sets txtDokC and runs cekDokC, so the number layout follows the first
    ''' replacement code by default.
    ''' </summary>
    Private Sub addDokPengganti()

        Try
            btnSimpan.Enabled = True

            Dim sqlSelect As String = "SELECT *  FROM ref_dok_pengganti ORDER BY id"

            Dim cmd = New OleDb.OleDbCommand(sqlSelect, V_CONN)
            Dim reader As OleDb.OleDbDataReader = cmd.ExecuteReader
            txtDokC.Enabled = True
            txtDokC.BackColor = Color.White
            cbDokC.Enabled = True
            cbDokC.BackColor = Color.White
            cbDokC.Items.Clear()

            If reader.HasRows Then

                While reader.Read
                    cbDokC.Items.Add(reader.Item("id") & " - " & reader.Item("nm_dok"))
                End While
                reader.Close()

                cbDokC.SelectedIndex = 0

            Else
                reader.Close()
                onError("Missing data on DB (get_docs_change).", "err")
            End If

        Catch ex As Exception
            onError("Failed (get_docs_change). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_docs_change). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the id part of the chosen replacement code into txtDokC, which runs cekDokC.
    ''' </summary>
    Private Sub cbDokC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokC.SelectedIndexChanged
        Dim arrDok() As String = Split(cbDokC.Items(cbDokC.SelectedIndex), " - ")
        txtDokC.Text = arrDok(0)
    End Sub

    ''' <summary>
    ''' A one-character code like the others. Enter skips ahead to the NPWP.
    ''' </summary>
    Private Sub txtDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokC.KeyPress

        NUMBER_ONLY(e, False)

        txtDokC.SelectAll()

        If e.KeyChar = ChrW(Keys.Return) Then
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDokC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Leave
    End Sub

    ''' <summary>
    ''' Blank text is skipped, so the clearing done by changeViewDocs does not trigger the check.
    ''' </summary>
    Private Sub txtDokC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.TextChanged
        If Not txtDokC.Text.Trim = "" Then
            Call cekDokC()
        End If
    End Sub

    ''' <summary>
    ''' Runs only while txtDokC is enabled, meaning for codes 4, 6 and 7. Replacement code 1 selects
    ''' four-part layouts and any other code selects single fields. Code 6 switches only the
    ''' document's own number. Code 4 keeps its own number single and switches only the replaced
    ''' number. Code 7 switches both, and in the later periods it also locks the replaced fields.
    ''' </summary>
    Private Sub cekDokC()

        Try
            btnSimpan.Enabled = True
            If txtDokC.Enabled And Not txtDokC.Text = "" Then
                Dim isExist As Boolean = False
                For i = 0 To cbDokC.Items.Count - 1
                    Dim arrDok() As String = Split(cbDokC.Items(i).ToString, " - ")
                    If txtDokC.Text.Trim = arrDok(0).Trim Then
                        isExist = True
                        cbDokC.SelectedIndex = i
                        Exit For
                    End If
                Next

                If Not isExist Then
                    onError("Dokumen Batal/Pengganti tidak tersedia.", "info")
                    txtDokC.Text = ""
                    txtDokC.Focus()
                    Exit Sub
                ElseIf txtDok.Text = "6" Then
                    dokC0.Visible = True
                    dokC1.Visible = True
                    dokC2.Visible = True
                    dokC3.Visible = True

                    dokC0.Enabled = False
                    dokC0.BackColor = Color.LightYellow
                    dokC1.Enabled = False
                    dokC1.BackColor = Color.LightYellow
                    dokC2.Enabled = False
                    dokC2.BackColor = Color.LightYellow
                    dokC3.Enabled = False
                    dokC3.BackColor = Color.LightYellow

                    txtFGantiDok.Visible = False
                    txtFGantiDok.Enabled = False
                    txtFGantiDok.BackColor = Color.LightYellow

                    ' CDbl means a value such as "01" also counts as replacement code 1.
                    If CDbl(txtDokC.Text.Trim) = 1 Then
                        txtDok0.Visible = True
                        txtDok1.Visible = True
                        txtDok2.Visible = True
                        txtDok3.Visible = True

                        txtDokLain.Visible = False
                    Else
                        txtDok0.Visible = False
                        txtDok1.Visible = False
                        txtDok2.Visible = False
                        txtDok3.Visible = False

                        txtDokLain.Visible = True
                    End If
                ElseIf txtDok.Text = "4" Then
                    txtDok0.Visible = False
                    txtDok1.Visible = False
                    txtDok2.Visible = False
                    txtDok3.Visible = False

                    txtDokLain.Visible = True

                    If CDbl(txtDokC.Text.Trim) = 1 Then
                        txtFGantiDok.Visible = False

                        dokC0.Visible = True
                        dokC1.Visible = True
                        dokC2.Visible = True
                        dokC3.Visible = True
                    Else
                        dokC0.Visible = False
                        dokC1.Visible = False
                        dokC2.Visible = False
                        dokC3.Visible = False

                        txtFGantiDok.Visible = True
                    End If
                Else
                    ' In the periods covered by this test, the replaced number of a code 7 entry
                    ' is copied from the entered number rather than typed, so both of its layouts
                    ' are locked.
                    If (MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) _
                        Or CInt(lbThMasa.Text) > 2013 Then
                        dokC0.Enabled = False
                        dokC0.BackColor = Color.LightYellow
                        dokC1.Enabled = False
                        dokC1.BackColor = Color.LightYellow
                        dokC2.Enabled = False
                        dokC2.BackColor = Color.LightYellow
                        dokC3.Enabled = False
                        dokC3.BackColor = Color.LightYellow
                        txtFGantiDok.Enabled = False
                        txtFGantiDok.BackColor = Color.LightYellow
                    End If

                    If CDbl(txtDokC.Text.Trim) = 1 Then
                        txtDok0.Visible = True
                        txtDok1.Visible = True
                        txtDok2.Visible = True
                        txtDok3.Visible = True

                        txtDokLain.Visible = False
                        txtFGantiDok.Visible = False

                        dokC0.Visible = True
                        dokC1.Visible = True
                        dokC2.Visible = True
                        dokC3.Visible = True
                    Else
                        txtDok0.Visible = False
                        txtDok1.Visible = False
                        txtDok2.Visible = False
                        txtDok3.Visible = False

                        txtDokLain.Visible = True

                        dokC0.Visible = False
                        dokC1.Visible = False
                        dokC2.Visible = False
                        dokC3.Visible = False

                        txtFGantiDok.Visible = True
                    End If
                End If
            End If

        Catch ex As Exception
            onError("Failed (cek_docs2). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_docs2). Message : " + ex.Message, "")
        End Try

    End Sub

    Private Sub chkGanti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call fakturGantiLamaBaru(IIf(txtFGantiDok.Visible, "2", "0"))
    End Sub

    ''' <summary>
    ''' With choice "0", the four replaced-number parts are shown; given a number, they are filled
    ''' from it. For example, "010.000-14.00000001" split at "." gives "010","000-14","00000001",
    ''' and the middle part split at "-" gives "000" and "14". A number with too few parts raises an
    ''' index error that is reported as a wrong format. Choice "2" shows the single field, filled
    ''' with the number when one is given. Other choices change nothing.
    ''' </summary>
    Private Sub fakturGantiLamaBaru(ByVal pilihan As String, Optional ByVal nomorFaktur As String = "-1")

        Select Case pilihan
            Case "0"
                dokC0.Visible = True
                dokC1.Visible = True
                dokC2.Visible = True
                dokC3.Visible = True

                txtFGantiDok.Visible = False

                If nomorFaktur = "-1" Then
                    dokC0.Text = dokC0.Text
                    dokC1.Text = dokC1.Text
                    dokC2.Text = dokC2.Text
                    dokC3.Text = dokC3.Text
                Else
                    Try
                        Dim arrFak() As String = Split(nomorFaktur, ".")
                        Dim arrSeri() As String = Split(arrFak(1), "-")

                        dokC0.Text = arrFak(0)
                        dokC1.Text = arrSeri(0)
                        dokC2.Text = arrSeri(1)
                        dokC3.Text = arrFak(2)

                    Catch ex As Exception
                        SHOW_ERROR("Format nomor Faktur Pengganti (" + nomorFaktur + ") SALAH")
                    End Try
                End If
            Case "2"
                dokC0.Visible = False
                dokC1.Visible = False
                dokC2.Visible = False
                dokC3.Visible = False

                txtFGantiDok.Visible = True
                txtFGantiDok.Text = IIf(nomorFaktur = "-1", txtFGantiDok.Text, nomorFaktur)
        End Select

    End Sub

    ''' <summary>
    ''' Opens the partner picker with the current name and takes the chosen NPWP from V_NPWP_LOOKUP
    ''' when it returns OK, then resolves the name the same way as typing. Any other result only
    ''' warns and leaves the fields untouched.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim wp As New frmPickWP()

        If wp.ShowDialog(False, txtNamaWP.Text.Trim) = Windows.Forms.DialogResult.OK Then
            txtNPWP.Text = V_NPWP_LOOKUP
            Call getNamaWPTrx()
            txtNamaWP.Focus()
            txtNamaWP.SelectAll()
        Else
            onError("Anda belum memilih Lawan Traksaksi.", "warn")
        End If

        wp.Dispose()
        wp = Nothing
    End Sub

    ''' <summary>
    ''' After removing ".", "," and "-", an empty NPWP clears the name except for type 1, and
    ''' anything else is looked up.
    ''' </summary>
    Private Sub txtNPWP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        If Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim = "" Then
            If Not txtJnsTrans.Text = "1" Then
                txtNamaWP.Text = ""
            End If
        Else
            Call getNamaWPTrx()
        End If

    End Sub

    Private Sub getNamaWPTrx()

        Dim nptn As String = Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim
        Dim sql As String

        Try
            Dim cm As New common
            btnSimpan.Enabled = True
            txtNamaWP.Text = ""

            If Len(nptn) = 15 And cm.cekNPWP(Mid(nptn, 1, 9), "", "") Then

                sql = "SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = ? " _
                    & " AND npwp_or_tin = 0"

                Dim cmd = New OleDb.OleDbCommand(sql, V_CONN)
                ' The NPWP is bound as an OleDb parameter. OleDb matches "?" placeholders by
                ' position, so the name given here does not affect the binding.
                cmd.Parameters.AddWithValue("@npwp_partner", nptn)
                Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader

                If rdr.HasRows Then
                    rdr.Read()

                    txtNamaWP.Text = rdr.Item("nama_wp_partner")
                    rdr.Close()
                Else
                    rdr.Close()
                    Dim inptu As New frmInputPartner()
                    If Not inptu.ShowDialog(False, txtNPWP.Text.Trim, "false", False) = Windows.Forms.DialogResult.Yes Then
                        onError("Anda belum menginput data Lawan Traksaksi.", "warn")
                    Else
                        Call getNamaWPTrx()
                    End If

                    inptu.Dispose()
                    inptu = Nothing
                End If

            Else
                onError("NPWP salah.", "info")
            End If

        Catch ex As Exception
            onError("Failed (get_partner). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_partner). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Both numbers are built once from the current fields and passed to validation and saving, so
    ''' valInpPm and inpPm see the same values.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click

        Dim isFPS As Boolean

        isFPS = isFaktur()

        Dim noDok As String = getNoDok(), noDokC As String = getNoDok(True)

        If valInpPm(isFPS, noDok, noDokC) Then
            Call inpPm(noDok, noDokC)
        End If

    End Sub

    ''' <summary>
    ''' The main number is either four zero-padded parts in the form 3.3-2.8, for example
    ''' "10","1","4","123" giving "010.001-04.00000123", or the trimmed single field. The replaced
    ''' number comes from txtFGantiDok when it is visible, otherwise from the dokC parts. With those
    ''' parts empty it is "000.000-00.00000000".
    ''' </summary>
    Private Function getNoDok(Optional ByVal getPengganti As Boolean = False) As String

        Dim noDok As String = ""
        If Not getPengganti Then
            Dim fFaktur As Boolean = isFaktur()
            noDok = IIf(fFaktur, txtDok0.Text.PadLeft(3, "0"c) + "." + txtDok1.Text.PadLeft(3, "0"c) + "-" + txtDok2.Text.PadLeft(2, "0"c) _
                               + "." + txtDok3.Text.PadLeft(8, "0"c), txtDokLain.Text.Trim)
        Else
            noDok = If(txtFGantiDok.Visible, txtFGantiDok.Text.Trim, dokC0.Text.PadLeft(3, "0"c) + "." + dokC1.Text.PadLeft(3, "0"c) + "-" + dokC2.Text.PadLeft(2, "0"c) _
                                            + "." + dokC3.Text.PadLeft(8, "0"c))
        End If

        Return noDok

    End Function

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing a warning, focusing the
    ''' field and returning False. Later checks parse fields that earlier checks already required.
    ''' Any exception is shown through onError, which leaves save disabled, and returns False. On
    ''' success it may also have changed txtDPP and the split fields.
    ''' </summary>
    Private Function valInpPm(ByVal isFPS As Boolean, ByVal noDok As String, ByVal noDokC As String) As Boolean

        Dim msg As String = ""
        Dim param(5) As String, errmsg As String = ""
        Try
            Dim fk As New faktur

            If txtJnsTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Jenis Transaksi.")
                txtJnsTrans.Focus()
                txtJnsTrans.SelectAll()
                Return False
            End If

            If txtDtlTrans.Text.Trim = "" Then
                SHOW_WARNING("Pilih Detail Transaksi.")
                txtDtlTrans.Focus()
                txtDtlTrans.SelectAll()
                Return False
            End If

            If txtDok.Text.Trim = "" Then
                SHOW_WARNING("Pilih Dokumen Transaksi.")
                txtDok.Focus()
                txtDok.SelectAll()
                Return False
            End If

            If (txtDok.Text = "6" Or txtDok.Text = "7") And txtDokC.Text.Trim = "" Then
                SHOW_WARNING("Pilih Dokumen Batal/Pengganti.")
                txtDokC.Focus()
                txtDokC.SelectAll()
                Return False
            End If

            If txtNamaWP.Text.Trim = "" Then
                SHOW_WARNING("Lawan Transaksi tidak terdaftar.")
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If

            ' A visible txtDok1 means the four-part number is in use. The year part is completed
            ' with the century digits of the reporting year. For a 2014 report, "15" gives 2015
            ' and is rejected unless the code is 7, "12" gives a gap of 2 and is rejected, and
            ' "13" or "14" pass. An all-zero serial is rejected.
            If txtDok1.Visible Then
                Dim thnMasa_ = lbThMasa.Text
                Dim thnMasa2_ = Mid(thnMasa_, 1, 2)
                If txtDok1.Text.Trim = "" Or txtDok2.Text.Trim = "" Or txtDok3.Text.Trim = "" Then
                    SHOW_WARNING("Nomor Dokumen salah.")
                    txtDok1.Focus()
                    txtDok1.SelectAll()
                    Return False
                ElseIf Double.Parse(thnMasa2_ + txtDok2.Text) > Double.Parse(thnMasa_) Then
                    If Not txtDok.Text = "7" Then
                        SHOW_WARNING("Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan.")
                        txtDok2.Focus()
                        txtDok2.SelectAll()
                        Return False
                    End If
                ElseIf Double.Parse(thnMasa_) - Double.Parse(thnMasa2_ + txtDok2.Text) > 1 Then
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
            Else
                ' The single-field number may be left empty only for transaction type 3 or
                ' document code 3.
                If txtDokLain.Text.Trim = "" And Not txtJnsTrans.Text = "3" And Not txtDok.Text = "3" Then
                    SHOW_WARNING("Nomor Dokumen tidak boleh kosong.")
                    txtDokLain.Focus()
                    txtDokLain.SelectAll()
                    Return False
                End If
            End If

            ' Only enabled date pickers are checked, and type 3 skips date checks entirely.
            ' validasiTglPM returns False on a bad date and leaves the message to show in errmsg.
            If dtDok.Enabled And Not txtJnsTrans.Text = "3" Then
                If Not fk.validasiTglPM(errmsg, dtDok.Text.Trim, "Dokumen", txtJnsTrans.Text, txtDtlTrans.Text, txtDok.Text, _
                                        MONTH_TO_INT(lbBln1.Text, "short"), MONTH_TO_INT(lbBln2.Text, "short"), lbThMasa.Text) Then
                    SHOW_WARNING(errmsg)
                    dtDok.Focus()
                    Return False
                End If
            End If

            If dtSSP.Enabled And Not txtJnsTrans.Text = "3" Then
                If Not fk.validasiTglPM(errmsg, dtSSP.Text.Trim, "SSP", txtJnsTrans.Text, txtDtlTrans.Text, txtDok.Text, _
                                        MONTH_TO_INT(lbBln1.Text, "short"), MONTH_TO_INT(lbBln2.Text, "short"), lbThMasa.Text) Then
                    SHOW_WARNING(errmsg)
                    dtSSP.Focus()
                    Return False
                End If
            End If

            ' For codes 4 and 7 the entered number must differ from the replaced one. Focus goes
            ' to the four-part replaced field when the replacement code is 1, otherwise to the
            ' single field.
            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                If noDok = noDokC Then
                    SHOW_WARNING("Nomor Dokumen Pengganti tidak boleh sama dengan Dokumen Yang Diganti.")
                    If txtDokC.Text = "1" Then
                        dokC0.Focus()
                        dokC0.SelectAll()
                    Else
                        txtFGantiDok.Focus()
                        txtFGantiDok.SelectAll()
                    End If
                    Return False
                Else
                    ' Slots 0 to 3 carry the period and revision. Slot 4 is read back afterwards
                    ' as idPengganti. Because VB's And evaluates every operand, noDokPMExist runs
                    ' here for both codes 4 and 7 whatever the other conditions are.
                    param(0) = MONTH_TO_INT(lbBln1.Text, "short")
                    param(1) = MONTH_TO_INT(lbBln2.Text, "short")
                    param(2) = lbThMasa.Text
                    param(3) = lbRev.Text
                    If txtDok.Text = "7" And txtDokC.Text = "1" And Double.Parse(lbRev.Text) > 0 _
                       And Not fk.noDokPMExist(param, noDokC, True, Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", ""), True, txtJnsTrans.Text, True) Then
                        ' The "not registered" rejection applies only when the replaced number's
                        ' two-digit year part is 11 or more.
                        If Double.Parse(dokC2.Text) >= 11 Then
                            SHOW_WARNING("Nomor Dokumen yang diganti tidak terdaftar.")
                            dokC0.Focus()
                            dokC0.SelectAll()
                            Return False
                        End If
                    End If
                    idPengganti = param(4)

                    ' AndAlso short-circuits, so getValNR is called only for code 4 with
                    ' replacement code 1. It receives the entered amounts and, in edit mode, the
                    ' stored ones. The same year-part gate of 11 or more decides whether its
                    ' failure blocks the save.
                    If txtDok.Text = "4" AndAlso txtDokC.Text = "1" _
                       AndAlso Not fk.getValNR(errmsg, noDokC, "PM", txtJnsTrans.Text, _
                                           Double.Parse(PENGHILANG_TITIK(txtDPP.Text)), Double.Parse(PENGHILANG_TITIK(txtPPN.Text)), Double.Parse(PENGHILANG_TITIK(txtPPnBM.Text)), _
                                           Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", ""), editMode, dppEdit, ppnEdit, ppnbmEdit) Then
                        If Double.Parse(dokC2.Text) >= 11 Then
                            SHOW_WARNING(errmsg)
                            dokC0.Focus()
                            dokC0.SelectAll()
                            Return False
                        End If
                    End If
                End If
            End If

            ' The period is written again before the duplicate check, whose message then reports
            ' param(0) and param(2) back to the user.
            param(0) = MONTH_TO_INT(lbBln1.Text, "short")
            param(1) = MONTH_TO_INT(lbBln2.Text, "short")
            param(2) = lbThMasa.Text
            param(3) = lbRev.Text

            ' The duplicate check applies only to four-part numbers, although And still calls
            ' noDokPMExist in every case. The last argument is True when an edit keeps the loaded
            ' number, so the row does not collide with itself.
            If isFPS And fk.noDokPMExist(param, noDok, True, Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", ""), IIf(txtDok.Text = "7", True, False), txtJnsTrans.Text, editMode And (noDok = noDokAwal)) Then
                SHOW_WARNING("Nomor Dokumen sudah pernah direkam pada masa " & INT_TO_MONTH(param(0), "short") & "-" & param(2) & " Pembetulan " & param(3) & ".")
                txtDok3.Focus()
                txtDok3.SelectAll()
                Return False
            End If

            ' And binds tighter than Or, so this reads as (code not 6 and DPP "0") or DPP blank or
            ' DPP "(0)". Code 6, whose DPP is forced to "0", therefore passes the first part.
            If txtDok.Text <> "6" And txtDPP.Text.Trim = "0" Or txtDPP.Text.Trim = "" Or txtDPP.Text.Trim = "(0)" Then
                SHOW_WARNING("DPP tidak boleh kosong / nol.")
                txtDPP.Focus()
                txtDPP.SelectAll()
                Return False
            End If
            If txtPPN.Text.Trim = "" Then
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

            ' Only for new entries outside type 3, and only when PPN is below floor(DPP × rate /
            ' 100). For example, with a rate of 10, a DPP of 1,000,000 expects 100,000. A PPN of
            ' 80,000 prompts about the 20,000 remainder. OK keeps the original DPP and rewrites
            ' DPP to PPN × 100 / rate, here 800,000, then flags a split. Cancel aborts the save.
            If Not editMode And Not txtJnsTrans.Text = "3" _
               And Double.Parse(PENGHILANG_TITIK(txtPPN.Text)) < Double.Parse(PENGHILANG_TITIK(FORMAT_RUPIAH(Math.Floor(Double.Parse(PENGHILANG_TITIK(txtDPP.Text)) * V_TARIF_PPN / 100)))) Then
                Dim selSis As Double = Double.Parse(PENGHILANG_TITIK(txtDPP.Text)) * V_TARIF_PPN / 100 - Double.Parse(PENGHILANG_TITIK(txtPPN.Text))
                Dim tanyaSisa As String = "Apakah sisa PPN Pajak Masukan sebesar Rp. " + FORMAT_RUPIAH(selSis.ToString) + " akan dimasukan ke Formulir B3 ?"
                Dim yaTidak As Integer = MessageBox.Show(tanyaSisa, "Konfirmasi", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If yaTidak = System.Windows.Forms.DialogResult.Cancel Then
                    Return False
                ElseIf yaTidak = System.Windows.Forms.DialogResult.OK Then
                    inpDPPAwalSplit = Double.Parse(PENGHILANG_TITIK(txtDPP.Text))
                    txtDPP.Text = Double.Parse(PENGHILANG_TITIK(txtPPN.Text)) * 100 / V_TARIF_PPN
                    inpSplitB2B3 = True
                Else
                    inpSplitB2B3 = False
                    inpDPPAwalSplit = 0
                End If
            End If

            Return True

        Catch ex As Exception
            onError("Failed (validating). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("Failed (validating). Message : " + ex.Message, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds the INSERT. Codes 4, 6 and 7 add jns_dok2. Codes 4 and 7 also add jns_dok_pengganti
    ''' (2 when the single replaced field is visible, else 0). Code 7 in a revision above 0 also
    ''' adds id_edit. Code 2 adds tgl_dok2 from dtDok. With splitB2B3, the row is written as
    ''' transaction type 3 with the remainder amounts.
    ''' </summary>
    Private Function sqlInsertPm(ByVal noDok As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                 ByVal ket As String, ByVal tin As String, ByVal nama As String, ByVal isTin As String, _
                                 ByVal idGanti As String, Optional ByVal splitB2B3 As Boolean = False) As String

        Dim insSQL As String

        Dim subFldSQL As String = ""
        Dim subValSQL As String = ""
        If txtDok.Text = "4" Or txtDok.Text = "6" Or txtDok.Text = "7" Then
            subFldSQL = ", jns_dok2"
            subValSQL = ", " + txtDokC.Text
            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                subFldSQL += ", jns_dok_pengganti"
                subValSQL = subValSQL & ", " & IIf(txtFGantiDok.Visible, "2", "0")
                If txtDok.Text = "7" And Double.Parse(lbRev.Text) > 0 And Not idGanti Is Nothing Then
                    subFldSQL += ", id_edit"
                    subValSQL = subValSQL + ", " + idGanti
                End If
            End If
        ElseIf txtDok.Text = "2" Then
            subFldSQL = ", tgl_dok2"
            subValSQL = ", '" + dtDok.Text + "'"
        End If

        Dim dpp, ppn As Double

        ' Worked split: original DPP 1,000,000, entered PPN 80,000, rate 10. The remainder PPN is
        ' 100,000 − 80,000 = 20,000 and its DPP is 200,000, which together with the first row's
        ' 800,000 gives back the original DPP.
        If splitB2B3 Then
            ppn = inpDPPAwalSplit * V_TARIF_PPN / 100 - Double.Parse(PENGHILANG_TITIK(txtPPN.Text))
            dpp = Double.Parse(ppn * 100 / V_TARIF_PPN)
        Else
            ppn = Double.Parse(PENGHILANG_TITIK(txtPPN.Text))
            dpp = Double.Parse(PENGHILANG_TITIK(txtDPP.Text))
        End If

        ' dpp and ppn are written with the invariant culture so the decimal separator is ".". Both
        ' timestamps use dd/MM/yyyy HH:mm:ss, the creating and updating user is V_U_NAME_LOGIN,
        ' and fg_posting starts at 0.
        insSQL = "INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp, nama, no_dok, " _
               & "tgl_dok, dpp, ppn, ppnbm, ket, date_created, user_created, date_update, user_update, npwp_or_tin, fg_posting" _
               & subFldSQL _
               & ") VALUES (" _
               & MONTH_TO_INT(lbBln1.Text, "short") & ", " _
               & MONTH_TO_INT(lbBln2.Text, "short") & ", " _
               & lbThMasa.Text & ", " _
               & lbRev.Text & ", '" _
               & "PM', " _
               & IIf(Not splitB2B3, txtJnsTrans.Text, "3") & ", " _
               & dtlTrx & ", " _
               & dok & ", '" _
               & tin.Trim & "', '" _
               & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " _
               & "'" & ADD_QUOTE_ON_SQL(getNoDok()).ToUpper & "', '" _
               & tglDok & "', " _
               & dpp.ToString(Globalization.CultureInfo.InvariantCulture) & ", " _
               & ppn.ToString(Globalization.CultureInfo.InvariantCulture) & ", " _
               & PENGHILANG_TITIK(txtPPnBM.Text) & ", '" _
               & ADD_QUOTE_ON_SQL(ket).ToUpper & "', " _
               & "'" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', '" _
               & V_U_NAME_LOGIN & "', '" _
               & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " _
               & "'" & V_U_NAME_LOGIN & "', " _
               & isTin & ", " _
               & "0" & subValSQL & ")"

        Return insSQL

    End Function

    ''' <summary>
    ''' Builds the UPDATE with the same optional-column rules as the INSERT. The period, revision
    ''' and jns_trans are left unchanged, amounts are copied from the boxes after PENGHILANG_TITIK,
    ''' and fg_posting is reset to 0.
    ''' </summary>
    Private Function sqlUpdatePm(ByVal idTrx As String, ByVal dtlTrx As String, ByVal dok As String, ByVal tglDok As String, _
                                 ByVal ket As String, ByVal tin As String, ByVal nama As String, ByVal isTin As String, _
                                 ByVal idGanti As String) As String

        Dim updSQL As String

        Dim subSQL As String = ""
        If txtDok.Text = "4" Or txtDok.Text = "6" Or txtDok.Text = "7" Then
            subSQL = ", jns_dok2 = " + txtDokC.Text
            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                subSQL = subSQL & ", jns_dok_pengganti = " & IIf(txtFGantiDok.Visible, "2", "0")
                If txtDok.Text = "7" And Double.Parse(lbRev.Text) > 0 And Not idGanti Is Nothing Then
                    subSQL += ", id_edit = " + idGanti
                End If
            End If
        ElseIf txtDok.Text = "2" Then
            subSQL = ", tgl_dok2 = '" + dtDok.Text + "'"
        End If

        updSQL = "UPDATE trx_bukti_potong tx SET " _
               & " id_trans = " & txtJnsTrans.Text & ", " _
               & "id_trans_dtl = " & dtlTrx & ", " _
               & "jns_dok = " & dok & ", " _
               & " npwp = '" & tin.Trim & "', " _
               & "nama = '" & ADD_QUOTE_ON_SQL(nama.Trim).ToUpper & "', " _
               & "no_dok = '" & ADD_QUOTE_ON_SQL(getNoDok()).ToUpper & "', " _
               & " tgl_dok = '" & tglDok & "', " _
               & "dpp = " & PENGHILANG_TITIK(txtDPP.Text) & ", " _
               & "ppn = " & PENGHILANG_TITIK(txtPPN.Text) & ", " _
               & " ppnbm = " & PENGHILANG_TITIK(txtPPnBM.Text) & ", " _
               & "ket = '" & ADD_QUOTE_ON_SQL(ket).ToUpper & "', " _
               & "date_update = '" & Date.Now.ToString("dd/MM/yyyy HH:mm:ss") & "', " _
               & " user_update = '" & V_U_NAME_LOGIN & "', " _
               & "npwp_or_tin = " & isTin & ", " _
               & "fg_posting = 0" & subSQL _
               & " WHERE tx.id = " & idTrx

        Return updSQL

    End Function

    ''' <summary>
    ''' Runs its statements one after another on V_CONN: the main INSERT or UPDATE, the code 7
    ''' update of the replaced row, the fg_aktif reset when an edit leaves code 7, and the split
    ''' INSERT. It then asks whether to continue or closes. An exception part-way leaves the
    ''' statements already executed in place.
    ''' </summary>
    Private Sub inpPm(ByVal noDok As String, ByVal noDokC As String)

        Try
            Dim inpCmd As New OleDb.OleDbCommand
            inpCmd.Connection = V_CONN

            Dim dtlTrx, dok As String, tgl_dok As String, ket As String, nama_wp As String, _
                tin_wp As String
            dtlTrx = txtDtlTrans.Text
            dok = txtDok.Text

            ' Codes 2 and 3 take their main date from dtSSP, matching where initEditForm reads it
            ' back.
            tgl_dok = If(txtDok.Text = "3" Or txtDok.Text = "2", dtSSP.Text, dtDok.Text)

            ket = ""
            ' For type 1, ket records the detail list position as BKP, BKP TB or JKP. For codes 4
            ' and 7 it is then replaced by the replaced number.
            If txtJnsTrans.Text = "1" Then
                Select Case cbDtlTrans.SelectedIndex
                    Case 0
                        ket = "BKP"
                    Case 1
                        ket = "BKP TB"
                    Case 2
                        ket = "JKP"
                End Select
            End If

            nama_wp = txtNamaWP.Text

            Dim isTIN As String

            ' Codes 2 and 3 store no NPWP and mark npwp_or_tin as 1. Every other code stores the
            ' digits-only NPWP with 0.
            If (CDbl(txtDok.Text) = 2 Or CDbl(txtDok.Text) = 3) Then
                tin_wp = ""
                isTIN = "1"
            Else
                tin_wp = Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim
                isTIN = "0"
            End If

            If txtDok.Text = "4" Or txtDok.Text = "7" Then
                ket = noDokC
            End If

            Dim SQL As String = ""
            If editMode Then
                SQL = sqlUpdatePm(idFK, dtlTrx, dok, tgl_dok, ket, tin_wp, nama_wp, isTIN, idPengganti)
            Else
                SQL = sqlInsertPm(noDok, dtlTrx, dok, tgl_dok, ket, tin_wp, nama_wp, isTIN, idPengganti)
            End If

            inpCmd.CommandText = SQL
            Dim cid As Integer = inpCmd.ExecuteNonQuery
            ' Set right after the main statement, so the dialog reports Yes even if a later
            ' statement fails.
            successInputEdit = True

            ' After a code 7 save, the row identified by idPengganti has its amounts zeroed,
            ' fg_aktif set to 1 and posting reset.
            If txtDok.Text = "7" And Not idPengganti Is Nothing Then
                SQL = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1, fg_posting = 0 WHERE id=" + idPengganti
                inpCmd.CommandText = SQL
                inpCmd.ExecuteNonQuery()
            End If

            ' When an edit in a revision changes the code away from 7, the previously replaced row
            ' gets fg_aktif 0 again.
            If editMode And dokEditAwal <> txtDok.Text And Double.Parse(lbRev.Text) > 0 _
               And dokEditAwal = "7" And Not idPengganti Is Nothing Then
                SQL = "UPDATE trx_bukti_potong SET fg_aktif=0 WHERE id=" + idPengganti
                inpCmd.CommandText = SQL
                inpCmd.ExecuteNonQuery()
            End If

            ' Adds the split remainder row for new entries only. For type 1 its detail is forced
            ' to "1". The flag is cleared afterwards in every case so the next entry starts
            ' unsplit.
            If inpSplitB2B3 And Not editMode Then
                If txtJnsTrans.Text = "1" Then dtlTrx = "1"
                SQL = sqlInsertPm(noDok, dtlTrx, dok, tgl_dok, ket, tin_wp, nama_wp, isTIN, idPengganti, True)
                inpCmd.CommandText = SQL
                cid = inpCmd.ExecuteNonQuery
            End If
            inpSplitB2B3 = False

            ' After a new entry the user may continue. emptyForm(True) keeps the partner, dates
            ' and number prefix. An edit always closes the form after saving.
            If Not editMode Then
                If MessageBox.Show("Data berhasil disimpan." & vbCrLf & vbCrLf & "Input lagi ?", "Informasi", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Call emptyForm(True)
                Else
                    Me.Close()
                End If
            Else
                MessageBox.Show("Data berhasil disimpan.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.Close()
            End If

        Catch ex As Exception
            onError("DB command failed (save_pm). Message : " + ex.Message, "err")
            INSERT_LOG_TRACE("DB command failed (save_pm). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Removes the display formatting on entry so the raw number can be edited. txtDPP_Leave
    ''' formats it again.
    ''' </summary>
    Private Sub txtDPP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Enter
        txtDPP.Text = PENGHILANG_TITIK(txtDPP.Text)
        txtDPP.SelectAll()
    End Sub

    Private Sub txtDPP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDPP.KeyPress

        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Return) Then
            txtPPN.Focus()
            txtPPN.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' When the text is numeric, a positive DPP under code 4 is wrapped in parentheses, and PPN is
    ''' recalculated as floor(DPP × rate / 100). For example, with rate 10 a DPP of 1,234,567 gives
    ''' 123,456, and a DPP of 0 gives 0. Any PPN typed earlier is overwritten.
    ''' </summary>
    Private Sub txtDPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDPP.Leave

        Try
            If IsNumeric(txtDPP.Text) Then
                If txtDok.Text = "4" And CDbl(txtDPP.Text) > 0 Then
                    txtDPP.Text = "(" + txtDPP.Text + ")"
                End If
                If CDbl(txtDPP.Text) = 0 Then
                    txtPPN.Text = 0
                Else
                    txtPPN.Text = FORMAT_RUPIAH(Math.Floor(CDbl(txtDPP.Text) * V_TARIF_PPN / 100))
                End If
            End If
            txtDPP.Text = FORMAT_RUPIAH(txtDPP.Text)

        Catch ex As Exception
            onError("Failed (math_ppn). Message : " + ex.Message, "err")
        End Try

    End Sub

    ''' <summary>
    ''' A blank PPN becomes 0. Under code 4 a positive value is formatted and then wrapped in
    ''' parentheses.
    ''' </summary>
    Private Sub txtPPN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPN.Leave
        If txtPPN.Text.Trim = "" Then
            txtPPN.Text = "0"
        End If

        If txtDok.Text = "4" And CDbl(txtPPN.Text) > 0 Then
            txtPPN.Text = "(" + FORMAT_RUPIAH(txtPPN.Text) + ")"
        Else
            txtPPN.Text = FORMAT_RUPIAH(txtPPN.Text)
        End If
    End Sub

    Private Sub txtPPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPN.KeyPress

        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Return) Then
            txtPPnBM.Focus()
            txtPPnBM.SelectAll()
        End If

    End Sub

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

    Private Sub txtPPnBM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Enter
        txtPPnBM.Text = PENGHILANG_TITIK(txtPPnBM.Text)
        txtPPnBM.SelectAll()
    End Sub

    ''' <summary>
    ''' Same rule as for PPN: blank becomes 0, and under code 4 a positive value is shown in
    ''' parentheses.
    ''' </summary>
    Private Sub txtPPnBM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPnBM.Leave
        If txtPPnBM.Text.Trim = "" Then
            txtPPnBM.Text = "0"
        End If

        If txtDok.Text = "4" And CDbl(txtPPnBM.Text) > 0 Then
            txtPPnBM.Text = "(" + FORMAT_RUPIAH(txtPPnBM.Text) + ")"
        Else
            txtPPnBM.Text = FORMAT_RUPIAH(txtPPnBM.Text)
        End If
    End Sub

    Private Sub txtPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPPnBM.KeyPress

        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Return) Then
            btnSimpan.Focus()
        End If

    End Sub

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

    Private Sub txtDok2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Click
        txtDok2.SelectAll()
    End Sub

    Private Sub txtDok3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Click
        txtDok3.SelectAll()
    End Sub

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
    ''' Pads the serial to eight digits, for example "123" becomes "00000123". For code 7 in the
    ''' tested later periods, the own number is copied into the replaced parts with the prefix's
    ''' first two digits plus "0" (so "011" becomes "010"), and the amounts of the replaced record
    ''' are then loaded.
    ''' </summary>
    Private Sub txtDok3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok3.Leave
        txtDok3.Text = txtDok3.Text.PadLeft(8, "0")
        If ((MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) _
            Or CInt(lbThMasa.Text) > 2013) And txtDok.Text = "7" Then
            dokC0.Text = Mid(txtDok0.Text, 1, 2).PadRight(3, "0")
            dokC1.Text = txtDok1.Text
            dokC2.Text = txtDok2.Text
            dokC3.Text = txtDok3.Text
            Call getDppRefPengganti()
        End If
    End Sub

    Private Sub txtDok2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok2.Leave
        txtDok2.Text = txtDok2.Text.PadLeft(2, "0")
    End Sub

    ''' <summary>
    ''' Pads only when the field is editable, so a locked value is left exactly as set.
    ''' </summary>
    Private Sub txtDok1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDok1.Leave
        If Not txtDok1.ReadOnly Then
            txtDok1.Text = txtDok1.Text.PadLeft(3, "0")
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to the name when it is typed by hand. Otherwise the name comes from the lookup,
    ''' and focus skips to whichever document-number field is visible.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            If txtNamaWP.ReadOnly Then
                If txtDokLain.Visible Then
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

    Private Sub txtDok1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok1.KeyPress

        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Return) Then
            txtDok2.Focus()
            txtDok2.SelectAll()
        End If
    End Sub

    Private Sub txtDok2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok2.KeyPress

        NUMBER_ONLY(e, False)

        If e.KeyChar = ChrW(Keys.Return) Then
            txtDok3.Focus()
            txtDok3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the first control that can take input: the four-part replaced number, then
    ''' the single replaced field, then dtDok, and otherwise dtSSP.
    ''' </summary>
    Private Sub txtDok3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDok3.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Return) Then
            If dokC0.Enabled And dokC0.Visible Then
                dokC0.Focus()
                dokC0.Select()
            ElseIf txtFGantiDok.Enabled And txtFGantiDok.Visible Then
                txtFGantiDok.Focus()
                txtFGantiDok.Select()
            ElseIf dtDok.Enabled Then
                dtDok.Focus()
                dtDok.Select()
            Else
                dtSSP.Focus()
                dtSSP.Select()
            End If
        End If
    End Sub

    Private Sub txtDokLain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokLain.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If dokC0.Enabled And dokC0.Visible Then
                dokC0.Focus()
                dokC0.Select()
            ElseIf txtFGantiDok.Enabled And txtFGantiDok.Visible Then
                txtFGantiDok.Focus()
                txtFGantiDok.Select()
            ElseIf dtDok.Enabled Then
                dtDok.Focus()
                dtDok.Select()
            Else
                dtSSP.Focus()
                dtSSP.Select()
            End If
        End If
    End Sub

    Private Sub txtFGantiDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFGantiDok.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            dtDok.Focus()
            dtDok.Select()
        End If
    End Sub

    Private Sub dtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDok.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If dtSSP.Enabled Then
                dtSSP.Focus()
                dtSSP.Select()
            Else
                txtDPP.Focus()
                txtDPP.Select()
            End If
        End If
    End Sub

    Private Sub dtSSP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtSSP.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            txtDPP.Focus()
            txtDPP.Select()
        End If
    End Sub

    Private Sub txtNamaWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamaWP.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If txtDokLain.Visible Then
                txtDokLain.Focus()
                txtDokLain.SelectAll()
            Else
                txtDok1.Focus()
                txtDok1.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on a combo box moves on only when an item is selected.
    ''' </summary>
    Private Sub cbJnsTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsTrans.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If Not cbJnsTrans.SelectedIndex = -1 Then
                txtDtlTrans.Focus()
                txtDtlTrans.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbDtlTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDtlTrans.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If Not cbDtlTrans.SelectedIndex = -1 Then
                txtDok.Focus()
                txtDok.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDok.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If Not cbDok.SelectedIndex = -1 Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub cbDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDokC.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            If Not cbDokC.SelectedIndex = -1 Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            End If
        End If
    End Sub

    Private Sub dokC0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Click
        dokC0.SelectAll()
    End Sub
    Private Sub dokC0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC0.Enter
        dokC0.SelectAll()
    End Sub
    Private Sub dokC0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokC0.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Return) Then
            dokC1.Focus()
            dokC1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' The replaced-number parts are padded to 3, 3, 2 and 8 digits, the same widths getNoDok uses,
    ''' so the built number and the lookups match.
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
        If e.KeyChar = ChrW(Keys.Return) Then
            dokC2.Focus()
            dokC2.SelectAll()
        End If
    End Sub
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
        If e.KeyChar = ChrW(Keys.Return) Then
            dokC3.Focus()
            dokC3.SelectAll()
        End If
    End Sub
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
        If e.KeyChar = ChrW(Keys.Return) Then
            dtDok.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the last replaced-number part is complete, the amounts of the replaced record are
    ''' fetched.
    ''' </summary>
    Private Sub dokC3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dokC3.Leave
        dokC3.Text = dokC3.Text.PadLeft(8, "0")
        Call getDppRefPengganti()
    End Sub

    Private Sub txtFGantiDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFGantiDok.Leave
        Call getDppRefPengganti()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim comm As New common
        comm.openHelp("")
    End Sub

    ''' <summary>
    ''' Finds an existing PM record of type 2 or 3 with the replaced number and the same digits-only
    ''' NPWP, limited to the current period and revision for code 7. The first match's amounts are
    ''' copied in, wrapped in parentheses for code 4. With no match, an info message is shown and
    ''' the amounts are set to 0.
    ''' </summary>
    Private Sub getDppRefPengganti()
        Dim cmd As OleDb.OleDbCommand, rdr As OleDb.OleDbDataReader, sql As String, _
            closeBracket As String, openBracket As String
        Dim docSearch As String()

        Try
            If CDbl(txtDok.Text) = 4 Then
                openBracket = "("
                closeBracket = ")"
            Else
                openBracket = ""
                closeBracket = ""
            End If


            sql = "SELECT dpp, ppn, ppnbm, id FROM trx_bukti_potong WHERE jns_trans = 'PM' AND (id_trans = 2 OR id_trans = 3)"

            ' A single-field number must match no_dok exactly and excludes code 1 rows. A
            ' four-part number such as "010.000-14.00000001" splits at "." into
            ' "010","000-14","00000001", and characters 4 to 19 are compared with
            ' ".000-14.00000001", so the first three characters may differ.
            If Not isFaktur() Then
                sql += " AND no_dok = '" + ADD_QUOTE_ON_SQL(getNoDok(True)) + "'"
                sql += " AND jns_dok <> 1 "
            Else
                docSearch = Split(ADD_QUOTE_ON_SQL(getNoDok(True)), ".")
                sql += " AND MID(no_dok,4,16) = " + "'." + docSearch(1) + "." + docSearch(2) + "' "
            End If

            sql += " AND npwp='" + ADD_QUOTE_ON_SQL(Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", "")) + "'"

            If txtDok.Text = "7" Then
                sql += " AND masa_bln1 = " & MONTH_TO_INT(lbBln1.Text, "short") & " AND masa_bln2 = " & MONTH_TO_INT(lbBln2.Text, "short") _
                    & " AND masa_thn = " & lbThMasa.Text & " AND rev = " & lbRev.Text & " "
            End If

            cmd = New OleDb.OleDbCommand(sql, V_CONN)
            rdr = cmd.ExecuteReader

            If rdr.HasRows Then
                rdr.Read()

                txtDPP.Text = openBracket + FORMAT_RUPIAH(rdr.Item("dpp")) + closeBracket
                txtPPN.Text = openBracket + FORMAT_RUPIAH(rdr.Item("ppn")) + closeBracket
                txtPPnBM.Text = openBracket + FORMAT_RUPIAH(rdr.Item("ppnbm")) + closeBracket

            Else
                SHOW_INFO("Faktur Pengganti / Faktur yang Diretur Tidak Ditemukan.")
                txtDPP.Text = 0
                txtPPN.Text = 0
                txtPPnBM.Text = 0
                dtDok.Focus()
                dtDok.Select()
            End If
            rdr.Close()

        Catch ex As Exception
            SHOW_ERROR("Failed (get_ref_pengganti). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_ref_pengganti). Message : " + ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' For code 7 in the tested later periods, the single number is copied as the replaced number
    ''' and its record's amounts are loaded.
    ''' </summary>
    Private Sub txtDokLain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokLain.Leave
        If ((MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013) _
            Or CInt(lbThMasa.Text) > 2013) And txtDok.Text = "7" Then
            txtFGantiDok.Text = txtDokLain.Text
            Call getDppRefPengganti()
        End If
    End Sub
End Class

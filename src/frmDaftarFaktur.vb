''' <summary>
''' Lists rows of trx_bukti_potong for one jnsFktr value ("PK" or otherwise), tax period, year and
''' revision in a paged grid, and lets the user add, edit, delete and post them. On load it fills
''' the profile labels, fills the two filter combos from reference tables, sets the period to the
''' current month and year, and then calls getFaktur. Every later refresh goes through getFaktur,
''' and filterFaktur builds an extra WHERE fragment and hands it to getFaktur. The checkbox in
''' column 0 drives selection: btnEditDeleteEnable counts checked rows and copies the single checked
''' row's id and lock flag into idFktrEdit and fgLockedEdit. hasPosting turns False after a
''' successful add or edit, and askNotPosting offers to run posting before the form closes.
''' </summary>
Public Class frmDaftarFaktur
    ''' <summary>
    ''' Id from grid column 12 of the one checked row, passed to the edit dialog; reset to "-1" when
    ''' no row or several rows are checked.
    ''' </summary>
    Dim idFktrEdit As String = "-1"
    ''' <summary>
    ''' Lock flag from grid column 13 of the one checked row; the value "1" makes btUbah refuse to
    ''' open the editor.
    ''' </summary>
    Dim fgLockedEdit As String = "-1"
    ''' <summary>
    ''' Set through Show(param); "PK" picks the PK titles, the id_trans set (4, 5) and the PK
    ''' reference table, and any other value takes the other branch. It is also concatenated into
    ''' table names and WHERE values in the SQL.
    ''' </summary>
    Public jnsFktr As String
    ''' <summary>
    ''' Goes False when an add or edit dialog returns Yes, and becomes True again after posting
    ''' returns Yes or the user declines reposting.
    ''' </summary>
    Public hasPosting As Boolean = True
    ''' <summary>
    ''' Filled ByRef by common.getInfo; getInfo then reads indices 0 to 4 from it.
    ''' </summary>
    Dim dtProfil(0) As String
    ''' <summary>
    ''' Page count computed by getFaktur and used as the upper bound by the next-page and last-page
    ''' buttons.
    ''' </summary>
    Dim totalHalaman As Integer

    ''' <summary>
    ''' The kind is stored before the base Show runs, because Load runs inside Show and already
    ''' reads jnsFktr.
    ''' </summary>
    Public Overloads Sub Show(ByVal param As String)
        jnsFktr = param
        Me.Show()
    End Sub

    ''' <summary>
    ''' Runs after the form has closed, so the reposting prompt still appears when the window is
    ''' closed without btKeluar.
    ''' </summary>
    Private Sub frmDaftarFaktur_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        askNotPosting()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The combos must be filled before defaultValue sets their SelectedIndex to 0, and the period
    ''' must be set before getFaktur reads it. If getInfo fails, onError disables the inputs and
    ''' nothing is loaded.
    ''' </summary>
    Private Sub frmDaftarFaktur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim errMsg As String = ""

        If jnsFktr = "PK" Then
            Me.Text = "Daftar Faktur Pajak Keluaran"
            lbJudul.Text = "Daftar Faktur Pajak Keluaran"
            dg.Columns(2).HeaderText = "Nama Pembeli / Penerima"
        Else
            Me.Text = "Daftar Faktur Pajak Masukan"
            lbJudul.Text = "Daftar Faktur Pajak Masukan"
            dg.Columns(2).HeaderText = "Nama Penjual / Pemberi"
        End If

        If getInfo(errMsg) = False Then
            Call onError(errMsg, "err")
        Else
            Call getJnsTrans()
            Call getJnsDok()
            Call defaultValue()
            Call getFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Disables the action buttons, the grid and the period inputs before showing the message.
    ''' startButton later re-enables only some buttons, so the grid and the period inputs stay off
    ''' after an error. kind "info" or "warn" picks those boxes; any other value shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        Call disableButton()
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    ''' <summary>
    ''' Passing True lets askNotPosting close the form even when nothing is waiting to be posted.
    ''' </summary>
    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        askNotPosting(True)
    End Sub
    ''' <summary>
    ''' With pending changes, Yes opens posting and closes only if posting returns Yes, No drops the
    ''' changes flag and closes, and Cancel keeps the form open. Setting hasPosting before Me.Close
    ''' stops the FormClosed handler from asking a second time.
    ''' </summary>
    Private Sub askNotPosting(Optional ByVal onClickButton As Boolean = False)
        If hasPosting = False Then
            Dim rslt As Integer = MessageBox.Show("Ada perubahan data." + vbNewLine + "Apakah Anda akan lakukan Posting ulang ?", _
                                                "Perhatian", _
                                                MessageBoxButtons.YesNoCancel, _
                                                MessageBoxIcon.Question, _
                                                MessageBoxDefaultButton.Button1)
            If rslt = Windows.Forms.DialogResult.Yes Then
                If tampilkanPosting() = Windows.Forms.DialogResult.Yes Then
                    hasPosting = True
                    Me.Close()
                End If
            ElseIf rslt = Windows.Forms.DialogResult.No Then
                hasPosting = True
                Me.Close()
            End If
        ElseIf onClickButton = True Then
            Me.Close()
        End If
    End Sub

    Private Sub btPosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPosting.Click
        If tampilkanPosting() = Windows.Forms.DialogResult.Yes Then hasPosting = True
    End Sub
    ''' <summary>
    ''' Passes the zero-based period indices and the raw year and revision text to frmPosting. The
    ''' dialog is disposed explicitly because a form shown with ShowDialog is not disposed when it
    ''' closes.
    ''' </summary>
    Private Function tampilkanPosting() As Integer
        Dim frmPosting As New frmPosting
        Dim rslt As Integer = frmPosting.ShowDialog(cbMsPjk1.SelectedIndex, cbMsPjk2.SelectedIndex, txtThPjk.Text, txtRev.Text)

        frmPosting.Dispose()
        frmPosting = Nothing

        Return rslt
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the field at fault. A year
    ''' shorter than four characters is rejected before Double.Parse runs. Non-numeric text makes
    ''' Double.Parse throw, which lands in the Catch. A new record is blocked when faktur reports
    ''' records on a later revision.
    ''' </summary>
    Private Sub btBaru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBaru.Click
        Try
            Dim pk As New faktur
            Dim errMsg As String = ""

            If cbMsPjk1.SelectedIndex = -1 Then
                SHOW_WARNING("Silahkan pilih Masa Pajak 1.")
                cbMsPjk1.Focus()
                cbMsPjk1.SelectAll()
                Exit Sub
            ElseIf cbMsPjk2.SelectedIndex = -1 Then
                SHOW_WARNING("Silahkan pilih Masa Pajak 2.")
                cbMsPjk2.Focus()
                cbMsPjk2.SelectAll()
                Exit Sub
            ElseIf txtThPjk.Text.Trim = "" Or txtThPjk.Text.Length < 4 Then
                SHOW_WARNING("Silahkan isi Tahun Pajak.")
                txtThPjk.Focus()
                txtThPjk.SelectAll()
                Exit Sub
            ElseIf Double.Parse(txtThPjk.Text) < 2011 Then
                SHOW_WARNING("Tahun Pajak harus 2011 keatas.")
                txtThPjk.Focus()
                txtThPjk.SelectAll()
                Exit Sub
            ElseIf txtRev.Text.Trim = "" Then
                SHOW_WARNING("Silahkan isi Pembetulan.")
                txtRev.Focus()
                txtRev.SelectAll()
                Exit Sub
            ElseIf pk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, txtThPjk.Text, txtRev.Text) = True Then
                SHOW_WARNING("Sudah ada Faktur pada pembetulan selanjutnya.")
                txtRev.Focus()
                txtRev.SelectAll()
                Exit Sub
            End If

            Dim rslt As Integer
            ' A new record opens the dialog with month text, year, revision, edit flag False and
            ' id "-1".
            If jnsFktr = "PK" Then
                Dim frmInputFakturPk As New frmInputPk

                rslt = frmInputFakturPk.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, False, "-1")

                frmInputFakturPk.Dispose()
                frmInputFakturPk = Nothing
            Else
                Dim frmInputFakturPm As New frmInputPm

                rslt = frmInputFakturPm.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, False, "-1")

                frmInputFakturPm.Dispose()
                frmInputFakturPm = Nothing
            End If

            ' Only a Yes result marks the data as needing posting; the grid is reloaded whatever
            ' the result.
            If rslt = Windows.Forms.DialogResult.Yes Then hasPosting = False
            Call getFaktur()
        Catch ex As Exception
            Call onError("Failed (btn_new). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (btn_new). Message : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' btUbah is enabled only when exactly one row is checked, so idFktrEdit holds that row's id
    ''' here. A row whose flag is "1" only gets an info message.
    ''' </summary>
    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Try
            If fgLockedEdit = "1" Then
                SHOW_INFO("Faktur ini tidak bisa diubah.")
            Else
                Dim rslt As Integer

                If jnsFktr = "PK" Then
                    Dim frmEditFakturPk As New frmInputPk

                    rslt = frmEditFakturPk.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, True, idFktrEdit)

                    frmEditFakturPk.Dispose()
                    frmEditFakturPk = Nothing
                Else
                    Dim frmEditFakturPm As New frmInputPm

                    rslt = frmEditFakturPm.ShowDialog(cbMsPjk1.Text, cbMsPjk2.Text, txtThPjk.Text, txtRev.Text, True, idFktrEdit)

                    frmEditFakturPm.Dispose()
                    frmEditFakturPm = Nothing
                End If

                If rslt = Windows.Forms.DialogResult.Yes Then hasPosting = False
                Call getFaktur()
            End If
        Catch ex As Exception
            Call onError("Failed (btn_edit). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (btn_edit). Message : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' On success index 0 goes through FORMAT_NPWP into lbNPWP, 1 into lbAlamat, 2 into lbNmPKP, 3
    ''' into lbTelp and 4 into lbKLU. On failure every label shows "N/A", and the False result stops
    ''' Load from querying anything.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim cmn As New common

            If cmn.getInfo(errMsg, dtProfil) Then
                lbNPWP.Text = FORMAT_NPWP(dtProfil(0))
                lbAlamat.Text = dtProfil(1)
                lbNmPKP.Text = dtProfil(2)

                lbKLU.Text = dtProfil(4)
                lbTelp.Text = dtProfil(3)

                Return True
            Else
                lbNPWP.Text = "N/A"
                lbAlamat.Text = "N/A"
                lbNmPKP.Text = "N/A"

                lbKLU.Text = "N/A"
                lbTelp.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " + ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Items take the form "id - name", ordered by no_trans and preceded by "0 - Semua".
    ''' filterFaktur treats index 0 as no filter and reads the id from the text before the dash. An
    ''' empty result goes to onError, which disables the form.
    ''' </summary>
    Private Sub getJnsTrans()
        Try
            Dim sql As String = "SELECT id_transaksi, no_trans, nm_transaksi FROM ref_trans WHERE jns_trans = '" + jnsFktr.ToUpper + "' ORDER BY no_trans"
            Dim cmd As New OleDb.OleDbCommand(sql, V_CONN)
            Using rdr As OleDb.OleDbDataReader = cmd.ExecuteReader

            cbFJTrans.Items.Clear()
            If rdr.HasRows Then
                cbFJTrans.Items.Add("0 - Semua")
                While rdr.Read
                    cbFJTrans.Items.Add(rdr("id_transaksi") & " - " & rdr("nm_transaksi"))
                End While
                cbFJTrans.SelectedIndex = 0
            Else
                Call onError("Missing data on DB (get_trans).")
            End If
            End Using
        Catch ex As Exception
            Call onError("Failed (get_trans). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_trans). Message : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Joins map_trans_dok with ref_fktr_ plus the lowercase kind. GROUP BY keeps one item per
    ''' document when that document maps to several of the listed transactions.
    ''' </summary>
    Private Sub getJnsDok()
        Try
            Dim sql As String = "SELECT mp.id_dok, rf.nama_dokumen FROM map_trans_dok mp, ref_fktr_" + jnsFktr.ToLower + " rf" + _
                                " WHERE mp.id_trans IN " & IIf(jnsFktr = "PK", "(4, 5)", "(1, 2, 3)") & _
                                " AND id_dok = id " & _
                                " GROUP BY mp.id_dok, rf.nama_dokumen" & _
                                " ORDER BY id_dok"

            Dim cmd As New OleDb.OleDbCommand(sql, V_CONN)
            Using rdr As OleDb.OleDbDataReader = cmd.ExecuteReader

            cbFJDok.Items.Clear()
            If rdr.HasRows Then
                cbFJDok.Items.Add("0 - Semua")
                While rdr.Read
                    cbFJDok.Items.Add(rdr("id_dok") & " - " & rdr("nama_dokumen"))
                End While
                cbFJDok.SelectedIndex = 0
            Else
                Call onError("Missing data on DB (get_docs).")
            End If
            End Using
        Catch ex As Exception
            Call onError("Failed (get_docs). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_docs). Message : " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' filter is a SQL fragment that starts with " AND" and is appended after fg_aktif = 0. All
    ''' matching rows are fetched, and only the slice for the current page is copied into the grid.
    ''' </summary>
    Private Sub getFaktur(Optional ByVal filter As String = "")
        Dim sql As String = ""
        Dim endOfRow As Integer = 0
        Dim rowNo As Integer = 0

        Try
            ' Called first so edit and delete start disabled after every reload, matching the grid
            ' rows that are about to be cleared.
            Call startButton()
            ' Year and revision go into the SQL unquoted, so non-numeric text is stopped here with
            ' an info message instead of a failed query.
            If Not IsNumeric(txtThPjk.Text.Trim) Or Not IsNumeric(txtRev.Text.Trim) Then
                Call onError("Tahun Pajak / Pembetulan harus angka.", "info")
            Else
                ' The table suffix uses jnsFktr as given, while the jns_trans value is uppercased.
                ' Month numbers come from MONTH_TO_INT applied to the combo text. Rows are sorted
                ' by document date and then by creation time, so the same data always pages the
                ' same way.
                sql = "SELECT tr.id, tr.nama, tr.npwp, rt.nm_transaksi, rd.nama_dokumen, tr.no_dok, tr.tgl_dok, tr.dpp, tr.ppn, tr.ppnbm, tr.ket, tr.npwp_or_tin, tr.id_trans, tr.fg_locked" + _
                    " FROM trx_bukti_potong tr, ref_trans rt, ref_fktr_" + jnsFktr + " rd" + _
                    " WHERE tr.jns_trans = '" + jnsFktr.ToUpper + "' AND tr.masa_bln1 = " & MONTH_TO_INT(cbMsPjk1.Text) & " AND tr.masa_bln2 = " & MONTH_TO_INT(cbMsPjk2.Text) & " AND tr.masa_thn = " + txtThPjk.Text.Trim + " AND tr.rev = " + txtRev.Text.Trim + _
                    " AND rt.id_transaksi = tr.id_trans AND rd.id = tr.jns_dok AND fg_aktif = 0 " + filter + _
                    " ORDER BY tr.tgl_dok, tr.date_created"

                Dim da As New OleDb.OleDbDataAdapter(sql, V_CONN)
                Dim dt As New DataTable
                da.Fill(dt)

                lbTotRet.Text = "Total Record " & FORMAT_RUPIAH(dt.Rows.Count) & " /"
                ' This is the ceiling of rows divided by page size; for example 45 rows with
                ' txtMaxRec 20 give Int(2.25) = 2, plus 1 for the remainder 5, which makes 3
                ' pages.
                totalHalaman = Int(dt.Rows.Count / CDbl(txtMaxRec.Text)) + IIf((dt.Rows.Count Mod CDbl(txtMaxRec.Text)) > 0, 1, 0)

                lbTotHal.Text = "dari " & FORMAT_RUPIAH(totalHalaman)

                dg.Rows.Clear()

                ' The grid is filled, and posting enabled, when rows exist or when the revision is
                ' above zero, so posting stays available for a later revision that has no rows.
                If dt.Rows.Count > 0 Or Double.Parse(txtRev.Text) > 0 Then
                    ' A page past the end is pulled back to the last page, and never below 1; the
                    ' text is converted implicitly for the comparison.
                    If txtHalaman.Text > totalHalaman Then txtHalaman.Text = Math.Max(totalHalaman, 1).ToString
                    ' For example page 3 with size 20 gives rowNo 40 and endOfRow 60, which is
                    ' clamped to 45 rows, so rows 40 to 44 are shown, numbered 41 to 45.
                    rowNo = ((txtHalaman.Text - 1) * txtMaxRec.Text)
                    endOfRow = rowNo + txtMaxRec.Text

                    If endOfRow > dt.Rows.Count Then
                        endOfRow = dt.Rows.Count
                    End If

                    For j As Integer = rowNo To endOfRow - 1
                        ' Incrementing before use makes the display number 1-based and continuous
                        ' across pages.
                        rowNo = rowNo + 1

                        Dim dRow As DataRow = dt.Rows(j)

                        ' The order must match the grid columns: 0 is the checkbox, 1 the number,
                        ' 12 the id and 13 fg_locked, which are read by btnEditDeleteEnable and
                        ' btHapus. npwp is shown raw when npwp_or_tin is "1" or id_trans is "4",
                        ' and formatted otherwise. The document name "PEB" is displayed as
                        ' "Dokumen Ekspor".
                        Dim row As String() = New String() {False, _
                                                            rowNo, _
                                                            dRow.Item("nama"), _
                                                            IIf(dRow.Item("npwp_or_tin") = "1" Or dRow.Item("id_trans") = "4", dRow.Item("npwp"), FORMAT_NPWP(dRow.Item("npwp"))), _
                                                            dRow.Item("nm_transaksi"), _
                                                            IIf(dRow.Item("nama_dokumen") = "PEB", "Dokumen Ekspor", dRow.Item("nama_dokumen")), _
                                                            dRow.Item("no_dok"), _
                                                            dRow.Item("tgl_dok"), _
                                                            FORMAT_RUPIAH(dRow.Item("dpp")), _
                                                            FORMAT_RUPIAH(dRow.Item("ppn")), _
                                                            FORMAT_RUPIAH(dRow.Item("ppnbm")), _
                                                            IIf(IsDBNull(dRow.Item("ket")), "", dRow.Item("ket")), _
                                                            IIf(IsDBNull(dRow.Item("id")), "", dRow.Item("id")), _
                                                            IIf(IsDBNull(dRow.Item("fg_locked")), "", dRow.Item("fg_locked"))}

                        Call dg.Rows.Add(row)
                    Next
                    btPosting.Enabled = True
                Else
                    btPosting.Enabled = False
                End If

                ' If chkAll was checked, unchecking it fires its handler, which clears the new
                ' checkboxes and recomputes the buttons.
                chkAll.Checked = False
            End If
        Catch ex As Exception
            Call onError("Failed (get_faktur). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_faktur). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub btFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilter.Click
        If pnFilter.Visible = True Then
            pnFilter.Visible = False
        Else
            pnFilter.Visible = True

            txtFWP.Focus()
            txtFWP.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Clears the filter fields and combos and reloads without a fragment. txtHalaman is left as it
    ''' is, and getFaktur clamps it if the result has fewer pages.
    ''' </summary>
    Private Sub btTampil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTampil.Click
        pnFilter.Visible = False

        cbFJTrans.SelectedIndex = 0
        cbFJDok.SelectedIndex = 0

        txtFNoDok.Text = ""
        txtFTglDok.Text = ""
        txtFWP.Text = ""

        Call getFaktur()
    End Sub
    Private Sub btFilterGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilterGo.Click
        Call filterFaktur()
    End Sub

    ''' <summary>
    ''' Paging and the page-size box also call this, so the current filter fields stay in effect
    ''' when the page changes. Text filters use LIKE '%…%' with values passed through
    ''' ADD_QUOTE_ON_SQL.
    ''' </summary>
    Private Sub filterFaktur()
        Dim str As String = ""

        If txtFNoDok.Text.Trim <> "" Then
            str = str + " AND tr.no_dok LIKE '%" + ADD_QUOTE_ON_SQL(txtFNoDok.Text.Trim) + "%'"
        End If
        ' The date must be numeric once slashes are removed. Typed as day/month/year, it is
        ' rearranged into month/day/year between # delimiters; for example 05/03 followed by a
        ' year becomes #03/05/year#.
        If Replace(txtFTglDok.Text.Trim, "/", "").Trim <> "" Then
            If Not IsNumeric(Replace(txtFTglDok.Text.Trim, "/", "").Trim) Then
                MessageBox.Show("Tanggal Dokumen salah.", _
                                "Perhatian", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                Dim arrTgl() As String = Split(txtFTglDok.Text.Trim, "/")

                str = str + " AND tr.tgl_dok = #" + arrTgl(1) + "/" + arrTgl(0) + "/" + arrTgl(2) + "#"
            End If
        End If
        If txtFNPWP.Text.Trim <> "" Then
            ' Dots and dashes are stripped so that a formatted NPWP typed by the user matches the
            ' digits stored in tr.npwp.
            str = str + " AND tr.npwp LIKE '%" + ADD_QUOTE_ON_SQL(Replace(Replace(txtFNPWP.Text.Trim, ".", ""), "-", "")) + "%'"
        End If
        If txtFWP.Text.Trim <> "" Then
            str = str + " AND tr.nama LIKE '%" + ADD_QUOTE_ON_SQL(txtFWP.Text.Trim) + "%'"
        End If
        ' Index 0 is "0 - Semua" and adds no condition. Otherwise Val of the text before the first
        ' dash gives the id; for example "4 - name" gives 4.
        If cbFJDok.SelectedIndex <> 0 Then
            Dim id_dok() As String = cbFJDok.Text.Split("-")

            str = str & " AND tr.jns_dok = " & Val(id_dok(0).Trim)
        End If
        If cbFJTrans.SelectedIndex <> 0 Then
            Dim id_trans() As String = cbFJTrans.Text.Split("-")

            str = str & " AND tr.id_trans = " & Val(id_trans(0).Trim)
        End If
        Call getFaktur(str)
    End Sub
    Private Sub btnCloseFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseFilter.Click
        pnFilter.Visible = False
    End Sub

    ''' <summary>
    ''' The "MM" text minus 1 gives a zero-based index; for example "07" gives 6. Setting cbMsPjk1
    ''' also moves cbMsPjk2 through the SelectedIndexChanged sync.
    ''' </summary>
    Private Sub defaultValue()
        cbMsPjk1.SelectedIndex = Date.Now.ToString("MM") - 1
        cbMsPjk2.SelectedIndex = Date.Now.ToString("MM") - 1
        txtThPjk.Text = Date.Now.ToString("yyyy")
        cbFJTrans.SelectedIndex = 0
        cbFJDok.SelectedIndex = 0

        ' Evaluated after the period is set, so btBaru reflects the current month and year.
        Call startButton()
    End Sub

    ''' <summary>
    ''' Only this routine disables the grid and the period inputs, and startButton does not turn
    ''' them back on.
    ''' </summary>
    Private Sub disableButton()
        btTampil.Enabled = False
        btBaru.Enabled = False
        btFilter.Enabled = False
        btUbah.Enabled = False
        btHapus.Enabled = False
        btPosting.Enabled = False

        dg.Enabled = False
        cbMsPjk1.Enabled = False
        cbMsPjk2.Enabled = False
        txtThPjk.Enabled = False
        txtRev.Enabled = False
    End Sub
    Private Sub startButton()
        Dim pk As New faktur
        Dim errMsg As String = ""

        ' New entry is allowed only while no later revision of this period has records.
        btBaru.Enabled = Not pk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, txtThPjk.Text, txtRev.Text)
        btTampil.Enabled = True
        btFilter.Enabled = True
        btUbah.Enabled = False
        btHapus.Enabled = False
    End Sub

    ''' <summary>
    ''' Clicks on the header row (index -1) are ignored. Any other cell click flips the row's
    ''' checkbox.
    ''' </summary>
    Private Sub dg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellClick
        If e.RowIndex < 0 OrElse dg.CurrentRow Is Nothing Then Exit Sub
        dg.Rows(dg.CurrentRow.Index).Selected = True
        dg.CurrentRow.Cells(0).Value = IIf(dg.CurrentRow.Cells(0).Value, False, True)

        Call btnEditDeleteEnable()
    End Sub
    ''' <summary>
    ''' startButton first disables edit and delete. When a later revision has records the method
    ''' stops there, so both stay disabled.
    ''' </summary>
    Private Sub btnEditDeleteEnable()
        Dim slct As Integer = 0
        Dim pk As New faktur
        Dim errMsg As String = ""

        Try
            Call startButton()

            If pk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, txtThPjk.Text, txtRev.Text) = False Then
                For i As Integer = 0 To (dg.Rows.Count - 1)
                    If dg.Rows(i).Cells(0).Value Then
                        slct = slct + 1
                        ' Overwritten for each checked row, so with exactly one checked row these
                        ' fields hold that row. Counting stops at 2 because only none, one and
                        ' several are told apart.
                        idFktrEdit = dg.Rows(i).Cells(12).Value
                        fgLockedEdit = dg.Rows(i).Cells(13).Value
                        If slct > 1 Then Exit For
                    End If
                Next

                Select Case slct
                    Case 0
                        btUbah.Enabled = False
                        btHapus.Enabled = False
                        idFktrEdit = "-1"
                        fgLockedEdit = "-1"
                    Case 1
                        btUbah.Enabled = True
                        btHapus.Enabled = True
                    ' Several checked rows allow delete but not edit, and the stored id is
                    ' cleared.
                    Case Else
                        btUbah.Enabled = False
                        btHapus.Enabled = True
                        idFktrEdit = "-1"
                        fgLockedEdit = "-1"
                End Select
            End If
        Catch ex As Exception
            Call onError("Failed (btn_edit_delete). Message : " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Enter moves focus from the year to the revision and then to btTampil; NUMBER_ONLY filters
    ''' the keystroke first.
    ''' </summary>
    Private Sub txtThPjk_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThPjk.KeyPress
        NUMBER_ONLY(e)
        If AscW(e.KeyChar) = 13 Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub
    Private Sub txtRev_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e)
        If AscW(e.KeyChar) = 13 Then
            btTampil.Focus()
        End If
    End Sub
    Private Sub txtFTglDok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTglDok.KeyPress
        NUMBER_ONLY(e)
        If AscW(e.KeyChar) = 13 Then
            btFilterGo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each checked row is read back by id. Locked rows ("1") are skipped and not counted. A PK row
    ''' with jns_dok "5", or a PM row with jns_dok "7" on a revision above zero, first has the row
    ''' named in id_edit set back to fg_aktif 0 and fg_locked 0, which makes it show in getFaktur
    ''' again. jmlRcd adds up the rows the DELETE affected.
    ''' </summary>
    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        Dim rslt As Boolean = MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes

        If rslt = True Then
            Dim jmlRcd As Integer = 0

            Try
                Dim cmd As New OleDb.OleDbCommand
                Dim dtr As OleDb.OleDbDataReader

                cmd.Connection = V_CONN

                For i As Integer = 0 To (dg.Rows.Count - 1)
                    If dg.Rows(i).Cells(0).Value Then
                        cmd.CommandText = "SELECT jns_dok, id_edit, fg_locked, jns_trans, rev FROM trx_bukti_potong WHERE id = " & dg.Rows(i).Cells(12).Value
                        dtr = cmd.ExecuteReader
                        dtr.Read()
                        If dtr.Item("fg_locked") <> "1" Then
                            If ((dtr.Item("jns_trans") = "PK" And dtr.Item("jns_dok") = "5") _
                                Or (dtr.Item("jns_trans") = "PM" And dtr.Item("jns_dok") = "7" And Double.Parse(dtr.Item("rev")) > 0)) And IsDBNull(dtr.Item("id_edit")) = False Then
                                Dim id_edit As String = dtr.Item("id_edit")

                                If id_edit <> "" Then
                                    ' The reader is closed before ExecuteNonQuery because the same
                                    ' command and connection are reused while it is open.
                                    dtr.Close()

                                    cmd.CommandText = "UPDATE trx_bukti_potong SET fg_aktif = 0, fg_locked = 0" + _
                                        " WHERE id = " + id_edit
                                    cmd.ExecuteNonQuery()
                                End If
                            End If
                            dtr.Close()

                            cmd.CommandText = "DELETE FROM trx_bukti_potong WHERE id = " & dg.Rows(i).Cells(12).Value
                            jmlRcd = jmlRcd + cmd.ExecuteNonQuery
                        End If
                        dtr.Close()
                    End If
                Next

                Dim pk As New faktur
                Dim errMsg As String = ""

                ' Refreshes lock flags for the previous revision; for example revision 2 passes 1.
                pk.updateFlagLocked(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, txtThPjk.Text, Convert.ToInt32(txtRev.Text) - 1)
                MessageBox.Show(jmlRcd.ToString + " record berhasil dihapus.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                Call getFaktur()
            Catch ex As Exception
                Call onError("Failed (delete_fk). Message : " + ex.Message)
                INSERT_LOG_TRACE("Failed (delete_fk). Message : " + ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets every row on the current page to the chkAll state and then recomputes the buttons.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            For i As Integer = 0 To (dg.Rows.Count - 1)
                dg.Rows(i).Cells(0).Value = chkAll.Checked
            Next

            Call btnEditDeleteEnable()
        Catch ex As Exception
            Call onError("Failed (check_all). Message : " + ex.Message)
        End Try
    End Sub

    Private Sub cbMsPjk1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk1.KeyPress
        ' SelectedIndex is compared with the string "-1" through implicit conversion; Enter
        ' advances focus only when a month is chosen.
        If AscW(e.KeyChar) = 13 And cbMsPjk1.SelectedIndex <> "-1" Then
            cbMsPjk2.Focus()
            cbMsPjk2.SelectAll()
        End If
    End Sub
    Private Sub cbMsPjk2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk2.KeyPress
        If AscW(e.KeyChar) = 13 And cbMsPjk2.SelectedIndex <> "-1" Then
            txtThPjk.Focus()
            txtThPjk.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Sorting reorders only the rows of the current page, so they are renumbered 1 to n in display
    ''' order, replacing the running numbers getFaktur assigned.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        For i As Integer = 0 To (dg.Rows.Count - 1)
            dg.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub

    Private Sub txtFNPWP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFNPWP.KeyPress
        ' Enter keeps focus on this box and reselects its text instead of moving on.
        If AscW(e.KeyChar) = 13 Then
            txtFNPWP.Focus()
            txtFNPWP.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Enter walks the filter panel from the name to the transaction combo, then the document
    ''' combo, the document number and the date, and finally btFilterGo.
    ''' </summary>
    Private Sub txtFWP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFWP.KeyPress
        If AscW(e.KeyChar) = 13 Then
            cbFJTrans.Focus()
            cbFJTrans.SelectAll()
        End If
    End Sub
    Private Sub cbFJTrans_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbFJTrans.KeyPress
        If AscW(e.KeyChar) = 13 And cbFJTrans.SelectedIndex <> "-1" Then
            cbFJDok.Focus()
            cbFJDok.SelectAll()
        End If
    End Sub
    Private Sub cbFJDok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbFJDok.KeyPress
        If AscW(e.KeyChar) = 13 And cbFJDok.SelectedIndex <> "-1" Then
            txtFNoDok.Focus()
            txtFNoDok.SelectAll()
        End If
    End Sub
    Private Sub txtFNoDok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFNoDok.KeyPress
        If AscW(e.KeyChar) = 13 Then
            txtFTglDok.Focus()
            txtFTglDok.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Keeps both period combos on the same month. The mirrored assignment leaves the index
    ''' unchanged, so no further change event fires and the two handlers do not loop.
    ''' </summary>
    Private Sub cbMsPjk1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsPjk1.SelectedIndexChanged
        If cbMsPjk1.SelectedIndex <> -1 Then
            cbMsPjk2.SelectedIndex = cbMsPjk1.SelectedIndex
        End If
    End Sub
    Private Sub cbMsPjk2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMsPjk2.SelectedIndexChanged
        If cbMsPjk2.SelectedIndex <> -1 Then
            cbMsPjk1.SelectedIndex = cbMsPjk2.SelectedIndex
        End If
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cmn As New common

        cmn.openHelp()
    End Sub

    ''' <summary>
    ''' Enter reloads the typed page with the current filter fields; getFaktur clamps a page past
    ''' the end.
    ''' </summary>
    Private Sub txtHalaman_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHalaman.KeyPress
        NUMBER_ONLY(e)

        If AscW(e.KeyChar) = 13 Then
            Call filterFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Next page. txtHalaman text is compared with and added to numbers through implicit
    ''' conversion.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtHalaman.Text < totalHalaman Then
            txtHalaman.Text = txtHalaman.Text + 1
            filterFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Previous page, only while the page is above 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtHalaman.Text > 1 Then
            txtHalaman.Text = txtHalaman.Text - 1
            filterFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the first page unless the box already shows 1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtHalaman.Text <> 1 Then
            txtHalaman.Text = 1
            filterFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last page computed by the latest getFaktur.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If txtHalaman.Text <> totalHalaman Then
            txtHalaman.Text = totalHalaman
            filterFaktur()
        End If
    End Sub

    Private Sub txtMaxRec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxRec.KeyPress
        NUMBER_ONLY(e)

        If AscW(e.KeyChar) = 13 Then
            Call filterFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the page-size box reloads the list so the new size takes effect at once.
    ''' </summary>
    Private Sub txtMaxRec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxRec.Leave
        Call filterFaktur()
    End Sub
End Class

' Shows, checks and saves the single taxpayer profile kept in table ref_profile, using the shared
' connection V_CONN. On load, loadProfile copies the first row into the controls, and
' isFirstInsert records whether the table was empty. disableEnableInput then locks or unlocks the
' fields based on that flag. Ubah unlocks editing, and Simpan (or Yes on exit) runs valPrf and,
' only if it passes, savePrfToDb, which inserts on first use, updates otherwise and then relocks
' the form. The three form-level flags are shared by all these steps, and sudahSimpan becomes the
' DialogResult the caller sees once the form closes.
Imports System.Data.OleDb
Public Class frmProfile

    ''' <summary>
    ''' True while the inputs are unlocked; btnKeluar_Click uses it to decide whether to ask about
    ''' saving before closing.
    ''' </summary>
    Dim isEditMode As Boolean = False
    ''' <summary>
    ''' Set only after a save whose follow-up F_LOGIN call returns True; FormClosed turns it into
    ''' DialogResult Yes, otherwise No. It is never reset to False, so one successful save is
    ''' enough.
    ''' </summary>
    Dim sudahSimpan As Boolean = False
    ''' <summary>
    ''' True means ref_profile had no row at the last load, so the next save runs the INSERT and
    ''' NPWP and NPKP stay editable. It becomes False once a row is read or inserted, and its
    ''' initial True stands if loadProfile fails before reading.
    ''' </summary>
    Dim isFirstInsert As Boolean = True

    Private Sub frmProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default numbering choice; loadProfile overwrites it when a row exists.
        txtPenomoran.SelectedIndex = 0
        ' A successful load locks the form, unless the table was empty, which disableEnableInput
        ' turns into edit mode. A failed load passes disableEdit so Ubah stays off; with
        ' isFirstInsert still True the inputs themselves remain enabled for a first entry.
        If loadProfile() Then
            disableEnableInput(False)
        Else
            disableEnableInput(False, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns True both when a row was shown and when the table is empty, and False only when the
    ''' command throws, after the error is shown and logged. Only the first row returned is read.
    ''' </summary>
    Private Function loadProfile() As Boolean
        Try
            Dim v_command As New OleDbCommand
            v_command.Connection = V_CONN
            v_command.CommandText = "SELECT * FROM ref_profile"
            Dim v_datareader As OleDbDataReader = v_command.ExecuteReader()
            If v_datareader.HasRows Then
                v_datareader.Read()
                txtNPWP.Text = v_datareader.Item("npwp").ToString
                txtNMWP.Text = v_datareader.Item("nama_wp_profile").ToString
                txtAlamat.Text = v_datareader.Item("alamat").ToString
                txtNPKP.Text = v_datareader.Item("nppkp").ToString
                txtTelp.Text = v_datareader.Item("telepon").ToString
                txtHP.Text = v_datareader.Item("no_hp").ToString
                txtFax.Text = v_datareader.Item("nofax").ToString
                txtKdPos.Text = v_datareader.Item("kode_pos").ToString
                txtKota.Text = v_datareader.Item("kota_wp").ToString
                txtTglPengukuhan.Text = v_datareader.Item("tgl_pengukuhan").ToString
                txtKLU.Text = v_datareader.Item("klu").ToString
                txtUsaha.Text = v_datareader.Item("merek_usaha").ToString
                txtTh1.Text = v_datareader.Item("th1").ToString
                txtTh2.Text = v_datareader.Item("th2").ToString
                ' flagfaktur holds the combo index saved by savePrfToDb (0 or 1), and the text is
                ' converted to that index. Index 1 locks the choice, here and in
                ' disableEnableInput, so once it is saved as 1 it cannot be changed from this
                ' form.
                txtPenomoran.SelectedIndex = v_datareader.Item("flagfaktur").ToString
                If txtPenomoran.SelectedIndex = 1 Then
                    txtPenomoran.Enabled = False
                End If
                txtNmTTD.Text = v_datareader.Item("nmpemimpin").ToString
                txtJabTTD.Text = v_datareader.Item("jabpemimpin").ToString
                txtNmKuasa.Text = v_datareader.Item("nmpjspt").ToString
                txtJabKuasa.Text = v_datareader.Item("jabpjspt").ToString
                ' Values other than "0" and "1" leave the checkbox as it was.
                If v_datareader.Item("flagppnbm").ToString = "0" Then
                    chkPPnBM.Checked = False
                ElseIf v_datareader.Item("flagppnbm").ToString = "1" Then
                    chkPPnBM.Checked = True
                End If
                ' A found row means later saves run the UPDATE branch.
                isFirstInsert = False
            Else
                isFirstInsert = True
            End If

            v_datareader.Close()
            Return True
        Catch ex As Exception
            MessageBox.Show("DB command failed (load_profile). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("DB command failed (load_profile). Message : " & ex.Message, "")
            loadProfile = False
        End Try
    End Function

    ''' <summary>
    ''' boleh True unlocks the inputs and turns on Simpan, while disableEdit only controls the Ubah
    ''' button. isFirstInsert overrides boleh, so with no stored profile the form is always
    ''' editable. Example: after a failed load, the call (False, True) with isFirstInsert True gives
    ''' inputs enabled, Simpan on and Ubah off.
    ''' </summary>
    Private Sub disableEnableInput(ByVal boleh As Boolean, Optional ByVal disableEdit As Boolean = False)

        If isFirstInsert = True Then boleh = True
        ' The exit logic reads this to know whether unsaved edits may exist.
        isEditMode = boleh

        btnUbah.Enabled = Not boleh
        btnSimpan.Enabled = boleh

        ' NPWP and NPKP can only be typed before the first save and stay disabled afterwards, even
        ' in edit mode, which also makes valPrf skip their checks.
        If boleh = True And isFirstInsert = True Then
            txtNPWP.Enabled = boleh
        Else
            txtNPWP.Enabled = False
        End If

        txtNMWP.Enabled = boleh
        txtAlamat.Enabled = boleh

        If boleh = True And isFirstInsert = True Then
            txtNPKP.Enabled = boleh
        Else
            txtNPKP.Enabled = False
        End If

        txtTelp.Enabled = boleh
        txtHP.Enabled = boleh
        txtFax.Enabled = boleh
        txtKdPos.Enabled = boleh
        txtKota.Enabled = boleh
        txtTglPengukuhan.Enabled = boleh
        txtKLU.Enabled = boleh
        txtUsaha.Enabled = boleh
        txtTh1.Enabled = boleh
        txtTh2.Enabled = boleh
        txtPenomoran.Enabled = boleh

        txtNmTTD.Enabled = boleh
        txtJabTTD.Enabled = boleh
        txtNmKuasa.Enabled = boleh
        txtJabKuasa.Enabled = boleh

        chkPPnBM.Enabled = boleh

        ' Replaces the Ubah state set at the top, so with the default argument Ubah stays enabled
        ' whether or not editing is on.
        btnUbah.Enabled = Not disableEdit

        ' Applied last so it wins over the general enable above.
        If txtPenomoran.SelectedIndex = 1 Then
            txtPenomoran.Enabled = False
        End If
    End Sub

    Private Sub btnUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUbah.Click
        disableEnableInput(True)
        ' Focus() tries to give TabPage1 focus and reports whether it succeeded. Success leads to
        ' the first-tab fields; otherwise the signer name on the second tab gets focus.
        If TabPage1.Focus Then
            ' "...-." is the NPWP text holding only its separator characters with no digits, so
            ' the cursor goes there when it is blank and to the name field otherwise.
            If txtNPWP.Text.Trim = "...-." Then
                txtNPWP.Focus()
                txtNPWP.SelectAll()
            Else
                txtNMWP.Focus()
                txtNMWP.SelectAll()
            End If
        Else
            txtNmTTD.Focus()
            txtNmTTD.SelectAll()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        simpenDtPrf()
    End Sub

    ''' <summary>
    ''' Saving runs only after every check passes; a failed check has already shown its message and
    ''' focused its field.
    ''' </summary>
    Private Sub simpenDtPrf()
        If valPrf() Then
            savePrfToDb()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure. It selects the tab that holds
    ''' the field (0 for company data, 1 for signers), shows a warning and focuses the field. Kode
    ''' pos, HP, fax, tanggal pengukuhan and the kuasa name and position are not checked and may be
    ''' empty.
    ''' </summary>
    Private Function valPrf() As Boolean
        Dim func As New common
        Dim npwp As String
        Dim nmwp As String
        Dim nppkp As String
        Dim almt As String
        Dim telp As String
        Dim kot As String
        Dim usaha As String
        Dim klu As String
        Dim ttd As String
        Dim th1 As String
        Dim th2 As String

        ' NPWP is checked only while its box is enabled, that is, before the first save.
        If txtNPWP.Enabled = True Then
            npwp = txtNPWP.Text

            If Not func.cekNPWP(Mid((Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", "")), 1, 9), "", "") Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show("NPWP salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If

            If npwp.Length <> 20 Or npwp.Trim = "" Or Not IsNumeric(Replace(Replace(npwp.Trim, ".", ""), "-", "")) Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show("NPWP salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If

            npwp = Nothing
        End If

        nmwp = txtNMWP.Text
        If nmwp.Trim = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Kolom Nama WP belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtNMWP.Focus()
            txtNMWP.SelectAll()
            Return False
        End If
        nmwp = Nothing

        ' Applies the same two-step check as NPWP to NPKP, again only before the first save.
        If txtNPKP.Enabled = True Then
            nppkp = txtNPKP.Text
            If Not func.cekNPWP(Mid((Replace(Replace(Replace(txtNPKP.Text, ".", ""), ",", ""), "-", "")), 1, 9), "", "") Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show("Nomor Pengukuhan Pengusaha Kena Pajak salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtNPKP.Focus()
                txtNPKP.SelectAll()
                Return False
            End If

            If nppkp.Trim = "" Or nppkp.Length <> 20 Or Not IsNumeric(Replace(Replace(nppkp.Trim, ".", ""), "-", "")) Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show("Nomor Pengukuhan Pengusaha Kena Pajak salah.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtNPKP.Focus()
                txtNPKP.SelectAll()
                Return False
            End If

            nppkp = Nothing
        End If

        almt = txtAlamat.Text
        If almt.Trim = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Kolom Alamat belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtAlamat.Focus()
            txtAlamat.SelectAll()
            Return False
        End If
        almt = Nothing

        telp = txtTelp.Text
        If telp.Trim = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Kolom Telepon belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtTelp.Focus()
            txtTelp.SelectAll()
            Return False
        End If
        telp = Nothing

        kot = txtKota.Text
        If kot.Trim = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Kolom Kota belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtKota.Focus()
            txtKota.SelectAll()
            Return False
        End If
        kot = Nothing

        usaha = txtUsaha.Text
        If usaha.Trim = "" Then
            MessageBox.Show("Kolom Usaha belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 0
            txtUsaha.Focus()
            txtUsaha.SelectAll()
            Return False
        End If
        usaha = Nothing

        klu = txtKLU.Text
        ' KLU must be non-empty and numeric after trimming.
        If klu.Trim = "" Or Not IsNumeric(klu.Trim) Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show("Kolom KLU belum diisi / harus angka.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            txtKLU.Focus()
            txtKLU.SelectAll()
            Return False
        End If
        klu = Nothing

        ttd = txtNmTTD.Text
        If ttd.Trim = "" Then
            MessageBox.Show("Kolom Nama Penanda Tangan  belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 1
            txtNmTTD.Focus()
            txtNmTTD.SelectAll()
            Return False
        End If
        ttd = Nothing

        ttd = txtJabTTD.Text
        If ttd.Trim = "" Then
            MessageBox.Show("Kolom Jabatan Penanda Tangan belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 1
            txtJabTTD.Focus()
            txtJabTTD.SelectAll()
            Return False
        End If
        ttd = Nothing

        ' Accepted values are above 0 and below 13. "12" passes and "13" and "0" fail; "12.5" also
        ' passes because the test is on a Double.
        th1 = txtTh1.Text
        If th1.Trim = "" Then
            MessageBox.Show("Kolom Tahun Buku 1 belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 0
            txtTh1.Focus()
            txtTh1.SelectAll()
            Return False
        ElseIf Not (Double.Parse(th1.Trim) > 0 And Double.Parse(th1.Trim) < 13) Then
            MessageBox.Show("Kolom Tahun Buku 1 Harus Diisi 1 s.d. 12.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 0
            txtTh1.Focus()
            txtTh1.SelectAll()
            Return False
        End If
        th1 = Nothing

        ' The second book-year field gets the same empty check and the same 1 to 12 range.
        th2 = txtTh2.Text
        If th2.Trim = "" Then
            MessageBox.Show("Kolom Tahun Buku 2 belum diisi.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 0
            txtTh2.Focus()
            txtTh2.SelectAll()
            Return False
        ElseIf Not (Double.Parse(th2.Trim) > 0 And Double.Parse(th2.Trim) < 13) Then
            MessageBox.Show("Kolom Tahun Buku 2 Harus Diisi 1 s.d. 12.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            TabControl1.SelectedIndex = 0
            txtTh2.Focus()
            txtTh2.SelectAll()
            Return False
        End If
        th2 = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Builds either an INSERT (isFirstInsert True) or an UPDATE with positional "?" parameters, so
    ''' each AddWithValue must stay in the same order as the column names in its SQL text. When at
    ''' least one row is affected, it relocks the form, calls F_LOGIN and shows success only if that
    ''' returns True. Exceptions are shown and passed to INSERT_LOG_TRACE and leave the form state
    ''' unchanged.
    ''' </summary>
    Private Sub savePrfToDb()
        Dim v_command As OleDbCommand
        Dim v_str_sSql As String = ""
        Dim v_recAffectedrow As Integer
        Dim wajibPPnBM As Integer
        Dim v_retval As Boolean
        Dim v_errmessage As String
        Dim v_user As String = ""

        ' Stored as 1 or 0, the same "1" or "0" that loadProfile reads back into the checkbox.
        If chkPPnBM.Checked = True Then
            wajibPPnBM = 1
        Else
            wajibPPnBM = 0
        End If

        ' Keeps flagfaktur from being stored as -1 when nothing is selected.
        If txtPenomoran.SelectedIndex = -1 Then txtPenomoran.SelectedIndex = 0

        Try
            v_command = New OleDbCommand
            v_command.Connection = V_CONN
            ' Column order differs between the two statements: the INSERT lists no_hp last, while
            ' the UPDATE puts it right after telepon.
            If isFirstInsert = True Then
                v_str_sSql = "INSERT INTO ref_profile " _
                                & "(npwp, nppkp, nama_wp_profile, " _
                                & "tgl_pengukuhan, alamat, kode_pos, " _
                                & "telepon, merek_usaha, klu, " _
                                & "nmpjspt, nmpemimpin, kota_wp, " _
                                & "nofax, jabpemimpin, jabpjspt, " _
                                & "flagppnbm, th1, th2, flagfaktur, " _
                                & "user_created, date_created, " _
                                & "user_update, date_update, no_hp) " _
                            & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " _
                                & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                v_command.Parameters.AddWithValue("?", Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", ""))
                v_command.Parameters.AddWithValue("?", Replace(Replace(Replace(txtNPKP.Text.Trim, ".", ""), ",", ""), "-", ""))
                v_command.Parameters.AddWithValue("?", txtNMWP.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtTglPengukuhan.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtAlamat.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKdPos.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtTelp.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtUsaha.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKLU.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtNmKuasa.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtNmTTD.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKota.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtFax.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtJabTTD.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtJabKuasa.Text.Trim)
                v_command.Parameters.AddWithValue("?", wajibPPnBM)
                v_command.Parameters.AddWithValue("?", Double.Parse(txtTh1.Text.Trim))
                v_command.Parameters.AddWithValue("?", Double.Parse(txtTh2.Text.Trim))
                v_command.Parameters.AddWithValue("?", txtPenomoran.SelectedIndex)
                ' On the first insert, user_created and user_update get the same login name and
                ' date_created and date_update get matching time text.
                v_command.Parameters.AddWithValue("?", V_U_NAME_LOGIN)
                ' "HH" is the 24-hour clock, so 13:05 and 01:05 are kept apart. The value is
                ' passed as text, not as a date.
                v_command.Parameters.AddWithValue("?", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
                v_command.Parameters.AddWithValue("?", V_U_NAME_LOGIN)
                v_command.Parameters.AddWithValue("?", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
                v_command.Parameters.AddWithValue("?", txtHP.Text.Trim)
            Else
                ' There is no WHERE clause, so the values are written to every row in ref_profile;
                ' loadProfile reads back the first row only.
                v_str_sSql = "UPDATE ref_profile SET " _
                                & "npwp = ?, nppkp = ?, nama_wp_profile = ?, " _
                                & "tgl_pengukuhan = ?, alamat = ?, kode_pos = ?, " _
                                & "telepon = ?, no_hp = ?, merek_usaha = ?, " _
                                & "klu = ?, nmpjspt = ?, nmpemimpin = ?, " _
                                & "kota_wp = ?, nofax = ?, jabpemimpin = ?, " _
                                & "jabpjspt = ?, flagppnbm = ?, th1 = ?, " _
                                & "th2 = ?, flagfaktur = ?, user_update = ?, " _
                                & "date_update = ?"
                v_command.Parameters.AddWithValue("?", Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", ""))
                v_command.Parameters.AddWithValue("?", Replace(Replace(Replace(txtNPKP.Text.Trim, ".", ""), ",", ""), "-", ""))
                v_command.Parameters.AddWithValue("?", txtNMWP.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtTglPengukuhan.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtAlamat.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKdPos.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtTelp.Text.Trim)
                ' no_hp is the eighth placeholder in the UPDATE, so txtHP is added here rather
                ' than last as in the INSERT.
                v_command.Parameters.AddWithValue("?", txtHP.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtUsaha.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKLU.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtNmKuasa.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtNmTTD.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtKota.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtFax.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtJabTTD.Text.Trim)
                v_command.Parameters.AddWithValue("?", txtJabKuasa.Text.Trim)
                v_command.Parameters.AddWithValue("?", wajibPPnBM)
                v_command.Parameters.AddWithValue("?", Double.Parse(txtTh1.Text.Trim))
                v_command.Parameters.AddWithValue("?", Double.Parse(txtTh2.Text.Trim))
                v_command.Parameters.AddWithValue("?", txtPenomoran.SelectedIndex)
                v_command.Parameters.AddWithValue("?", V_U_NAME_LOGIN)
                v_command.Parameters.AddWithValue("?", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            End If
            v_command.CommandText = v_str_sSql
            ' ExecuteNonQuery returns the number of rows changed. With 0 nothing was written, a
            ' warning is shown and the form stays in edit mode.
            v_recAffectedrow = v_command.ExecuteNonQuery()
            If v_recAffectedrow > 0 Then
                ' Cleared before relocking so NPWP and NPKP stay disabled and later saves use the
                ' UPDATE.
                isFirstInsert = False
                disableEnableInput(False)

                v_errmessage = ""
                v_user = ""
                ' The success message and sudahSimpan depend on this call. If it returns False,
                ' the row is already saved but the error text it filled in is shown instead.
                v_retval = F_LOGIN(V_U_NAME_LOGIN, "", v_user, v_errmessage, True)
                If v_retval = True Then
                    MessageBox.Show("Data berhasil disimpan.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    sudahSimpan = True
                Else
                    SHOW_ERROR(v_errmessage)
                End If
            Else
                MessageBox.Show("Tidak ada data yang tersimpan.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            MessageBox.Show("DB command failed (save_profile). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("DB command failed (save_profile). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Outside edit mode the form closes at once. In edit mode, Yes saves but leaves the form open,
    ''' No closes without saving and Cancel does nothing.
    ''' </summary>
    Private Sub btnKeluar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKeluar.Click
        If isEditMode = False Then
            Me.Close()
            Exit Sub
        End If
        Dim result As Integer = MessageBox.Show("Simpan perubahan data ?", "Konfirmasi", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' MessageBox.Show returns a DialogResult stored here as an Integer; DialogResult.Yes and
        ' No have the same numeric values as MsgBoxResult.Yes and No, so the comparison matches.
        If result = MsgBoxResult.Yes Then
            simpenDtPrf()
        ElseIf result = MsgBoxResult.No Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The caller sees Yes if any save succeeded while the form was open, and No otherwise.
    ''' </summary>
    Private Sub frmProfile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If sudahSimpan = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    ''' <summary>
    ''' Enter (Chr(13)) moves focus along a fixed chain through the fields, with each KeyPress
    ''' handler below passing it to the next one.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        If e.KeyChar = Chr(13) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
        If e.KeyChar = Chr(13) Then
            ' NPKP is skipped once it has been locked after the first save.
            If txtNPKP.Enabled Then
                txtNPKP.Focus()
                txtNPKP.SelectAll()
            Else
                txtAlamat.Focus()
                txtAlamat.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtNPKP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPKP.KeyPress
        If e.KeyChar = Chr(13) Then
            txtAlamat.Focus()
            txtAlamat.SelectAll()
        End If
    End Sub

    Private Sub txtAlamat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlamat.KeyPress
        If e.KeyChar = Chr(13) Then
            txtKdPos.Focus()
            txtKdPos.SelectAll()
        End If
    End Sub

    Private Sub txtKdPos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdPos.KeyPress
        ' NUMBER_ONLY handles the key first, and the Enter check follows.
        Call NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtTelp.Focus()
            txtTelp.SelectAll()
        End If
    End Sub

    Private Sub txtTelp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelp.KeyPress
        If e.KeyChar = Chr(13) Then
            txtHP.Focus()
            txtHP.SelectAll()
        End If
    End Sub

    Private Sub txtHP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHP.KeyPress
        If e.KeyChar = Chr(13) Then
            txtFax.Focus()
            txtFax.SelectAll()
        End If
    End Sub

    Private Sub txtFax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFax.KeyPress
        If e.KeyChar = Chr(13) Then
            txtKota.Focus()
            txtKota.SelectAll()
        End If
    End Sub

    Private Sub txtKota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKota.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTglPengukuhan.Focus()
            txtTglPengukuhan.SelectAll()
        End If
    End Sub
    Private Sub txtTglPengukuhan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTglPengukuhan.KeyPress
        If e.KeyChar = Chr(13) Then
            txtUsaha.Focus()
            txtUsaha.SelectAll()
        End If
    End Sub
    Private Sub txtUsaha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsaha.KeyPress
        If e.KeyChar = Chr(13) Then
            txtKLU.Focus()
            txtKLU.SelectAll()
        End If
    End Sub

    Private Sub txtKLU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKLU.KeyPress
        ' KLU gets the same key handling as the postcode before Enter moves on to the first
        ' book-year field.
        Call NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txtTh1.Focus()
            txtTh1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Switches to the second tab before focusing, because a control on a hidden tab page cannot
    ''' take focus.
    ''' </summary>
    Private Sub chkPPnBM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkPPnBM.KeyPress
        If e.KeyChar = Chr(13) Then
            TabControl1.SelectedIndex = 1
            txtNmTTD.SelectAll()
            txtNmTTD.Focus()
        End If
    End Sub

    Private Sub txtNmTTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmTTD.KeyPress
        If e.KeyChar = Chr(13) Then
            txtJabTTD.Focus()
            txtJabTTD.SelectAll()
        End If
    End Sub

    Private Sub txtJabTTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJabTTD.KeyPress
        If e.KeyChar = Chr(13) Then
            txtNmKuasa.Focus()
            txtNmKuasa.SelectAll()
        End If
    End Sub

    Private Sub txtNmKuasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmKuasa.KeyPress
        If e.KeyChar = Chr(13) Then
            txtJabKuasa.Focus()
            txtJabKuasa.SelectAll()
        End If
    End Sub

    Private Sub txtJabKuasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJabKuasa.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The last field of the chain hands focus to the save button.
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub txtPenomoran_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPenomoran.KeyPress
        ' Enter moves on only when a numbering option is selected.
        If e.KeyChar = Chr(13) And txtPenomoran.SelectedIndex <> -1 Then
            chkPPnBM.Focus()
        End If
    End Sub
    Private Sub txtTh1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh1.KeyPress
        Call NUMBER_ONLY(e, False)
        ' KeyPress fires before the key reaches the text, so this tests the text as it was. An
        ' empty box is set to "0" and selected, so the next digit replaces it.
        If txtTh1.Text.Trim = "" Then
            txtTh1.Text = "0"
            txtTh1.SelectAll()
        End If
        ' Moves on only if the value before this key is from 1 to 12, so Enter on "0" or "15"
        ' keeps the cursor here.
        If e.KeyChar = Chr(13) And (Double.Parse(txtTh1.Text) > 0 And Double.Parse(txtTh1.Text) < 13) Then
            txtTh2.Focus()
            txtTh2.SelectAll()
        End If
    End Sub
    Private Sub txtTh2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh2.KeyPress
        Call NUMBER_ONLY(e, False)
        If txtTh2.Text.Trim = "" Then
            txtTh2.Text = "0"
            txtTh2.SelectAll()
        End If
        ' Same rule as the first book-year field; a value from 1 to 12 passes focus to the
        ' numbering combo.
        If e.KeyChar = Chr(13) And (Double.Parse(txtTh2.Text) > 0 And Double.Parse(txtTh2.Text) < 13) Then
            txtPenomoran.Focus()
            txtPenomoran.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Works only once a profile row exists. After frmKdKPP closes, the profile is reloaded from
    ''' the database and the form relocked, so unsaved edits on this form are lost.
    ''' </summary>
    Private Sub btnKpp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKpp.Click
        If isFirstInsert = False Then
            Dim formSetKdKpp As New frmKdKPP
            ' The current NPWP and NPKP texts are handed to the dialog.
            formSetKdKpp.ShowDialog(txtNPWP.Text, txtNPKP.Text)
            If Not formSetKdKpp Is Nothing Then
                formSetKdKpp.Dispose()
                formSetKdKpp = Nothing
            End If
            ' The load result is ignored here; on failure the error has already been shown.
            loadProfile()
            disableEnableInput(False)
        End If
    End Sub

    Private Sub txtNPWP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        Dim func As New common
        If Not func.cekNPWP(Replace(Mid(txtNPWP.Text, 1, 12), ".", ""), "", "") Then
            SHOW_WARNING("NPWP Salah.")
            Exit Sub
        Else
            txtNPKP.Text = txtNPWP.Text
        End If
    End Sub

    ''' <summary>
    ''' Runs the same nine-digit check on NPKP; it only warns and changes no field.
    ''' </summary>
    Private Sub txtNPKP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPKP.Leave
        Dim func As New common
        If Not func.cekNPWP(Replace(Mid(txtNPKP.Text, 1, 12), ".", ""), "", "") Then
            SHOW_WARNING("NPKP Salah.")
            Exit Sub
        Else
        End If
    End Sub
End Class

' Implements a modal form for entering or editing a transaction partner, keyed either by a
' 15-digit NPWP split over two text boxes or by a passport number. The custom ShowDialog sets the
' mode fields and fills the key boxes before calling the base dialog, so the Load handler that
' follows can use them to query ref_partner when editing. Saving runs valInput and then saveToDB.
' A successful save sets inputSukses and closes the form, and FormClosed turns that flag into the
' dialog result. Pressing Enter in each field moves focus along the entry chain toward the save
' button.
Imports System.Data.Odbc
Imports System.Data.OleDb
Public Class frmInputPartnerDetail

    ''' <summary>
    ''' Set only after insertLawanTransaksi reports success, and read by FormClosed to pick the
    ''' dialog result.
    ''' </summary>
    Private inputSukses As Boolean = False
    Private isInputTin As Boolean
    Private editMode As Boolean
    ''' <summary>
    ''' The NPWP the form was opened with. On save it becomes the old-key argument, so an edit can
    ''' find the original record.
    ''' </summary>
    Private npwpOld As String

    ''' <summary>
    ''' Must be called instead of the inherited ShowDialog, because Load and the save path depend on
    ''' the fields set here.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal npwp As String, ByVal tin As String, Optional ByVal isEdit As Boolean = False) As DialogResult
        isInputTin = isTin
        If isTin Then
            ' The key box becomes editable only when no passport number is supplied; otherwise its
            ' ReadOnly setting is left as it was.
            If tin = "" Then txtTin.ReadOnly = False
            txtTin.Visible = True
            txtTin.Text = tin
            txtNPWP1.Visible = False
            txtNPWP2.Visible = False
            lbNpwpTin.Text = "Nomor Paspor"
        Else
            If npwp = "" Then txtNPWP1.ReadOnly = False
            txtTin.Visible = False
            txtNPWP1.Visible = True
            txtNPWP2.Visible = True
            npwpOld = npwp
            ' Splits the stored NPWP by position: characters 1 to 12 go to the first box and 14 to
            ' 20 to the second, so character 13 is never shown.
            txtNPWP1.Text = Mid(npwp, 1, 12)
            txtNPWP2.Text = Mid(npwp, 14, 7)
            lbNpwpTin.Text = "N.P.W.P"
        End If

        editMode = isEdit
        If editMode Then
            Text = "Edit Data Lawan Transaksi"
            btSimpan.Text = "Update"
        Else
            Text = "Input Data Lawan Transaksi"
            btSimpan.Text = "Simpan"
        End If

        Return MyBase.ShowDialog()
    End Function

    Private Sub frmInputPartnerDetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Callers get Yes only after a successful save, and No when the user closes without saving
        ' or the save returned False.
        If inputSukses Then
            DialogResult = Windows.Forms.DialogResult.Yes
        Else
            DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        If valInput() Then
            saveToDB()
        End If
    End Sub

    Private Function valInput() As Boolean
        If Not isInputTin Then
            Dim co As New common
            ' Dots, commas and hyphens are removed from both boxes joined together, so "12.345"
            ' and "12345" count as the same input before the length check.
            Dim _npwp As String = Replace(Replace(Replace(txtNPWP1.Text + txtNPWP2.Text, ".", ""), ",", ""), "-", "")
            If _npwp.Length <> 15 Then
                onError("NPWP tidak valid.", "info")
                txtNPWP1.Focus() : txtNPWP1.SelectAll() : Return False
            End If
            ' Only the first nine characters of the cleaned number are passed to cekNPWP, together
            ' with two empty strings.
            If Not co.cekNPWP(Mid(_npwp, 1, 9), "", "") Then
                onError("NPWP tidak valid.", "info")
                txtNPWP1.Focus() : txtNPWP1.SelectAll() : Return False
            End If
        Else
            If txtTin.Text.Trim() = "" Then
                onError("Nomor Paspor tidak boleh kosong.", "info")
                txtTin.Focus() : txtTin.SelectAll() : Return False
            End If
        End If
        ' The name is checked in both modes and only after the key check passes, so at most one
        ' message appears per click.
        If txtNMWP.Text.Trim = "" Then
            onError("Nama Partner tidak boleh kosong.", "info")
            txtNMWP.Focus() : txtNMWP.SelectAll() : Return False
        End If

        Return True
    End Function

    Private Sub saveToDB()
        Try
            Dim insDB As Boolean
            Dim cp As New csvPartner
            If isInputTin Then
                ' In passport mode the trimmed passport number is sent as both the new key and the
                ' old key, with flag "1"; the NPWP branch sends "0".
                insDB = cp.insertLawanTransaksi(txtTin.Text.Trim(), txtNMWP.Text.Trim(), _
                                                   txtAlamat.Text.Trim(), txtKdPos.Text.Trim(), _
                                                   txtTelp.Text.Trim(), "1", editMode, txtTin.Text.Trim(), False)
            Else
                Dim npwp As String = Replace(Replace(Replace(txtNPWP1.Text + txtNPWP2.Text, ".", ""), ",", ""), "-", "")
                insDB = cp.insertLawanTransaksi(npwp, txtNMWP.Text.Trim(), _
                                                   txtAlamat.Text.Trim(), txtKdPos.Text.Trim(), _
                                                   txtTelp.Text.Trim(), "0", editMode, Replace(Replace(npwpOld, ".", ""), "-", ""), False)
            End If
            If insDB Then
                SHOW_INFO("Data berhasil disimpan.")
                inputSukses = True
                ' Closing here fires FormClosed, which sees inputSukses as True and returns Yes.
                Close()
            Else
                SHOW_WARNING("Tidak ada data yang tersimpan.")
            End If
        Catch ex As Exception
            ' A failure is both shown to the user and written to the trace log. The form stays
            ' open, so the user can retry.
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
            INSERT_LOG_TRACE("Save failed (save_partner). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub getJnsWP()
        Try
            Dim q As String = "SELECT id, nm_jns_wp FROM ref_jns_wp ORDER BY id"
            Dim cmd As New OleDbCommand(q, V_CONN)
            Using dr As OleDbDataReader = cmd.ExecuteReader
            ' Rows come back ordered by id, so item positions follow id order. Load later relies
            ' on this when it maps a stored code straight to an index.
            cbJnsWP.Items.Clear()
            If dr.HasRows Then
                Dim idx As Integer = -1
                While dr.Read
                    Me.cbJnsWP.Items.Add(dr.Item("id") & " - " & dr.Item("nm_jns_wp"))
                End While
                ' When the table has rows, the first type is preselected, so the combo always
                ' holds a choice before Load tries to restore a saved one.
                cbJnsWP.SelectedIndex = 0
            Else
                ' An empty table is reported as an error and leaves the combo empty.
                onError("Missing data on DB (get_jns_wp).", "err")
                Exit Sub
            End If
            End Using
        Catch ex As Exception
            onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_jns_wp). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub frmInputPartnerDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combo must be filled before the edit lookup sets SelectedIndex, or that assignment
        ' would be out of range.
        getJnsWP()
        If editMode Then
            Try
                Dim q As String = "SELECT nama_wp_partner, alamat_partner, " & _
                    "jenis_wp_partner, kode_faktur_partner, " & _
                    "kode_pos_partner, telepon_partner " & _
                    "FROM ref_partner WHERE npwp_partner = ?"
                Dim cmd As New OleDbCommand(q, V_CONN)
                ' The lookup key is cleaned the same way as on save. IIf evaluates both branches,
                ' so the NPWP expression is built even in passport mode.
                cmd.Parameters.AddWithValue("@npwp", IIf(isInputTin, txtTin.Text.Trim(), Replace(Replace(Replace(txtNPWP1.Text.Trim() + txtNPWP2.Text.Trim, ".", ""), ",", ""), "-", "").Trim()))
                Using dr As OleDbDataReader = cmd.ExecuteReader
                If dr.HasRows Then
                    Dim idx As Integer = -1
                    dr.Read()
                    txtNMWP.Text = dr.Item("nama_wp_partner")
                    txtAlamat.Text = dr.Item("alamat_partner")
                    ' The stored type value is used directly as the list index. For example, "2"
                    ' selects the third entry, and a value outside the list throws into the Catch
                    ' below.
                    cbJnsWP.SelectedIndex = CInt(dr.Item("jenis_wp_partner").ToString().Trim())
                    txtKdPos.Text = dr.Item("kode_pos_partner")
                    txtTelp.Text = dr.Item("telepon_partner")

                Else
                    onError("Missing data on DB (get_jns_wp).", "err")
                    Exit Sub
                End If
                End Using
            Catch ex As Exception
                onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
                INSERT_LOG_TRACE("Failed (get_jns_wp). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal opsi As String = "err")
        ' Any option other than "info" or "warn", including the default "err", is shown as an
        ' error.
        Select Case opsi
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select

    End Sub

    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP1.KeyPress
        If e.KeyChar = Chr(13) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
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

    Private Sub cbJnsWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsWP.KeyPress
        ' Enter moves on to the save button only when a partner type is selected.
        If e.KeyChar = Chr(13) And Not cbJnsWP.SelectedIndex = -1 Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub txtTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = Chr(13) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtKdPos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdPos.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTelp.Focus()
            txtTelp.SelectAll()
        End If
    End Sub

    Private Sub txtTelp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelp.KeyPress
        If e.KeyChar = Chr(13) Then
            btSimpan.Focus()
        End If
    End Sub
End Class

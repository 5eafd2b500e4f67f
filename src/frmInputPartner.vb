' Collects a transaction partner's identifier (an NPWP or a TIN-style passport number), name and
' address, checks them, and saves them through csvPartner. Callers must use the overloaded
' ShowDialog, which sets the identifier mode and edit mode before the base dialog raises Load.
' Load then fills the type combo and, in edit mode, reads the existing row by the cleaned
' identifier. A successful save sets inputSukses, and FormClosed turns that flag into a Yes or No
' result for the caller.
Imports System.Data.OleDb

Public Class frmInputPartner
    ''' <summary>
    ''' Set to True only after insertLawanTransaksi reports success. It is read on close to pick the
    ''' dialog result.
    ''' </summary>
    Private inputSukses As Boolean = False
    Private isInputTin As Boolean
    Private editMode As Boolean

    ''' <summary>
    ''' Both fields are assigned before MyBase.ShowDialog, because the Load handler reads editMode
    ''' and isInputTin while the dialog opens.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal npwp As String, ByVal tin As String, Optional ByVal isEdit As Boolean = False) As DialogResult
        Me.isInputTin = isTin

        If isTin = True Then
            ' An empty identifier unlocks the box for typing. A supplied one leaves ReadOnly
            ' unchanged, so a passed-in key is shown but not unlocked here.
            If tin = "" Then txtTin.ReadOnly = False
            txtTin.Visible = True
            txtTin.Text = tin
            txtNPWP.Visible = False
            lbNpwpTin.Text = "Nomor Paspor"
        Else
            If npwp = "" Then txtNPWP.ReadOnly = False
            txtTin.Visible = False
            txtNPWP.Visible = True
            txtNPWP.Text = npwp
            lbNpwpTin.Text = "N.P.W.P"
        End If

        editMode = isEdit
        If editMode Then
            Me.Text = "Edit Data Lawan Transaksi"
            btSimpan.Text = "Update"
        Else
            Me.Text = "Input Data Lawan Transaksi"
            btSimpan.Text = "Simpan"
        End If

        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Overwrites whatever result the form had, so the caller of ShowDialog sees Yes after a
    ''' successful save and No otherwise, including when the user simply closes the window.
    ''' </summary>
    Private Sub frmInputPartner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If inputSukses Then
            DialogResult = DialogResult.Yes
        Else
            DialogResult = DialogResult.No
        End If

    End Sub

    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        If valInput() Then
            saveToDB()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and puts focus on
    ''' the offending field. The name is checked last for both modes.
    ''' </summary>
    Private Function valInput() As Boolean

        If Not isInputTin Then

            Dim obj As New common
            Dim cNPWP As String = Replace(Replace(Replace(txtNPWP.Text, ".", ""), ",", ""), "-", "")
            If cNPWP.Length <> 15 Then
                onError("NPWP tidak valid.", "info")
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If
            ' Only the first nine characters of the cleaned number are passed to cekNPWP.
            If Not (obj.cekNPWP(Mid(cNPWP, 1, 9), "", "")) Then
                onError("NPWP tidak valid.", "info")
                txtNPWP.Focus()
                txtNPWP.SelectAll()
                Return False
            End If

        Else
            If txtTin.Text.Trim() = "" Then
                onError("Nomor Paspor tidak boleh kosong.", "info")
                txtTin.Focus()
                txtTin.SelectAll()
                Return False
            End If
        End If

        If txtNMWP.Text.Trim() = "" Then
            onError("Nama Partner tidak boleh kosong.", "info")
            txtNMWP.Focus()
            txtNMWP.SelectAll()
            Return False
        End If

        Return True

    End Function

    Private Sub saveToDB()
        Try
            Dim obj As New csvPartner

            ' The identifier is cleaned the same way as in the Load lookup, so edit and save
            ' address the same key. The type flag is "1" for passport/TIN input and "0" for NPWP,
            ' and editMode is passed through.
            If obj.insertLawanTransaksi(If(isInputTin, txtTin.Text.Trim(), Replace(Replace(Replace(txtNPWP.Text.Trim(), ".", ""), ",", ""), "-", "").Trim()), txtNMWP.Text.Trim(), txtAlamat.Text.Trim(), "", "", If(isInputTin, "1", "0"), editMode, "KOSONG", False) Then
                SHOW_INFO("Data berhasil disimpan.")
                inputSukses = True
                ' Closing after inputSukses is set makes FormClosed report Yes.
                Close()
            Else
                SHOW_WARNING("Tidak ada data yang tersimpan.")
            End If

        Catch ex As Exception
            ' On an exception the form stays open and inputSukses stays False, so the user can
            ' retry.
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
            INSERT_LOG_TRACE("Save failed (save_partner). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with "id - name" entries in id order and selects the first one. An empty
    ''' table leaves the combo empty and shows an error.
    ''' </summary>
    Private Sub getJnsWP()
        Try
            Dim sqlCmd As String = "SELECT id, nm_jns_wp FROM ref_jns_wp ORDER BY id"
            Dim cmd As New OleDbCommand(sqlCmd, V_CONN)
            Dim rstTmp As OleDbDataReader = cmd.ExecuteReader()

            cbJnsWP.Items.Clear()
            If rstTmp.HasRows Then

                Dim i As Integer = -1
                Do While rstTmp.Read()
                    cbJnsWP.Items.Add(rstTmp("id") & " - " & rstTmp("nm_jns_wp"))
                Loop

                cbJnsWP.SelectedIndex = 0

            Else
                onError("Missing data on DB (get_jns_wp).", "err")

            End If
            rstTmp.Close()

        Catch ex As Exception
            onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_jns_wp). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub frmInputPartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The combo must be filled before the edit lookup below sets its SelectedIndex.
        getJnsWP()

        Dim sqlCmd As String = ""
        Dim cmd As OleDbCommand
        Dim rstTmp As OleDbDataReader

        If editMode Then

            Try

                sqlCmd = "SELECT nama_wp_partner, alamat_partner, jenis_wp_partner, kode_faktur_partner FROM ref_partner WHERE npwp_partner = ?"
                cmd = New OleDbCommand(sqlCmd, V_CONN)
                ' The key is built from whichever box ShowDialog made visible, using the same
                ' separator stripping as saveToDB.
                cmd.Parameters.AddWithValue("@npwp_partner",
                    If(isInputTin,
                       txtTin.Text.Trim(),
                       Replace(Replace(Replace(txtNPWP.Text.Trim(), ".", ""), ",", ""), "-", "").Trim()
                       ))
                rstTmp = cmd.ExecuteReader()

                If rstTmp.HasRows Then
                    Dim i As Integer = -1
                    rstTmp.Read()

                    txtNMWP.Text = rstTmp("nama_wp_partner")
                    txtAlamat.Text = rstTmp("alamat_partner")
                    ' The stored jenis_wp_partner value is applied as a list position in the combo
                    ' filled by getJnsWP.
                    cbJnsWP.SelectedIndex = rstTmp("jenis_wp_partner").ToString().Trim()

                Else
                    onError("Missing data on DB (get_jns_wp).", "err")

                End If
                rstTmp.Close()

            Catch ex As Exception
                onError("Failed (get_jns_wp). Message : " & ex.Message, "err")
                INSERT_LOG_TRACE("Failed (get_jns_wp). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The value "info" shows an info box and "warn" shows a warning. Any other value, including
    ''' the default "err", shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal opsi As String = "err")
        Select Case opsi
            Case "info"
                SHOW_INFO(errMsg)
                Exit Select
            Case "warn"
                SHOW_WARNING(errMsg)
                Exit Select
            Case Else
                SHOW_ERROR(errMsg)
                Exit Select
        End Select
    End Sub

#Region "Key Press Handler"

    ''' <summary>
    ''' Pressing Enter moves focus forward through the form: from the identifier to the name, then
    ''' the address, then the save button.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

    Private Sub txtNMWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNMWP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtAlamat.Focus()
            txtAlamat.SelectAll()
        End If
    End Sub

    Private Sub txtAlamat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlamat.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub cbJnsWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbJnsWP.KeyPress
        ' Enter moves on to the save button only once a type is selected.
        If e.KeyChar = Chr(Keys.Enter) And cbJnsWP.SelectedIndex <> -1 Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub txtTin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTin.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtNMWP.Focus()
            txtNMWP.SelectAll()
        End If
    End Sub

#End Region

End Class

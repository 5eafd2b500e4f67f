' Drives a Windows form that lists documents in grid dg, where cell 0 is a check box, cell 12 is
' the row id used in queries and cell 13 is a locked flag. It deletes checked rows from
' trx_bukti_potong through the shared OleDb connection V_CONN. On load, getInfo fills the profile
' labels, and if it fails onError disables the action controls and loading stops. Checking rows,
' by cell click or chkAll, runs btnEditDeleteEnable, which first resets the buttons through
' startButton and then records the single checked row in idFktrEdit and fgLockedEdit for btUbah.
' The posting dialog frmPosting opens from btPosting, and from btKeluar when hasPosting is False.
Imports System.Data.OleDb

Public Class frmRincianMotor
    ''' <summary>
    ''' These hold the id (cell 12) and locked flag (cell 13) of the one checked row, as set by
    ''' btnEditDeleteEnable. "-1" means that no row or more than one row is checked. btUbah refuses
    ''' to edit when fgLockedEdit is "1".
    ''' </summary>
    Dim idFktrEdit As String = "-1", fgLockedEdit As String = "-1"
    ''' <summary>
    ''' When this is False, btKeluar asks about posting again before closing. It becomes True only
    ''' when frmPosting returns Yes.
    ''' </summary>
    Public hasPosting As Boolean = True
    Private Sub frmRincianMotor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

#Region "Load Process"
    ''' <summary>
    ''' The profile must load first. On failure, onError has already disabled the controls, so
    ''' getFaktur is skipped.
    ''' </summary>
    Private Sub frmRincianMotor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""
        If Not getInfo(errMsg) Then
            onError(errMsg)
            Return
        End If

        getFaktur()
    End Sub
    ''' <summary>
    ''' The controls are disabled before the message is shown, so the form stays locked after any
    ''' failure. kind "info" or "warn" picks a milder message, and any other value shows an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        disableButton()

        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else ' "err"
                SHOW_ERROR(errMsg)
        End Select
    End Sub
#End Region

#Region "Main Function"
    ''' <summary>
    ''' getInfo reads indexes 0 to 4 of this array after common.getInfo returns True.
    ''' </summary>
    Dim dtProfil(0) As String
    ''' <summary>
    ''' Yes runs posting and then closes whatever the dialog returns; hasPosting changes only on a
    ''' Yes result. No closes without posting, and Cancel leaves the form open.
    ''' </summary>
    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        If Not hasPosting Then
            Dim i As Integer = MessageBox.Show("Apakah Anda akan lakukan Posting ulang ?", "Perhatian", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If i = DialogResult.Yes Then
                If tampilkanPosting() = Windows.Forms.DialogResult.Yes Then
                    hasPosting = True
                End If
                Me.Close()
            ElseIf i = DialogResult.No Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btPosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPosting.Click
        If tampilkanPosting() = Windows.Forms.DialogResult.Yes Then
            hasPosting = True
        End If
    End Sub
    ''' <summary>
    ''' The two combo indexes are passed as strings along with the raw year and revision text. The
    ''' dialog is disposed before its result is returned, and callers compare that result with
    ''' DialogResult.Yes.
    ''' </summary>
    Private Function tampilkanPosting() As Integer
        Dim dialogForm As New frmPosting
        Dim result As Integer = dialogForm.showDialog(CStr(cbMsPjk1.SelectedIndex), CStr(cbMsPjk2.SelectedIndex), txtThPjk.Text, txtRev.Text)
        dialogForm.Dispose()
        dialogForm = Nothing

        Return result
    End Function

    ''' <summary>
    ''' Checks run in order, and the first failure focuses the offending control and exits. Example:
    ''' year "201" fails the length check, "2010" passes it but fails the 2011 minimum, and "2012"
    ''' goes on to the revision checks.
    ''' </summary>
    Private Sub btBaru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBaru.Click
        Try
            Dim fk As New faktur
            Dim errMsg As String = ""
            Dim result As Integer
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
            ElseIf fk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text)) Then
                SHOW_WARNING("Sudah ada Faktur pada pembetulan selanjutnya.")
                txtRev.Focus()
                txtRev.SelectAll()
                Exit Sub
            End If

            If result = DialogResult.Yes Then
                hasPosting = False
            End If

            getFaktur()
        Catch ex As Exception
            onError("Failed (btn_new). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (btn_new). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Try

            ' fgLockedEdit is only "1" when exactly one checked row carries "1" in cell 13.
            If fgLockedEdit = "1" Then
                SHOW_INFO("Faktur ini tidak bisa diubah.")
            Else

            End If
        Catch ex As Exception
            onError("Failed (btn_edit). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (btn_edit). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The labels map profile indexes 0 to NPWP (formatted), 1 to address, 2 to name, 4 to KLU and
    ''' 3 to phone. On a False result every label shows "N/A" and the errMsg from common passes up
    ''' to the Load handler. An exception is logged and also returns False.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim oCommon As New common
            If oCommon.getInfo(errMsg, dtProfil) Then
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
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Private Sub getFaktur(Optional ByVal filter As String = "")

    End Sub

    Private Sub btFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilter.Click
        ' The panel toggles; txtFWP gets focus only when the panel opens.
        If pnFilter.Visible Then
            pnFilter.Visible = False
        Else
            pnFilter.Visible = True
            txtFWP.Focus()
            txtFWP.SelectAll()
        End If
    End Sub

    Private Sub btTampil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTampil.Click

    End Sub

#End Region

#Region "Filter"
    Private Sub btFilterGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFilterGo.Click
        filterFaktur()
    End Sub
    Private Sub filterFaktur()

    End Sub
    Private Sub btnCloseFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseFilter.Click
        pnFilter.Visible = False
    End Sub
#End Region

#Region "FUNCTION CONTROL"
    Private Sub defaultValue()

    End Sub
    ''' <summary>
    ''' btKeluar and btHelp are not in this list, so the form can still be closed or help opened
    ''' after an error.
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

    ''' <summary>
    ''' Resets the baseline state: Edit and Delete stay off until btnEditDeleteEnable counts the
    ''' checked rows.
    ''' </summary>
    Private Sub startButton()
        Dim fk As New faktur
        Dim errMsg As String = ""
        ' New is allowed only while no later correction has documents. An empty year or
        ' correction leaves New enabled so its own checks can prompt for the value.
        btBaru.Enabled = txtThPjk.Text.Trim = "" OrElse txtRev.Text.Trim = "" OrElse Not fk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text))
        ' Show and Filter are always re-enabled here, even after disableButton.
        btTampil.Enabled = True
        btFilter.Enabled = True
        btUbah.Enabled = False
        btHapus.Enabled = False
    End Sub
#End Region

#Region "DATAGRID EVENT"
    ''' <summary>
    ''' RowIndex -1 is the header row and is ignored. A click on any cell of a data row toggles that
    ''' row's check box, not only a click in column 0.
    ''' </summary>
    Private Sub dg_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellClick
        If e.RowIndex < 0 OrElse dg.CurrentRow Is Nothing Then Exit Sub
        dg.Rows(dg.CurrentRow.Index).Selected = True

        ' A checked cell becomes False and anything else becomes True; an empty cell converts to
        ' False, so it becomes checked.
        dg.CurrentRow.Cells(0).Value = IIf(dg.CurrentRow.Cells(0).Value, False, True)

        btnEditDeleteEnable()
    End Sub

    ''' <summary>
    ''' Buttons are recomputed from scratch each time. Rows are counted only when year and revision
    ''' are filled and no later correction exists; otherwise Edit and Delete stay disabled by
    ''' startButton.
    ''' </summary>
    Private Sub btnEditDeleteEnable()
        Dim countCheked As Integer = 0
        Dim fk As New faktur
        Dim errMsg As String = ""
        Try
            startButton()
            If txtThPjk.Text.Trim <> "" AndAlso txtRev.Text.Trim <> "" AndAlso Not fk.adaFakturPembetulan(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, CInt(txtThPjk.Text), CInt(txtRev.Text)) Then
                ' Counting stops at the second checked row, because only 0, 1 or "more than one"
                ' matters. Example: rows 2 and 5 checked gives a count of 2 at row 5 and the loop
                ' exits.
                For i = 0 To dg.Rows.Count - 1
                    If dg.Rows(i).Cells(0).Value Then
                        countCheked += 1
                        idFktrEdit = dg.Rows(i).Cells(12).Value
                        fgLockedEdit = dg.Rows(i).Cells(13).Value
                        If countCheked > 1 Then
                            Exit For
                        End If
                    End If
                Next

                ' With exactly one row checked, both Edit and Delete are allowed. With several
                ' rows, only Delete is allowed and the stored id and flag are cleared back to
                ' "-1".
                Select Case countCheked
                    Case 0
                        btUbah.Enabled = False
                        btHapus.Enabled = False
                        idFktrEdit = "-1"
                        fgLockedEdit = "-1"
                    Case 1
                        btUbah.Enabled = True
                        btHapus.Enabled = True
                    Case Else
                        btUbah.Enabled = False
                        btHapus.Enabled = True
                        idFktrEdit = "-1"
                        fgLockedEdit = "-1"
                End Select
            End If
        Catch ex As Exception
            onError("Failed (btn_edit_delete). Message : " & ex.Message)
        End Try
    End Sub
#End Region

#Region "TEXTBOX EVENT"
    ''' <summary>
    ''' Enter moves focus along cbMsPjk1, cbMsPjk2, txtThPjk, txtRev and btTampil, and NUMBER_ONLY
    ''' filters the typed key first.
    ''' </summary>
    Private Sub txtThPjk_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThPjk.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            btTampil.Focus()
        End If
    End Sub

    Private Sub txtFTglDok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFTglDok.KeyPress
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(Keys.Enter) Then
            btFilterGo.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The last page number, used by the Next and Last paging buttons.
    ''' </summary>
    Dim totalHalaman As Integer

    ''' <summary>
    ''' The confirmation defaults to No through Button2. Each checked row is looked up by its cell
    ''' 12 id. Rows whose fg_locked is "1" are left in place, and every other row is deleted, with
    ''' the affected count added to cnt.
    ''' </summary>
    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim cnt As Integer = 0
            Dim dr As OleDbDataReader = Nothing
            Try
                Dim cmd As New OleDbCommand
                cmd.Connection = V_CONN
                For i = 0 To dg.Rows.Count - 1
                    If dg.Rows(i).Cells(0).Value Then
                        ' The same command object is reused, so its parameters are cleared before
                        ' each new query.
                        cmd.CommandText = "SELECT jns_dok, id_edit, fg_locked, jns_trans, rev FROM trx_bukti_potong WHERE id = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@id", dg.Rows(i).Cells(12).Value)
                        dr = cmd.ExecuteReader
                        dr.Read()
                        If dr("fg_locked") <> "1" Then
                            'find edit
                            If ((dr("jns_trans") = "PK" And dr("jns_dok") = "5") Or (dr("jns_trans") = "PM" And dr("jns_dok") = "7") And Double.Parse(CStr(dr("rev"))) > 0) And Not IsDBNull(dr("id_edit")) Then
                                ' When id_edit is filled, the row it names has fg_aktif and
                                ' fg_locked set to 0 before the checked row is deleted. An empty
                                ' id_edit skips that update.
                                Dim id_edit As String = dr("id_edit")
                                If id_edit <> "" Then
                                    ' The reader has to be closed before the same connection runs
                                    ' the UPDATE; the DELETE below also comes after a Close.
                                    dr.Close()
                                    cmd.CommandText = "UPDATE trx_bukti_potong SET fg_aktif = 0, fg_locked = 0 WHERE id = ?"
                                    cmd.Parameters.Clear()
                                    cmd.Parameters.AddWithValue("@id", id_edit)
                                    cmd.ExecuteNonQuery()
                                End If
                            End If

                            dr.Close()
                            'find edit
                            cmd.CommandText = "DELETE FROM trx_bukti_potong WHERE id = ?"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@id", dg.Rows(i).Cells(12).Value)
                            cnt += cmd.ExecuteNonQuery()
                        End If
                        dr.Close()
                    End If
                Next

                Dim fk As New faktur
                Dim errMsg As String = ""
                ' The lock flag is updated for the previous revision. Example: txtRev "2" passes 1
                ' along with the two 1-based combo indexes and the year text.
                fk.updateFlagLocked(errMsg, cbMsPjk1.SelectedIndex + 1, cbMsPjk2.SelectedIndex + 1, txtThPjk.Text, Convert.ToInt32(txtRev.Text) - 1)

                MessageBox.Show(cnt.ToString & " record berhasil dihapus.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                getFaktur()
            Catch ex As Exception
                ' Closing the reader on failure frees the shared connection for later commands.
                If dr IsNot Nothing Then dr.Close()
                onError("Failed (delete_fk). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (delete_fk). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every row's check box follows chkAll, and then the buttons are recomputed from the new
    ''' checks.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            For i = 0 To dg.Rows.Count - 1
                dg.Rows(i).Cells(0).Value = chkAll.Checked
            Next

            btnEditDeleteEnable()
        Catch ex As Exception
            onError("Failed (check_all). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub cbMsPjk1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) And cbMsPjk1.SelectedIndex <> "-1" Then
            cbMsPjk2.Focus()
            cbMsPjk2.SelectAll()
        End If
    End Sub
    Private Sub cbMsPjk2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMsPjk2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) And cbMsPjk2.SelectedIndex <> "-1" Then
            txtThPjk.Focus()
            txtThPjk.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' After a sort, cell 1 is renumbered 1, 2, 3 and so on in display order. Example: the row
    ''' sorted to the top shows 1 whatever its number was before.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        For i = 0 To dg.Rows.Count - 1
            dg.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Enter moves through the filter fields txtFNPWP, txtFWP, txtFNoDok and txtFTglDok, and from
    ''' txtFTglDok to btFilterGo.
    ''' </summary>
    Private Sub txtFNPWP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFNPWP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtFWP.Focus()
            txtFWP.SelectAll()
        End If
    End Sub
    Private Sub txtFWP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFWP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtFNoDok.Focus()
            txtFNoDok.SelectAll()
        End If
    End Sub
    Private Sub txtFNoDok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFNoDok.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            txtFTglDok.Focus()
            txtFTglDok.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next one keep both combos on the same index, so choosing either combo
    ''' sets the other to match.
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
        Dim oCommon As New common
        oCommon.openHelp("")
    End Sub

#Region "PAGING"
    ''' <summary>
    ''' Enter reapplies the listing for the page number typed in txtHalaman.
    ''' </summary>
    Private Sub txtHalaman_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHalaman.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            filterFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Moves forward one page unless already at totalHalaman. Example: page 3 of 5 becomes page 4.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CDbl(txtHalaman.Text) < totalHalaman Then
            txtHalaman.Text = CDbl(txtHalaman.Text) + 1
            filterFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Moves back one page, stopping at page 1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CDbl(txtHalaman.Text) > 1 Then
            txtHalaman.Text = CDbl(txtHalaman.Text) - 1
            filterFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Jumps to page 1, and only reloads when not already there.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If CDbl(txtHalaman.Text) <> 1 Then
            txtHalaman.Text = 1
            filterFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Jumps to the last page, and only reloads when not already there.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If CDbl(txtHalaman.Text) <> totalHalaman Then
            txtHalaman.Text = totalHalaman
            filterFaktur()
        End If
    End Sub
    ''' <summary>
    ''' Enter or leaving the field reapplies the listing with the new row count.
    ''' </summary>
    Private Sub txtMaxRec_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxRec.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            filterFaktur()
        End If
    End Sub
    Private Sub txtMaxRec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxRec.Leave
        filterFaktur()
    End Sub
#End Region
End Class

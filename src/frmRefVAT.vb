' Shows and edits the VAT refund rate. On load, the shared V_VAT_REFUND value appears formatted in
' txtTarif, and leaving the box reformats it. Saving strips the dots, updates tarif_vat on every
' row of setting_tarif through the shared V_CONN connection, and copies the value back into
' V_VAT_REFUND only if rows changed. Errors are shown and logged.
Imports System.Data.OleDb
Public Class frmRefVAT

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub frmRefVAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            getTarifVAT()

        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message, "")

        End Try
    End Sub
    Private Sub getTarifVAT()
        txtTarif.Text = FORMAT_RUPIAH(CStr(V_VAT_REFUND))
    End Sub

    'tampilkan error
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        ' Every message disables btCreate, even the success info, so a failed save cannot be
        ' retried without reopening the form.
        btCreate.Enabled = False
        Select Case kind

            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub txtTarif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTarif.KeyPress
        NUMBER_ONLY(e, False)
        ' Enter moves focus to the save button only when the box is not blank.
        If (e.KeyChar = ChrW(Keys.Enter) And (txtTarif.Text.Trim() <> "")) Then btCreate.Focus()
    End Sub

    Private Sub btCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreate.Click
        Try
            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            Dim sql As String = "UPDATE setting_tarif SET tarif_vat = ? "
            cmd.CommandText = sql
            ' OleDb binds parameters by position, so the "?" name is not used for matching.
            cmd.Parameters.AddWithValue("?", PENGHILANG_TITIK(txtTarif.Text))
            If cmd.ExecuteNonQuery > 0 Then
                onError("Data berhasil disimpan", "info")
                ' The shared value changes only after the update reports affected rows, which
                ' keeps it matching the table.
                V_VAT_REFUND = CDbl(PENGHILANG_TITIK(txtTarif.Text))
                Me.Close()
            Else
                onError("Failed (simpan_refvat).")

            End If
        Catch ex As Exception
            onError("Failed (simpan). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (simpan). Message : " & ex.Message, "")
        End Try

    End Sub

    Private Sub txtTarif_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTarif.Leave
        txtTarif.Text = FORMAT_RUPIAH(txtTarif.Text)
    End Sub


End Class

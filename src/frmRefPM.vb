''' <summary>
''' Edits one numeric rate that is held in the global V_MS_PM and stored as the counter of the
''' trx_fp_counter row whose jns_fk is 3. On load the form shows the global, and it reformats the
''' entry with FORMAT_RUPIAH when the box loses focus. Saving runs a parameterized UPDATE over the
''' shared V_CONN connection and refreshes the global only after a row has changed.
''' </summary>
Public Class frmRefPM

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub frmRefPM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTarif.Text = V_MS_PM
        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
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

    Private Sub txtTarif_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTarif.KeyPress
        NUMBER_ONLY(e)
        ' Pressing Enter in a non-empty box hands focus to the save button.
        If e.KeyChar = Chr(13) And txtTarif.Text.Trim <> "" Then btCreate.Focus()
    End Sub

    Private Sub btCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreate.Click
        Try
            Dim cmd_refpm As New System.Data.OleDb.OleDbCommand

            cmd_refpm.Connection = V_CONN
            Dim sql_refpm As String = "UPDATE trx_fp_counter tx " & _
                                        "SET tx.counter = ? " & _
                                        "WHERE tx.jns_fk = 3"
            cmd_refpm.CommandText = sql_refpm
            ' OLE DB binds ? placeholders by position, so the "@counter" name is only a label.
            cmd_refpm.Parameters.AddWithValue("@counter", CInt(txtTarif.Text))

            ' A zero row count, as when no row has jns_fk = 3, counts as failure and leaves
            ' V_MS_PM unchanged.
            If cmd_refpm.ExecuteNonQuery > 0 Then
                onError("Data berhasil disimpan", "info")
                V_MS_PM = txtTarif.Text
                Me.Close()
            Else
                onError("Failed (simpan_refpm).")
            End If
        Catch ex As Exception
            onError("Failed (simpan). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (simpan). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub txtTarif_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTarif.Leave
        ' Runs on every focus loss, so the text that is saved is the formatted one.
        txtTarif.Text = FORMAT_RUPIAH(txtTarif.Text)
    End Sub
End Class

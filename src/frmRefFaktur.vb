''' <summary>
''' Lets the user view and overwrite the stored serial counter for one of two invoice kinds, chosen
''' with two check boxes that are kept opposite to each other. On load, and on every change of
''' selection, getNomorSeri reads the counter through faktur.getFakturNo and shows it padded to
''' eight digits. The create button writes the typed number back through faktur.updateFakturNo,
''' using the same kind code.
''' </summary>
Public Class frmRefFaktur

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub frmRefFaktur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            chkNormal.Checked = True
            chkVAT.Checked = False

            getNomorSeri()
        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub getNomorSeri()

        Dim o_Faktur As New faktur
        ' The kind code follows chkVAT alone: "6" when it is checked, else "1". A returned 42 is
        ' shown as 00000042, and longer values are left unpadded.
        txtNoSeri.Text = o_Faktur.getFakturNo(IIf(chkVAT.Checked, "6", "1")).PadLeft(8, "0")

    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        ' Every reported failure disables saving, and nothing in this form enables it again.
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

    Private Sub txtNoSeri_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoSeri.KeyPress
        NUMBER_ONLY(e)
        ' Pressing Enter in a non-empty box moves focus to the create button rather than saving
        ' directly.
        If e.KeyChar = Chr(13) And txtNoSeri.Text.Trim <> "" Then btCreate.Focus()
    End Sub

    Private Sub btCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreate.Click
        Try
            Dim o_Faktur As New faktur

            ' Double.Parse drops the leading zeros, so 00000042 is written as 42, to the same
            ' counter that getNomorSeri read.
            If o_Faktur.updateFakturNo(IIf(chkVAT.Checked, "6", "1"), False, Double.Parse(txtNoSeri.Text)) Then
                SHOW_INFO("Nomor Seri Faktur berhasil diubah.")
            Else
                SHOW_ERROR("Nomor Seri Faktur gagal diubah.")
            End If

        Catch ex As Exception
            onError("Failed (simpan). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (simpan). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub chkNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNormal.Click
        ' Each click forces the other box to the opposite state and reloads the number for the
        ' newly chosen kind.
        chkVAT.Checked = Not chkNormal.Checked
        getNomorSeri()
    End Sub

    Private Sub chkVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVAT.Click
        chkNormal.Checked = Not chkVAT.Checked
        getNomorSeri()
    End Sub

    Private Sub txtNoSeri_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoSeri.Leave
        ' Restores the eight-digit padding after a manual edit, so 7 becomes 00000007.
        txtNoSeri.Text = txtNoSeri.Text.PadLeft(8, "0")
    End Sub
End Class

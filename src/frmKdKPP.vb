''' <summary>
''' A dialog that edits the office-code part of the stored taxpayer numbers. ShowDialog keeps the
''' old numbers before the form loads, and Load prefills the code from the old first number. Create
''' joins each old number's prefix to the entered 7-digit code and writes both results to
''' ref_profile.
''' </summary>
Public Class frmKdKPP

    Dim npwpLama, npkpLama As String

    ''' <summary>
    ''' Callers must use this overload, because Load reads the old numbers stored here.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal npwp As String, ByVal npkp As String) As DialogResult
        npwpLama = npwp
        npkpLama = npkp

        Return MyBase.ShowDialog()
    End Function

    Private Sub frmKdKPP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim npwp() As String = Split(npwpLama, "-")
            ' The code is the part after "-", joined without its dot, e.g. "X-123.4567" gives
            ' "1234567".
            Dim kdKpp() As String = Split(npwp(1), ".")
            txtKdKPP.Text = kdKpp(0) & kdKpp(1)

        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        ' Create stays disabled after any message, warnings included.
        Me.btCreate.Enabled = False

        Select Case kind
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub btCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreate.Click
        Try
            If Me.txtKdKPP.Text.Trim() = "." Then
                onError("Kode KPP tidak boleh kosong.", "warn") : Exit Sub
            End If

            ' Shorter codes have already been zero-padded on Leave, so this mainly catches longer
            ' input.
            If Not Me.txtKdKPP.Text.Length = 7 Then
                onError("Kode KPP tidak lengkap.", "warn") : Exit Sub
            End If

            Dim parts() As String

            parts = Split(npwpLama, "-")
            Dim kdKpp() As String = Split(parts(1), ".")
            ' The prefix before "-" plus the code, with dots and commas removed, e.g. "1.2-…" with
            ' "0012345" gives "120012345".
            Dim strNpwpBaru As String = Replace(Replace(parts(0) & Me.txtKdKPP.Text, ".", ""), ",", "")

            parts = Split(npkpLama, "-")
            kdKpp = Split(parts(1), ".")
            Dim strNppkpBaru As String = Replace(Replace(parts(0) & Me.txtKdKPP.Text, ".", ""), ",", "")

            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = V_CONN

            Dim Query As String = "UPDATE ref_profile SET npwp = ?, nppkp = ?"
            cmd.CommandText = Query
            cmd.Parameters.AddWithValue("@npwp", strNpwpBaru)
            cmd.Parameters.AddWithValue("@nppkp", strNppkpBaru)

            ' The dialog closes only when at least one row was updated.
            If cmd.ExecuteNonQuery() > 0 Then
                Me.Close()
            Else
                onError("Failed (simpan_kdKpp).")
            End If

        Catch ex As Exception
            onError("Failed (simpan). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (simpan). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub txtKdKPP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdKPP.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Enter) And Not Me.txtKdKPP.Text.Trim() = "" Then Me.btCreate.Focus()
    End Sub

    Private Sub txtKdKPP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKdKPP.Leave
        ' Pads with leading zeros, e.g. "45" becomes "0000045".
        Me.txtKdKPP.Text = Me.txtKdKPP.Text.PadLeft(7, "0")
    End Sub
End Class

''' <summary>
''' Changes the password for the name held in V_U_NAME_LOGIN. OK_Click asks common.passwordOke to
''' confirm pwdLama first. Only then does it require pwdBaru and pwdKonf to match after trimming,
''' and only then does it call updatePassword with the trimmed pwdBaru. A failed step shows a
''' warning and leaves the form open, while success closes it. Pressing Enter moves focus from
''' pwdLama to pwdBaru, then pwdKonf, then OK.
''' </summary>
Public Class frmPassword

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim comm As New common()
        Dim msg As String = ""
        ' pwdLama is passed untrimmed, unlike the new value, and msg is never displayed here.
        If comm.passwordOke(msg, Me.pwdLama.Text, V_U_NAME_LOGIN) = True Then
            If Me.pwdBaru.Text.Trim() = Me.pwdKonf.Text.Trim() Then
                If comm.updatePassword(Me.pwdBaru.Text.Trim(), V_U_NAME_LOGIN) = True Then
                    SHOW_INFO("Password berhasil diganti.")
                    Me.Close()
                Else
                    SHOW_WARNING("Error on update db.")
                End If
            Else
                SHOW_WARNING("Password Baru dan Konfirmasi harus sama.")
            End If
        Else
            SHOW_WARNING("Password Lama Salah.")
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub pwdLama_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdLama.KeyPress
        ' Chr(13) is the carriage return that Enter produces; SelectAll lets retyping replace the
        ' box's text.
        If e.KeyChar = Chr(13) Then
            Me.pwdBaru.Focus()
            Me.pwdBaru.SelectAll()
        End If
    End Sub

    Private Sub pwdBaru_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdBaru.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.pwdKonf.Focus()
            Me.pwdKonf.SelectAll()
        End If
    End Sub

    Private Sub pwdKonf_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdKonf.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.OK.Focus()
        End If
    End Sub
End Class

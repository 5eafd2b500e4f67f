Public Class frmLogin

    ''' <summary>
    ''' Closes with OK after a full login, with Yes when the user is known but ref_profile is
    ''' still empty (F_LOGIN's "ProfileNull"), so frmMain opens the profile form; otherwise the
    ''' message is shown and the form stays open.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If Me.txtUser.Text = "" Or Me.txtPassword.Text = "" Then
            SHOW_WARNING("Username dan Password harus diisi.")
            Return
        End If

        Dim retMsg As String = ""
        Dim errMsg As String = ""
        If F_LOGIN(Me.txtUser.Text, Me.txtPassword.Text, retMsg, errMsg) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf errMsg <> "0" Then
            SHOW_ERROR(errMsg)
        ElseIf retMsg = "ProfileNull" Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            SHOW_WARNING(retMsg)
        End If
    End Sub
End Class

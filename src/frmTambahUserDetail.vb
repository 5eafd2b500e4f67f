''' <summary>
''' Dialog form that adds a new user or edits an existing one. The caller opens it through the
''' ShowDialog overload, which stores the mode and username before the Load handler runs inside the
''' base ShowDialog call. In edit mode, Load reads that user's row through common.getUsers and fills
''' the text boxes and checkboxes. OK builds a semicolon-separated role string from the checkboxes
''' and saves it, with the trimmed password, through common.tambahUname or common.updateUser. The
''' checkbox handlers keep cAdmin and cUser opposite each other and clear the nine permission boxes
''' when admin is chosen.
''' </summary>
Public Class frmTambahUserDetail

    ''' <summary>
    ''' Set by ShowDialog; Load and OK read it to choose between filling and updating an existing
    ''' user and adding a new one.
    ''' </summary>
    Private editMode As Boolean
    ''' <summary>
    ''' Username of the row to load in edit mode; only Load reads it.
    ''' </summary>
    Private idUser As String

    ''' <summary>
    ''' Shadows hides the base ShowDialog, so only calls made through a frmTambahUserDetail
    ''' reference set the fields. The fields are set first because Load fires inside
    ''' MyBase.ShowDialog. If an exception is caught, the function ends without Return and yields
    ''' DialogResult.None.
    ''' </summary>
    Public Shadows Function ShowDialog(Optional ByVal isEdit As Boolean = False, Optional ByVal idEdit As String = "-1") As DialogResult
        Try
            editMode = isEdit
            idUser = idEdit
            Return MyBase.ShowDialog()
        Catch ex As Exception
            SHOW_ERROR("Failed to show form.")
        End Try
    End Function

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim cm As New common
        Dim msg As String = ""
        Dim succ As Boolean
        Dim roleStr As String

        ' Both boxes are compared after Trim, and the trimmed value is the one saved.
        If pwdBaru.Text.Trim = pwdKonf.Text.Trim Then

            ' The role string is a group code followed by nine flags, each ending in ";". Admin is
            ' "00" plus nine "1" flags, whatever the boxes show. For example, a user with only cU1
            ' and cU3 checked gives "01;1;0;1;0;0;0;0;0;0;". Load reads flags 1 to 9 back in the
            ' same cU1 to cU9 order.
            If cAdmin.Checked Then
                roleStr = "00;1;1;1;1;1;1;1;1;1;"

            Else
                roleStr = "01;"
                roleStr &= IIf(cU1.Checked, "1", "0") & ";"
                roleStr &= IIf(cU2.Checked, "1", "0") & ";"
                roleStr &= IIf(cU3.Checked, "1", "0") & ";"
                roleStr &= IIf(cU4.Checked, "1", "0") & ";"
                roleStr &= IIf(cU5.Checked, "1", "0") & ";"
                roleStr &= IIf(cU6.Checked, "1", "0") & ";"
                roleStr &= IIf(cU7.Checked, "1", "0") & ";"
                roleStr &= IIf(cU8.Checked, "1", "0") & ";"

                roleStr &= IIf(cU9.Checked, "1", "0") & ";"

            End If

            ' Only add mode checks that the username is free before inserting; in edit mode
            ' usrName is read-only.
            If Not editMode Then
                If cm.unameOke(msg, usrName.Text) Then
                    succ = cm.tambahUname(usrName.Text, pwdBaru.Text.Trim, roleStr)
                Else
                    SHOW_WARNING("Username sudah terdaftar.")
                    Exit Sub
                End If
            Else
                ' updateUser takes the password before the username, the reverse of tambahUname.
                succ = cm.updateUser(pwdBaru.Text.Trim, usrName.Text, roleStr)
            End If

            ' The form closes only when the save succeeds; otherwise it stays open with the
            ' entered values.
            If succ Then
                SHOW_INFO("Username berhasil ditambahkan/ubah.")
                Me.Close()
            Else
                SHOW_WARNING("Error on update db.")
            End If

        Else
            SHOW_WARNING("Password dan Konfirmasi harus sama.")
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub usrName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usrName.KeyPress
        ' Enter moves focus from username to password, then to confirmation (pwdKonf_KeyPress),
        ' then to the OK button.
        If e.KeyChar = Chr(13) Then
            pwdBaru.Focus()
            pwdBaru.SelectAll()
        End If
    End Sub

    Private Sub pwdBaru_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdBaru.KeyPress
        If e.KeyChar = Chr(13) Then
            pwdKonf.Focus()
            pwdKonf.SelectAll()
        End If
    End Sub

    Private Sub pwdKonf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pwdKonf.KeyPress
        If e.KeyChar = Chr(13) Then
            OK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each box sets the other to the opposite state. The second handler assigns a value that is
    ''' already set, so the exchange stops after one extra event. Choosing admin clears the
    ''' permission boxes to match the all-granted admin string.
    ''' </summary>
    Private Sub cAdmin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAdmin.CheckedChanged
        cUser.Checked = Not cAdmin.Checked
        If cAdmin.Checked Then
            cU1.Checked = False
            cU2.Checked = False
            cU3.Checked = False
            cU4.Checked = False
            cU5.Checked = False
            cU6.Checked = False
            cU7.Checked = False
            cU8.Checked = False

            cU9.Checked = False

        End If
    End Sub

    Private Sub cUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cUser.CheckedChanged
        cAdmin.Checked = Not cUser.Checked
    End Sub

    ''' <summary>
    ''' Ticking any permission box selects the user role, and cUser's handler then unchecks cAdmin.
    ''' Unticking a box leaves the role unchanged.
    ''' </summary>
    Private Sub cU1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU1.Click
        If cU1.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU2.Click
        If cU2.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU3.Click
        If cU3.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU4.Click
        If cU4.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU5.Click
        If cU5.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU6.Click
        If cU6.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU7.Click
        If cU7.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU8.Click
        If cU8.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub cU9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cU9.Click
        If cU9.Checked Then
            cUser.Checked = True
        End If
    End Sub

    Private Sub frmTambahUserDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' In add mode nothing is loaded, so the fields and the designer's title stay as they
            ' are.
            If editMode Then
                Me.Text = "Ubah Data User"
                usrName.ReadOnly = True
                Dim cm As New common
                Dim dt As New DataTable, msg As String = Nothing


                ' Single quotes in the username are doubled before it goes into the WHERE text.
                ' The first returned row is used.
                If cm.getUsers(msg, dt, "WHERE uname='" & Replace(idUser, "'", "''") & "'") Then
                    With dt.Rows(0)
                        usrName.Text = .Item("uname")
                        ' The stored password fills both boxes, so pressing OK without retyping
                        ' passes the match check.
                        pwdBaru.Text = .Item("upwd")
                        pwdKonf.Text = .Item("upwd")

                        ' Group "00" means admin; setting cAdmin fires its handler, which sets
                        ' cUser and clears the nine boxes.
                        If .Item("kdgroup") = "00" Then
                            cAdmin.Checked = True
                        Else
                            cAdmin.Checked = False
                            ' "000000000" is read as no permissions. Otherwise, index 0 of the
                            ' split string is the group code and indices 1 to 9 are the flags,
                            ' where any value other than "0" counts as granted.
                            If .Item("nip_user") = "000000000" Then
                                cU1.Checked = False
                                cU2.Checked = False
                                cU3.Checked = False
                                cU4.Checked = False
                                cU5.Checked = False
                                cU6.Checked = False
                                cU7.Checked = False
                                cU8.Checked = False

                                cU9.Checked = False

                            Else
                                Dim role() As String = Split(.Item("nip_user"), ";")
                                cU1.Checked = IIf(role(1) = "0", False, True)
                                cU2.Checked = IIf(role(2) = "0", False, True)
                                cU3.Checked = IIf(role(3) = "0", False, True)
                                cU4.Checked = IIf(role(4) = "0", False, True)
                                cU5.Checked = IIf(role(5) = "0", False, True)
                                cU6.Checked = IIf(role(6) = "0", False, True)
                                cU7.Checked = IIf(role(7) = "0", False, True)
                                cU8.Checked = IIf(role(8) = "0", False, True)

                                cU9.Checked = IIf(role(9) = "0", False, True)

                            End If
                        End If

                    End With
                Else
                    SHOW_ERROR(msg)
                End If
            End If
        Catch ex As Exception
            ' Errors during loading are reported with their message, and the dialog still opens.
            SHOW_ERROR("Failed (load_form). Message : " + ex.Message)
        End Try
    End Sub
End Class

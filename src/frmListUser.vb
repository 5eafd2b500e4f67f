' Shows every user account in a grid with one Y/blank column per permission, and lets the operator
' tick rows to edit, add or delete accounts. Load appends the permission columns after four
' existing grid columns, then getUsers fills one row per user from common.getUsers. Ticking rows
' goes through btnEditDeleteEnable, which sets the edit and delete buttons and stores the single
' ticked user name in idUserEdit for the edit dialog. Add, edit and delete each end by calling
' getUsers, which clears the grid and resets the buttons.
Imports System.Data.OleDb
Public Class frmListUser

    Private idUserEdit As String
    ''' <summary>
    ''' Number of permission columns. The grid row width is 4 + jumRole, and role(jumRole) gives
    ''' indexes 0 to 9, so index 9 is never filled.
    ''' </summary>
    Private jumRole As Integer = 9

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub frmListUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim role(jumRole) As String

        role(0) = "Input Faktur"
        role(1) = "Posting"
        role(2) = "Setting SPT"
        role(3) = "Edit Data SPT"
        role(4) = "Hapus SPT"
        role(5) = "Cetak SPT"
        role(6) = "Buat CSV"
        role(7) = "Impor Data"
        role(8) = "Referensi"

        ' Permission i uses caption role(i - 1) and lands at column i + 3, so this needs exactly
        ' four columns before it: tick box, row number, user name and role label. Example: i = 1
        ' adds "r1" at index 4 with caption "Input Faktur".
        For i = 1 To jumRole
            dgLoad.Columns.Add("r" & i, role(i - 1))
            dgLoad.Columns(i + 3).Width = 50
            dgLoad.Columns(i + 3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Call getUsers()

    End Sub

    Private Sub getUsers()
        Try
            dgLoad.Rows.Clear()

            Call btnEditDeleteEnable()

            Dim cm As New common
            Dim dt As New DataTable
            Dim error_msg As String = Nothing
            Dim arr_row(), str_arr() As String
            Dim i, j, k, x As Integer

            If cm.getUsers(error_msg, dt, "") Then

                ' Indexes 0 to 13 (4 + 9). The same array is refilled for each user.
                ReDim arr_row(4 + jumRole)

                For i = 0 To dt.Rows.Count - 1
                    arr_row(0) = False
                    arr_row(1) = i + 1

                    With dt.Rows(i)
                        arr_row(2) = .Item("uname")

                        ' Group "00" gets Y in every permission column, whatever nip_user holds.
                        If .Item("kdgroup") = "00" Then
                            arr_row(3) = "ADMINISTRATOR"
                            For j = 1 To jumRole
                                arr_row(j + 3) = "Y"
                            Next j
                        Else
                            arr_row(3) = "User"

                            ' "000000000" marks a user with no permissions.
                            If .Item("nip_user") = "000000000" Then
                                For j = 1 To jumRole
                                    arr_row(j + 3) = ""
                                Next j
                            Else
                                ' nip_user is read as semicolon-separated flags. Field 0 is
                                ' skipped and fields 1 to 9 map to columns 4 to 12. Example:
                                ' "x;1;0;1;0;0;0;0;0;0" gives Y for Input Faktur and Setting SPT.
                                ' Fewer than ten fields raises an index error, which the Catch
                                ' below reports.
                                str_arr = Split(.Item("nip_user"), ";")
                                For j = 1 To jumRole
                                    arr_row(j + 3) = IIf(str_arr(j) = "1", "Y", "")
                                Next j
                            End If
                        End If
                    End With

                    dgLoad.Rows.Add(arr_row)
                Next i
            Else
                SHOW_ERROR(error_msg)
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (get_users). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_users). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so column 1 is renumbered to follow the display order.
    ''' </summary>
    Private Sub dgLoad_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Sorted
        Dim i As Integer

        For i = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(1).Value = i + 1
        Next i
    End Sub

    Private Sub btTambah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTambah.Click
        Dim frmL As New frmTambahUserDetail
        ' False with "-1" opens the detail dialog for a new user. The grid is reloaded afterwards.
        frmL.ShowDialog(False, "-1")
        frmL.Dispose()
        frmL = Nothing

        getUsers()
    End Sub

    Private Sub dgLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgLoad.Click
        ' Clicks outside a data row, as judged by IS_ROW_CLICK, leave the tick boxes unchanged.
        If Me.dgLoad.CurrentRow Is Nothing OrElse Not IS_ROW_CLICK(Me.dgLoad, e) Then
            Exit Sub
        End If

        Me.dgLoad.Rows(Me.dgLoad.CurrentRow.Index).Selected = True
        ' Flips the tick box of the clicked row, then recounts the ticks.
        Me.dgLoad.CurrentRow.Cells(0).Value = IIf(Me.dgLoad.CurrentRow.Cells(0).Value, False, True)

        Call btnEditDeleteEnable()
    End Sub

    Private Sub btnEditDeleteEnable()
        Try
            Dim jum As Integer = 0
            Dim idx As String = ""
            Dim i As Integer

            Me.btUbah.Enabled = False
            Me.btHapus.Enabled = False

            ' Stops at the second tick, because two or more ticks already disable edit. idUserEdit
            ' keeps the last ticked name, but it is reset below unless exactly one row is ticked.
            For i = 0 To Me.dgLoad.Rows.Count - 1
                If CBool(Me.dgLoad.Rows(i).Cells(0).Value) Then
                    jum += 1
                    idUserEdit = Me.dgLoad.Rows(i).Cells(2).Value

                    If jum > 1 Then
                        Exit For
                    End If
                End If
            Next i

            ' No ticks disables both buttons. One tick enables both. Two or more ticks leave only
            ' delete, since edit works on a single user.
            Select Case jum
                Case 0
                    Me.btUbah.Enabled = False
                    Me.btHapus.Enabled = False

                    idUserEdit = "-1"
                Case 1
                    Me.btUbah.Enabled = True
                    Me.btHapus.Enabled = True
                Case Else
                    Me.btUbah.Enabled = False
                    Me.btHapus.Enabled = True

                    idUserEdit = "-1"

            End Select
        Catch ex As Exception
            SHOW_ERROR("Failed (btn_edit_delete). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (btn_edit_delete). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Dim frmL As New frmTambahUserDetail
        frmL.ShowDialog(True, idUserEdit)
        frmL.Dispose()
        frmL = Nothing

        getUsers()
    End Sub

    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        If MessageBox.Show("Anda yakin ?", _
                         "Konfirmasi Hapus", _
                         MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Exclamation, _
                         MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim jmlRecCount As Integer = 0
            Try
                Dim cmd As New OleDbCommand
                cmd.Connection = V_CONN

                Dim i, idx As Integer

                ' Every ticked row is deleted by its user name. OleDb matches the ? placeholder by
                ' position, so the parameter name has no effect. A null name is sent as an empty
                ' string, and the affected-row counts are added together.
                For i = 0 To Me.dgLoad.Rows.Count - 1
                    If CBool(Me.dgLoad.Rows(i).Cells(0).Value) Then

                        Dim strUname As String = Me.dgLoad.Rows(i).Cells(2).Value

                        cmd.CommandText = "DELETE FROM ref_user " & _
                                "WHERE uname = ?"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@uname", If(strUname, ""))

                        jmlRecCount += cmd.ExecuteNonQuery()

                    End If
                Next i

                MessageBox.Show(jmlRecCount.ToString & " record berhasil dihapus.", _
                                "Informasi", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1)

                ' The reload clears the ticks and turns both buttons off again.
                Call getUsers()
            Catch ex As Exception
                SHOW_ERROR("Failed (delete_fk). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (delete_fk). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens help through common with an empty argument.
    ''' </summary>
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cm As New common
        cm.openHelp("")
    End Sub
End Class

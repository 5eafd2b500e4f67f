''' <summary>
''' Lists transaction partners in a grid where the user ticks rows, then adds, edits or deletes
''' partners through them. getLawanTransaksi fills dgLoad from csvPartner, optionally with a WHERE
''' clause built by filterWP. Each grid click toggles the tick in column 0, and btnEditDeleteEnable
''' then recounts ticks, enables the buttons and stores the key of a single ticked row in npwpEdit
''' and isTinEdit for btUbah. After add, edit or delete the grid is reloaded, which clears all ticks
''' and resets the buttons. Column 7 carries the npwp_or_tin flag that both editing and deleting
''' read to tell taxpayers from foreign tourists.
''' </summary>
Public Class frmListPartner

    ''' <summary>
    ''' Holds the displayed id from column 2 of the only ticked row, or "-1" when none or several
    ''' rows are ticked.
    ''' </summary>
    Dim npwpEdit As String
    ''' <summary>
    ''' Holds column 7's npwp_or_tin value for that same row, or "-1" under the same conditions.
    ''' </summary>
    Dim isTinEdit As String

    Private Sub btKeluar_Click(sender As Object, e As EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub frmListPartner_Load(sender As Object, e As EventArgs) Handles Me.Load

        getLawanTransaksi()

    End Sub

    ''' <summary>
    ''' sqlFilter is passed unchanged to csvPartner.getLawanTransaksi; filterWP supplies a WHERE
    ''' clause, and the empty default is used for an unfiltered load.
    ''' </summary>
    Private Sub getLawanTransaksi(Optional sqlFilter As String = "")

        Try

            dgLoad.Rows.Clear()
            ' With the grid now empty, this counts zero ticks, so Edit and Delete are disabled and
            ' the stored key is reset until the user ticks a row again.
            btnEditDeleteEnable()

            Dim obj As New csvPartner
            Dim dt As New DataTable
            Dim strErr As String = Nothing


            If obj.getLawanTransaksi(strErr, dt, sqlFilter) = True Then
                Dim row(9) As String
                For i As Integer = 0 To dt.Rows.Count - 1

                    ' Every reloaded row starts unticked.
                    row(0) = CStr(False)
                    row(1) = i + 1
                    With dt.Rows(i)
                        ' A flag of "0" marks a taxpayer whose id is shown through FORMAT_NPWP;
                        ' any other value is shown raw and labelled as a foreign tourist.
                        If .Item("npwp_or_tin") = "0" Then
                            row(2) = FORMAT_NPWP(CStr(.Item("npwp_partner")))
                            row(8) = "Wajib Pajak"
                        Else
                            row(2) = CStr(.Item("npwp_partner"))
                            row(8) = "Turis Asing"
                        End If
                        row(3) = CStr(.Item("nama_wp_partner"))
                        ' Null database values become empty strings, so the optional address,
                        ' phone and postal code never reach the grid as DBNull.
                        row(4) = IIf(IsDBNull(.Item("alamat_partner")), "", .Item("alamat_partner"))
                        row(5) = IIf(IsDBNull(.Item("telepon_partner")), "", .Item("telepon_partner"))
                        row(6) = IIf(IsDBNull(.Item("kode_pos_partner")), "", .Item("kode_pos_partner"))
                        row(7) = CStr(.Item("npwp_or_tin"))

                    End With

                    dgLoad.Rows.Add(row)
                Next
            Else
                SHOW_ERROR(strErr)
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (get_partner). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_partner). Message : " & ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Sorting reorders rows but keeps their old numbers, so column 1 is renumbered from 1 in the
    ''' new display order.
    ''' </summary>
    Private Sub dgLoad_Sorted(sender As Object, e As EventArgs) Handles dgLoad.Sorted
        For i As Integer = 0 To dgLoad.Rows.Count - 1
            dgLoad.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub

    Private Sub btTambah_Click(sender As Object, e As EventArgs) Handles btTambah.Click
        Dim answer As Integer = MessageBox.Show("Input Lawan Transaksi baru ?" & vbNewLine & vbNewLine & _
                                "Pilih Yes jika Input Wajib Pajak" & vbNewLine & _
                                "Pilih No jika Input Turis Asing", "Input Lawan Transaksi", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Dim frmIns As New frmInputPartnerDetail

        ' Yes opens the dialog with False as the first argument and No opens it with True. Cancel
        ' opens nothing, but the grid is still reloaded afterwards.
        If answer = Windows.Forms.DialogResult.Yes Then
            frmIns.ShowDialog(False, "", "", False)
        ElseIf answer = Windows.Forms.DialogResult.No Then
            frmIns.ShowDialog(True, "", "", False)
        End If

        If Not frmIns Is Nothing Then
            frmIns.Dispose()
        End If

        getLawanTransaksi()
    End Sub

    Private Sub dgLoad_Click(sender As Object, e As EventArgs) Handles dgLoad.Click
        If dgLoad.CurrentRow Is Nothing OrElse Not IS_ROW_CLICK(dgLoad, e) Then
            Exit Sub
        End If
        dgLoad.Rows(dgLoad.CurrentRow.Index).Selected = True
        ' Flips the tick in column 0 of the clicked row. This only happens when IS_ROW_CLICK
        ' accepts the click.
        dgLoad.CurrentRow.Cells(0).Value = IIf(dgLoad.CurrentRow.Cells(0).Value, False, True)
        btnEditDeleteEnable()
    End Sub

    Private Sub btnEditDeleteEnable()

        Try

            Dim numCheck As Integer = 0
            For i As Integer = 0 To dgLoad.Rows.Count - 1
                ' The loop stops at the second tick, since only the counts zero, one and more
                ' matter. The key it stored by then is cleared in Case Else.
                If dgLoad.Rows(i).Cells(0).Value Then
                    numCheck += 1
                    npwpEdit = dgLoad.Rows(i).Cells(2).Value
                    isTinEdit = dgLoad.Rows(i).Cells(7).Value
                    If numCheck > 1 Then
                        Exit For
                    End If
                End If
            Next

            ' For example, one ticked row enables both Edit and Delete. Two ticked rows leave only
            ' Delete enabled, because deletion works on every ticked row.
            Select Case numCheck
                Case 0
                    btUbah.Enabled = False
                    btHapus.Enabled = False

                    npwpEdit = "-1"
                    isTinEdit = "-1"
                Case 1
                    btUbah.Enabled = True
                    btHapus.Enabled = True
                Case Else
                    btUbah.Enabled = False
                    btHapus.Enabled = True

                    npwpEdit = "-1"
                    isTinEdit = "-1"
            End Select

        Catch ex As Exception
            SHOW_ERROR("Failed (btn_edit_delete). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (btn_edit_delete). Message : " & ex.Message, "")
        End Try

    End Sub

    Private Sub btUbah_Click(sender As Object, e As EventArgs) Handles btUbah.Click
        Dim frm As New frmInputPartnerDetail

        ' A taxpayer's id goes in the second argument and a tourist's in the third. The fourth
        ' argument is True here, where adding passes False.
        If isTinEdit = "0" Then
            frm.ShowDialog(False, npwpEdit, "", True)
        Else
            frm.ShowDialog(True, "", npwpEdit, True)
        End If
        If Not frm Is Nothing Then
            frm.Dispose()
        End If
        getLawanTransaksi()
    End Sub

    Private Sub btHapus_Click(sender As Object, e As EventArgs) Handles btHapus.Click

        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim jum As Integer = 0
            Dim npwpPartner As String

            Try
                Dim cmdDel As New OleDb.OleDbCommand

                With cmdDel
                    .Connection = V_CONN
                    For i As Integer = 0 To dgLoad.Rows.Count - 1
                        If dgLoad.Rows(i).Cells(0).Value Then
                            ' Rows flagged "1" keep the id as shown. For other rows every "." and
                            ' "-" is removed first, so a shown "12.345-6" is matched as "123456".
                            npwpPartner = IIf(dgLoad.Rows(i).Cells(7).Value = "1", dgLoad.Rows(i).Cells(2).Value, Replace(Replace(dgLoad.Rows(i).Cells(2).Value, ".", ""), "-", ""))
                            .CommandText = "DELETE FROM ref_partner WHERE npwp_partner = ?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@npwp_partner", npwpPartner)
                            ' One command is reused and its parameter is cleared on each pass; jum
                            ' sums the rows each delete reports as affected.
                            jum += .ExecuteNonQuery
                        End If
                    Next
                End With

                MessageBox.Show(jum.ToString & " record berhasil dihapus.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' The grid reloads only when every delete succeeds. If one throws, the earlier
                ' deletes have already run, and the grid still shows those rows until the next
                ' reload.
                getLawanTransaksi()
            Catch ex As Exception
                SHOW_ERROR("Failed (delete_fk). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (delete_fk). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    Private Sub btHelp_Click(sender As Object, e As EventArgs) Handles btHelp.Click
        Dim common As New common

        common.openHelp("")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        filterWP()
    End Sub

    Private Sub filterWP()

        ' Matches the trimmed text as a substring of either the id or the name, after
        ' ADD_QUOTE_ON_SQL has been applied to it.
        Dim addQuery As String = " WHERE npwp_partner LIKE '%" & ADD_QUOTE_ON_SQL(tFilter.Text.Trim) & "%' OR nama_wp_partner LIKE '%" & ADD_QUOTE_ON_SQL(tFilter.Text.Trim) & "%'"

        getLawanTransaksi(addQuery)

    End Sub

    Private Sub tFilter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tFilter.KeyPress

        ' Character 13 is Enter. Selecting the text afterwards lets the next search overwrite it.
        If e.KeyChar = Chr(13) Then
            filterWP()
            tFilter.SelectAll()
        End If

    End Sub

End Class

''' <summary>
''' Loads quota rows from faktur.getListJatah into a grid with a tick column, lets the user tick
''' rows, opens frmInputJatah to add or edit, and deletes ticked rows from ref_jatah_faktur.
''' btnEditDeleteEnable counts the ticks to enable the edit and delete buttons and sets the shared
''' field nomorEdit, which the edit button then passes to the input form. Every add, edit or delete
''' ends by reloading the grid through getJatah.
''' </summary>
Public Class frmListJatahFaktur
    ''' <summary>
    ''' Holds the nomor of the single ticked row, or "-1"; it is only as current as the last call to
    ''' btnEditDeleteEnable.
    ''' </summary>
    Dim nomorEdit As String

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub frmListPartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getJatah()
    End Sub

    Private Sub getJatah()
        Try
            btnEditDeleteEnable()
            Dim rowArr() As String
            dgLoad.Rows.Clear()

            Dim objNSFP As New faktur
            Dim dtb As New DataTable
            dtb = objNSFP.getListJatah("")

            ' Grid columns are 0 tick, 1 nomor, 2 awal, 3 akhir. The array has five slots but only
            ' four are filled, and it is reused for every row because Rows.Add copies the values
            ' into new cells.
            ReDim rowArr(4)
            For i As Integer = 0 To dtb.Rows.Count - 1
                With dtb.Rows(i)
                    ' Every reloaded row starts unticked, so a reload clears any earlier
                    ' selection.
                    rowArr(0) = False
                    rowArr(1) = .Item("nomor")
                    rowArr(2) = .Item("awal")
                    rowArr(3) = .Item("akhir")
                End With
                dgLoad.Rows.Add(rowArr)
            Next

        Catch ex As Exception
            SHOW_ERROR("Failed (get_jatah). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_jatah). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btTambah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTambah.Click
        Dim fInputJatah As New frmInputJatah

        ' False with "-1" opens the input form for a new entry, using the same "-1" marker that
        ' nomorEdit holds when no single row is chosen.
        fInputJatah.ShowDialog(False, "-1")
        fInputJatah.Dispose()
        fInputJatah = Nothing

        getJatah()
    End Sub

    Private Sub dgLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLoad.Click
        ' Clicks with no current row, or that IS_ROW_CLICK rejects, change nothing.
        If dgLoad.CurrentRow Is Nothing OrElse Not IS_ROW_CLICK(dgLoad, e) Then Exit Sub
        dgLoad.Rows(dgLoad.CurrentRow.Index).Selected = True
        ' Flips the tick. A cell whose value is Nothing counts as unticked, so the first click
        ' ticks it.
        dgLoad.CurrentRow.Cells(0).Value = IIf(dgLoad.CurrentRow.Cells(0).Value, False, True)
        btnEditDeleteEnable()
    End Sub

    Private Sub btnEditDeleteEnable()
        Dim iCountCheck As Integer = 0
        Try
            btUbah.Enabled = False
            btHapus.Enabled = False
            For i As Integer = 0 To dgLoad.Rows.Count - 1
                If dgLoad.Rows(i).Cells(0).Value Then
                    iCountCheck += 1
                    nomorEdit = dgLoad.Rows(i).Cells(1).Value
                    ' Stops at the second tick because any count above one gives the same result.
                    ' nomorEdit then holds the second row's nomor until Case Else resets it.
                    If iCountCheck > 1 Then
                        Exit For
                    End If
                End If
            Next

            ' Exactly one tick allows edit and delete. More than one allows only delete.
            ' nomorEdit keeps a letter number only when exactly one row is ticked, and "-1"
            ' otherwise.
            Select Case iCountCheck
                Case 0
                    btUbah.Enabled = False
                    btHapus.Enabled = False
                    nomorEdit = "-1"
                Case 1
                    btUbah.Enabled = True
                    btHapus.Enabled = True
                Case Else
                    btUbah.Enabled = False
                    btHapus.Enabled = True
                    nomorEdit = "-1"
            End Select

        Catch ex As Exception
            SHOW_ERROR("Failed (btn_edit_delete). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (btn_edit_delete). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btUbah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUbah.Click
        Dim fInputJatah As New frmInputJatah

        fInputJatah.ShowDialog(True, nomorEdit)
        fInputJatah.Dispose()
        fInputJatah = Nothing

        getJatah()
    End Sub

    Private Sub btHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHapus.Click
        Dim cmd As OleDb.OleDbCommand
        Dim sNomor As String
        Dim iResult, iNomor As Integer

        ' Button2 (No) is the default, so pressing Enter cancels the delete.
        If MessageBox.Show("Anda yakin ?", "Konfirmasi Hapus", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            iResult = 0
            Try
                cmd = New OleDb.OleDbCommand
                cmd.Connection = V_CONN

                For iNomor = 0 To dgLoad.Rows.Count - 1
                    If dgLoad.Rows(iNomor).Cells(0).Value Then
                        sNomor = dgLoad.Rows(iNomor).Cells(1).Value

                        cmd.CommandText = "DELETE FROM ref_jatah_faktur WHERE nomor = ?"
                        ' One command is reused for every row. Clearing the parameters keeps
                        ' exactly one value for the single ? placeholder, which OleDb fills by
                        ' position, not by name.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@nomor", sNomor)
                        ' Adds the rows each statement affected. For example, two ticked nomor
                        ' values matching one record each report 2.
                        iResult += cmd.ExecuteNonQuery
                    End If
                Next

                MessageBox.Show(iResult.ToString & " record berhasil dihapus.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' If a delete throws, rows deleted before it stay deleted and the grid is not
                ' reloaded.
                getJatah()
            Catch ex As Exception
                SHOW_ERROR("Failed (delete_jatah). Message : " & ex.Message)
                INSERT_LOG_TRACE("Failed (delete_jatah). Message : " & ex.Message, "")
            End Try
        End If
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim clWinHelp As New common

        clWinHelp.openHelp("")
    End Sub
End Class

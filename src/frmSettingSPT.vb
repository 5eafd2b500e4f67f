''' <summary>
''' Lists the SPT headers stored in trx_header_spt in a grid and, depending on the mode passed to
''' the ShowDialog overload, either opens the chosen one through frmConfirmOpen or deletes it. Load
''' sets the title, button caption and icon from that mode and fills the grid, unless no profile
''' exists, in which case the filter and action controls are disabled. The search button builds a
''' WHERE clause that getSPT inserts into its query. The action button, a double-click and Enter in
''' the grid all branch on the same mode flag, using columns 4 to 8 of the current row.
''' </summary>
Public Class frmSettingSPT

    ''' <summary>
    ''' True means open mode and False means delete mode; only the ShowDialog overload sets it, so a
    ''' plain ShowDialog call leaves the Boolean default of False.
    ''' </summary>
    Private isFormSetting As Boolean
    ''' <summary>
    ''' Row index captured by KeyDown when Enter is pressed and read back in KeyPress; it stays -1
    ''' until the first Enter and is never reset.
    ''' </summary>
    Private enterRowIndex As Integer = -1

    ''' <summary>
    ''' Sets the mode before showing the form, because Load reads isFormSetting to choose the title,
    ''' caption and icon.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal openSetting As Boolean) As DialogResult
        isFormSetting = openSetting

        Return MyBase.ShowDialog()
    End Function

    Private Sub frmSettingSPT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A failure here, such as a missing icon file, shows the error and leaves Load without
            ' filling the grid and without writing a log entry.
            Try
                Dim iconPath As String = My.Application.Info.DirectoryPath & "\icons\"
                Dim titleForm, textBtn As String
                If isFormSetting Then
                    titleForm = "Setting SPT"
                    textBtn = "B&uka"
                    iconPath += "Properties.ico"
                Else
                    titleForm = "Hapus SPT"
                    textBtn = "H&apus"
                    iconPath += "Remove.ico"
                End If

                Me.Icon = System.Drawing.Icon.ExtractAssociatedIcon(iconPath)
                Me.Text = titleForm
                Me.btnOpen.Text = textBtn
            Catch ex As Exception
                SHOW_ERROR("Failed (init_form). Message : " & ex.Message)
                Exit Sub
            End Try

            Dim c As New common

            ' Without a profile the grid stays empty and the search and action controls are
            ' disabled, so only Cancel remains usable.
            If c.isProfileExist Then
                Me.cbMasaPjk1.SelectedIndex = 0
                Me.cbMasaPjk2.SelectedIndex = 0
                ' Defaults the year box to the current year, but the year is only used as a filter
                ' when chkThPjk is checked.
                Me.txtThnPjk.Text = Date.Now.ToString("yyyy")

                getSPT()
            Else
                MessageBox.Show("Silahkan buat Profil Wajib Pajak terlebih dahulu.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Me.chkMasa.Enabled = False
                Me.chkThPjk.Enabled = False
                Me.btnCari.Enabled = False
                Me.btnOpen.Enabled = False
                Me.dgSPT.Enabled = False
            End If

            Me.dgSPT.Focus()
            Me.dgSPT.Select()
        Catch ex As Exception
            SHOW_ERROR("Failed to load form. Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed to load form. Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub chkMasa_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMasa.CheckedChanged
        cbMasaPjk1.Enabled = chkMasa.Checked
        cbMasaPjk2.Enabled = chkMasa.Checked
    End Sub

    Private Sub chkThPjk_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThPjk.CheckedChanged
        txtThnPjk.Enabled = chkThPjk.Checked
    End Sub

    Private Sub getSPT(Optional ByVal opt As String = "")
        Dim index As Integer = 0

        Try
            ' opt goes between the table name and ORDER BY, so it must be empty or a complete
            ' WHERE clause. Rows come newest year first, then by start month, then by highest
            ' revision.
            Dim query = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev FROM trx_header_spt " & opt & " " & _
                        "ORDER BY masa_thn DESC, masa_bln1 DESC, rev DESC"
            Dim oleDbCmd As New OleDb.OleDbCommand(query, V_CONN)
            Using oleDbRead As OleDb.OleDbDataReader = oleDbCmd.ExecuteReader

            ' Clearing before reading makes each search or reload replace the rows instead of
            ' appending to them.
            Me.dgSPT.Rows.Clear()

            Dim tmpHead(9) As String

            Do While oleDbRead.Read
                ' index is both the 1-based row number shown in column 0 and the count used below
                ' to decide whether a first row exists.
                index += 1

                tmpHead(0) = index

                ' Start and end months 3 and 3 give one long month name; 3 and 5 give the two
                ' short names joined by " - ".
                If oleDbRead("masa_bln1") = oleDbRead("masa_bln2") Then
                    tmpHead(1) = INT_TO_MONTH(oleDbRead("masa_bln1").ToString, "long")
                Else
                    tmpHead(1) = INT_TO_MONTH(oleDbRead("masa_bln1").ToString, "short") & " - " & INT_TO_MONTH(oleDbRead("masa_bln2").ToString, "short")
                End If
                tmpHead(2) = oleDbRead("masa_thn")
                tmpHead(3) = oleDbRead("rev")
                tmpHead(4) = oleDbRead("id")
                tmpHead(5) = oleDbRead("masa_bln1")
                tmpHead(6) = oleDbRead("masa_bln2")
                ' Columns 7 and 8 always hold these fixed strings, and showOpenConfirm passes them
                ' to frmConfirmOpen as its last two arguments.
                tmpHead(7) = "th_bk1"
                tmpHead(8) = "th_bk2"

                Me.dgSPT.Rows.Add(tmpHead)
            Loop

            If index > 0 Then
                Me.dgSPT.Rows(0).Selected = True
            End If
            End Using
        Catch ex As Exception
            MessageBox.Show("DB command failed (get_spt). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("DB command failed (get_spt). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btnCari_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        Dim q As String = ""

        ' If neither box is checked, q stays empty and every SPT is listed. If either box is
        ' checked but the year is blank, a warning appears (even when only the month filter is on)
        ' and q also stays empty, so getSPT still runs unfiltered.
        If Me.chkMasa.Checked Or Me.chkThPjk.Checked Then
            If Me.txtThnPjk.Text.Trim = "" Then
                MessageBox.Show("Tahun Pajak tidak boleh kosong.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                q = "WHERE "
                If Me.chkMasa.Checked And Me.chkThPjk.Checked Then
                    ' Month numbers are the combo indexes plus 1, so the first item means month 1.
                    ' The year passes through Val and then CInt, so text such as "12a" becomes 12.
                    q += "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & _
                         " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1 & _
                         " AND masa_thn = " & CInt(Val(txtThnPjk.Text.Trim))
                ElseIf Me.chkMasa.Checked And Not Me.chkThPjk.Checked Then
                    q += "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & _
                         " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1
                ElseIf Not Me.chkMasa.Checked And Me.chkThPjk.Checked Then
                    q += "masa_thn = " & CInt(Val(txtThnPjk.Text.Trim))
                End If
            End If
        End If
        getSPT(q)
    End Sub

    Private Sub btnOpen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' Without a current row there is no id to act on, so the click does nothing.
        If dgSPT.CurrentRow Is Nothing Then Exit Sub

        If isFormSetting Then
            showOpenConfirm()
        Else
            confirmDelete(dgSPT.CurrentRow.Cells.Item(4).Value)
        End If
    End Sub

    Private Sub dgSPT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSPT.DoubleClick
        openOrDeleteAction()
    End Sub

    Private Sub showOpenConfirm()
        Dim frm As New frmConfirmOpen
        Dim res As DialogResult

        With dgSPT.CurrentRow
            ' Argument order is id, start month, end month, year, revision, and then the two fixed
            ' strings from columns 7 and 8.
            res = frm.ShowDialog(CStr(.Cells(4).Value), CStr(.Cells(5).Value), CStr(.Cells(6).Value), CStr(.Cells(2).Value), CStr(.Cells(3).Value), CStr(.Cells(7).Value), CStr(.Cells(8).Value))
        End With

        frm.Dispose()
        frm = Nothing

        ' Only a Yes result closes this form; any other result leaves the list open.
        If res = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub openOrDeleteAction()
        If dgSPT.CurrentRow Is Nothing Then Exit Sub

        If isFormSetting Then
            showOpenConfirm()
        Else
            confirmDelete(dgSPT.CurrentRow.Cells.Item(4).Value)
        End If
    End Sub

    Private Sub confirmDelete(ByVal id As String)
        ' The three main-menu items are disabled and V_ID_SPT_OPEN is cleared before the question
        ' is asked, so this happens even when the user answers No.
        frmMain.LampiranToolStripMenuItem.Enabled = False
        frmMain.IndukToolStripMenuItem.Enabled = False
        frmMain.SuratSetoranPajakToolStripMenuItem.Enabled = False

        V_ID_SPT_OPEN = Nothing

        If MessageBox.Show("Hapus SPT ?", "Konfirmasi", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

            Dim spt As New spt
            Dim res As String = ""
            Dim tmp() As String

            ' res is filled by hapusSPT. On failure it is shown as the error message; on success
            ' it is split on ";" and fields 0, 1, 2 and 5 identify the period whose Faktur may
            ' also be deleted.
            If spt.hapusSPT(res, id) Then
                If MessageBox.Show("SPT Berhasil dihapus." & vbCrLf & vbCrLf & "Apakah Anda ingin menghapus Faktur pada masa ini ?", "Konfirmasi", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    frmMain.ToolStripStatusLabel2.Text = ""
                    tmp = Split(res, ";")

                    ' res is reused here. On success it holds the count shown in the info message,
                    ' and on failure it holds the error text.
                    If spt.hapusAllFaktur(res, tmp(0), tmp(1), tmp(2), tmp(5)) Then
                        SHOW_INFO(res & " record berhasil dihapus.")
                    Else
                        SHOW_ERROR(res)
                    End If
                End If
            Else
                SHOW_ERROR(res)
            End If
        End If

        ' The grid is reloaded without a filter whatever the outcome, including No, so an active
        ' search is dropped.
        getSPT()
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dgSPT_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSPT.CellClick
        If Me.dgSPT.CurrentRow Is Nothing Then Exit Sub
        ' Selects the whole row of the clicked cell, so the highlight matches the row that the
        ' action buttons will use.
        Me.dgSPT.Rows(Me.dgSPT.CurrentRow.Index).Selected = True
    End Sub

    Private Sub dgSPT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgSPT.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Me.dgSPT.CurrentRow IsNot Nothing Then
            enterRowIndex = Me.dgSPT.CurrentRow.Index
        End If
    End Sub

    Private Sub dgSPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgSPT.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If Me.dgSPT.Rows.Count > 0 Then
                ' Falls back to the current row when no valid index was recorded on KeyDown.
                Dim row As Integer = Me.dgSPT.CurrentRow.Index
                ' By the time KeyPress fires, Enter may already have moved the current row, so the
                ' row recorded before Enter was processed is reselected.
                If enterRowIndex >= 0 AndAlso enterRowIndex < Me.dgSPT.Rows.Count Then row = enterRowIndex

                ' Moving the current cell to column 0 of that row makes openOrDeleteAction read
                ' CurrentRow as the reselected row.
                Me.dgSPT.CurrentCell = Me.dgSPT(0, row)
                Me.dgSPT.Rows(row).Selected = True

                openOrDeleteAction()
            End If
        End If
    End Sub

    Private Sub cbMasaPjk1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasaPjk1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter moves focus along month 1, month 2, then the year box when the year filter is
            ' on, and then the search button.
            cbMasaPjk2.Focus()
            cbMasaPjk2.SelectAll()
        End If
    End Sub

    Private Sub cbMasaPjk2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasaPjk2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If chkThPjk.Checked Then
                txtThnPjk.Focus()
                txtThnPjk.SelectAll()
            Else
                btnCari.Focus()
            End If
        End If
    End Sub

    Private Sub txtThnPjk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThnPjk.KeyPress
        ' NUMBER_ONLY runs first, and Enter still moves focus to the search button afterwards.
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(Keys.Enter) Then
            btnCari.Focus()
        End If
    End Sub
End Class

' Lists each record of trx_header_spt as one or more form rows in the dgSPT grid, lets the user
' tick rows, and opens each ticked row in a report window. Load checks for a profile and then
' calls getSPT with no filter. btnCari builds a WHERE clause from the period and year controls and
' calls getSPT again, which clears and refills the grid. Each row carries its record id in column
' 4 and a form key in column 9, and btnOpen reads those two cells to pick the report container and
' what it shows.
Imports System.Data.OleDb

Public Class frmPrintForm

    ''' <summary>
    ''' Without a profile, the filter, search and open controls and the grid are disabled, so the
    ''' form can only be closed. With a profile, the defaults are set before getSPT runs, so the
    ''' first listing is unfiltered.
    ''' </summary>
    Private Sub frmPrintForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim myCommon As New common
            If myCommon.isProfileExist = True Then
                cbMasaPjk1.SelectedIndex = 0
                cbMasaPjk2.SelectedIndex = 0
                txtThnPjk.Text = DateTime.Now.ToString("yyyy")

                getSPT()
            Else
                MessageBox.Show("Silahkan buat Profil Wajib Pajak terlebih dahulu.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                chkMasa.Enabled = False
                chkThPjk.Enabled = False
                btnCari.Enabled = False
                btnOpen.Enabled = False
                dgSPT.Enabled = False
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed to load form. Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed to load form. Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each checkbox enables only its own inputs. btnCari decides the filter from the checkbox
    ''' states, not from whether the inputs are enabled.
    ''' </summary>
    Private Sub chkMasa_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMasa.CheckedChanged
        cbMasaPjk1.Enabled = chkMasa.Checked
        cbMasaPjk2.Enabled = chkMasa.Checked
    End Sub

    Private Sub chkThPjk_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkThPjk.CheckedChanged
        txtThnPjk.Enabled = chkThPjk.Checked
    End Sub

    ''' <summary>
    ''' opt is inserted verbatim between the table name and ORDER BY, so it must be empty or a
    ''' complete WHERE clause as built by btnCari. Rows come out sorted by year, then first month,
    ''' then revision.
    ''' </summary>
    Private Sub getSPT(Optional ByVal opt As String = "")
        Try
            Dim myFaktur As New faktur
            Dim cmd_query As String = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev FROM trx_header_spt " + opt + " ORDER BY masa_thn, masa_bln1, rev"

            Using cmd_dbread As OleDbCommand = New OleDbCommand(cmd_query, V_CONN)
            Using dbread As OleDbDataReader = cmd_dbread.ExecuteReader()
            Dim cntRow As Integer = 0

            ' Slots map to grid columns: 0 tick, 1 form label, 2 period text, 3 revision, 4 record
            ' id, 5 and 6 start and end months, 9 form key read by btnOpen. Slot 10 exists but is
            ' never set.
            Dim rowValues(10) As String
            Dim errMsg As String = ""
            dgSPT.Rows.Clear()

            While dbread.Read()
                cntRow = cntRow + 1

                ' Assigning False to a String slot stores "False", so every new row starts
                ' unticked.
                rowValues(0) = False
                ' When the start and end months match, one long month name is used; when they
                ' differ, two short names are joined by " - ". Either way the year is then
                ' appended.
                If dbread!masa_bln1 = dbread!masa_bln2 Then
                    rowValues(2) = INT_TO_MONTH(dbread!masa_bln1.ToString, "long")
                Else
                    rowValues(2) = INT_TO_MONTH(dbread!masa_bln1.ToString, "short") & " - " & INT_TO_MONTH(dbread!masa_bln2.ToString, "short")
                End If
                rowValues(2) += " - " & dbread!masa_thn
                rowValues(3) = dbread!rev
                rowValues(4) = dbread!id
                rowValues(5) = dbread!masa_bln1
                rowValues(6) = dbread!masa_bln2
                rowValues(7) = ""
                rowValues(8) = ""

                errMsg = ""

                ' rowValues is reused for every row of this return. Only slots 1 and 9 change, so all
                ' its rows share the same id, period and revision.
                rowValues(1) = "SPT Induk"
                ' Every record yields at least these two rows. The attachment rows below are added
                ' only when cekFaktur returns a count above zero for that period, year and
                ' revision.
                rowValues(9) = "induk"
                dgSPT.Rows.Add(rowValues)

                rowValues(1) = "Lampiran AB"
                rowValues(9) = "lamp_ab"

                dgSPT.Rows.Add(rowValues)

                ' errMsg is passed to each call and reset for each record, but its content is not
                ' read here.
                If myFaktur.cekFaktur(errMsg, rowValues(5), rowValues(6), dbread!masa_thn, rowValues(3), "PK", "4", "1", "0") > 0 Then
                    rowValues(1) = "Lampiran A1"
                    rowValues(9) = "A1"

                    dgSPT.Rows.Add(rowValues)
                End If

                If myFaktur.cekFaktur(errMsg, rowValues(5), rowValues(6), dbread!masa_thn, rowValues(3), "PK", "5", "1", "0") > 0 Then
                    rowValues(1) = "Lampiran A2"
                    rowValues(9) = "A2"

                    dgSPT.Rows.Add(rowValues)
                End If

                If myFaktur.cekFaktur(errMsg, rowValues(5), rowValues(6), dbread!masa_thn, rowValues(3), "PM", "1", "1", "0") > 0 Then
                    rowValues(1) = "Lampiran B1"
                    rowValues(9) = "B1"

                    dgSPT.Rows.Add(rowValues)
                End If

                If myFaktur.cekFaktur(errMsg, rowValues(5), rowValues(6), dbread!masa_thn, rowValues(3), "PM", "2", "1", "0") > 0 Then
                    rowValues(1) = "Lampiran B2"
                    rowValues(9) = "B2"

                    dgSPT.Rows.Add(rowValues)
                End If

                If myFaktur.cekFaktur(errMsg, rowValues(5), rowValues(6), dbread!masa_thn, rowValues(3), "PM", "3", "1", "0") > 0 Then
                    rowValues(1) = "Lampiran B3"
                    rowValues(9) = "B3"

                    dgSPT.Rows.Add(rowValues)
                End If
            End While

            ' cntRow counts records, not grid rows. When at least one record exists, grid row 0 is
            ' selected.
            If cntRow > 0 Then
                dgSPT.Rows(0).Selected = True
            End If
            End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("DB command failed (get_formulir). Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("DB command failed (get_formulir). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btnCari_Click(sender As System.Object, e As System.EventArgs) Handles btnCari.Click
        Dim opt As String = ""

        ' With neither box ticked, opt stays empty and the full list is reloaded. An empty year
        ' with a box ticked shows a notice and still reloads the full list, because getSPT runs
        ' either way.
        If chkMasa.Checked Or chkThPjk.Checked Then
            If txtThnPjk.Text.Trim() = "" Then
                MessageBox.Show("Tahun Pajak tidak boleh kosong.", "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                opt = "WHERE "

                Dim thnPjk As Integer = 0
                ' If the text does not parse, thnPjk stays 0 and the query filters on year 0.
                Integer.TryParse(txtThnPjk.Text.Trim(), thnPjk)

                If chkMasa.Checked And chkThPjk.Checked Then
                    ' Month numbers are combo indexes plus one. For example, indexes 0 and 2 give
                    ' masa_bln1 = 1 AND masa_bln2 = 3.
                    opt += "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1 & _
                          " AND masa_thn = " & thnPjk
                ElseIf chkMasa.Checked And Not chkThPjk.Checked Then
                    opt += "masa_bln1 = " & cbMasaPjk1.SelectedIndex + 1 & " AND masa_bln2 = " & cbMasaPjk2.SelectedIndex + 1
                ElseIf Not chkMasa.Checked And chkThPjk.Checked Then
                    opt += "masa_thn = " & thnPjk
                End If
            End If
        End If

        getSPT(opt)
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtThnPjk_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtThnPjk.KeyPress
        NUMBER_ONLY(e, False)
    End Sub

    Private Sub dgSPT_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSPT.CellClick
        ' Clicks on the header row, which has index -1, are ignored.
        If dgSPT.CurrentRow Is Nothing OrElse e.RowIndex < 0 Then Exit Sub

        dgSPT.Rows(dgSPT.CurrentRow.Index).Selected = True

        ' Clicking any cell of a row toggles that row's tick. A cell value of Nothing converts to
        ' False, so the first click ticks the row.
        dgSPT.CurrentRow.Cells(0).Value = IIf(dgSPT.CurrentRow.Cells(0).Value, False, True)
    End Sub

    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click
        Try
            ' Every ticked row opens its own maximized child window of frmMain, so ticking several
            ' rows opens several reports at once. Rows keyed induk or lamp_ab go to
            ' frmReportContainer and all other keys to frmReportContainerCry. Both receive the
            ' form key and the record id.
            For r = 0 To dgSPT.RowCount - 1
                If dgSPT.Rows(r).Cells(0).Value Then
                    If dgSPT.Rows(r).Cells(9).Value = "induk" Or dgSPT.Rows(r).Cells(9).Value = "lamp_ab" Then
                        Dim vRConts As New frmReportContainer()
                        vRConts.MdiParent = frmMain
                        vRConts.WindowState = FormWindowState.Maximized
                        vRConts.Show(dgSPT.Rows(r).Cells(9).Value, dgSPT.Rows(r).Cells(4).Value)
                    Else
                        Dim vRConts As New frmReportContainerCry()
                        vRConts.MdiParent = frmMain
                        vRConts.WindowState = FormWindowState.Maximized
                        vRConts.Show(dgSPT.Rows(r).Cells(9).Value, dgSPT.Rows(r).Cells(4).Value)
                    End If
                End If
            Next
        Catch ex As Exception
            SHOW_ERROR("Failed (click_print). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (click_print). Message : " & ex.Message, "")
        End Try
    End Sub

End Class

' Lets the user pick a row from ref_partner and passes its second grid column back through
' V_NPWP_LOOKUP. Callers use the ShowDialog overload, which sets isInputTin before Load runs
' getListPartner to fill dgWP. Enter in txtCari reloads the grid filtered by nama_wp_partner. A
' double-click or btPilih stores the current row and closes the form. FormClosed sets OK when a
' row was picked or a non-empty nmwp was given.
Imports System.Data.OleDb

Public Class frmPickWP
    Dim retDialog As Boolean = False
    Dim isInputTin As Boolean
    Dim sudahAdaNamaWP As Boolean = False

    ' overload functions
    Public Overloads Function ShowDialog(ByVal isTin As Boolean, ByVal nmwp As String) As DialogResult
        ' Any non-empty nmwp makes FormClosed set OK even when no row is picked.
        If nmwp <> "" Then
            sudahAdaNamaWP = True
        End If
        isInputTin = isTin
        dgWP.Columns(1).HeaderText = IIf(isTin = True, "Nomor Paspor", "N.P.W.P")
        Return MyBase.ShowDialog()
    End Function

    Private Sub frmPickWP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getListPartner("")
    End Sub

    Private Sub getListPartner(Optional ByVal opt As String = "")
        Dim tblData() As String
        Dim no As Integer = 0
        Try
            ' opt is appended as raw SQL after the npwp_or_tin test, so it must start with AND; an
            ' empty opt lists every row of the chosen kind.
            Dim sql As String = "SELECT npwp_partner, nama_wp_partner FROM ref_partner WHERE npwp_or_tin = " & IIf(isInputTin, "1", "0") & opt & " ORDER BY nama_wp_partner"
            Using command As New OleDbCommand(sql, V_CONN)
            Using reader As OleDbDataReader = command.ExecuteReader()
            dgWP.Rows.Clear()
            Do While reader.Read()
                no = no + 1
                ' With FieldCount 2 this gives indices 0 to 2: a running number, then the two
                ' columns.
                ReDim tblData(reader.FieldCount)
                tblData(0) = no
                ' Only rows where isInputTin is False go through FORMAT_NPWP; the others are shown
                ' as stored.
                tblData(1) = IIf(isInputTin = False, FORMAT_NPWP(reader("npwp_partner")), reader("npwp_partner"))
                tblData(2) = reader("nama_wp_partner")
                Me.dgWP.Rows.Add(tblData)
            Loop
            End Using
            End Using
        Catch ex As Exception
            SHOW_ERROR("DB command failed (get_partner). Message : " & ex.Message)
            INSERT_LOG_TRACE("DB command failed (get_partner). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub txtCari_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txtCari.Text.Trim <> "" Then
                ' Single quotes are doubled so a quote in the search text stays inside the SQL
                ' literal.
                getListPartner(" AND nama_wp_partner LIKE '%" & txtCari.Text.Trim.Replace("'", "''") & "%'")
            Else
                getListPartner("")
            End If
        End If
    End Sub

    Private Sub dgWP_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgWP.CellDoubleClick
        pickThisWP()
    End Sub

    Private Sub btPilih_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPilih.Click
        pickThisWP()
    End Sub

    Private Sub pickThisWP()
        If dgWP.SelectedCells.Count > 0 Then
            ' This is the displayed column 1, which is the formatted value when isInputTin is
            ' False.
            V_NPWP_LOOKUP = dgWP.CurrentRow.Cells(1).Value
            retDialog = True
            Me.Close()
        End If
    End Sub

    Private Sub frmPickWP_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Or evaluates both sides, and either flag alone is enough to return OK.
        If retDialog = True Or sudahAdaNamaWP = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class

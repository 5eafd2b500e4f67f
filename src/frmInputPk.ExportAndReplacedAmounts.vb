' Shows the right export-document inputs and fills in the amounts of a replaced or returned
' invoice on this form. Choosing an entry in cbKetEks switches between a single number box and a
' two-part document reference. Leaving txtGantiDok, or leaving txtDokLain when the period check
' passes, runs getDppRefPengganti. That method queries trx_bukti_potong over the shared V_CONN
' connection and writes dpp, ppn and ppnbm into the amount boxes. Lookup errors are shown and
' logged instead of being thrown.
Imports System.Data.OleDb
Partial Class frmInputPk
    Inherits System.Windows.Forms.Form

    Private Sub cbKetEks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKetEks.SelectedIndexChanged
        ' Any index outside 0 to 2, such as -1 when nothing is selected, matches no case and
        ' leaves the controls as they were.
        Select Case cbKetEks.SelectedIndex
            Case 0
                txtNoPEB.Visible = True
                dokEks1.Visible = False
                dokEks2.Visible = False
                Me.Label26.Text = "Persetujuan Ekspor"
            Case 1
                txtNoPEB.Visible = False
                dokEks1.Visible = True
                dokEks1.Text = "EBKP"
                dokEks2.Visible = True
                Me.Label26.Text = "Pemberitahuan Ekspor"
            Case 2
                txtNoPEB.Visible = False
                dokEks1.Visible = True
                dokEks1.Text = "EJKP"
                dokEks2.Visible = True
                Me.Label26.Text = "Pemberitahuan Ekspor"
        End Select
    End Sub

    Private Sub dokEks2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dokEks2.KeyPress
        ' The key is filtered first; Enter then moves focus on to dtPEB.
        NUMBER_ONLY(e, False)

        If e.KeyChar = Chr(Keys.Enter) Then
            dtPEB.Focus()
        End If
    End Sub

    Private Sub txtGantiDok_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGantiDok.Leave
        getDppRefPengganti()
    End Sub

    Private Sub btHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cmn As New common
        cmn.openHelp("")
    End Sub

    Private Sub getDppRefPengganti()
        Try
            Dim openBracket As String
            Dim closeBracket As String
            Dim sqlSelect As String
            Dim sqlParams As New List(Of Object)

            ' When txtDok is 2, each amount shown is wrapped in parentheses.
            If txtDok.Text = 2 Then
                openBracket = "("
                closeBracket = ")"
            Else
                openBracket = ""
                closeBracket = ""
            End If
            ' OleDb placeholders are positional, so values must be added in the same order as the
            ' question marks; the "?" names given to AddWithValue carry no meaning.
            sqlSelect = "SELECT dpp, ppn, ppnbm, id FROM trx_bukti_potong WHERE jns_trans = 'PK' AND no_dok = ? AND id_trans = ?"
            sqlParams.Add(getNoDok(True))
            ' CDbl throws on non-numeric text, and the Catch below reports it.
            sqlParams.Add(CDbl(txtJnsTrans.Text))
            ' Only document type "5" narrows the match by the two period months, the year and the
            ' revision.
            If txtDok.Text = "5" Then
                sqlSelect = sqlSelect & " AND masa_bln1 = ?" _
                                    & " AND masa_bln2 = ?" _
                                    & " AND masa_thn = ?" _
                                    & " AND rev = ? "
                sqlParams.Add(MONTH_TO_INT(lbBln1.Text, "short"))
                sqlParams.Add(MONTH_TO_INT(lbBln2.Text, "short"))
                sqlParams.Add(CDbl(lbThMasa.Text))
                sqlParams.Add(CDbl(lbRev.Text))
            End If
            Dim cmd = New OleDbCommand(sqlSelect, V_CONN)
            For Each sqlParam As Object In sqlParams
                cmd.Parameters.AddWithValue("?", sqlParam)
            Next
            Using dtr = cmd.ExecuteReader
            If dtr.HasRows Then
                ' If several rows match, only the first is used.
                dtr.Read()
                txtDPP.Text = openBracket & FORMAT_RUPIAH(dtr!dpp) & closeBracket
                txtPPN.Text = openBracket & FORMAT_RUPIAH(dtr!ppn) & closeBracket
                txtPPnBM.Text = openBracket & FORMAT_RUPIAH(dtr!ppnbm) & closeBracket
            Else
                SHOW_INFO("Faktur Pengganti / Faktur yang Diretur Tidak Ditemukan.")
                ' When no row is found, the amounts are reset to 0 and focus goes back to dtDok so
                ' the reference can be corrected.
                txtDPP.Text = 0
                txtPPN.Text = 0
                txtPPnBM.Text = 0
                dtDok.Focus()
                dtDok.Select()
            End If
            End Using
        Catch ex As Exception
            SHOW_ERROR("Failed (get_ref_pengganti). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_ref_pengganti). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub txtDokLain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokLain.Leave
        ' And binds tighter than Or, so the period test passes for any year after 2013, or for
        ' 2013 when both months are above 3. Months 4 to 4 of 2013 pass, months 1 to 3 of 2013
        ' fail, and txtDok must also be "5".
        If (MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 And CInt(lbThMasa.Text) = 2013 Or CInt(lbThMasa.Text) > 2013) And txtDok.Text = "5" Then
            txtGantiDok.Text = txtDokLain.Text
            getDppRefPengganti()
        End If
    End Sub

End Class

''' <summary>
''' Lets the user pick a start month, an end month, a year and a revision number, then asks an spt
''' object to create a record for that period without detail entries. Loading fills both month lists
''' and defaults the year to today's and the revision to 0. Pressing Enter moves focus along
''' cbMasa1, cbMasa2, txtTh, txtRev and btCreate. The create handler runs sptExist, cekFaktur and
''' postingFaktur in that order and stops at the first one that blocks. onError shows every outcome
''' and disables btCreate, so each path that allows a retry turns the button back on afterwards.
''' </summary>
Public Class frmPostingNull

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    Private Sub frmPostingNull_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbMasa1.Items.Clear()
            Dim i As Integer = 1
            ' Adds months 1 through 12 in order, so an item's index is its month number minus one;
            ' the selected text is later passed to MONTH_TO_INT.
            Do Until i > 12
                cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
                i += 1
            Loop
            cbMasa2.Items.Clear()
            i = 1
            Do Until i > 12
                cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
                i += 1
            Loop
            txtTh.Text = Date.Today.ToString("yyyy")
            ' The integer 0 is converted implicitly to the text "0".
            txtRev.Text = 0
            ' Setting the index here also raises the SelectedIndexChanged handlers below, which
            ' keep both lists on the same month.
            cbMasa1.SelectedIndex = 0
            cbMasa2.SelectedIndex = 0
        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Every kind of message disables btCreate, and any kind other than "info" or "warn" is shown
    ''' as an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCreate.Enabled = False

        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress
        ' NUMBER_ONLY filters the key first, and Enter moves on only when exactly four characters
        ' have been typed.
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) And txtTh.Text.Length = 4 Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub

    Private Sub btCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCreate.Click

        ' Val reads only the leading number, so empty or non-numeric text gives 0. That text is
        ' rejected along with any year up to 2010, while "2011" passes.
        If Val(txtTh.Text) <= 2010 Then
            SHOW_INFO("Tahun Pajak harus 2011 keatas.")
            txtTh.Focus()
            txtTh.SelectAll()
        Else
            ' The default button is No, so pressing Enter alone does not start posting.
            If MessageBox.Show("Anda akan membuat SPT Tanpa Rincian Faktur ?", "Perhatian", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbYes Then

                Try
                    ' The button is disabled before the checks so a second click cannot start
                    ' another run, and paths that end in an error leave it disabled.
                    btCreate.Enabled = False
                    Dim spt As New spt
                    Dim errMsg As String = ""
                    Dim errCode As String = ""
                    Dim idSPT As String = ""
                    Dim kblb As String = ""

                    ' sptExist also fills errCode, idSPT and kblb, but only errCode is read
                    ' afterwards. True means a record already exists for this period and revision.
                    If spt.sptExist(errCode, _
                                    MONTH_TO_INT(cbMasa1.Text, "short"), _
                                    MONTH_TO_INT(cbMasa2.Text, "short"), _
                                    txtTh.Text, _
                                    txtRev.Text, _
                                    idSPT, _
                                    kblb _
                                ) = True Then
                        onError("SPT sudah pernah dibuat.", "info")
                        btCreate.Enabled = True
                    Else
                        ' Only errCode "0" lets the checks continue; any other code is shown as an
                        ' error.
                        If errCode = "0" Then
                            'cek faktur
                            Dim cekFaktur As Double = spt.cekFaktur( _
                                errCode, _
                                MONTH_TO_INT(cbMasa1.Text, "short"), _
                                MONTH_TO_INT(cbMasa2.Text, "short"), _
                                txtTh.Text, _
                                txtRev.Text, _
                                "-1", _
                                "-1", _
                                "-1", _
                                "-1" _
                            )

                            ' A positive result from cekFaktur means entries already exist for the
                            ' period, so posting is refused.
                            If cekFaktur > 0 Then
                                onError("Sudah ada Input Faktur pada masa tersebut.", "info")
                                btCreate.Enabled = True
                            Else
                                If spt.postingFaktur(errCode, _
                                    MONTH_TO_INT(cbMasa1.Text, "short"), _
                                    MONTH_TO_INT(cbMasa2.Text, "short"), _
                                    txtTh.Text, _
                                    txtRev.Text) = True Then
                                    ' On success errCode carries the text to display, so it is
                                    ' shown as info and the button is re-enabled.
                                    onError(errCode, "info")
                                    btCreate.Enabled = True
                                Else
                                    onError(errCode)
                                End If

                            End If
                        Else
                            onError(errCode)
                        End If
                    End If

                Catch ex As Exception
                    ' The failure is both shown to the user and written to the trace log.
                    onError("Failed (create_click). Message : " & ex.Message)
                    INSERT_LOG_TRACE("Failed (create_click). Message : " & ex.Message, "")

                End Try

            End If

        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        ' Enter moves on only once some revision text has been typed.
        If e.KeyChar = Chr(13) And txtRev.Text.Trim <> "" Then
            btCreate.Focus()
        End If
    End Sub

    Private Sub cbMasa1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa1.KeyPress
        If e.KeyChar = Chr(13) And cbMasa1.SelectedIndex <> -1 Then
            cbMasa2.Focus()
            cbMasa2.SelectAll()
        End If
    End Sub

    Private Sub cbMasa2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa2.KeyPress
        If e.KeyChar = Chr(13) And cbMasa2.SelectedIndex <> -1 Then
            txtTh.Focus()
            txtTh.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen month into cbMasa2. Its handler writes the same index back, and the chain
    ''' stops because the index no longer changes, so both lists always show the same month.
    ''' </summary>
    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        If cbMasa1.SelectedIndex <> -1 Then
            cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' The same mirroring in the other direction.
    ''' </summary>
    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        If cbMasa2.SelectedIndex <> -1 Then
            cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
        End If
    End Sub
End Class

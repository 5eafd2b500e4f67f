' Captures a payment slip record against the currently open return (V_ID_SPT_OPEN). The caller
' picks the slip kind ("1" to "4"), the edit flag and the record id through Show or ShowDialog
' before the form loads. Load then fills taxpayer and period details, sets up the controls for
' that kind, loads the payment-type codes for the map code into cbJnsStor and the parallel
' ketJnsStor array, and in edit mode reloads the stored row. valJnsStor keeps the typed code, the
' combo selection and the description in step. Save checks the inputs, builds SQL fragments and
' hands them to ssp.inputSSP, while onError decides whether btnSimpan stays enabled.
Imports System.Data.OleDb

Public Class frmInputSSP
    ''' <summary>
    ''' jnsSSP is the slip kind passed by the caller, and kdJnsSSP is a copy of it that is written
    ''' into the SQL. idSSP is the record id used only in edit mode. ms1, ms2, msTh, rev and lkbn
    ''' come from the open return's header.
    ''' </summary>
    Private jnsSSP, ms1, ms2, msTh, rev, kdJnsSSP, idSSP, lkbn As String
    ''' <summary>
    ''' Parallel to cbJnsStor.Items: entry i holds the nmmap text for item i, which becomes the
    ''' description when that item is selected.
    ''' </summary>
    Private ketJnsStor() As String

    ''' <summary>
    ''' firstLoad suppresses the SelectedIndexChanged event that Load itself raises on cbMapPPnBM,
    ''' because Load then calls getMap directly.
    ''' </summary>
    Private editSSP, firstLoad As Boolean
    Private iijmlb, iiijmlb, ivjmla, vjmlb As Double

    ''' <summary>
    ''' Both Show overloads call this before the base Show, so the kind, edit flag and id are
    ''' already set when the Load handler runs.
    ''' </summary>
    Private Sub initParam(ByVal param As String, ByVal isEdit As Boolean, ByVal idEdit As String)
        jnsSSP = param
        kdJnsSSP = jnsSSP
        editSSP = isEdit
        idSSP = idEdit
    End Sub

    ''' <summary>
    ''' The default idEdit of "-1" matters only when isEdit is True, because initEditData converts
    ''' it with CLng.
    ''' </summary>
    Overloads Sub Show(ByVal param As String, Optional ByVal isEdit As Boolean = False, Optional ByVal idEdit As String = "-1")
        initParam(param, isEdit, idEdit)
        MyBase.Show()
    End Sub

    Overloads Function ShowDialog(ByVal param As String, Optional ByVal isEdit As Boolean = False, Optional ByVal idEdit As String = "-1") As System.Windows.Forms.DialogResult
        initParam(param, isEdit, idEdit)
        ShowDialog = MyBase.ShowDialog()
    End Function

    Private Sub frmInputSSP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim errMsg As String = ""

            ' The info and header lookups run first, and any failure stops the load with btnSimpan
            ' disabled. getMap runs after the control setup because it reads whichever map control
            ' that setup leaves visible.
            If Not getInfo(errMsg) Then
                onError(errMsg)
                Exit Sub
            ElseIf Not getHeader(errMsg, V_ID_SPT_OPEN) Then
                onError(errMsg)
                Exit Sub
            End If

            ' The map code and description are read-only by default. Only kind "4" reopens them
            ' for typing, along with the payment-type code.
            txtMapPPN.ReadOnly = True
            txtMapPPN.BackColor = Color.LightYellow
            txtUraian.ReadOnly = True
            txtUraian.BackColor = Color.LightYellow

            If jnsSSP = "2" Then
                Me.Text = "Input Surat Setoran Pajak Penjualan Barang Mewah yang Telah Dibayar"
                ' The flag is set before SelectedIndex = 0 so that the event this assignment
                ' raises is ignored.
                firstLoad = True

                cbMapPPnBM.Visible = True
                cbMapPPnBM.SelectedIndex = 0
                txtMapPPN.Visible = False

            Else
                cbMapPPnBM.Visible = False

                Select Case jnsSSP
                    Case "1"
                        Me.Text = "Input Surat Setoran Pajak Pertambahan Nilai yang Telah Dibayar"

                    Case "3"
                        Me.Text = "Input Surat Setoran Pajak Atas Kegiatan Membangun Sendiri"
                        txtJnsStor.ReadOnly = True
                        txtJnsStor.BackColor = Color.LightYellow

                        cbJnsStor.Visible = False

                    Case "4"
                        Me.Text = "Input Surat Setoran Pajak Masukan Bagi PKP Gagal Produksi"

                        txtMapPPN.ReadOnly = False
                        txtMapPPN.BackColor = Color.White
                        txtJnsStor.ReadOnly = False
                        txtJnsStor.BackColor = Color.White

                        cbJnsStor.Visible = False

                        txtUraian.ReadOnly = False
                        txtUraian.BackColor = Color.White

                End Select
            End If

            ' Kind "2" takes the map code from the combo and every other kind takes it from the
            ' text box. A failed lookup leaves btnSimpan disabled.
            If Not getMap(errMsg, IIf(jnsSSP = "2", cbMapPPnBM.Text, txtMapPPN.Text)) Then
                onError(errMsg)
                Exit Sub
            End If

            If jnsSSP = "3" Then
                ' Kind "3" has a fixed code. Running it through valJnsStor against the list just
                ' loaded selects the matching combo item and shows its description.
                txtJnsStor.Text = "103"
                valJnsStor()
            End If

            If jnsSSP = "4" Then
                ' Kind "4" clears the map code only after getMap has used it, so the user types
                ' their own code while the list loaded from the initial value stays in place.
                txtMapPPN.Text = ""
            End If

            ' Edit data is applied last so the stored values overwrite the defaults set above.
            If editSSP Then
                initEditData()
            End If

        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message, "")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Every kind of message disables btnSimpan first. "info" and "warn" re-enable it, but an error
    ''' leaves it disabled until valJnsStor enables it again.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btnSimpan.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
                btnSimpan.Enabled = True
                Exit Sub
            Case "warn"
                SHOW_WARNING(errMsg)
                btnSimpan.Enabled = True
                Exit Sub
            Case Else
                SHOW_ERROR(errMsg)
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function sqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Returns True only for a non-empty string made of ASCII 0 to 9, so "1.000", "-5" and "" all
    ''' return False.
    ''' </summary>
    Private Function isDigits(ByVal value As String) As Boolean
        If String.IsNullOrEmpty(value) Then Return False
        For Each c As Char In value
            If c < "0"c OrElse c > "9"c Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Loads the slip by its id with a parameterized query. A non-numeric idSSP makes CLng throw,
    ''' and that lands in the Catch.
    ''' </summary>
    Private Sub initEditData()
        Try
            Dim orCmd As OleDbCommand = New OleDbCommand()
            orCmd.Connection = V_CONN
            orCmd.CommandText = "SELECT * FROM trx_ssp WHERE id=?"
            orCmd.Parameters.AddWithValue("@id", CLng(idSSP))
            Dim orRead As OleDbDataReader = orCmd.ExecuteReader

            If orRead.HasRows Then
                orRead.Read()

                If jnsSSP = "2" Then
                    cbMapPPnBM.Text = orRead("kdmap")
                Else
                    txtMapPPN.Text = orRead("kdmap")
                End If
                ' The stored code goes through valJnsStor so the combo selection and description
                ' match it, just as a typed code would.
                txtJnsStor.Text = orRead("kd_jns_byr")
                valJnsStor()
                txtNTPN.Text = orRead("ntpn")
                ' The amount is shown in the same FORMAT_RUPIAH form that txtJumByr_Leave
                ' produces.
                txtJumByr.Text = FORMAT_RUPIAH(orRead("jumbayar"))
                dtDok.Text = orRead("tglsetor")

                orRead.Close()
            Else
                ' No row for the id disables saving, so a missing record cannot be re-saved.
                onError("SSP Tidak ditemukan.")
                Exit Sub
            End If

        Catch ex As Exception
            onError("Failed (init_edit). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (init_edit). Message : " & ex.Message, "")
            Exit Sub
        End Try
    End Sub

    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim cTmp As New common
            Dim info(0) As String

            If cTmp.getInfo(errMsg, info) Then
                ' Indexes 0 to 2 are read after cTmp.getInfo returns True. On failure the fields
                ' show "N/A" and Load stops.
                txtNPWP.Text = FORMAT_NPWP(info(0))
                txtAlamat.Text = info(1)
                txtNama.Text = info(2)

                Return True
            Else
                txtNPWP.Text = "N/A"
                txtAlamat.Text = "N/A"
                txtNama.Text = "N/A"
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim cTmp As New common
            Dim header(0) As String

            ' Header slots are read from 0 to 9, with slot 4 unused here. Index 6 onward are
            ' assigned to Double fields, so they must convert to numbers or the Catch runs.
            If cTmp.getHeader(errMsg, header, id) Then
                ms1 = header(0)
                ms2 = header(1)
                msTh = header(2)
                lkbn = header(3)
                rev = header(5)
                iijmlb = header(6)
                iiijmlb = header(7)
                ivjmla = header(8)
                vjmlb = header(9)

                ' INT_TO_MONTH turns the start and end month values into short labels for display.
                lbBln1.Text = INT_TO_MONTH(ms1, "short")
                lbBln2.Text = INT_TO_MONTH(ms2, "short")
                lbThMasa.Text = msTh
                lbRev.Text = rev
                Return True
            Else
                lbBln1.Text = "N/A"
                lbBln2.Text = "N/A"
                lbThMasa.Text = "N/A"
                lbRev.Text = "N/A"

                ' On failure only iijmlb is reset. The other amounts keep whatever they held
                ' before.
                iijmlb = 0
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the payment-type list for one map code. The list and texts are cleared and rebuilt
    ''' only when rows exist, so with no rows the previous list stays and False is returned.
    ''' </summary>
    Private Function getMap(ByRef errMsg As String, ByVal kdMap As String) As Boolean
        errMsg = "0"

        Try
            Dim orCmd As OleDbCommand = New OleDbCommand()
            orCmd.Connection = V_CONN
            orCmd.CommandText = "SELECT kd_jns_byr, nmjnsbyr, nmmap FROM ref_ssp WHERE kdmap = ? ORDER BY kd_jns_byr"
            orCmd.Parameters.AddWithValue("@kdmap", kdMap)
            Dim orRead As OleDbDataReader = orCmd.ExecuteReader

            If orRead.HasRows Then
                txtJnsStor.Text = ""
                txtUraian.Text = ""
                cbJnsStor.Items.Clear()
                cbJnsStor.Text = ""


                Dim stor As String = "-1"
                Dim i As Integer = 1
                ' ketJnsStor grows by one slot per row, which keeps its indexes aligned with the
                ' combo items. For example, three rows give indexes 0 to 3, with 0 to 2 filled and
                ' the last slot empty.
                ReDim ketJnsStor(0)

                While orRead.Read
                    ReDim Preserve ketJnsStor(i)
                    ketJnsStor(i - 1) = orRead("nmmap")
                    i = i + 1
                    ' Each item has the form "code - name". valJnsStor and
                    ' cbJnsStor_SelectedIndexChanged split it on " - " to get the code back.
                    cbJnsStor.Items.Add(orRead("kd_jns_byr") & " - " & orRead("nmjnsbyr"))
                    If stor <> "-1" Then
                        stor = orRead("kd_jns_byr")
                    End If
                End While

                orRead.Close()
                Return True
            Else
                orRead.Close()
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_map). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Private Sub cbJnsStor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbJnsStor.SelectedIndexChanged
        ' For an item "103 - X", element 0 is "103". SelectedIndex picks the matching description
        ' from ketJnsStor.
        Dim kdNm() As String = Split(cbJnsStor.Text, " - ")
        txtJnsStor.Text = kdNm(0)
        txtUraian.Text = ketJnsStor(cbJnsStor.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Only a non-empty code is checked, so leaving the box blank does not raise a warning.
    ''' </summary>
    Private Sub txtJnsStor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJnsStor.Leave
        If txtJnsStor.Text.Trim <> "" Then
            valJnsStor()
        End If
    End Sub

    ''' <summary>
    ''' Re-enables btnSimpan, then scans the combo items for the code part that equals
    ''' txtJnsStor.Text. The first match wins.
    ''' </summary>
    Private Sub valJnsStor()
        Dim existKode As Boolean = False
        Dim idxKode As Integer

        Try
            btnSimpan.Enabled = True
            For i = 0 To cbJnsStor.Items.Count - 1
                Dim kodeNama() As String = Split(cbJnsStor.Items(i), " - ")

                If kodeNama(0) = txtJnsStor.Text Then
                    existKode = True
                    idxKode = i
                    Exit For
                End If
            Next

            ' Kind "4" accepts codes that are not in the list. Every other kind warns and clears
            ' the code, the combo and the description.
            If Not existKode Then
                If jnsSSP <> "4" Then
                    onError("Kode Jenis Setor tidak terdefinisi.", "warn")
                    txtJnsStor.Text = ""
                    cbJnsStor.Text = ""
                    txtUraian.Text = ""
                End If
            Else
                ' Setting SelectedIndex to its current value raises no change event, so the
                ' handler is called directly to refresh the code and description.
                If cbJnsStor.SelectedIndex = idxKode Then
                    cbJnsStor_SelectedIndexChanged(cbJnsStor, EventArgs.Empty)
                Else
                    cbJnsStor.SelectedIndex = idxKode
                End If
            End If

        Catch ex As Exception
            onError("Failed (edit_jns). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (edit_jns). Message : " & ex.Message, "")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' NUMBER_ONLY filters the keystroke. On Enter, kind "4" moves to its editable description, and
    ''' other kinds skip straight to NTPN.
    ''' </summary>
    Private Sub txtJnsStor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJnsStor.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            If jnsSSP <> "4" Then
                txtNTPN.Focus()
                txtNTPN.SelectAll()
            Else
                txtUraian.Focus()
                txtUraian.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtNTPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNTPN.KeyPress
        If e.KeyChar = Chr(13) Then
            txtJumByr.Focus()
            txtJumByr.SelectAll()
        End If
    End Sub

    Private Sub txtJumByr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumByr.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            dtDok.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leave applies FORMAT_RUPIAH for display. Enter and Click apply PENGHILANG_TITIK, the same
    ''' step btnSimpan applies before its digit check.
    ''' </summary>
    Private Sub txtJumByr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumByr.Leave
        txtJumByr.Text = FORMAT_RUPIAH(txtJumByr.Text)
    End Sub

    Private Sub txtJumByr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumByr.Click
        txtJumByr.Text = PENGHILANG_TITIK(txtJumByr.Text)
    End Sub

    Private Sub txtJumByr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumByr.Enter
        txtJumByr.Text = PENGHILANG_TITIK(txtJumByr.Text)
    End Sub

    ''' <summary>
    ''' Skips the event raised during Load. After that, each change of map code reloads the
    ''' payment-type list.
    ''' </summary>
    Private Sub cbMapPPnBM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMapPPnBM.SelectedIndexChanged
        If firstLoad Then
            firstLoad = False
            Exit Sub
        End If

        Dim errMsg As String = ""

        If Not getMap(errMsg, cbMapPPnBM.Text) Then
            onError(errMsg)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported, with focus moved to the
    ''' offending field.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Try
            If iijmlb <= 0 And jnsSSP = "PPN" Then
                onError("Tidak ada pembayaran PPN pada SPT ini.", "warn")
                Exit Sub
            ElseIf vjmlb <= 0 And jnsSSP = "PPnBM" Then
                onError("Tidak ada pembayaran PPnBM pada SPT ini.", "warn")
                Exit Sub
            ElseIf txtUraian.Text = "" And jnsSSP <> "4" Then
                onError("Kode Jenis Setoran salah.", "warn")
                txtJnsStor.Focus()
                txtJnsStor.SelectAll()
                Exit Sub
            ElseIf txtNTPN.Text.Trim = "" Then
                onError("NTPN salah.", "warn")
                txtNTPN.Focus()
                txtNTPN.SelectAll()
                Exit Sub
            ElseIf txtJumByr.Text.Trim = "" Or txtJumByr.Text.Trim = "0" Then
                onError("Jumlah Bayar salah.", "warn")
                txtJumByr.Focus()
                txtJumByr.SelectAll()
                Exit Sub
            End If

            ' The amount goes into the SQL unquoted, so it must be digits only after
            ' PENGHILANG_TITIK. For example, "12a" is rejected here.
            Dim jumByr As String = PENGHILANG_TITIK(txtJumByr.Text).Trim
            If Not isDigits(jumByr) Then
                onError("Jumlah Bayar salah.", "warn")
                txtJumByr.Focus()
                txtJumByr.SelectAll()
                Exit Sub
            End If

            Dim tglSetor() As String = Split(dtDok.Text, "/")

            Dim errMsg As String = ""
            Dim insSSP As ssp = New ssp
            Dim valKolUpdate As String

            ' A new slip gets a plain value list. Editing gets a SET list with the same seven
            ' fields in the same order.
            If Not editSSP Then
                valKolUpdate = V_ID_SPT_OPEN & ", " & _
                               kdJnsSSP & ", " & _
                               "'" & sqlText(IIf(jnsSSP = "2", cbMapPPnBM.Text, txtMapPPN.Text)) & "', " & _
                               "'" & sqlText(txtJnsStor.Text) & "', " & _
                               "'" & sqlText(txtNTPN.Text) & "', " & _
                               jumByr & ", " & _
                               "'" & sqlText(dtDok.Text) & "'"
            Else
                valKolUpdate = "id_spt=" & V_ID_SPT_OPEN & ", " & _
                                "jns_ssp=" & kdJnsSSP & ", " & _
                                "kdmap='" & sqlText(IIf(jnsSSP = "2", cbMapPPnBM.Text, txtMapPPN.Text)) & "', " & _
                                "kd_jns_byr='" & sqlText(txtJnsStor.Text) & "', " & _
                                "ntpn= '" & sqlText(txtNTPN.Text) & "', " & _
                                "jumbayar=" & jumByr & ", " & _
                                "tglsetor='" & sqlText(dtDok.Text) & "' "
            End If

            ' This condition is built in both modes from the same values as the save itself,
            ' covering every field except the deposit date.
            Dim valWhere As String = "id_spt=" & V_ID_SPT_OPEN & " AND " & _
                                     "jns_ssp=" & kdJnsSSP & " AND " & _
                                     "kdmap='" & sqlText(IIf(jnsSSP = "2", cbMapPPnBM.Text, txtMapPPN.Text)) & "'" & _
                                     " AND kd_jns_byr='" & sqlText(txtJnsStor.Text) & "' AND " & _
                                     "ntpn='" & sqlText(txtNTPN.Text) & "'" & _
                                     " AND jumbayar=" & jumByr

            ' After a successful edit the form closes. After a new slip, the map and code stay
            ' filled and only the NTPN and amount are cleared for the next entry.
            If insSSP.inputSSP(errMsg, editSSP, valKolUpdate, valWhere, idSSP) Then
                onError("SSP Berhasil Disimpan.", "info")
                If editSSP Then
                    Me.Close()
                Else
                    txtNTPN.Text = ""
                    txtJumByr.Text = ""
                End If
            Else
                onError(errMsg)
            End If

        Catch ex As Exception
            onError("Failed (validation). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (validation). Message : " & ex.Message, "")
            Exit Sub
        End Try
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub dtDok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDok.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cTmp As New common
        cTmp.openHelp("")
    End Sub

    ''' <summary>
    ''' Enter moves focus through the fields in order, first to whichever map control is visible for
    ''' this kind.
    ''' </summary>
    Private Sub txtNPWP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPWP.KeyPress
        If e.KeyChar = Chr(13) Then
            If jnsSSP = "2" Then
                cbMapPPnBM.Focus()
                cbMapPPnBM.SelectAll()
            Else
                txtMapPPN.Focus()
                txtMapPPN.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the map code moves to the payment-type code, the next field in the input chain.
    ''' </summary>
    Private Sub txtMapPPN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMapPPN.KeyPress
        If e.KeyChar = Chr(13) Then
            txtJnsStor.Focus()
            txtJnsStor.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Description is typed only for kind "4", and Enter continues to NTPN as the other kinds do.
    ''' </summary>
    Private Sub txtUraian_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUraian.KeyPress
        If e.KeyChar = Chr(13) Then
            txtNTPN.Focus()
            txtNTPN.SelectAll()
        End If
    End Sub

End Class

' Partial form code that switches the tax-document input layout by document type, loads and
' validates the replacement-document code, looks up the transaction partner's name by NPWP or TIN,
' and builds the document number before saving. changeViewDocs resets every field to a default
' state and then applies per-type rules. When a replacement list is needed it calls
' addDokPengganti, whose first selection flows through cbDokC_SelectedIndexChanged into txtDokC
' and then into cekDokC to pick the number layout. Partner lookup reads ref_partner on the shared
' V_CONN and can open frmInputPartner to add a missing partner. btnSimpan_Click relies on getNoDok
' producing the same padded format that is matched in the database delete.
Imports System.Data.OleDb

Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the document panel for type code dok, which uses the same codes as txtDok. It first
    ''' resets every control to a locked default with the split number fields shown, then unlocks or
    ''' relabels controls for the chosen type, and finally fills txtDok0. Exceptions are reported
    ''' through onError and logged.
    ''' </summary>
    Private Sub changeViewDocs(ByVal dok As Integer)
        Try
            txtDokC.Enabled = False
            txtDokC.BackColor = Color.LightYellow
            txtDokC.Text = ""
            cbDokC.Text = ""
            cbDokC.Items.Clear()

            cbDokC.Enabled = False
            cbDokC.BackColor = Color.LightYellow

            ' The TIN checkbox is cleared every time, and it can only be ticked when txtDtlTrans
            ' is "6" and txtDok is "1".
            chkTin.Checked = False
            chkTin.Enabled = False
            If txtDtlTrans.Text = "6" And txtDok.Text = "1" Then
                chkTin.Enabled = True
            End If

            txtDok0.Visible = True
            txtDok1.Visible = True
            txtDok2.Visible = True
            txtDok3.Visible = True
            txtDokLain.Visible = False

            dokC0.Enabled = False
            dokC0.BackColor = Color.LightYellow
            dokC1.Enabled = False
            dokC1.BackColor = Color.LightYellow
            dokC2.Enabled = False
            dokC2.BackColor = Color.LightYellow
            dokC3.Enabled = False
            dokC3.BackColor = Color.LightYellow

            dokC0.Visible = True
            dokC1.Visible = True
            dokC2.Visible = True
            dokC3.Visible = True

            txtGantiDok.Visible = False

            '29 Feb 2016
            txtDPP.ReadOnly = False
            txtDPP.BackColor = Color.White
            txtPPN.ReadOnly = False
            txtPPN.BackColor = Color.White
            ' Amounts are forced to non-negative here so that the negation for type 2 below always
            ' yields a negative value, and leaving type 2 turns the amounts positive again. For
            ' example, a DPP that shows as minus 1.000 after a return comes back as 1.000.
            txtDPP.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtDPP.Text)) * 1))
            txtPPN.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtPPN.Text)) * 1))
            txtPPnBM.Text = FORMAT_RUPIAH(Math.Abs(CDbl(PENGHILANG_TITIK(txtPPnBM.Text)) * 1))
            '-----------------------

            Label16.Text = "No. Seri yang Diganti"
            ' Types 3 and 6 leave txtDokC and cbDokC disabled and empty because addDokPengganti is
            ' not called for them.
            Select Case dok
                Case 2, 3, 6 'Normal, Tambahan, Lainnya
                    ' For a return, the amounts that were just made non-negative are flipped, so
                    ' 1.000 is shown as minus 1.000. The replacement-number fields dokC0 to dokC3
                    ' are unlocked.
                    If dok = 2 Then
                        '29 Feb 2016: pengembalian nominal ke nilai asal
                        txtDPP.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtDPP.Text)) * -1)
                        txtPPN.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtPPN.Text)) * -1)
                        txtPPnBM.Text = FORMAT_RUPIAH(CDbl(PENGHILANG_TITIK(txtPPnBM.Text)) * -1)
                        '----------
                        Label10.Text = "Dok. yang Diretur"
                        Label16.Text = "No. Seri yang Diretur"

                        addDokPengganti()

                        dokC0.Enabled = True
                        dokC0.BackColor = Color.White
                        dokC1.Enabled = True
                        dokC1.BackColor = Color.White
                        dokC2.Enabled = True
                        dokC2.BackColor = Color.White
                        dokC3.Enabled = True
                        dokC3.BackColor = Color.White
                    End If

                    'Backwards compatibility
                    txtDokLain.Visible = True
                    txtDok0.Visible = False
                    txtDok1.Visible = False
                    txtDok2.Visible = False
                    txtDok3.Visible = False
                Case 4 'Batal
                    ' Cancellation zeroes all three amounts and locks DPP and PPN. txtPPnBM is not
                    ' locked here.
                    txtDPP.Text = "0"
                    txtPPN.Text = "0"
                    txtPPnBM.Text = "0"

                    '29 Feb 2016
                    txtDPP.ReadOnly = True
                    txtDPP.BackColor = Color.LightYellow
                    txtPPN.ReadOnly = True
                    txtPPN.BackColor = Color.LightYellow

                    Label10.Text = "Dok. yang Batal"

                    addDokPengganti()
                Case 5 'Pengganti
                    Label10.Text = "Dok. yang Diganti"

                    addDokPengganti()

                    ' VB gives And a higher precedence than Or, so this reads as (both months > 3
                    ' And year = 2013) Or year > 2013. Months 4 and 6 of 2013, or any month of
                    ' 2014, keep the dokC fields locked, while months 1 to 3 of 2013 unlock them.
                    ' A non-numeric lbThMasa makes CInt throw, and the outer Catch handles it.
                    If MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 _
                        And CInt(lbThMasa.Text) = 2013 Or CInt(lbThMasa.Text) > 2013 Then
                    Else
                        dokC0.Enabled = True
                        dokC0.BackColor = Color.White
                        dokC1.Enabled = True
                        dokC1.BackColor = Color.White
                        dokC2.Enabled = True
                        dokC2.BackColor = Color.White
                        dokC3.Enabled = True
                        dokC3.BackColor = Color.White
                    End If
            End Select

            ' When editing a cancellation whose original number has "1" as its third character,
            ' the original first three characters are kept. Otherwise the prefix is built from
            ' txtDok.Text rather than from dok. For example, txtDtlTrans "1" with txtDok "5" gives
            ' "011", and with any other type it gives "010".
            If editMode = True And Mid(noDokAwal, 3, 1) = "1" And txtDok.Text = "4" Then
                txtDok0.Text = Mid(noDokAwal, 1, 3)
            Else
                txtDok0.Text = "0" & txtDtlTrans.Text & IIf(txtDok.Text = "5", "1", "0")
            End If
        Catch ex As Exception
            onError("Failed (change_docs). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (change_docs). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cbDokC with "id - nm_dok" entries from ref_dok_pengganti in id order and unlocks the
    ''' replacement-code inputs. Setting SelectedIndex to 0 raises cbDokC_SelectedIndexChanged,
    ''' which writes the first id into txtDokC and so triggers cekDokC. An empty table leaves the
    ''' combo empty and reports missing data.
    ''' </summary>
    Private Sub addDokPengganti()
        Try
            Dim V_CMD As OleDbCommand
            Dim V_READER As OleDbDataReader
            Dim v_SQL As String

            btnSimpan.Enabled = True

            v_SQL = "SELECT * " & _
                    " FROM ref_dok_pengganti ORDER BY id"
            V_CMD = New OleDb.OleDbCommand(v_SQL, V_CONN)
            V_READER = V_CMD.ExecuteReader

            txtDokC.Enabled = True
            txtDokC.BackColor = Color.White

            cbDokC.Enabled = True
            cbDokC.BackColor = Color.White
            cbDokC.Items.Clear()

            If V_READER.HasRows Then
                Do While V_READER.Read
                    cbDokC.Items.Add(V_READER("id") & " - " & V_READER("nm_dok"))
                Loop
                V_READER.Close()
                cbDokC.SelectedIndex = 0
            Else
                V_READER.Close()
                onError("Missing data on DB (get_docs_change).", "err")
                Exit Sub
            End If
        Catch ex As Exception
            onError("Failed (get_docs_change). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_docs_change). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub cbDokC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokC.SelectedIndexChanged
        ' Takes the id part before " - " of the selected entry. The combo entries are always built
        ' in that format by addDokPengganti.
        Dim sDok() As String = Split(cbDokC.Items(cbDokC.SelectedIndex), " - ")
        txtDokC.Text = sDok(0)
    End Sub

    Private Sub txtDokC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDokC.KeyPress
        ' Keys are filtered through NUMBER_ONLY. Enter moves focus to the NPWP field.
        Call NUMBER_ONLY(e, False)
        txtDokC.SelectAll()
        If e.KeyChar = ChrW(13) Then
            txtNPWP.Focus()
            txtNPWP.SelectAll()
        End If
    End Sub

    Private Sub txtDokC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.Leave
    End Sub
    Private Sub txtDokC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDokC.TextChanged
        ' A blank value skips validation, so clearing txtDokC inside cekDokC does not re-enter it.
        If Not txtDokC.Text.Trim = "" Then cekDokC()
    End Sub
    ''' <summary>
    ''' Checks that the typed code matches the id part of a combo entry and selects that entry. It
    ''' then chooses the layout: code 1 shows the four-part number fields, and any other code shows
    ''' the single free-text field. The code-1 test compares the text to the number 1, so Option
    ''' Strict Off conversion applies. A value that cannot be converted throws and is caught below.
    ''' </summary>
    Private Sub cekDokC()
        Try
            btnSimpan.Enabled = True
            If txtDokC.Enabled And txtDokC.Text <> "" Then
                Dim vDok As Boolean = False
                ' The first entry whose trimmed id equals the trimmed input wins.
                For a As Integer = 0 To cbDokC.Items.Count - 1
                    Dim sDok() As String = Split(cbDokC.Items(a).ToString, " - ")
                    If txtDokC.Text.Trim = sDok(0).Trim Then
                        vDok = True
                        cbDokC.SelectedIndex = a
                        Exit For
                    End If
                Next

                ' An unknown code is reported, and the text box is then cleared and refocused.
                If vDok = False Then
                    onError("Dokumen Batal/Pengganti tidak tersedia.", "info")
                    txtDokC.Text = ""
                    txtDokC.Focus()
                Else
                    ' Cancellation keeps the replacement-number fields visible but locked and
                    ' hides txtGantiDok. Only the main document number layout depends on the code.
                    If txtDok.Text = "4" Then 'Batal
                        '--- dokumen validasi
                        dokC0.Visible = True
                        dokC1.Visible = True
                        dokC2.Visible = True
                        dokC3.Visible = True
                        dokC0.Enabled = False
                        dokC0.BackColor = Color.LightYellow
                        dokC1.Enabled = False
                        dokC1.BackColor = Color.LightYellow
                        dokC2.Enabled = False
                        dokC2.BackColor = Color.LightYellow
                        dokC3.Enabled = False
                        dokC3.BackColor = Color.LightYellow
                        '---------------------------
                        txtGantiDok.Visible = False
                        txtGantiDok.Enabled = False
                        txtGantiDok.BackColor = Color.LightYellow

                        If txtDokC.Text.Trim = 1 Then ' Dok Pk
                            '---- dokumen validasi 
                            txtDok0.Visible = True
                            txtDok1.Visible = True
                            txtDok2.Visible = True
                            txtDok3.Visible = True
                            txtDokLain.Visible = False
                            '-------------------
                        Else
                            'Backwards compatibility
                            txtDok0.Visible = False
                            txtDok1.Visible = False
                            txtDok2.Visible = False
                            txtDok3.Visible = False
                            txtDokLain.Visible = True
                        End If
                    ElseIf txtDok.Text = "2" Then 'Normal Retur
                        'Backwards compatibility
                        txtDok0.Visible = False
                        txtDok1.Visible = False
                        txtDok2.Visible = False
                        txtDok3.Visible = False
                        txtDokLain.Visible = True

                        If txtDokC.Text.Trim = 1 Then ' Dok Pk
                            txtGantiDok.Visible = False
                            dokC0.Visible = True
                            dokC1.Visible = True
                            dokC2.Visible = True
                            dokC3.Visible = True
                        Else
                            dokC0.Visible = False
                            dokC1.Visible = False
                            dokC2.Visible = False
                            dokC3.Visible = False
                            txtGantiDok.Visible = True
                        End If
                    Else
                        ' Uses the same period test as in changeViewDocs, with (both months > 3
                        ' And year = 2013) Or year > 2013. When it is true, both forms of the
                        ' replacement number are locked. When it is false, their enabled state is
                        ' left unchanged.
                        If MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 _
                            And CInt(lbThMasa.Text) = 2013 Or CInt(lbThMasa.Text) > 2013 Then
                            dokC0.Enabled = False
                            dokC0.BackColor = Color.LightYellow
                            dokC1.Enabled = False
                            dokC1.BackColor = Color.LightYellow
                            dokC2.Enabled = False
                            dokC2.BackColor = Color.LightYellow
                            dokC3.Enabled = False
                            dokC3.BackColor = Color.LightYellow
                            txtGantiDok.Enabled = False
                            txtGantiDok.BackColor = Color.LightYellow
                        End If

                        If txtDokC.Text.Trim = 1 Then ' Dok Pk
                            '---- dokumen validasi 
                            txtDok0.Visible = True
                            txtDok1.Visible = True
                            txtDok2.Visible = True
                            txtDok3.Visible = True
                            txtDokLain.Visible = False
                            txtGantiDok.Visible = False
                            '-------------------
                            dokC0.Visible = True
                            dokC1.Visible = True
                            dokC2.Visible = True
                            dokC3.Visible = True
                        Else
                            '---- dokumen validasi 
                            txtDok0.Visible = False
                            txtDok1.Visible = False
                            txtDok2.Visible = False
                            txtDok3.Visible = False
                            txtDokLain.Visible = True
                            '-------------------
                            dokC0.Visible = False
                            dokC1.Visible = False
                            dokC2.Visible = False
                            dokC3.Visible = False
                            txtGantiDok.Visible = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            onError("Failed (cek_docs2). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (cek_docs2). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows either the four-part replacement fields (pilihan "0") or the single text field
    ''' (pilihan "2"). Any other pilihan changes nothing. The default "-1" keeps the current text.
    ''' Otherwise "010.123-45.00000001" splits on "." into 010, 123-45 and 00000001, and the middle
    ''' part splits on "-" into 123 and 45, giving dokC0 to dokC3 = 010, 123, 45 and 00000001.
    ''' </summary>
    Private Sub fakturGantiLamaBaru(ByVal pilihan As String, Optional ByVal nomorFaktur As String = "-1")
        Select Case pilihan
            Case "0" '=== Faktur Pajak"
                dokC0.Visible = True
                dokC1.Visible = True
                dokC2.Visible = True
                dokC3.Visible = True
                txtGantiDok.Visible = False
                If nomorFaktur = "-1" Then
                    dokC0.Text = dokC0.Text
                    dokC1.Text = dokC1.Text
                    dokC2.Text = dokC2.Text
                    dokC3.Text = dokC3.Text
                Else
                    Try
                        Dim sPisah() As String = Split(nomorFaktur, ".")
                        Dim sTambahan() As String = Split(sPisah(1), "-")
                        dokC0.Text = sPisah(0)
                        dokC1.Text = sTambahan(0)
                        dokC2.Text = sTambahan(1)
                        dokC3.Text = sPisah(2)
                    Catch ex As Exception
                        ' A number with fewer dots or dashes raises an index error, which is
                        ' reported here. The fields assigned before the failing index keep their
                        ' new values.
                        SHOW_ERROR("Format nomor Faktur Pengganti (" & nomorFaktur & ") SALAH")
                    End Try
                End If
            Case "2" '=== Form Lain"
                dokC0.Visible = False
                dokC1.Visible = False
                dokC2.Visible = False
                dokC3.Visible = False
                txtGantiDok.Visible = True
                ' IIf evaluates both branches, so the "-1" default keeps the existing text.
                txtGantiDok.Text = IIf(nomorFaktur = "-1", txtGantiDok.Text, nomorFaktur)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the partner picker, using TIN mode and the current name. On OK, the picked value is
    ''' read from the shared V_NPWP_LOOKUP into the TIN or NPWP box, depending on chkTin, and the
    ''' name is then looked up.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim oPick As New frmPickWP
        If oPick.ShowDialog(chkTin.Checked, txtNamaWP.Text.Trim) = Windows.Forms.DialogResult.OK Then
            If chkTin.Checked Then
                txtTin.Text = V_NPWP_LOOKUP
            Else
                txtNPWP.Text = V_NPWP_LOOKUP
            End If
            getNamaWPTrx()
            txtNamaWP.Focus()
            txtNamaWP.SelectAll()
        Else
            onError("Anda belum memilih Lawan Traksaksi.", "warn")
        End If
        oPick.Dispose()
        oPick = Nothing
    End Sub

    Private Sub txtNPWP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPWP.Leave
        txtNamaWP.ReadOnly = True
        ' Separators ".", "," and "-" are removed before the blank test, so a mask with no digits
        ' counts as empty and clears the name.
        If Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim = "" Then
            txtNamaWP.Text = ""
        Else
            getNamaWPTrx()
        End If
    End Sub

    Private Sub txtTin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTin.Leave
        If txtTin.Text.Trim = "" Then
            txtNamaWP.Text = ""
        Else
            getNamaWPTrx()
        End If
    End Sub

    Private Sub getNamaWPTrx()
        Dim npwpNoTIN As String = IIf(chkTin.Checked, ADD_QUOTE_ON_SQL(txtTin.Text.Trim), Replace(Replace(Replace(txtNPWP.Text.Trim, ".", ""), ",", ""), "-", "").Trim)

        Try
            Dim objC As New common
            Dim V_CMD As OleDbCommand
            Dim V_READER As OleDbDataReader
            Dim v_SQL As String

            btnSimpan.Enabled = True

            ' The name is cleared first, so any path that does not find a partner leaves it blank.
            txtNamaWP.Text = ""

            ' This exact NPWP text unlocks the name box for manual entry and skips the database
            ' lookup.
            If txtNPWP.Text = "00.000.000.0-000.000" Then
                txtNamaWP.ReadOnly = False
                txtNamaWP.BackColor = Color.White
            Else
                txtNamaWP.ReadOnly = True
                txtNamaWP.BackColor = Color.LightYellow

                ' An NPWP passes when it has 15 characters after stripping and objC.cekNPWP
                ' accepts its first nine characters. A TIN only has to be non-blank.
                If (Len(npwpNoTIN) = 15 And objC.cekNPWP(Mid(npwpNoTIN, 1, 9), "", "") And chkTin.Checked = False) _
                Or (Len(txtTin.Text.Trim) <> 0 And chkTin.Checked = True) Then
                    ' OleDb uses the positional ? placeholder, so the parameter name does not
                    ' matter. The npwp_or_tin filter is built as a literal 1 or 0 from the
                    ' checkbox.
                    v_SQL = "SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = ? " & _
                            " AND npwp_or_tin = " & IIf(chkTin.Checked, "1", "0")
                    V_CMD = New OleDbCommand(v_SQL, V_CONN)
                    V_CMD.Parameters.AddWithValue("@npwp_partner", IIf(chkTin.Checked, txtTin.Text.Trim, npwpNoTIN))
                    V_READER = V_CMD.ExecuteReader

                    If V_READER.HasRows Then
                        V_READER.Read()
                        txtNamaWP.Text = V_READER!nama_wp_partner
                        V_READER.Close()
                    Else
                        V_READER.Close()
                        Dim oPartner As New frmInputPartner
                        ' When no partner is found, the partner input dialog is opened. A Yes
                        ' result re-runs this lookup, so the recursion ends once the partner is
                        ' found or the dialog is closed without Yes.
                        If oPartner.ShowDialog(chkTin.Checked, txtNPWP.Text.Trim, txtTin.Text.Trim, False) <> Windows.Forms.DialogResult.Yes Then
                            onError("Anda belum menginput data Lawan Traksaksi.", "warn")
                        Else
                            Call getNamaWPTrx()
                        End If
                        oPartner.Dispose()
                        oPartner = Nothing
                    End If
                Else
                    onError("NPWP/Nomor Paspor salah.", "info")
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            onError("Failed (get_partner). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_partner). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The document number is built once with getNoDok and passed to valInpPk. When validation
        ' passes, inpPk always runs, whether or not the delete below happens.
        Dim vF As Boolean = isFaktur()
        Dim vNoDok As String = getNoDok(False)

        If valInpPk(vF, vNoDok) Then
            Dim sTgl() As String = Split(dtDok.Text.Trim, "/")
            ' Runs only for replacement documents (type 5). The precedence works out as (both
            ' months > 3 And year > 2012) Or year > 2013 Or (date month > 3 And date year > 2012)
            ' Or date year > 2013. The date parts are the second and third "/"-separated pieces of
            ' dtDok. Comparing lbThMasa.Text with a number converts the text numerically.
            If txtDok.Text = "5" And (MONTH_TO_INT(lbBln1.Text, "short") > 3 And MONTH_TO_INT(lbBln2.Text, "short") > 3 _
                And lbThMasa.Text > 2012 Or lbThMasa.Text > 2013 Or (CInt(sTgl(1)) > 3 And CInt(sTgl(2)) > 2012 Or CInt(sTgl(2)) > 2013)) Then
                Try
                    Dim V_CMD As New OleDbCommand
                    V_CMD.Connection = V_CONN

                    If vF Then
                        ' Deletes the existing PK withholding rows for this number before saving.
                        ' For a faktur only the last 15 characters are matched, so
                        ' "011.123-45.00000001" gives the pattern "%.123-45.00000001", which
                        ' matches that number under any three-character prefix. Any exception from
                        ' the delete is caught there, so inpPk still runs.
                        V_CMD.CommandText = "DELETE FROM trx_bukti_potong WHERE jns_trans = 'PK' AND no_dok LIKE ?"
                        V_CMD.Parameters.AddWithValue("@no_dok", "%." & Strings.Right(vNoDok, 15))
                    Else
                        V_CMD.CommandText = "DELETE FROM trx_bukti_potong WHERE jns_trans = 'PK' AND no_dok = ?"
                        V_CMD.Parameters.AddWithValue("@no_dok", vNoDok)
                    End If

                    V_CMD.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If

            inpPk()
        End If
    End Sub

    ''' <summary>
    ''' Returns the document number from the controls on screen. Transaction type "4" uses the
    ''' export fields: txtNoPEB when cbKetEks is at index 0, otherwise dokEks1 and dokEks2 joined
    ''' together. Otherwise a faktur uses the padded 3.3-2.8 layout, and other documents use the
    ''' trimmed text of txtDokLain.
    ''' </summary>
    Private Function getNoDok(Optional ByVal getPengganti As Boolean = False) As String
        Dim vDok As String = ""
        If txtJnsTrans.Text = "4" Then
            vDok = IIf(cbKetEks.SelectedIndex = 0, txtNoPEB.Text, dokEks1.Text & dokEks2.Text)
        Else
            If getPengganti = False Then
                Dim vF As Boolean = isFaktur()
                ' Each part is left-padded with zeros, so parts "11", "5", "3" and "42" become
                ' "011.005-03.00000042". Parts longer than their width are kept whole.
                vDok = IIf(vF, _
                            txtDok0.Text.PadLeft(3, "0") & "." & _
                            txtDok1.Text.PadLeft(3, "0") & "-" & _
                            txtDok2.Text.PadLeft(2, "0") & "." & _
                            txtDok3.Text.PadLeft(8, "0") _
                      , txtDokLain.Text.Trim)
            Else
                ' For the replacement number, the visible control decides the source: txtGantiDok
                ' as entered, or dokC0 to dokC3 in the same padded layout.
                If txtGantiDok.Visible Then
                    vDok = txtGantiDok.Text.Trim
                Else
                    vDok = dokC0.Text.PadLeft(3, "0") & "." & _
                           dokC1.Text.PadLeft(3, "0") & "-" & _
                           dokC2.Text.PadLeft(2, "0") & "." & _
                           dokC3.Text.PadLeft(8, "0")
                End If
            End If
        End If
        Return vDok
    End Function
End Class

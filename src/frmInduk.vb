' Loads, recomputes and saves the main form of the open SPT. On load, getInfo fills the taxpayer
' labels and getHeader fills the period and revision. Only then does getData read trx_induk,
' trx_induk_lamp and ref_lamp into the four tabs, because it needs the period and revision that
' getHeader stored. The typed amounts are recomputed by hitung whenever one is left and again just
' before btSimpan_Click writes everything back with positional OleDb parameters. Any failure goes
' through onError, which turns save and print off. Reaching the last tab turns them back on, but
' only once infoLoaded is set.
Imports eSPT._1111.myCrypto
Imports System.Data.OleDb
Imports eSPT._1111.mdlCommon
Imports Microsoft.Office.Interop

Partial Public Class frmInduk
    Inherits System.Windows.Forms.Form

    Friend WithEvents ivbtgl As System.Windows.Forms.TextBox
    Friend WithEvents ivbntpn As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents iva As System.Windows.Forms.TextBox
    Friend WithEvents va As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents vftgl As System.Windows.Forms.TextBox
    Friend WithEvents vfntpn As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents ve As System.Windows.Forms.TextBox
    Friend WithEvents vd As System.Windows.Forms.TextBox
    Friend WithEvents vc As System.Windows.Forms.TextBox
    Friend WithEvents vb As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents dgLamp As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents tglSPT As System.Windows.Forms.DateTimePicker
    Friend WithEvents kota As System.Windows.Forms.TextBox
    Friend WithEvents kuasa As System.Windows.Forms.CheckBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents pkp As System.Windows.Forms.CheckBox
    Friend WithEvents iihMsKom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents no As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lampiran As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlLembar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbLKBNPrev As System.Windows.Forms.Label
    Friend WithEvents btSSPLKBN As System.Windows.Forms.Button
    Friend WithEvents btSSPPPnBM As System.Windows.Forms.Button
    Friend WithEvents btSSPGagal As System.Windows.Forms.Button
    Friend WithEvents btSSPKMS As System.Windows.Forms.Button

    ''' <summary>
    ''' Period months, year and revision exactly as getHeader returned them. getData passes them
    ''' through CDbl for the earlier-revision lookup, so they must be numeric text. rev "0" switches
    ''' off II.E, II.F, V.D and V.E throughout.
    ''' </summary>
    Private ms1, ms2, msTh, rev As String
    ''' <summary>
    ''' Set only after getInfo and getHeader both succeed. When loading fails it stays False, so
    ''' visiting the last tab leaves save and print disabled.
    ''' </summary>
    Private infoLoaded As Boolean = False

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every message, including the "info" kind used after a successful save, disables save and
    ''' print. Callers that want them back on must re-enable them, as btSimpan_Click does. A kind
    ''' other than "info" or "warn" is shown as an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False
        btSimpan.Enabled = False

        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub frmInduk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""

        ' getHeader must succeed before getData runs, because getData and hitung read rev, ms1,
        ' ms2 and msTh. Exiting early leaves infoLoaded False and the tabs unfilled.
        If Not getInfo(errMsg) Then
            onError(errMsg)
            Exit Sub
        End If

        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then
            onError(errMsg)
            Exit Sub
        End If

        infoLoaded = True
        getData()

        ' SelectedIndexChanged fires only when the index actually changes. Switching to 1 and back
        ' to 0 therefore makes the handler run for tab 0, which focuses and selects ib even when
        ' the control already starts on tab 0.
        TabControl1.SelectedIndex = 1
        TabControl1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Rereads everything from the database, so anything typed but not saved is replaced.
    ''' </summary>
    Private Sub btRefresh_Click(sender As Object, e As EventArgs) Handles btRefresh.Click
        getData()
    End Sub

    ''' <summary>
    ''' Moves focus to the first editable box of each tab, so keyboard entry can start at once.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                ib.Focus()
                ib.SelectAll()
            Case 1
                iib.Focus()
                iib.SelectAll()
            Case 2
                vb.Focus()
                vb.SelectAll()
            Case 3
                kota.Focus()
                kota.SelectAll()
                ' Save and print are enabled only when this last tab is shown. Once the taxpayer
                ' info and header have loaded, reaching this tab turns them back on even if
                ' onError had switched them off.
                btSimpan.Enabled = infoLoaded
                btCetak.Enabled = infoLoaded
        End Select
    End Sub

    ''' <summary>
    ''' Fills the taxpayer labels from common.getInfo. val starts with one slot, yet indexes 0 to 5
    ''' are read afterwards, so this relies on common.getInfo supplying the filled array. The order
    ''' is not the label order: index 1 is the address and index 2 the name. On a False result
    ''' errMsg keeps whatever common.getInfo put there, and every label shows "N/A".
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim o As New common
            Dim val(0) As String
            If o.getInfo(errMsg, val) Then
                lbNPWP.Text = FORMAT_NPWP(val(0))
                lbNmPKP.Text = val(2)
                lbAlamat.Text = val(1)
                lbTelp.Text = val(3)
                lbHP.Text = val(5)
                lbKLU.Text = val(4)

                Return True
            Else
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"
                lbAlamat.Text = "N/A"
                lbTelp.Text = "N/A"
                lbHP.Text = "N/A"
                lbKLU.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Keeps slots 0, 1, 2 and 5 of the header (months, year, revision) in the form's fields for
    ''' later queries and rules. For example, months "1" and "12" show as "1 s.d 12 - " followed by
    ''' the year and the book-year range held in V_BK1 and V_BK2. On failure ms1, ms2, msTh and rev
    ''' are left untouched and the labels read "N/A".
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim o As New common
            Dim val(0) As String
            If o.getHeader(errMsg, val, id) Then
                ms1 = val(0)
                ms2 = val(1)
                msTh = val(2)
                rev = val(5)

                lbMasa.Text = ms1 & " s.d " & ms2 & " - " & msTh & "  Thn Buku : " & V_BK1 & " s.d " & V_BK2

                lbRev.Text = rev
                Return True
            Else

                lbMasa.Text = "N/A"
                lbRev.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the open return's trx_induk and trx_induk_lamp rows into the four tabs. Dates stored
    ''' as 01/01/1990 mean "no date". II.E, II.F, V.D and V.E belong to a revision: on rev 0 II.E
    ''' and V.D cannot be typed.
    ''' </summary>
    Private Sub getData()
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim lamp(10) As String
        Dim opsi() As String

        Try
            cmd = New OleDbCommand
            cmd.Connection = V_CONN

            cmd.CommandText = "SELECT * FROM trx_induk WHERE id_spt = ?"
            ' V_ID_SPT_OPEN is sent as a Double, so it must hold numeric text. The same parameter
            ' stays on the command for the trx_induk_lamp query below.
            cmd.Parameters.AddWithValue("@id_spt", CDbl(V_ID_SPT_OPEN))
            dr = cmd.ExecuteReader()

            ' With no trx_induk row the boxes keep whatever they already held. The error also
            ' disables save and print.
            If Not dr.Read() Then
                dr.Close()
                onError("Data Induk SPT tidak ditemukan !")
                Exit Sub
            End If

            ia1.Text = FORMAT_RUPIAH(dr("ia11"))
            ia21.Text = FORMAT_RUPIAH(dr("ia21"))
            ia22.Text = FORMAT_RUPIAH(dr("ia22"))
            ia31.Text = FORMAT_RUPIAH(dr("ia31"))
            ia32.Text = FORMAT_RUPIAH(dr("ia32"))
            ia41.Text = FORMAT_RUPIAH(dr("ia41"))
            ia42.Text = FORMAT_RUPIAH(dr("ia42"))
            ia51.Text = FORMAT_RUPIAH(dr("ia51"))
            ia52.Text = FORMAT_RUPIAH(dr("ia52"))
            ijmla1.Text = FORMAT_RUPIAH(dr("ijmla1"))
            ijmla2.Text = FORMAT_RUPIAH(dr("ijmla2"))
            ib.Text = FORMAT_RUPIAH(dr("ijmlb"))
            ic.Text = FORMAT_RUPIAH(dr("ijmlc"))

            iia.Text = FORMAT_RUPIAH(dr("iijmla"))
            iib.Text = FORMAT_RUPIAH(dr("iijmlb"))
            iic.Text = FORMAT_RUPIAH(dr("iijmlc"))
            iid.Text = FORMAT_RUPIAH(dr("iijmld"))
            ' A stored value whose text is empty stays a blank box rather than a formatted zero.
            ' hitung and btSimpan_Click treat a blank II.E or II.F as not filled.
            iie.Text = IIf(dr("iijmle").ToString() = "", "", FORMAT_RUPIAH(dr("iijmle").ToString()))
            tx_iif.Text = IIf(dr("iijmlf").ToString() = "", "", FORMAT_RUPIAH(dr("iijmlf").ToString()))
            ' Read-only is reapplied on every load, so it follows the revision read by getHeader.
            iie.ReadOnly = (rev = "0")
            vd.ReadOnly = (rev = "0")
            iigtgl.Text = tglSSP(dr("iitglg"))
            iigntpn.Text = dr("iintpng").ToString()

            ' Three-state options: "1" ticks the first box of the pair, "2" the second.
            iih11.Checked = (dr("iiopth11").ToString() = "1")
            iih12a.Checked = (dr("iiopth12").ToString() = "1")
            iih12b.Checked = (dr("iiopth12").ToString() = "2")
            iih21.Checked = (dr("iiopth212").ToString() = "1")
            iih22.Checked = (dr("iiopth212").ToString() = "2")
            iih31a.Checked = (dr("iiopth31").ToString() = "1")
            iih31b.Checked = (dr("iiopth31").ToString() = "2")
            iihMsKom.Text = dr("iihmspjk").ToString()
            iih32.Checked = (dr("iiopth32").ToString() = "1")
            iih17c.Checked = (dr("iiopth17c").ToString() = "1")
            iih17c1.Checked = (dr("iiopth17cab").ToString() = "1")
            iih17c2.Checked = (dr("iiopth17cab").ToString() = "2")
            iih17d.Checked = (dr("iiopth17d").ToString() = "1")
            iih17d1.Checked = (dr("iiopth17dab").ToString() = "1")
            iih17d2.Checked = (dr("iiopth17dab").ToString() = "2")
            iih94c.Checked = (dr("iiopth94c").ToString() = "1")

            iiia.Text = FORMAT_RUPIAH(dr("iiijmla"))
            iiib.Text = FORMAT_RUPIAH(dr("iiijmlb"))
            iiictgl.Text = tglSSP(dr("iiictgl"))
            iiicntpn.Text = dr("iiicntpn").ToString()

            iva.Text = FORMAT_RUPIAH(dr("ivjmla"))
            ivbtgl.Text = tglSSP(dr("ivbtgl"))
            ivbntpn.Text = dr("ivbntpn").ToString()

            va.Text = FORMAT_RUPIAH(dr("vjmla"))
            vb.Text = FORMAT_RUPIAH(dr("vjmlb"))
            vc.Text = FORMAT_RUPIAH(dr("vjmlc"))
            vd.Text = FORMAT_RUPIAH(dr("vjmld"))
            ve.Text = FORMAT_RUPIAH(dr("vjmle"))
            vftgl.Text = tglSSP(dr("vftgl"))
            vfntpn.Text = dr("vfntpn").ToString()

            kota.Text = dr("tempatspt").ToString()
            ' With no date stored the statement is dated today, as the report prints it.
            If CDate(dr("tglspt")) = #1/1/1990# Then
                tglSPT.Value = Date.Now
            Else
                tglSPT.Value = CDate(dr("tglspt"))
            End If
            ' optkuasa "0": the taxpayer signs; any other value: the proxy signs.
            pkp.Checked = (dr("optkuasa").ToString() = "0")
            kuasa.Checked = Not pkp.Checked
            dr.Close()

            ' Each opsiN holds "ticked,sheets" for the ref_lamp row with id N.
            cmd.CommandText = "SELECT * FROM trx_induk_lamp WHERE id_spt = ?"
            ' No parameters were cleared after the first query, so the remaining @id_spt value
            ' fills this query's placeholder and selects the same return.
            dr = cmd.ExecuteReader()
            dr.Read()
            ' lamp has slots 0 to 10. Slot 0 stays unused so that a column's number (opsi1 to
            ' opsi10) is also its slot.
            For i As Integer = 1 To 10
                lamp(i) = dr("opsi" & i).ToString()
            Next
            dr.Close()

            cmd.Parameters.Clear()
            cmd.CommandText = "SELECT id, nm_ref FROM ref_lamp ORDER BY id"
            dr = cmd.ExecuteReader()
            dgLamp.Rows.Clear()
            While dr.Read()
                ' A ref_lamp id is used directly as the slot in lamp, so ids must fall between 1
                ' and 10. For example, "1,3" splits into opsi(0) "1", which ticks the box, and
                ' opsi(1) "3", the sheet count.
                opsi = Split(lamp(dr("id")), ",")
                ' The values are added in the grid's column order: tick, attachment name, sheets,
                ' then id. btSimpan_Click later reads the no, jmlLembar and id cells by name.
                dgLamp.Rows.Add(opsi(0) = "1", dr("nm_ref"), opsi(1), dr("id"))
            End While
            dr.Close()

            ' On a revision, II.D of the return it corrects is shown beside II.E.
            lbLKBNPrev.Text = "0"
            If rev <> "0" Then
                ' Finds the return with the same period and a revision one lower. For example, rev
                ' "2" looks up the II.D of revision 1.
                cmd.CommandText = "SELECT ind.iijmld FROM trx_header_spt hd, trx_induk ind " & _
                    "WHERE hd.masa_bln1 = ? AND hd.masa_bln2 = ? AND hd.masa_thn = ? AND hd.rev = ? AND ind.id_spt = hd.id"
                cmd.Parameters.AddWithValue("@masa_bln1", CDbl(ms1))
                cmd.Parameters.AddWithValue("@masa_bln2", CDbl(ms2))
                cmd.Parameters.AddWithValue("@masa_thn", CDbl(msTh))
                cmd.Parameters.AddWithValue("@rev", CDbl(rev) - 1)
                dr = cmd.ExecuteReader()
                If dr.Read() Then
                    lbLKBNPrev.Text = FORMAT_RUPIAH(dr(0))
                End If
                dr.Close()
            End If
        Catch ex As Exception
            ' onError disables save and print; the message is logged as well as shown.
            onError("Failed (get_data). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_data). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' An SSP date for its box: 01/01/1990 (no SSP) gives the box's "dd-MM-yyyy" hint back.
    ''' </summary>
    Private Function tglSSP(ByVal tgl As Object) As String
        ' Any other date is shown as day-month-year with dashes.
        If CDate(tgl) = #1/1/1990# Then Return "dd-MM-yyyy"
        Return Format(CDate(tgl), "dd-MM-yyyy")
    End Function

    ''' <summary>
    ''' Parses a box's text after PENGHILANG_TITIK. If the result is not a number, Double.Parse
    ''' throws, and the caller's Catch reports it.
    ''' </summary>
    Private Function nilai(ByVal tx As TextBox) As Double
        Return Double.Parse(PENGHILANG_TITIK(tx.Text))
    End Function

    ''' <summary>
    ''' I.A Jumlah = I.A.1 + ... + I.A.5 (DPP and PPN), I.C = I.A + I.B, II.A = PPN of I.A.2,
    ''' II.D = II.A - II.B - II.C, II.F = II.D - II.E (blank on rev 0 or while II.E is blank),
    ''' V.C = V.A - V.B, V.E = V.C - V.D (0 on rev 0).
    ''' </summary>
    Private Sub hitung()
        ' The first sum covers the DPP boxes I.A.1 and I.A.2 to I.A.5 (ia1, ia21 to ia51); the
        ' second covers the PPN boxes ia22 to ia52. For example, ia1 100 and ia21 200 with the
        ' rest 0 give ijmla1 300.
        ijmla1.Text = FORMAT_RUPIAH(nilai(ia1) + nilai(ia21) + nilai(ia31) + nilai(ia41) + nilai(ia51))
        ijmla2.Text = FORMAT_RUPIAH(nilai(ia22) + nilai(ia32) + nilai(ia42) + nilai(ia52))
        ic.Text = FORMAT_RUPIAH(nilai(ijmla1) + nilai(ib))

        ' II.A takes ia22's text as it stands rather than a recomputed value.
        iia.Text = ia22.Text
        ' Example: II.A 1000, II.B 300 and II.C 200 give II.D 500.
        iid.Text = FORMAT_RUPIAH(nilai(iia) - nilai(iib) - nilai(iic))
        If rev = "0" Or iie.Text.Trim() = "" Then
            tx_iif.Text = ""
        Else
            ' Example: II.D 500 and II.E 200 give II.F 300. A II.E larger than II.D gives a
            ' negative II.F.
            tx_iif.Text = FORMAT_RUPIAH(nilai(iid) - nilai(iie))
        End If

        ' Example: V.A 1000 and V.B 400 give V.C 600. On a revision, a V.D of 100 then makes V.E
        ' 500.
        vc.Text = FORMAT_RUPIAH(nilai(va) - nilai(vb))
        If rev = "0" Then
            ve.Text = "0"
        Else
            ve.Text = FORMAT_RUPIAH(nilai(vc) - nilai(vd))
        End If
    End Sub

    ''' <summary>
    ''' The typed amounts I.B, V.B and V.D: plain digits while edited, formatted and recomputed on
    ''' leave.
    ''' </summary>
    Private Sub amount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ib.Click, vb.Click, vd.Click
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub amount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ib.Enter, vb.Enter, vd.Enter
        Dim tx As TextBox = CType(sender, TextBox)
        tx.Text = PENGHILANG_TITIK(tx.Text)
        ' Selecting after rewriting the text means the first key typed replaces the whole value.
        tx.SelectAll()
    End Sub

    Private Sub amount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ib.Leave, vb.Leave, vd.Leave
        Dim tx As TextBox = CType(sender, TextBox)
        Try
            ' A cleared box becomes "0", so the formatting and the later parse in hitung have a
            ' number to work on. Any failure disables save and print until the last tab is visited
            ' again.
            If tx.Text.Trim() = "" Then tx.Text = "0"
            tx.Text = FORMAT_RUPIAH(tx.Text)
            hitung()
        Catch ex As Exception
            onError(tx.Name & " failed. Message : " & ex.Message)
            INSERT_LOG_TRACE(tx.Name & " failed. Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub ib_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ib.KeyPress
        ' NUMBER_ONLY filters the key first. Enter then moves to tab 1, whose handler focuses iib,
        ' so ib's Leave handler formats the value and recomputes.
        NUMBER_ONLY(e)
        If e.KeyChar = Chr(13) Then
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub vb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vb.KeyPress
        NUMBER_ONLY(e)
        If e.KeyChar = Chr(13) Then
            ' Enter jumps from V.B straight to V.D, passing over V.C, which hitung computes.
            vd.Focus()
            vd.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' V.D may be a lebih bayar, so a minus is let through.
    ''' </summary>
    Private Sub vd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vd.KeyPress
        NUMBER_ONLY(e, True)
        If e.KeyChar = Chr(13) Then
            ' Moving to the last tab focuses kota and, once loading has succeeded, re-enables save
            ' and print.
            TabControl1.SelectedIndex = 3
        End If
    End Sub

    Private Sub vftgl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles vftgl.KeyPress
        If e.KeyChar = Chr(13) Then
            TabControl1.SelectedIndex = 3
        End If
    End Sub

    Private Sub dgLamp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgLamp.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter walks the statement fields in turn: attachments, city, date, the two signer
            ' boxes, then the save button.
            kota.Focus()
            kota.SelectAll()
        End If
    End Sub

    Private Sub kota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles kota.KeyPress
        If e.KeyChar = Chr(13) Then
            tglSPT.Focus()
        End If
    End Sub

    Private Sub tglSPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tglSPT.KeyPress
        If e.KeyChar = Chr(13) Then
            pkp.Focus()
        End If
    End Sub

    Private Sub pkp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles pkp.KeyPress
        If e.KeyChar = Chr(13) Then
            kuasa.Focus()
        End If
    End Sub

    Private Sub kuasa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles kuasa.KeyPress
        If e.KeyChar = Chr(13) Then
            btSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' pkp and kuasa are one choice of signer: exactly one stays ticked.
    ''' </summary>
    Private Sub pkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pkp.Click
        ' Click is raised after the box has toggled itself, so Checked already holds the new
        ' state. Unticking pkp therefore ticks kuasa.
        kuasa.Checked = Not pkp.Checked
    End Sub

    Private Sub kuasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kuasa.Click
        pkp.Checked = Not kuasa.Checked
    End Sub

    ''' <summary>
    ''' Saves the typed figures, the totals, the options and the statement into trx_induk and the
    ''' attachment list into trx_induk_lamp. kblb is "1" (kurang bayar) when the PPN to pay is
    ''' above 0, "2" (lebih bayar) below 0 and "0" otherwise; the PPN to pay is II.D on rev 0 and
    ''' II.F (II.D while II.F is blank) on a revision, as in the CSV's status field.
    ''' </summary>
    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        Try
            Dim cmd As New OleDbCommand
            Dim sqlStr As String
            Dim bayar As Double
            Dim kblb As Integer

            ' Recomputing first keeps the saved totals and kblb consistent with the boxes as they
            ' stand.
            hitung()

            ' Example: on rev "1" a II.F of -250 makes bayar -250, so kblb is 2. On rev "0" a II.D
            ' of 500 gives kblb 1.
            If rev = "0" Or tx_iif.Text.Trim() = "" Then
                bayar = nilai(iid)
            Else
                bayar = nilai(tx_iif)
            End If
            If bayar > 0 Then
                kblb = 1
            ElseIf bayar < 0 Then
                kblb = 2
            Else
                kblb = 0
            End If

            cmd.Connection = V_CONN
            ' OleDb binds the ? placeholders by position and ignores the parameter names. The
            ' AddWithValue calls below must follow the exact order of the SET list and then the
            ' WHERE clause.
            sqlStr = "UPDATE trx_induk SET ijmla1 = ?, ijmla2 = ?, ijmlb = ?, ijmlc = ?, " & _
                "iijmla = ?, iijmlb = ?, iijmld = ?, iijmle = ?, iijmlf = ?, kblb = ?, " & _
                "iiopth11 = ?, iiopth12 = ?, iiopth212 = ?, iiopth31 = ?, iihmspjk = ?, iiopth32 = ?, " & _
                "iiopth17c = ?, iiopth17cab = ?, iiopth17d = ?, iiopth17dab = ?, iiopth94c = ?, " & _
                "vjmlb = ?, vjmlc = ?, vjmld = ?, vjmle = ?, tempatspt = ?, tglspt = ?, optkuasa = ? " & _
                "WHERE id_spt = ?"
            cmd.CommandText = sqlStr
            cmd.Parameters.AddWithValue("@ijmla1", nilai(ijmla1))
            cmd.Parameters.AddWithValue("@ijmla2", nilai(ijmla2))
            cmd.Parameters.AddWithValue("@ijmlb", nilai(ib))
            cmd.Parameters.AddWithValue("@ijmlc", nilai(ic))
            cmd.Parameters.AddWithValue("@iijmla", nilai(iia))
            cmd.Parameters.AddWithValue("@iijmlb", nilai(iib))
            cmd.Parameters.AddWithValue("@iijmld", nilai(iid))
            ' II.E and II.F are sent as text rather than through nilai, so a blank box is written
            ' blank instead of being parsed.
            cmd.Parameters.AddWithValue("@iijmle", PENGHILANG_TITIK(iie.Text.Trim()))
            cmd.Parameters.AddWithValue("@iijmlf", PENGHILANG_TITIK(tx_iif.Text.Trim()))
            cmd.Parameters.AddWithValue("@kblb", kblb)
            ' Options are stored as 1 for the first box, 2 for the second and 0 for neither, the
            ' same codes getData reads back.
            cmd.Parameters.AddWithValue("@iiopth11", IIf(iih11.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@iiopth12", IIf(iih12a.Checked, 1, IIf(iih12b.Checked, 2, 0)))
            cmd.Parameters.AddWithValue("@iiopth212", IIf(iih21.Checked, 1, IIf(iih22.Checked, 2, 0)))
            cmd.Parameters.AddWithValue("@iiopth31", IIf(iih31a.Checked, 1, IIf(iih31b.Checked, 2, 0)))
            ' The period is kept as the mask's text, "MM-YYYY".
            cmd.Parameters.AddWithValue("@iihmspjk", iihMsKom.Text)
            cmd.Parameters.AddWithValue("@iiopth32", IIf(iih32.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@iiopth17c", IIf(iih17c.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@iiopth17cab", IIf(iih17c1.Checked, 1, IIf(iih17c2.Checked, 2, 0)))
            cmd.Parameters.AddWithValue("@iiopth17d", IIf(iih17d.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@iiopth17dab", IIf(iih17d1.Checked, 1, IIf(iih17d2.Checked, 2, 0)))
            cmd.Parameters.AddWithValue("@iiopth94c", IIf(iih94c.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@vjmlb", nilai(vb))
            cmd.Parameters.AddWithValue("@vjmlc", nilai(vc))
            cmd.Parameters.AddWithValue("@vjmld", nilai(vd))
            cmd.Parameters.AddWithValue("@vjmle", nilai(ve))
            cmd.Parameters.AddWithValue("@tempatspt", kota.Text)
            ' The statement date is sent as day/month/year text, not as a Date value.
            cmd.Parameters.AddWithValue("@tglspt", tglSPT.Value.ToString("dd/MM/yyyy"))
            ' Stores 1 when the proxy signs, matching getData, where "0" ticks pkp.
            cmd.Parameters.AddWithValue("@optkuasa", IIf(kuasa.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@id_spt", CDbl(V_ID_SPT_OPEN))
            cmd.ExecuteNonQuery()

            ' One "opsiN = ?" per attachment row, N being the row's ref_lamp id.
            cmd.Parameters.Clear()
            sqlStr = ""
            ' Example: rows with ids 1 and 2, the first ticked with 3 sheets, build ", opsi1 = ?,
            ' opsi2 = ?" with values "1,3" and "0," followed by the second row's sheet count.
            For Each row As DataGridViewRow In dgLamp.Rows
                sqlStr &= ", opsi" & row.Cells("id").Value & " = ?"
                cmd.Parameters.AddWithValue("@opsi" & row.Cells("id").Value, IIf(row.Cells("no").Value, "1", "0") & "," & row.Cells("jmlLembar").Value)
            Next
            ' Mid from position 3 drops the leading ", " of the first item. The id parameter is
            ' added last because its placeholder comes last.
            cmd.CommandText = "UPDATE trx_induk_lamp SET " & Mid(sqlStr, 3) & " WHERE id_spt = ?"
            cmd.Parameters.AddWithValue("@id_spt", CDbl(V_ID_SPT_OPEN))
            cmd.ExecuteNonQuery()

            ' The success message also goes through onError, which disables the buttons, so they
            ' are turned back on right after.
            onError("Data berhasil disimpan.", "info")

            btSimpan.Enabled = True
            btCetak.Enabled = True
        Catch ex As Exception
            onError("Failed (save_data). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (save_data). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btCetak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCetak.Click
        ' The report window becomes a sibling MDI child of this form, maximized, and is given the
        ' report name "induk" and the open id.
        Dim oReport As New frmReportContainer
        oReport.MdiParent = Me.MdiParent
        oReport.WindowState = FormWindowState.Maximized
        oReport.Show("induk", V_ID_SPT_OPEN)
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim oComm As New common
        oComm.openHelp("")
    End Sub

    ''' <summary>
    ''' Opens the SSP input of one kind, as frmMain's SSP menu does: "1" PPN (II.G), "2" PPnBM
    ''' (V.F), "3" membangun sendiri (III.C), "4" PKP gagal berproduksi (IV.B). A saved slip's date
    ''' and NTPN reach trx_induk through ssp.updateSSPInduk, so the form is reloaded when the input
    ''' closes.
    ''' </summary>
    Private Sub inputSSP(ByVal jnsSSP As String)
        Dim f As New frmInputSSP
        ' ShowDialog blocks until the SSP input closes, so getData reads the updated row only
        ' afterwards. Any unsaved edits on this form are replaced by the reload.
        f.ShowDialog(jnsSSP)
        getData()
    End Sub

    Private Sub btSSPLKBN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSSPLKBN.Click
        inputSSP("1")
    End Sub

    Private Sub btSSPPPnBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSSPPPnBM.Click
        inputSSP("2")
    End Sub

    Private Sub btSSPKMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSSPKMS.Click
        inputSSP("3")
    End Sub

    Private Sub btSSPGagal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSSPGagal.Click
        inputSSP("4")
    End Sub
End Class

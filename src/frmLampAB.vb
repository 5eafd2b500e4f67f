' Shows and edits one attachment record of the open tax return, keyed by V_ID_SPT_OPEN. Load first
' reads the taxpayer info and the period header into ms1, ms2, msTh and rev, then getData fills
' the boxes from trx_l1111ab and looks up the compensation figures. getData, getPrevKom and the
' compensation lookup all read that header state, so the header must load first. Leave handlers on
' the editable boxes recompute the totals that depend on them. Save sends the edited and derived
' amounts to spt.updateLampAB and then to updateIndukFromAB.
Imports System.Data.OleDb

Public Class frmLampAB

#Region "LIST GLOBAL VARIABEL"
    Dim jnsLamp As String
    Dim jnsTrans As String
    ''' <summary>
    ''' getHeader fills these from heads(0) to heads(5). ms1 and ms2 are the month values given to
    ''' INT_TO_MONTH and msTh is the year. They stay Nothing until a header load succeeds, and the
    ''' later queries and the period string built from ms1 depend on them.
    ''' </summary>
    Dim pmpk, ms1, ms2, msTh, bk1, bk2, rev As String
    ''' <summary>
    ''' Set only after both getInfo and getHeader succeed. Switching to the third tab copies it into
    ''' the Save and Print buttons.
    ''' </summary>
    Dim infoLoaded As Boolean = False

    ''' <summary>
    ''' getData passes these to getDetailPK. The 1B Leave handlers add the typed 1B amounts to them
    ''' to produce 1C11, 1C12 and 1C13, so they read 0 until getData has run.
    ''' </summary>
    Dim ic11, ic12, ic13 As Double
#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

#Region "FUNCTION & SUB"
    ''' <summary>
    ''' Every kind, including "info", disables Save and Print. A caller that reports success must
    ''' therefore re-enable the buttons afterwards, as btSimpan_Click does.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False
        btSimpan.Enabled = False

        Select Case kind
            Case "info" : SHOW_INFO(errMsg)
            Case "warn" : SHOW_WARNING(errMsg)
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: info, then header, then data. If either of the first two
    ''' fails, the method returns before infoLoaded is set, so Save and Print can never be enabled
    ''' for this form instance.
    ''' </summary>
    Private Sub frmLampAB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""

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

        ' The tab is moved away and back so that SelectedIndexChanged fires for index 0 even if
        ' that tab was already selected, which puts the focus on txt1B21.
        TabControl1.SelectedIndex = 1
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        getData()
    End Sub

    ''' <summary>
    ''' On failure both labels show "N/A" and errMsg keeps whatever common.getInfo wrote. An
    ''' exception is logged and returned as False with its message in errMsg.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim oInfo As New common
            Dim infos(0) As String

            If oInfo.getInfo(errMsg, infos) Then
                lbNPWP.Text = FORMAT_NPWP(infos(0))
                lbNmPKP.Text = infos(2)

                Return True
            Else
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message

            INSERT_LOG_TRACE(errMsg)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the six header values in order. With ms1 = 1 and ms2 = 3, the label reads the short
    ''' name of each month joined by " s.d ", then " - " and the year. On failure the labels show
    ''' "N/A".
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim oHead As New common
            Dim heads(0) As String

            If oHead.getHeader(errMsg, heads, id) Then
                ms1 = heads(0)
                ms2 = heads(1)
                msTh = heads(2)
                bk1 = heads(3)
                bk2 = heads(4)
                rev = heads(5)

                lbMsPjk.Text = INT_TO_MONTH(ms1, "short") & " s.d " & INT_TO_MONTH(ms2, "short") & " - " & msTh
                lbRev.Text = rev

                Return True
            Else
                lbMsPjk.Text = "N/A"
                lbRev.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message

            INSERT_LOG_TRACE(errMsg)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the single attachment row for the open return into every box, formatted as rupiah. It
    ''' then resolves the compensation labels, both for the source period typed in the record and
    ''' for the previous month. A missing row reports an error, which also disables Save and Print.
    ''' </summary>
    Private Sub getData()
        Dim oFaktur As faktur
        Dim cmd As OleDbCommand
        Dim sFilter() As String
        Dim dr As OleDbDataReader
        Dim errMsg As String
        Dim nPrevRev As Integer

        Dim sqlstr As String
        sqlstr = ""
        errMsg = ""
        ReDim sFilter(1)
        nPrevRev = 0

        Try
            oFaktur = New faktur
            cmd = New OleDbCommand

            cmd.Connection = V_CONN

            'GET CURRENT
            sqlstr = "SELECT * FROM trx_l1111ab WHERE " & _
                "id_spt = ?"
            cmd.CommandText = sqlstr
            ' OleDb binds the "?" markers by position, not by name, so the order of the
            ' AddWithValue calls must match the order of the markers.
            cmd.Parameters.AddWithValue("@id_spt", CDbl(V_ID_SPT_OPEN))
            dr = cmd.ExecuteReader()

            If dr.HasRows Then
                dr.Read()

                'GET PREVIOUS
                oFaktur.getDetailPK(errMsg, ic11, ic12, ic13, "1,4,6,9", ms1, ms2, msTh, rev)

                txt1A1.Text = FORMAT_RUPIAH(dr("IA"))

                txt1B11.Text = FORMAT_RUPIAH(dr("IB11"))
                txt1B12.Text = FORMAT_RUPIAH(dr("IB12"))
                txt1B13.Text = FORMAT_RUPIAH(dr("IB13"))

                txt1B21.Text = FORMAT_RUPIAH(dr("IB21"))
                txt1B22.Text = FORMAT_RUPIAH(dr("IB22"))
                txt1B23.Text = FORMAT_RUPIAH(dr("IB23"))

                txt1C11.Text = FORMAT_RUPIAH(dr("IC11"))
                txt1C12.Text = FORMAT_RUPIAH(dr("IC12"))
                txt1C13.Text = FORMAT_RUPIAH(dr("IC13"))

                txt1C21.Text = FORMAT_RUPIAH(dr("IC21"))
                txt1C22.Text = FORMAT_RUPIAH(dr("IC22"))
                txt1C23.Text = FORMAT_RUPIAH(dr("IC23"))

                txt1C31.Text = FORMAT_RUPIAH(dr("IC31"))
                txt1C32.Text = FORMAT_RUPIAH(dr("IC32"))
                txt1C33.Text = FORMAT_RUPIAH(dr("IC33"))

                txt1C41.Text = FORMAT_RUPIAH(dr("IC41"))
                txt1C42.Text = FORMAT_RUPIAH(dr("IC42"))
                txt1C43.Text = FORMAT_RUPIAH(dr("IC43"))

                txt2A1.Text = FORMAT_RUPIAH(dr("IIA1"))
                txt2A2.Text = FORMAT_RUPIAH(dr("IIA2"))
                txt2A3.Text = FORMAT_RUPIAH(dr("IIA3"))

                txt2B1.Text = FORMAT_RUPIAH(dr("IIB1"))
                txt2B2.Text = FORMAT_RUPIAH(dr("IIB2"))
                txt2B3.Text = FORMAT_RUPIAH(dr("IIB3"))

                txt2C1.Text = FORMAT_RUPIAH(dr("IIC1"))
                txt2C2.Text = FORMAT_RUPIAH(dr("IIC2"))
                txt2C3.Text = FORMAT_RUPIAH(dr("IIC3"))

                txt2D1.Text = FORMAT_RUPIAH(dr("IID1"))
                txt2D2.Text = FORMAT_RUPIAH(dr("IID2"))
                txt2D3.Text = FORMAT_RUPIAH(dr("IID3"))

                txt3A1.Text = FORMAT_RUPIAH(dr("IIIA1"))
                txt3A2.Text = FORMAT_RUPIAH(dr("IIIA2"))
                txt3A3.Text = FORMAT_RUPIAH(dr("IIIA3"))

                txt3B1.Text = FORMAT_RUPIAH(dr("IIIB1"))
                txt3B2.Text = FORMAT_RUPIAH(dr("IIIB2"))
                txt3B3.Text = FORMAT_RUPIAH(dr("IIIB3"))
                txt3B4.Text = FORMAT_RUPIAH(dr("IIIB4"))
                txt3C.Text = FORMAT_RUPIAH(dr("IIIC"))

                ' Left unformatted because getKompensasiFrom splits this text at "-" into a month
                ' part and a year part.
                txtMsKom.Text = dr("IIIBTGL2")
                ' The reader is closed before getKompensasiFrom runs its own command on the shared
                ' V_CONN, so only one reader is open on it at a time.
                dr.Close()
                ' The current period string is the zero-padded start month, "-", and the year. For
                ' example, ms1 = "3" gives "03-" followed by msTh. getKomRev compares it with the
                ' stored period of a revised return.
                getKompensasiFrom(ms1.PadLeft(2, "0") & "-" & msTh)
            Else
                dr.Close()
                onError("Data Lampiran 1111AB tidak ditemukan !")
            End If

            ' Runs even when no attachment row was found. It applies only to single-month periods,
            ' where the start month equals the end month.
            If ms1 = ms2 Then
                getPrevKom()
            End If
        Catch ex As Exception
            onError("Failed (get_data). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_data). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works out the month before the current period and shows iijmld from the highest revision of
    ''' that month's return whose induk flags match the WHERE clause. If nothing matches, the label
    ''' is blanked.
    ''' </summary>
    Private Sub getPrevKom()
        Try
            Dim oCmd As New OleDbCommand
            Dim oDr As OleDbDataReader
            Dim prevMs1, prevMs2, prevThn, sqlStr As String

            Dim tempMs As Double
            oCmd.Connection = V_CONN

            ' January wraps to month 12 of the previous year. Any other month just subtracts 1
            ' from both bounds: ms1 = ms2 = "5" gives "4" and "4" in the same year.
            If ms1 = "1" Then
                tempMs = Double.Parse(msTh) - 1
                prevThn = tempMs.ToString()

                prevMs1 = "12"
                prevMs2 = "12"
            Else
                prevThn = msTh

                tempMs = Double.Parse(ms1) - 1
                prevMs1 = tempMs.ToString()

                tempMs = Double.Parse(ms2) - 1
                prevMs2 = tempMs.ToString()
            End If

            sqlStr = "SELECT  ind.iijmld FROM trx_l1111ab ab, trx_header_spt hd, trx_induk ind " & _
                "WHERE hd.masa_bln1 = ? AND hd.masa_bln2 = ?" & _
                "  AND hd.masa_thn = ?  AND hd.id = ab.id_spt " & _
                "AND hd.id = ind.id_spt  AND ind.IIOPTH31 = 1 AND ind.IIOPTH32 = 0 AND ind.IIOPTH17C = 0 AND IIOPTH17CAB = 0 " & _
                " AND ind.IIOPTH17D = 0 AND ind.IIOPTH17DAB = 0 AND ind.IIOPTH94C = 0 ORDER BY hd.rev DESC"
            oCmd.CommandText = sqlStr
            oCmd.Parameters.AddWithValue("@masa_bln1", CDbl(prevMs1))
            oCmd.Parameters.AddWithValue("@masa_bln2", CDbl(prevMs2))
            oCmd.Parameters.AddWithValue("@masa_thn", CDbl(prevThn))

            oDr = oCmd.ExecuteReader
            ' Only the first row is read. Because of ORDER BY hd.rev DESC, that is the latest
            ' matching revision.
            If oDr.HasRows Then
                oDr.Read()

                lbKomSblm.Text = "Rp. " & FORMAT_RUPIAH(oDr(0))
            Else
                lbKomSblm.Text = "   "
            End If
            oDr.Close()
        Catch ex As Exception
            onError("Failed (get_kom_prev). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_kom_prev). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A source period of just "-", or one with an empty month or year part, clears the label
    ''' instead of querying. Otherwise the parts are zero-padded, so "7" becomes "07", before they
    ''' are passed on.
    ''' </summary>
    Private Sub getKompensasiFrom(ByVal currMsPjk As String)
        If txtMsKom.Text.Trim() = "-" Then
            lbKomRev.Text = "   "
            Exit Sub
        End If

        Dim arrImp() As String

        arrImp = Split(txtMsKom.Text.Trim(), "-")
        If arrImp(0).Trim() = "" Or arrImp(1).Trim() = "" Then
            lbKomRev.Text = "   "
            Exit Sub
        End If

        getKomRev(arrImp(0).PadLeft(2, "0"), arrImp(1).PadLeft(4, "0"), currMsPjk)
    End Sub

    ''' <summary>
    ''' The old month is bound to both masa_bln1 and masa_bln2, so only single-month returns for
    ''' that month and year match. Only revisions above 0 flagged iiopth31 = 2 are considered,
    ''' latest first.
    ''' </summary>
    Private Sub getKomRev(ByVal old_msPjk As String, ByVal old_thPjk As String, ByVal currMsPjk As String)
        Try
            Dim oCmd As New OleDbCommand
            Dim oDr As OleDbDataReader
            Dim sqlStr As String

            oCmd.Connection = V_CONN
            sqlStr = "SELECT ind.iijmld, ind.iijmlf, ind.iihmspjk FROM trx_l1111ab ab, trx_header_spt hd, trx_induk ind " & _
                "WHERE hd.masa_bln1 = ? AND hd.masa_bln2 = ?" & _
                "  AND hd.masa_thn = ?  AND hd.id = ab.id_spt " & _
                "AND hd.id = ind.id_spt  AND ind.iiopth31 = 2 AND hd.rev > 0 ORDER BY hd.rev DESC"
            oCmd.CommandText = sqlStr
            oCmd.Parameters.AddWithValue("@masa_bln1", CDbl(old_msPjk))
            oCmd.Parameters.AddWithValue("@masa_bln2", CDbl(old_msPjk))
            oCmd.Parameters.AddWithValue("@masa_thn", CDbl(old_thPjk))

            oDr = oCmd.ExecuteReader

            ' Cleared before reading so that an earlier value never stays on screen when no row
            ' qualifies.
            lbKomRev.Text = "   "
            If oDr.HasRows Then
                oDr.Read()

                ' The amount is shown only if that revision's stored period equals the current
                ' period string. It shows iijmlf, or iijmld when iijmlf is empty.
                If oDr(2) = currMsPjk Then
                    lbKomRev.Text = "Rp. " & FORMAT_RUPIAH(IIf(oDr(1) = "", oDr(0), oDr(1)))
                End If
            End If
            oDr.Close()
        Catch ex As Exception
            onError("Failed (get_kom_rev). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_kom_rev). Message : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Strips the display formatting on entry, so the Leave handler's Double.Parse works on the
    ''' same plain text that hitung3B4 and btSimpan produce with PENGHILANG_TITIK.
    ''' </summary>
    Private Sub txt1B21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B21.Enter
        txt1B21.Text = PENGHILANG_TITIK(txt1B21.Text)
        txt1B21.SelectAll()
    End Sub

    Private Sub txt1B21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1B21.KeyPress
        NUMBER_ONLY(e)
        ' Enter moves on through 1B21, 1B22 and 1B23, then to the third tab.
        If e.KeyChar = Chr(13) Then
            txt1B22.Focus()
            txt1B22.SelectAll()
        End If
    End Sub

    Private Sub txt1B21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B21.Leave
        Try
            If txt1B21.Text.Trim() = "" Then txt1B21.Text = "0"

            ' 1B22 is recalculated as 1B21 times V_TARIF_PPN / 100, which overwrites any amount
            ' typed there. With 1,000,000 and a tariff of 10, 1B22 becomes 100,000, and 1C12
            ' becomes ic12 + 100,000.
            txt1B22.Text = (Double.Parse(txt1B21.Text) * V_TARIF_PPN / 100)
            txt1C11.Text = FORMAT_RUPIAH(ic11 + Double.Parse(txt1B21.Text))
            txt1C12.Text = FORMAT_RUPIAH(ic12 + Double.Parse(txt1B22.Text))

            ' Formatting comes last because the lines above need both boxes as unformatted numbers
            ' for Double.Parse.
            txt1B21.Text = FORMAT_RUPIAH(txt1B21.Text)
            txt1B22.Text = FORMAT_RUPIAH(txt1B22.Text)
        Catch ex As Exception
            onError("txtB21 failed. Message : " & ex.Message)
            INSERT_LOG_TRACE("txtB21 failed. Message : " & ex.Message)
        End Try
    End Sub

    Private Sub txt1B22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B22.Enter
        txt1B22.Text = PENGHILANG_TITIK(txt1B22.Text)
        txt1B22.SelectAll()
    End Sub

    Private Sub txt1B22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1B22.KeyPress
        NUMBER_ONLY(e)
        If e.KeyChar = Chr(13) Then
            txt1B23.Focus()
            txt1B23.SelectAll()
        End If
    End Sub

    Private Sub txt1B22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B22.Leave
        Try
            ' An empty box counts as 0. A manual 1B22 changes only 1C12, and 1B21 is left as it
            ' is.
            If txt1B22.Text.Trim() = "" Then txt1B22.Text = "0"

            txt1C12.Text = FORMAT_RUPIAH(ic12 + Double.Parse(txt1B22.Text))

            txt1B22.Text = FORMAT_RUPIAH(txt1B22.Text)
        Catch ex As Exception
            onError("txt1B22 failed. Message : " & ex.Message)
            INSERT_LOG_TRACE("txt1B22 failed. Message : " & ex.Message)
        End Try
    End Sub

    Private Sub txt1B23_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B23.Enter
        txt1B23.Text = PENGHILANG_TITIK(txt1B23.Text)
        txt1B23.SelectAll()
    End Sub

    Private Sub txt1B23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1B23.KeyPress
        NUMBER_ONLY(e)
        If e.KeyChar = Chr(13) Then
            ' Selecting tab index 2 raises SelectedIndexChanged, which focuses 3B1 and enables
            ' Save and Print.
            TabControl1.SelectedIndex = 2
        End If
    End Sub

    Private Sub txt1B23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B23.Leave
        Try
            If txt1B23.Text.Trim() = "" Then txt1B23.Text = "0"

            txt1C13.Text = FORMAT_RUPIAH(ic13 + Double.Parse(txt1B23.Text))

            txt1B23.Text = FORMAT_RUPIAH(txt1B23.Text)
        Catch ex As Exception
            onError("txt1B23 failed. Message : " & ex.Message)
            INSERT_LOG_TRACE("txt1B23 failed. Message : " & ex.Message)
        End Try
    End Sub

    Private Sub txt1B21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B21.Click
        txt1B21.SelectAll()
    End Sub

    Private Sub txt1B22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B22.Click
        txt1B22.SelectAll()
    End Sub

    Private Sub txt1B23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt1B23.Click
        txt1B23.SelectAll()
    End Sub

    Private Sub txt3B1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B1.Click
        txt3B1.SelectAll()
    End Sub

    Private Sub txt3B1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B1.Enter
        txt3B1.Text = PENGHILANG_TITIK(txt3B1.Text)
    End Sub

    Private Sub txt3B1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt3B1.KeyPress
        NUMBER_ONLY(e, True)
        If e.KeyChar = Chr(13) Then
            txtMsKom.Focus()
            txtMsKom.SelectAll()
        End If
    End Sub

    Private Sub txt3B1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B1.Leave
        ' The box is formatted first, and then the totals are recomputed. hitung3B4 strips the
        ' formatting again before parsing.
        txt3B1.Text = FORMAT_RUPIAH(txt3B1.Text)
        hitung3B4()
    End Sub

    Private Sub txtMsKom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsKom.Click
        txtMsKom.SelectAll()
    End Sub

    Private Sub txtMsKom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsKom.Enter
        txtMsKom.SelectAll()
    End Sub

    Private Sub txtMsKom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMsKom.KeyPress
        NUMBER_ONLY(e)
        If e.KeyChar = Chr(13) Then
            txt3B2.Focus()
            txt3B2.SelectAll()
        End If
    End Sub

    Private Sub txt3B2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B2.Click
        txt3B2.SelectAll()
    End Sub

    Private Sub txt3B2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B2.Enter
        txt3B2.Text = PENGHILANG_TITIK(txt3B2.Text)
    End Sub

    Private Sub txt3B2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt3B2.KeyPress
        NUMBER_ONLY(e, True)
        If e.KeyChar = Chr(13) Then
            txt3B3.Focus()
            txt3B3.SelectAll()
        End If
    End Sub

    Private Sub txt3B2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B2.Leave
        txt3B2.Text = FORMAT_RUPIAH(txt3B2.Text)
        hitung3B4()
    End Sub

    Private Sub txt3B3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B3.Click
        txt3B3.SelectAll()
    End Sub

    Private Sub txt3B3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B3.Enter
        txt3B3.Text = PENGHILANG_TITIK(txt3B3.Text)
    End Sub

    Private Sub txt3B3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt3B3.KeyPress
        NUMBER_ONLY(e, True)
        If e.KeyChar = Chr(13) Then
            btSimpan.Focus()
        End If
    End Sub

    Private Sub txt3B3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt3B3.Leave
        txt3B3.Text = FORMAT_RUPIAH(txt3B3.Text)
        hitung3B4()
    End Sub

    ''' <summary>
    ''' 3B4 is 3B1 + 3B2 + 3B3, and 3C is 3A2 + 3B4. For example, 100 + 200 + 0 gives 300, and with
    ''' 3A2 = 500, 3C is 800. 3C is computed while 3B4 still holds plain digits, and both boxes are
    ''' formatted only afterwards.
    ''' </summary>
    Private Sub hitung3B4()
        txt3B4.Text = Double.Parse(PENGHILANG_TITIK(txt3B1.Text)) + _
                        Double.Parse(PENGHILANG_TITIK(txt3B2.Text)) + _
                        Double.Parse(PENGHILANG_TITIK(txt3B3.Text))

        txt3C.Text = Double.Parse(PENGHILANG_TITIK(txt3A2.Text)) + _
            Double.Parse(txt3B4.Text)

        txt3B4.Text = FORMAT_RUPIAH(txt3B4.Text)
        txt3C.Text = FORMAT_RUPIAH(txt3C.Text)
    End Sub

    ''' <summary>
    ''' Positions 0 to 11 carry the plain amounts in the order 1B, 1C, 3B1, source period, 3B2, 3B3,
    ''' 3B4, 3C. The source period is taken from txtMsKom as typed, unstripped.
    ''' </summary>
    Private Sub btSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSimpan.Click
        Try
            Dim oSPT As New spt
            Dim errMsg As String = ""
            Dim values(12) As String

            values(0) = PENGHILANG_TITIK(txt1B21.Text)
            values(1) = PENGHILANG_TITIK(txt1B22.Text)
            values(2) = PENGHILANG_TITIK(txt1B23.Text)
            values(3) = PENGHILANG_TITIK(txt1C11.Text)
            values(4) = PENGHILANG_TITIK(txt1C12.Text)
            values(5) = PENGHILANG_TITIK(txt1C13.Text)
            values(6) = PENGHILANG_TITIK(txt3B1.Text)
            values(7) = txtMsKom.Text
            values(8) = PENGHILANG_TITIK(txt3B2.Text)
            values(9) = PENGHILANG_TITIK(txt3B3.Text)
            values(10) = PENGHILANG_TITIK(txt3B4.Text)
            values(11) = PENGHILANG_TITIK(txt3C.Text)

            If Not oSPT.updateLampAB(errMsg, values, V_ID_SPT_OPEN) Then
                onError(errMsg)
                Exit Sub
            End If

            ' Runs only after the attachment update succeeds. It passes the header revision and
            ' the displayed 1C and 3C amounts.
            If Not oSPT.updateIndukFromAB(errMsg, V_ID_SPT_OPEN, rev, txt1C11.Text, txt1C12.Text, 0, txt3C.Text, txt1C13.Text) Then
                onError(errMsg)
                Exit Sub
            End If

            onError("Data berhasil disimpan.", "info")

            ' onError, even for the info message, has just disabled both buttons, so they are
            ' turned back on here.
            btSimpan.Enabled = True
            btCetak.Enabled = True
        Catch ex As Exception
            onError("Failed (save_data). Message : " & ex.Message)

            INSERT_LOG_TRACE("Failed (save_data). Message : " & ex.Message)
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                ' Tab 0 focuses the first editable 1B box. Index 1 has no case, so selecting it
                ' changes neither focus nor buttons.
                txt1B21.Focus()
                txt1B21.SelectAll()
            Case 2
                txt3B1.Focus()
                txt3B1.SelectAll()
                ' Save and Print are enabled only here and after a successful save, so the user
                ' must open the third tab before saving; never when the taxpayer info or header
                ' failed to load.
                btSimpan.Enabled = infoLoaded
                btCetak.Enabled = infoLoaded
        End Select
    End Sub

    Private Sub txtMsKom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsKom.Leave
        ' Re-runs the revision lookup after the user edits the source period, using the same
        ' current period string as getData.
        getKompensasiFrom(ms1.PadLeft(2, "0") & "-" & msTh)
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim oComm As New common
        oComm.openHelp()
    End Sub

    Private Sub btCetak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCetak.Click
        Dim oReport As New frmReportContainer
        oReport.MdiParent = My.Forms.frmMain
        oReport.WindowState = FormWindowState.Maximized
        ' Opens the "lamp_ab" report for the open return as a maximised child of the main MDI
        ' form.
        oReport.Show("lamp_ab", V_ID_SPT_OPEN)
    End Sub
#End Region

End Class

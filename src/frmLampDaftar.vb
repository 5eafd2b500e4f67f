''' <summary>
''' Shows one of five tax attachment lists (codes A1, A2, B1, B2, B3) as a paged table read from
''' trx_bukti_potong. The caller must use Show(param) so that jnsLamp and jnsTrans are set before
''' Load runs. Load then rebuilds the dg columns for that code, fills the taxpayer labels, and reads
''' the period and revision through getHeader into ms1, ms2, msTh and rev. getFaktur uses those
''' fields to query the database, and every paging button and refresh runs it again. getFaktur
''' totals all matching rows, then hands the whole result to a per-code showX routine, which renders
''' only the rows of the current page.
''' </summary>
Public Class frmLampDaftar

#Region "Property Level Variables"

    ''' <summary>
    ''' Attachment code taken from Show. ubahTampilan, getFaktur and the print button all branch on
    ''' it, so it must be set before the form loads.
    ''' </summary>
    Private jnsLamp As String
    ''' <summary>
    ''' Stored as a String although Show assigns an integer. getFaktur passes it as the first
    ''' positional query parameter, which is matched against id_trans.
    ''' </summary>
    Private jnsTrans As String
    Private pmpk As String
    ''' <summary>
    ''' ms1, ms2, msTh and rev are filled only by a successful getHeader call. They become the 2nd
    ''' to 5th query parameters in getFaktur, so getFaktur gives correct results only after
    ''' getHeader has succeeded.
    ''' </summary>
    Private ms1 As String
    Private ms2 As String
    Private msTh As String
    Private bk1 As String
    Private bk2 As String
    Private rev As String

    '===================================
    '   RECORD NAVIGATION
    Private totalHalaman As Integer
    ''' <summary>
    ''' Zero-based half-open row range [startRecord, endRecord) of the current page. The showX
    ''' routines recompute it on every call from txtHalaman and txtMaxRec.
    ''' </summary>
    Private startRecord As Integer
    Private endRecord As Integer

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Shadows Form.Show so the attachment code arrives before MyBase.Show raises Load. A code
    ''' outside the five cases leaves jnsTrans and pmpk unset and matches no case in ubahTampilan.
    ''' </summary>
    Public Overloads Sub Show(ByVal param As String)
        jnsLamp = param

        Select Case jnsLamp
            Case "A1"
                jnsTrans = 4
                pmpk = "PK"
            Case "A2"
                jnsTrans = 5
                pmpk = "PK"
            Case "B1"
                jnsTrans = 1
                pmpk = "PM"
            Case "B2"
                jnsTrans = 2
                pmpk = "PM"
            Case "B3"
                jnsTrans = 3
                pmpk = "PM"
        End Select
        ' Must come last, because Load reads jnsLamp and getFaktur reads jnsTrans.
        MyBase.Show()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Reports a failure and disables printing. getFaktur and the showX routines re-enable btCetak
    ''' at their start, so printing comes back only after a reload that does not fail. Any kind
    ''' other than "info" or "warn" is shown as an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False

        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order of steps matters: the layout depends on jnsLamp, and getFaktur depends on the
    ''' period fields that getHeader sets. If either lookup fails, the method returns early, leaving
    ''' the grid empty and printing disabled.
    ''' </summary>
    Private Sub frmLampDaftar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ubahTampilan()
        Dim errMsg As String = ""

        If Not getInfo(errMsg) Then
            onError(errMsg)
            Exit Sub
        End If

        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then
            onError(errMsg)
            Exit Sub
        End If

        ' Reached only after both lookups succeeded, so ms1, ms2, msTh and rev hold the open
        ' record's values.
        getFaktur()
    End Sub

    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        getFaktur()
    End Sub

    ''' <summary>
    ''' Fills the NPWP and name labels from cm.getInfo. On a false result, the labels show "N/A" and
    ''' errMsg carries whatever cm.getInfo set. An exception is logged and also turned into a false
    ''' result.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim cm As New common
            Dim arrValue(0) As String

            If cm.getInfo(errMsg, arrValue) Then
                lbNPWP.Text = FORMAT_NPWP(arrValue(0))
                ' Reads index 2, so the array returned through arrValue must hold at least three
                ' entries after the call.
                lbNmPKP.Text = arrValue(2)

                Return True
            Else
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the period and revision of the record given by id, here V_ID_SPT_OPEN. The returned
    ''' array is read by position, indices 0 through 5, in this order: start month, end month, year,
    ''' bk1, bk2, revision.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim cm As New common
            Dim arrValue(0) As String

            If cm.getHeader(errMsg, arrValue, id) Then
                ms1 = arrValue(0)
                ms2 = arrValue(1)
                msTh = arrValue(2)
                bk1 = arrValue(3)
                bk2 = arrValue(4)
                rev = arrValue(5)

                ' Builds the label as start month and end month in short form, joined by " s.d ",
                ' then " - " and the year.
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
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the title, the column set and the form width for the current code. The column order
    ''' added here must match the arrData positions that the matching showX routine fills, because
    ''' rows are added as plain arrays.
    ''' </summary>
    Private Sub ubahTampilan()
        ' Runs before the Select, so even an unknown code gets a title, with that code inside it.
        Me.Text = "Formulir 1111 " & jnsLamp & " SPT Pajak Pertambahan Nilai"

        Select Case jnsLamp
            Case "A1"
                lbJudul.Text = "DAFTAR EKSPOR BPK BERWUJUD, BKP TIDAK BERWUJUD, DAN/ATAU JKP"
                lbForm.Text = "FORMULIR 1111 A1"

                ' A1 has only one total, so the first two total panels and boxes are hidden, and
                ' txtJum3 is relabelled to carry the DPP sum.
                pn1.Visible = False
                txtJum1.Visible = False
                pn2.Visible = False
                txtJum2.Visible = False

                lbJum3.Text = "DPP"

                ' Clearing first means the designer's columns, or any earlier layout, never mix
                ' with the new ones. Widths are then set by index, which equals the order of Add.
                dg.Columns.Clear()

                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Pembeli BKP/Penerima Manfaat BKP Tidak Berwujud/Penerima JKP")
                dg.Columns(1).Width = 220
                dg.Columns.Add("noDok", "Nomor Dokumen")
                dg.Columns(2).Width = 180
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(3).Width = 80
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(4).Width = 100
                ' Money columns are right-aligned so the formatted amounts line up.
                dg.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Keterangan")
                dg.Columns(5).Width = 80

                Me.Width = 723
            Case "A2"
                lbJudul.Text = "DAFTAR PAJAK KELUARAN ATAS PENYERAHAN DALAM NEGERI DENGAN FAKTUR PAJAK"
                lbForm.Text = "FORMULIR 1111 A2"

                dg.Columns.Clear()

                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Pembeli BKP/Penerima JKP")
                dg.Columns(1).Width = 140
                dg.Columns.Add("tin", "NPWP/Nomor Paspor")
                dg.Columns(2).Width = 130
                dg.Columns.Add("noDok", "Kode dan Nomor Seri")
                dg.Columns(3).Width = 140
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(4).Width = 80
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(5).Width = 120
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(7).Width = 100
                dg.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Kode dan No Seri FP Yang Diganti/Diretur/Dibatalkan")
                dg.Columns(8).Width = 80

                Me.Width = 914
            Case "B1"
                ' B1's title is split over two lines with vbCrLf, so the label is moved up to make
                ' room.
                lbJudul.Top = 4
                lbJudul.Text = "DAFTAR PAJAK MASUKAN YANG DAPAT DIKREDITKAN ATAS IMPORT BKP DAN PEMANFAATAN BKP" & vbCrLf & "TIDAK BERWUJUD/JKP DARI LUAR DAERAH PABEAN"
                lbForm.Text = "FORMULIR 1111 B1"

                dg.Columns.Clear()

                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Penjual BKP/BKP Tidak Berwujud/Pemberi JKP/Bank Devisa/Dit.Jen Bea dan Cukai")
                dg.Columns(1).Width = 220
                dg.Columns.Add("noDok", "Nomor Dokumen")
                dg.Columns(2).Width = 140
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(3).Width = 80
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(4).Width = 120
                dg.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(5).Width = 100
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Keterangan")
                dg.Columns(7).Width = 80

                Me.Width = 864
            Case "B2"
                lbJudul.Text = "DAFTAR PAJAK MASUKAN ATAS PEROLEHAN BKP/JKP DALAM NEGERI YANG DAPAT DIKREDITKAN"
                lbForm.Text = "FORMULIR 1111 B2"

                dg.Columns.Clear()

                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Penjual BKP/BKP Tidak Berwujud/Pemberi JKP")
                dg.Columns(1).Width = 140
                dg.Columns.Add("tin", "NPWP")
                dg.Columns(2).Width = 130
                dg.Columns.Add("noDok", "Kode dan Nomor Seri")
                dg.Columns(3).Width = 140
                dg.Columns.Add("tglDok", "Tanggal")
                dg.Columns(4).Width = 80
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(5).Width = 120
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(7).Width = 100
                dg.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Kode dan No Seri FP Yang Diganti/Diretur/Dibatalkan")
                dg.Columns(8).Width = 80

                Me.Width = 914
            Case "B3"
                lbJudul.Text = "DAFTAR PAJAK MASUKAN YANG TIDAK DIKREDITKAN ATAU MENDAPAT FASILITAS"
                lbForm.Text = "FORMULIR 1111 B3"

                dg.Columns.Clear()

                dg.Columns.Add("no", "No.")
                dg.Columns(0).Width = 40
                dg.Columns.Add("nama", "Nama Penjual BKP/BKP Tidak Berwujud/Pemberi JKP")
                dg.Columns(1).Width = 140
                dg.Columns.Add("tin", "NPWP")
                dg.Columns(2).Width = 130
                dg.Columns.Add("noDok", "Nomor Dokumen")
                dg.Columns(3).Width = 140
                dg.Columns.Add("tglDok", "Tanggal Dok.")
                dg.Columns(4).Width = 80
                dg.Columns.Add("dpp", "DPP (Rupiah)")
                dg.Columns(5).Width = 120
                dg.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppn", "PPN (Rupiah)")
                dg.Columns(6).Width = 100
                dg.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ppnbm", "PPnBM (Rupiah)")
                dg.Columns(7).Width = 100
                dg.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dg.Columns.Add("ket", "Kode dan No Seri FP Yang Diganti/Diretur/Dibatalkan")
                dg.Columns(8).Width = 80

                Me.Width = 914
        End Select
    End Sub

    ''' <summary>
    ''' Runs two queries on one adapter with the same five positional parameters. The first gives
    ''' the period totals, the second gives the detail rows. Both filter on fg_posting = 1 and
    ''' fg_aktif = 0, so the totals always cover every matching row, not only the visible page.
    ''' </summary>
    Private Sub getFaktur()
        Dim adapter As OleDb.OleDbDataAdapter
        Dim sSQL As String = ""
        Dim dpp, ppn, ppnbm As String

        Dim arrValue(1) As String

        Dim i As Integer = 0

        Try
            ' Re-enabled here so that a successful refresh clears the disabled state left by an
            ' earlier onError.
            btCetak.Enabled = True

            sSQL = "SELECT SUM(tr.dpp), SUM(tr.ppn), SUM(tr.ppnbm) " & _
                   "FROM trx_bukti_potong tr " & _
                   "WHERE id_trans = ?" & _
                   " AND tr.masa_bln1 = ?" & _
                   " AND tr.masa_bln2 = ?" & _
                   " AND tr.masa_thn = ?" & _
                   " AND tr.rev = ?" & _
                   " AND fg_posting = 1 AND fg_aktif = 0"

            adapter = New OleDb.OleDbDataAdapter(sSQL, V_CONN)
            ' OleDb binds "?" placeholders by position, not by name. The order added here must
            ' follow the WHERE clause: id_trans, masa_bln1, masa_bln2, masa_thn, rev.
            With adapter.SelectCommand.Parameters
                .AddWithValue("?", jnsTrans)
                .AddWithValue("?", ms1)
                .AddWithValue("?", ms2)
                .AddWithValue("?", msTh)
                .AddWithValue("?", rev)
            End With
            Dim dt As New DataTable
            adapter.Fill(dt)
            ' An aggregate query without GROUP BY returns one row even when nothing matches, so
            ' Rows(0) exists. In that case the SUMs are DBNull and are replaced with 0.
            dpp = IIf(IsDBNull(dt.Rows(0)(0)) = True, 0, dt.Rows(0)(0))
            ppn = IIf(IsDBNull(dt.Rows(0)(1)) = True, 0, dt.Rows(0)(1))
            ppnbm = IIf(IsDBNull(dt.Rows(0)(2)) = True, 0, dt.Rows(0)(2))

            sSQL = "SELECT tr.id, tr.nama, tr.npwp, tr.no_dok, tr.tgl_dok, " & _
                   "tr.dpp, tr.ppn, tr.ppnbm, tr.ket, tr.npwp_or_tin, " & _
                   "tr.id_trans, tr.tgl_dok2 " & _
                   "FROM trx_bukti_potong tr " & _
                   "WHERE id_trans = ?" & _
                   " AND tr.masa_bln1 = ?" & _
                   " AND tr.masa_bln2 = ?" & _
                   " AND tr.masa_thn = ?" & _
                   " AND tr.rev = ?" & _
                   " AND fg_posting = 1 AND fg_aktif = 0 " & _
                   "ORDER BY tr.tgl_dok, tr.date_created"
            ' Only the text changes; the five parameters added above stay attached and bind to the
            ' same placeholders in the same order.
            adapter.SelectCommand.CommandText = sSQL
            Dim ds As New DataTable
            adapter.Fill(ds)
            ' Ceiling of rows divided by page size. For example, 23 rows with a page size of 10
            ' gives Int(2.3) = 2, plus 1 for the remainder of 3, so 3 pages. No rows gives 0
            ' pages.
            totalHalaman = Int(ds.Rows.Count / txtMaxRec.Text) + IIf(ds.Rows.Count Mod txtMaxRec.Text > 0, 1, 0)

            ' Each branch renders the page first and then writes the totals. A failure inside a
            ' showX routine is caught there, so the totals are still filled in.
            Select Case jnsLamp
                Case "A1"
                    showA1(ds)
                    ' A1 only shows the DPP sum, in the box that ubahTampilan relabelled; the PPN
                    ' and PPnBM sums are not displayed.
                    txtJum3.Text = FORMAT_RUPIAH(dpp)
                Case "A2"
                    showA2(ds)
                    txtJum1.Text = FORMAT_RUPIAH(dpp)
                    txtJum2.Text = FORMAT_RUPIAH(ppn)
                    txtJum3.Text = FORMAT_RUPIAH(ppnbm)
                Case "B1"
                    showB1(ds)
                    txtJum1.Text = FORMAT_RUPIAH(dpp)
                    txtJum2.Text = FORMAT_RUPIAH(ppn)
                    txtJum3.Text = FORMAT_RUPIAH(ppnbm)
                Case "B2"
                    showB2(ds)
                    txtJum1.Text = FORMAT_RUPIAH(dpp)
                    txtJum2.Text = FORMAT_RUPIAH(ppn)
                    txtJum3.Text = FORMAT_RUPIAH(ppnbm)
                Case "B3"
                    showB3(ds)
                    txtJum1.Text = FORMAT_RUPIAH(dpp)
                    txtJum2.Text = FORMAT_RUPIAH(ppn)
                    txtJum3.Text = FORMAT_RUPIAH(ppnbm)
            End Select

        Catch ex As Exception
            onError("Failed (get_faktur). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Renders one page of the A1 list. A page number p with page size n covers rows (p-1)*n up to
    ''' p*n-1, clipped to the row count.
    ''' </summary>
    Private Sub showA1(ByVal dt As DataTable)
        Dim i As Integer = 0
        Dim arrData(), tgl() As String
        Dim j As Integer

        Try
            btCetak.Enabled = True
            dg.Rows.Clear()

            If dt.Rows.Count > 0 Then
                ' txtHalaman and txtMaxRec are converted implicitly from text. Page 3 of size 10
                ' starts at row 20.
                startRecord = (txtHalaman.Text - 1) * txtMaxRec.Text
                endRecord = startRecord + txtMaxRec.Text
                ' Clips the last page. With 23 rows, page 3 ends at 23 instead of 30, so it shows
                ' rows 20 to 22.
                If endRecord > dt.Rows.Count Then endRecord = dt.Rows.Count

                Dim dr As DataRow
                ' The counter starts at the page offset and is incremented before use, so
                ' numbering continues across pages: rows 20 to 22 are numbered 21, 22 and 23.
                i = startRecord
                For j = startRecord To endRecord - 1
                    i = i + 1
                    dr = dt.Rows(j)

                    ReDim arrData(6)
                    arrData(0) = i
                    arrData(1) = dr("nama")
                    arrData(2) = dr("no_dok")

                    ' Keeps only the text before the first space of the date's string form,
                    ' dropping any time part, then swaps slashes for dashes.
                    tgl = Split(dr("tgl_dok").ToString, " ")
                    arrData(3) = Replace(tgl(0), "/", "-")
                    arrData(4) = FORMAT_RUPIAH(dr("dpp"))
                    arrData(5) = dr("ket")

                    dg.Rows.Add(arrData)
                    dr = Nothing
                Next
            End If
        Catch ex As Exception
            onError("Failed (get_faktur_a1). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur_a1). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same paging as showA1, with an extra identity column and three amount columns in the A2
    ''' column order.
    ''' </summary>
    Private Sub showA2(ByVal dt As DataTable)
        Dim i As Integer = 0
        Dim arrData(), tgl() As String
        Dim j As Integer

        Try
            btCetak.Enabled = True
            dg.Rows.Clear()

            If dt.Rows.Count > 0 Then
                startRecord = (txtHalaman.Text - 1) * txtMaxRec.Text
                endRecord = startRecord + txtMaxRec.Text
                If endRecord > dt.Rows.Count Then endRecord = dt.Rows.Count

                Dim dr As DataRow
                i = startRecord
                For j = startRecord To endRecord - 1
                    i = i + 1
                    dr = dt.Rows(j)

                    ReDim arrData(9)
                    arrData(0) = i
                    arrData(1) = dr("nama")
                    ' When npwp_or_tin is "0", the value is passed through FORMAT_NPWP; otherwise
                    ' it is shown exactly as stored.
                    arrData(2) = IIf(dr("npwp_or_tin") = "0", FORMAT_NPWP(dr("npwp")), dr("npwp"))
                    arrData(3) = dr("no_dok")

                    tgl = Split(dr("tgl_dok").ToString, " ")
                    arrData(4) = Replace(tgl(0), "/", "-")
                    arrData(5) = FORMAT_RUPIAH(dr("dpp"))
                    arrData(6) = FORMAT_RUPIAH(dr("ppn"))
                    arrData(7) = FORMAT_RUPIAH(dr("ppnbm"))
                    arrData(8) = dr("ket")

                    dg.Rows.Add(arrData)
                    dr = Nothing
                Next
            End If
        Catch ex As Exception
            onError("Failed (get_faktur_a2). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur_a2). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' B1 layout: no identity column, three amounts, and a plain remark in the last column.
    ''' </summary>
    Private Sub showB1(ByVal dt As DataTable)
        Dim i As Integer = 0
        Dim arrData(), tgl() As String
        Dim j As Integer

        Try
            btCetak.Enabled = True
            dg.Rows.Clear()

            If dt.Rows.Count > 0 Then
                startRecord = (txtHalaman.Text - 1) * txtMaxRec.Text
                endRecord = startRecord + txtMaxRec.Text
                If endRecord > dt.Rows.Count Then endRecord = dt.Rows.Count

                Dim dr As DataRow
                i = startRecord
                For j = startRecord To endRecord - 1
                    i = i + 1
                    dr = dt.Rows(j)

                    ReDim arrData(8)
                    arrData(0) = i
                    arrData(1) = dr("nama")
                    arrData(2) = dr("no_dok")

                    tgl = Split(dr("tgl_dok").ToString, " ")
                    arrData(3) = Replace(tgl(0), "/", "-")
                    arrData(4) = FORMAT_RUPIAH(dr("dpp"))
                    arrData(5) = FORMAT_RUPIAH(dr("ppn"))
                    arrData(6) = FORMAT_RUPIAH(dr("ppnbm"))
                    arrData(7) = dr("ket")

                    dg.Rows.Add(arrData)
                    dr = Nothing
                Next
            End If
        Catch ex As Exception
            onError("Failed (get_faktur_b1). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur_b1). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' B2 layout: like A2, but the identity column always goes through FORMAT_NPWP, with no
    ''' npwp_or_tin check.
    ''' </summary>
    Private Sub showB2(ByVal dt As DataTable)
        Dim i As Integer = 0
        Dim arrData(), tgl() As String
        Dim j As Integer

        Try
            btCetak.Enabled = True
            dg.Rows.Clear()

            If dt.Rows.Count > 0 Then
                startRecord = (txtHalaman.Text - 1) * txtMaxRec.Text
                endRecord = startRecord + txtMaxRec.Text
                If endRecord > dt.Rows.Count Then endRecord = dt.Rows.Count

                Dim dr As DataRow
                i = startRecord
                For j = startRecord To endRecord - 1
                    i = i + 1
                    dr = dt.Rows(j)

                    ReDim arrData(9)
                    arrData(0) = i
                    arrData(1) = dr("nama")
                    arrData(2) = FORMAT_NPWP(dr("npwp"))
                    arrData(3) = dr("no_dok")

                    tgl = Split(dr("tgl_dok").ToString, " ")
                    arrData(4) = Replace(tgl(0), "/", "-")
                    arrData(5) = FORMAT_RUPIAH(dr("dpp"))
                    arrData(6) = FORMAT_RUPIAH(dr("ppn"))
                    arrData(7) = FORMAT_RUPIAH(dr("ppnbm"))
                    arrData(8) = dr("ket")

                    dg.Rows.Add(arrData)
                    dr = Nothing
                Next
            End If
        Catch ex As Exception
            onError("Failed (get_faktur_b2). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur_b2). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' B3 fills the same positions as B2; only the column headers set in ubahTampilan differ.
    ''' </summary>
    Private Sub showB3(ByVal dt As DataTable)
        Dim i As Integer = 0
        Dim arrData(), tgl() As String
        Dim j As Integer

        Try
            btCetak.Enabled = True
            dg.Rows.Clear()

            If dt.Rows.Count > 0 Then
                startRecord = (txtHalaman.Text - 1) * txtMaxRec.Text
                endRecord = startRecord + txtMaxRec.Text
                If endRecord > dt.Rows.Count Then endRecord = dt.Rows.Count

                Dim dr As DataRow
                i = startRecord
                For j = startRecord To endRecord - 1
                    i = i + 1
                    dr = dt.Rows(j)

                    ReDim arrData(9)
                    arrData(0) = i
                    arrData(1) = dr("nama")
                    arrData(2) = FORMAT_NPWP(dr("npwp"))
                    arrData(3) = dr("no_dok")

                    tgl = Split(dr("tgl_dok").ToString, " ")
                    arrData(4) = Replace(tgl(0), "/", "-")
                    arrData(5) = FORMAT_RUPIAH(dr("dpp"))
                    arrData(6) = FORMAT_RUPIAH(dr("ppn"))
                    arrData(7) = FORMAT_RUPIAH(dr("ppnbm"))
                    arrData(8) = dr("ket")

                    dg.Rows.Add(arrData)
                    dr = Nothing
                Next
            End If
        Catch ex As Exception
            onError("Failed (get_faktur_b3). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_faktur_b3). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim cm As New common
        cm.openHelp("")
    End Sub

    ''' <summary>
    ''' Opens the report as a maximized child of frmMain. It passes the same attachment code and
    ''' record id used for the header, so the report covers the same period and revision as the
    ''' screen.
    ''' </summary>
    Private Sub btCetak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCetak.Click
        '
        ' show report
        '
        Dim rptObj As New frmReportContainerCry
        rptObj.MdiParent = My.Forms.frmMain
        rptObj.WindowState = FormWindowState.Maximized
        rptObj.Show(jnsLamp, V_ID_SPT_OPEN)
    End Sub

    ''' <summary>
    ''' After the user sorts, column 0 is renumbered 1 to n in the new visual order. From then on,
    ''' the numbers no longer carry the page offset that the showX routines applied.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        Dim i As Integer

        For i = 0 To dg.Rows.Count - 1
            dg.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Jumps to page 1 and reloads, but only if the box does not already hold 1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtHalaman.Text <> 1 Then
            txtHalaman.Text = 1
            getFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Goes back one page, unless already at page 1 or lower.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If txtHalaman.Text > 1 Then
            txtHalaman.Text = txtHalaman.Text - 1
            getFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Goes forward one page while below the page count computed by the last getFaktur run.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtHalaman.Text < totalHalaman Then
            txtHalaman.Text = txtHalaman.Text + 1
            getFaktur()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the last page from the last getFaktur run. With no rows, that page count is 0.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If txtHalaman.Text <> totalHalaman Then
            txtHalaman.Text = totalHalaman
            getFaktur()
        End If
    End Sub

    ''' <summary>
    ''' NUMBER_ONLY sees each key first. Enter then reloads with the new page size, while keeping
    ''' the current page number, so the start row is computed from both new values.
    ''' </summary>
    Private Sub txtMaxRec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxRec.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(Keys.Return) Then
            getFaktur()
        End If
    End Sub

#End Region

End Class

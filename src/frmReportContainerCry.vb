' Builds and shows a Crystal Reports attachment listing for one selected form code and one header
' record. The overloaded Show stores the form code and header id and maps the form code to a
' transaction type. The Load handler then fills the taxpayer and period fields through getInfo and
' getHeader, and queries the posted rows for that type and period. It hands the open reader to one
' of three prepare functions. Each prepare function copies the rows into a string DataTable, pads
' it to 25 numbered lines, binds it to a report, writes the header and total text objects, and
' sets it as the viewer source.
Imports System.Data.OleDb
Imports eSPT.mdlCommon
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports eSPT._1107
Imports Microsoft.Office.Interop


Public Class frmReportContainerCry
    ''' <summary>
    ''' Form code passed to Show. It picks the mapping in Show and the prepare function in Load, and
    ''' it is also the name of the DataTable each prepare function adds to the dataset and later
    ''' binds.
    ''' </summary>
    Dim formToPrint As String
    ''' <summary>
    ''' Header id from Show; Load passes it to getHeader to fetch the period and revision.
    ''' </summary>
    Dim sptToPrint As String
    ''' <summary>
    ''' namaWP and npwp are filled by getInfo and printed in every report header; jnsTrans is set in
    ''' Show and becomes the id_trans query parameter.
    ''' </summary>
    Dim namaWP, npwp, jnsTrans, pmpk As String
    ''' <summary>
    ''' Filled by getHeader from six header entries; ms1, ms2, msTh and rev both filter the query
    ''' and are printed as the period and revision text.
    ''' </summary>
    Dim ms1, ms2, msTh, bk1, bk2, rev As String

    ''' <summary>
    ''' Callers must use this overload rather than the plain Show, because Load reads the fields set
    ''' here; with the base Show they stay empty and no Case below matches.
    ''' </summary>
    Public Overloads Sub Show(ByVal printWhat As String, ByVal idHeader As String)
        formToPrint = printWhat
        sptToPrint = idHeader

        ' Maps each form code to a transaction type id: A1 to 4, A2 to 5, B1 to 1, B2 to 2, B3 to
        ' 3. Any other code leaves jnsTrans and pmpk unset.
        Select Case formToPrint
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

        ' Called last so that the Load event, raised on first display, sees the fields already
        ' assigned.
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Runs once when the form first loads. Taxpayer info, then header, then the data query, then
    ''' the report build; each earlier step supplies values the later steps need.
    ''' </summary>
    Private Sub frmReportContainerCry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim errMsg As String = ""

            'get info
            If Not getInfo(errMsg) Then
                SHOW_ERROR(errMsg)
                Return
            End If

            'get header
            If Not getHeader(errMsg, sptToPrint) Then
                SHOW_ERROR(errMsg)
                Return
            End If

            ' Selects only posted rows (fg_posting = 1) with fg_aktif = 0 for one transaction
            ' type, period and revision. They are ordered by document date, then creation time,
            ' then document number, which fixes the printed numbering.
            Dim qGetData As String = ""
            Dim jmlData As Double = 0
            qGetData = "SELECT " & _
                        "tr.id, tr.nama, tr.npwp, tr.no_dok, tr.tgl_dok, " & _
                        "tr.dpp, tr.ppn, tr.ppnbm, tr.ket, tr.npwp_or_tin, " & _
                        "tr.id_trans, tr.tgl_dok2 " & _
                    "FROM trx_bukti_potong tr " & _
                    "WHERE id_trans = ? " & _
                        "AND tr.masa_bln1 = ? " & _
                        "AND tr.masa_bln2 = ? " & _
                        "AND tr.masa_thn = ? " & _
                        "AND tr.rev = ? " & _
                        "AND fg_posting = 1 AND fg_aktif = 0 " & _
                    "ORDER BY " & _
                        "tr.tgl_dok, tr.date_created, tr.no_dok"

            ' OleDb binds "?" placeholders by position, not by name, so these five parameters must
            ' be added in the same order as the placeholders in the WHERE clause.
            Dim cmd As New OleDbCommand(qGetData, V_CONN)
            cmd.Parameters.AddWithValue("@idTrans", jnsTrans)
            cmd.Parameters.AddWithValue("@masaBln1", ms1)
            cmd.Parameters.AddWithValue("@masaBln2", ms2)
            cmd.Parameters.AddWithValue("@masaThn", msTh)
            cmd.Parameters.AddWithValue("@rev", rev)
            Dim dr As OleDbDataReader = cmd.ExecuteReader

            ' B2 and B3 reuse prepareDataA2, which prints nine columns and relabels the title and
            ' columns per form code. The Boolean results are not read here; failures surface only
            ' through errMsg.
            Select Case formToPrint
                Case "A1"
                    prepareDataA1(errMsg, dr)
                Case "A2"
                    prepareDataA2(errMsg, dr)
                Case "B1"
                    prepareDataB1(errMsg, dr)
                Case "B2"
                    prepareDataA2(errMsg, dr)
                Case "B3"
                    prepareDataA2(errMsg, dr)
            End Select

            ' Each prepare function closes the reader only when rows existed, so an empty result,
            ' or an exception thrown mid-read, can leave it open until this point.
            If Not dr.IsClosed Then
                dr.Close()
            End If

            ' The viewer is refreshed only when errMsg holds "0"; any other text is shown as an
            ' error.
            If errMsg = "0" Then
                ReportViewer1.Refresh()
            Else
                SHOW_ERROR(errMsg)
            End If


        Catch ex As Exception
            ' Any exception in the load sequence is both shown to the user and written to the
            ' trace log with the same text.
            SHOW_ERROR("Failed (form_crys_load). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (form_crys_load). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the taxpayer id, formatted with FORMAT_NPWP, and the name into the form fields. It
    ''' returns False with errMsg set when the shared lookup fails or throws.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim com As New common
            Dim arInfo(0) As String
            ' arInfo starts with one slot but is read at index 2, so this call must leave it
            ' holding at least three entries; otherwise the index error is caught below.
            If com.getInfo(errMsg, arInfo) Then
                npwp = FORMAT_NPWP(arInfo(0))
                namaWP = arInfo(2)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies six header entries into the period, bk and revision fields, in a fixed order: month
    ''' 1, month 2, year, bk1, bk2, revision.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim com As New common
            Dim arInfo(0) As String

            ' As in getInfo, the one-slot array must come back with at least six entries; indexes
            ' 0 to 5 are read positionally.
            If com.getHeader(errMsg, arInfo, id) Then
                ms1 = arInfo(0)
                ms2 = arInfo(1)
                msTh = arInfo(2)
                bk1 = arInfo(3)
                bk2 = arInfo(4)
                rev = arInfo(5)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the eight-column layout for B1: number, name, document number, date, DPP, PPN, PPnBM
    ''' and remark. It sums the three amounts for the footer.
    ''' </summary>
    Private Function prepareDataB1(ByRef errMsg As String, ByVal dr As OleDbDataReader) As Boolean
        Try
            Dim data As New dsA1 'nama dataset disesuaikan
            Dim tbl As DataTable = data.Tables.Add(formToPrint) 'nama tabel terserah, asal sama aja dengan nama tabel di dataset

            ' Columns are filled by position below, so their order must match the datRow indexes
            ' and the report fields bound to col1 to col8.
            tbl.Columns.Add("col1", Type.GetType("System.String"))
            tbl.Columns.Add("col2", Type.GetType("System.String"))
            tbl.Columns.Add("col3", Type.GetType("System.String"))
            tbl.Columns.Add("col4", Type.GetType("System.String"))
            tbl.Columns.Add("col5", Type.GetType("System.String"))
            tbl.Columns.Add("col6", Type.GetType("System.String"))
            tbl.Columns.Add("col7", Type.GetType("System.String"))
            tbl.Columns.Add("col8", Type.GetType("System.String"))

            Dim idx As Integer
            Dim tglDok() As String
            Dim dpptot, ppntot, pjmtot As Double

            ' With no rows the table stays empty and receives no padding lines, yet the report is
            ' still bound and shown with zero totals.
            If dr.HasRows Then
                idx = 0
                While dr.Read
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    ' The row number is printed as text with a trailing dot, such as "1.".
                    datRow(0) = idx & "."
                    datRow(1) = dr.Item("nama")
                    datRow(2) = dr.Item("no_dok")
                    ' Keeps only the text before the first space of the date string and turns "/"
                    ' into "-", so the time part is dropped.
                    tglDok = Split(dr.Item("tgl_dok").ToString, " ") 'menghilangkan jamnya
                    datRow(3) = Replace(tglDok(0), "/", "-")
                    datRow(4) = FORMAT_RUPIAH(dr.Item("dpp"))
                    datRow(5) = FORMAT_RUPIAH(dr.Item("ppn"))
                    datRow(6) = FORMAT_RUPIAH(dr.Item("ppnbm"))
                    datRow(7) = dr.Item("ket")

                    ' Totals are built from the raw column values, not the formatted strings, and
                    ' only real rows add to them.
                    dpptot += Double.Parse(dr.Item("dpp"))
                    ppntot += Double.Parse(dr.Item("ppn"))
                    pjmtot += Double.Parse(dr.Item("ppnbm"))

                    tbl.Rows.Add(datRow)
                End While

                While idx < 25
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    datRow(0) = idx & "."
                    datRow(1) = ""
                    datRow(2) = ""
                    datRow(3) = ""
                    datRow(4) = ""
                    datRow(5) = ""
                    datRow(6) = ""
                    datRow(7) = ""

                    tbl.Rows.Add(datRow)
                End While

                dr.Close()
            End If

            ' The report is bound to the table by the same formToPrint name used when it was added
            ' to the dataset.
            Dim rep As New repcLampB1 'nama report diubah (Report1 -> nama report)
            rep.SetDataSource(data.Tables(formToPrint))

            ' Each text object is looked up by name in the report's Section2, so these names must
            ' exist in the report layout or the lookup fails into the Catch.
            Dim txNama As CrystalDecisions.CrystalReports.Engine.TextObject : txNama = rep.Section2.ReportObjects("txNama") : txNama.Text = namaWP
            Dim txNPWP As CrystalDecisions.CrystalReports.Engine.TextObject : txNPWP = rep.Section2.ReportObjects("txNPWP") : txNPWP.Text = npwp
            ' The period prints as first month, second month and year joined by dashes.
            Dim txMasa As CrystalDecisions.CrystalReports.Engine.TextObject : txMasa = rep.Section2.ReportObjects("txMasa") : txMasa.Text = ms1 & "-" & ms2 & "-" & msTh
            Dim txRev As CrystalDecisions.CrystalReports.Engine.TextObject : txRev = rep.Section2.ReportObjects("txRev") : txRev.Text = rev

            Dim txJumDPP As CrystalDecisions.CrystalReports.Engine.TextObject : txJumDPP = rep.Section2.ReportObjects("txJumDPP") : txJumDPP.Text = FORMAT_RUPIAH(dpptot)
            Dim txJumPPN As CrystalDecisions.CrystalReports.Engine.TextObject : txJumPPN = rep.Section2.ReportObjects("txJumPPN") : txJumPPN.Text = FORMAT_RUPIAH(ppntot)
            Dim txJumPPnBM As CrystalDecisions.CrystalReports.Engine.TextObject : txJumPPnBM = rep.Section2.ReportObjects("txJumPPnBM") : txJumPPnBM.Text = FORMAT_RUPIAH(pjmtot)

            'tampilkan
            ReportViewer1.ReportSource = rep

            Return True
        Catch ex As Exception
            errMsg = "Failed (prepareB1). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Nine-column version shared by A2, B2 and B3. It adds the counterpart id column after the
    ''' name and otherwise fills like prepareDataB1.
    ''' </summary>
    Private Function prepareDataA2(ByRef errMsg As String, ByVal dr As OleDbDataReader) As Boolean
        Try
            Dim data As New dsA1 'nama dataset disesuaikan
            Dim tbl As DataTable = data.Tables.Add(formToPrint) 'nama tabel terserah, asal sama aja dengan nama tabel di dataset

            tbl.Columns.Add("col1", Type.GetType("System.String"))
            tbl.Columns.Add("col2", Type.GetType("System.String"))
            tbl.Columns.Add("col3", Type.GetType("System.String"))
            tbl.Columns.Add("col4", Type.GetType("System.String"))
            tbl.Columns.Add("col5", Type.GetType("System.String"))
            tbl.Columns.Add("col6", Type.GetType("System.String"))
            tbl.Columns.Add("col7", Type.GetType("System.String"))
            tbl.Columns.Add("col8", Type.GetType("System.String"))
            tbl.Columns.Add("col9", Type.GetType("System.String"))

            Dim idx As Integer
            Dim tglDok() As String
            Dim dpptot, ppntot, pjmtot As Double

            If dr.HasRows Then
                idx = 0
                While dr.Read
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    datRow(0) = idx & "."
                    datRow(1) = dr.Item("nama")
                    ' When npwp_or_tin is "0", the id is formatted with FORMAT_NPWP; any other
                    ' flag prints the stored value unchanged.
                    datRow(2) = IIf(dr.Item("npwp_or_tin") = "0", FORMAT_NPWP(dr.Item("npwp")), dr.Item("npwp"))
                    datRow(3) = dr.Item("no_dok")
                    tglDok = Split(dr.Item("tgl_dok").ToString, " ") 'menghilangkan jamnya
                    datRow(4) = Replace(tglDok(0), "/", "-")
                    datRow(5) = FORMAT_RUPIAH(dr.Item("dpp"))
                    datRow(6) = FORMAT_RUPIAH(dr.Item("ppn"))
                    datRow(7) = FORMAT_RUPIAH(dr.Item("ppnbm"))
                    datRow(8) = dr.Item("ket")

                    dpptot += Double.Parse(dr.Item("dpp"))
                    ppntot += Double.Parse(dr.Item("ppn"))
                    pjmtot += Double.Parse(dr.Item("ppnbm"))

                    tbl.Rows.Add(datRow)
                End While

                While idx < 25
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    datRow(0) = idx & "."
                    datRow(1) = ""
                    datRow(2) = ""
                    datRow(3) = ""
                    datRow(4) = ""
                    datRow(5) = ""
                    datRow(6) = ""
                    datRow(7) = ""
                    datRow(8) = ""

                    tbl.Rows.Add(datRow)
                End While

                dr.Close()
            End If

            ' One report layout serves three forms, so its title and column labels are overwritten
            ' below.
            Dim rep As New repcLamp9Cols
            rep.SetDataSource(data.Tables(formToPrint))

            Dim txNama As CrystalDecisions.CrystalReports.Engine.TextObject : txNama = rep.Section2.ReportObjects("txNama") : txNama.Text = namaWP
            Dim txNPWP As CrystalDecisions.CrystalReports.Engine.TextObject : txNPWP = rep.Section2.ReportObjects("txNPWP") : txNPWP.Text = npwp
            Dim txMasa As CrystalDecisions.CrystalReports.Engine.TextObject : txMasa = rep.Section2.ReportObjects("txMasa") : txMasa.Text = ms1 & "-" & ms2 & "-" & msTh
            Dim txRev As CrystalDecisions.CrystalReports.Engine.TextObject : txRev = rep.Section2.ReportObjects("txRev") : txRev.Text = rev

            Dim txJumDPP As CrystalDecisions.CrystalReports.Engine.TextObject : txJumDPP = rep.Section2.ReportObjects("txJumDPP") : txJumDPP.Text = FORMAT_RUPIAH(dpptot)
            Dim txJumPPN As CrystalDecisions.CrystalReports.Engine.TextObject : txJumPPN = rep.Section2.ReportObjects("txJumPPN") : txJumPPN.Text = FORMAT_RUPIAH(ppntot)
            Dim txJumPPnBM As CrystalDecisions.CrystalReports.Engine.TextObject : txJumPPnBM = rep.Section2.ReportObjects("txJumPPnBM") : txJumPPnBM.Text = FORMAT_RUPIAH(pjmtot)

            ' The title, form name, form code and the headings of columns 2 and 3 are read from
            ' the report so each form code can relabel them.
            Dim txTitleForm As CrystalDecisions.CrystalReports.Engine.TextObject = rep.Section2.ReportObjects("txTitleForm")
            Dim txNmForm As CrystalDecisions.CrystalReports.Engine.TextObject : txNmForm = rep.Section2.ReportObjects("txNmForm")
            Dim txKdForm As CrystalDecisions.CrystalReports.Engine.TextObject : txKdForm = rep.Section2.ReportObjects("txKdForm")
            Dim col2 As CrystalDecisions.CrystalReports.Engine.TextObject = rep.Section2.ReportObjects("col2")
            Dim col3 As CrystalDecisions.CrystalReports.Engine.TextObject = rep.Section2.ReportObjects("col3")

            ' Only A2, B2 and B3 are handled. A2 labels column 3 as taxpayer id or passport
            ' number, while B2 and B3 label it taxpayer id only. Any other code keeps the labels
            ' from the report design.
            If formToPrint = "A2" Then
                txTitleForm.Text = "DAFTAR PAJAK KELUARAN ATAS PENYERAHAN DALAM NEGERI DENGAN FAKTUR PAJAK"
                txNmForm.Text = "FORMULIR 1111 A2"
                txKdForm.Text = "D.1.2.32.09"
                col2.Text = "Nama Pembeli BKP/Penerima Manfaat BKP Tidak Berwujud/Penerima JKP"
                col3.Text = "NPWP/Nomor Paspor"
            ElseIf formToPrint = "B2" Then
                txTitleForm.Text = "DAFTAR PAJAK MASUKAN YANG DAPAT DIKREDITKAN ATAS PEROLEHAN BKP/JKP DALAM NEGERI"
                txNmForm.Text = "FORMULIR 1111 B2"
                txKdForm.Text = "D.1.2.32.11"
                col2.Text = "Nama Penjual BKP/BKP Tidak Berwujud/Pemberi JKP"
                col3.Text = "NPWP"
            ElseIf formToPrint = "B3" Then
                txTitleForm.Text = "DAFTAR PAJAK MASUKAN YANG TIDAK DIKREDITKAN ATAU MENDAPAT FASILITAS"
                txNmForm.Text = "FORMULIR 1111 B3"
                txKdForm.Text = "D.1.2.32.12"
                col2.Text = "Nama Penjual BKP/BKP Tidak Berwujud/Pemberi JKP"
                col3.Text = "NPWP"
            End If

            'tampilkan
            ReportViewer1.ReportSource = rep

            Return True
        Catch ex As Exception
            errMsg = "Failed (prepareA2B1B3). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Six-column layout for A1: number, name, document number, date, DPP and remark. Only the DPP
    ''' total is summed and printed.
    ''' </summary>
    Private Function prepareDataA1(ByRef errMsg As String, ByVal dr As OleDbDataReader) As Boolean
        Try
            Dim data As New dsA1 'nama dataset disesuaikan
            Dim tbl As DataTable = data.Tables.Add(formToPrint) 'nama tabel terserah, asal sama aja dengan nama tabel di dataset

            tbl.Columns.Add("col1", Type.GetType("System.String"))
            tbl.Columns.Add("col2", Type.GetType("System.String"))
            tbl.Columns.Add("col3", Type.GetType("System.String"))
            tbl.Columns.Add("col4", Type.GetType("System.String"))
            tbl.Columns.Add("col5", Type.GetType("System.String"))
            tbl.Columns.Add("col6", Type.GetType("System.String"))

            Dim idx As Integer
            Dim tglDok() As String
            Dim dpptot As Double

            If dr.HasRows Then
                idx = 0
                While dr.Read
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    datRow(0) = idx & "."
                    datRow(1) = dr.Item("nama")
                    datRow(2) = dr.Item("no_dok")
                    tglDok = Split(dr.Item("tgl_dok").ToString, " ") 'menghilangkan jamnya
                    datRow(3) = Replace(tglDok(0), "/", "-")
                    datRow(4) = FORMAT_RUPIAH(dr.Item("dpp"))
                    datRow(5) = dr.Item("ket")

                    dpptot += Double.Parse(dr.Item("dpp"))

                    tbl.Rows.Add(datRow)
                End While

                ' Same 25-line padding as the other layouts, applied only when at least one row
                ' was read.
                While idx < 25
                    idx += 1
                    Dim datRow As DataRow = tbl.NewRow
                    datRow(0) = idx & "."
                    datRow(1) = ""
                    datRow(2) = ""
                    datRow(3) = ""
                    datRow(4) = ""
                    datRow(5) = ""

                    tbl.Rows.Add(datRow)
                End While

                dr.Close()
            End If

            Dim rep As New repcLampA1
            rep.SetDataSource(data.Tables(formToPrint))

            Dim txNama As CrystalDecisions.CrystalReports.Engine.TextObject : txNama = rep.Section2.ReportObjects("txNama") : txNama.Text = namaWP
            Dim txNPWP As CrystalDecisions.CrystalReports.Engine.TextObject : txNPWP = rep.Section2.ReportObjects("txNPWP") : txNPWP.Text = npwp
            Dim txMasa As CrystalDecisions.CrystalReports.Engine.TextObject : txMasa = rep.Section2.ReportObjects("txMasa") : txMasa.Text = ms1 & "-" & ms2 & "-" & msTh
            Dim txRev As CrystalDecisions.CrystalReports.Engine.TextObject : txRev = rep.Section2.ReportObjects("txRev") : txRev.Text = rev

            ' Unlike the other two layouts, A1 fills only the DPP total object.
            Dim txJumDPP As CrystalDecisions.CrystalReports.Engine.TextObject : txJumDPP = rep.Section2.ReportObjects("txJumDPP") : txJumDPP.Text = FORMAT_RUPIAH(dpptot)

            'tampilkan
            ReportViewer1.ReportSource = rep

            Return True
        Catch ex As Exception
            errMsg = "Failed (prepareA1). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function
End Class

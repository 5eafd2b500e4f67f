Imports System.Data.OleDb
''' <summary>
''' Groups the checks and data-access routines that work on trx_bukti_potong rows, plus the
''' trx_fp_counter counter and the ref_jatah_faktur table. Rows are keyed by period (masa_bln1,
''' masa_bln2, masa_thn) and revision rev. The class holds no fields, and every query runs over the
''' shared V_CONN connection. Many methods report through a ByRef errMsg. Those that touch the
''' database set it to "0" first and replace it with a message on failure, so callers should read it
''' together with the return value.
''' </summary>
Public Class faktur

#Region "BUSS_RULE"
    ''' <summary>
    ''' Checks a date written as day/month/year text against the period ms1..ms2 of year msTh;
    ''' vTgl(1) is compared as the month and vTgl(2) as the year. It returns False with errMsg set
    ''' when the date is past the period, unless the transaction kind is exempt, or earlier than the
    ''' window set by V_MS_PM. Otherwise it returns True and leaves errMsg alone. Nothing here is
    ''' caught, so a date with fewer than three parts, or with non-numeric parts, throws to the
    ''' caller.
    ''' </summary>
    Public Function validasiTglPM(ByRef errMsg As String, ByVal tgl As String, ByVal nmDok As String, ByVal jnsTrans As String, ByVal dtlTrans As String, ByVal jnsDok As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String) As Boolean
        Dim vTgl() As String = Split(tgl, "/")
        ' A date past the period has a later year, or the same year with a month after ms2.
        ' Example: "15/05/2024" with ms2 = 3 and msTh = 2024 lands here.
        If Double.Parse(vTgl(2)) > Double.Parse(msTh) Or (Double.Parse(vTgl(1)) > Double.Parse(ms2) And Double.Parse(vTgl(2)) = Double.Parse(msTh)) Then
            ' Only these combinations may carry a date past the period: jnsTrans "1" with dtlTrans
            ' "11" or "12"; jnsTrans "3" with jnsDok "2" or "3"; jnsTrans "2" or "3" with jnsDok
            ' "7". The empty Then branch lets them fall through to Return True.
            If ((jnsTrans = "1" And (dtlTrans = "11" Or dtlTrans = "12")) Or (jnsTrans = "3" And (jnsDok = "2" Or jnsDok = "3")) Or ((jnsTrans = "2" Or jnsTrans = "3") And jnsDok = "7")) Then
            Else
                errMsg = "Tanggal " & nmDok & " (" & tgl & ") tidak boleh melewati masa pelaporan."
                Return False
            End If
        ElseIf Double.Parse(vTgl(2)) = Double.Parse(msTh) And ms1 > V_MS_PM And Double.Parse(vTgl(1)) < (Double.Parse(ms1) - V_MS_PM) Then
            errMsg = "Tanggal " & nmDok & " (" & tgl & ") melebihi yang ditetapkan."
            Return False
        ElseIf Double.Parse(vTgl(2)) + 1 = Double.Parse(msTh) Then
            If ms1 <= V_MS_PM And Double.Parse(vTgl(1)) < ((12 - V_MS_PM) + ms1) Then
                errMsg = "Tanggal " & nmDok & " (" & tgl & ") melebihi yang ditetapkan."
                Return False
            ElseIf ms1 > V_MS_PM Then
                errMsg = "Tanggal " & nmDok & " (" & tgl & ") melebihi yang ditetapkan."
                Return False
            End If
        ElseIf Double.Parse(vTgl(2)) + 1 < Double.Parse(msTh) Then
            errMsg = "Tanggal " & nmDok & " (" & tgl & ") melebihi yang ditetapkan."
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same date window as validasiTglPM for the later side, with jnsDok "4" or "5" as the only
    ''' exemption for dates past the period. It also rejects a blank tgl before splitting.
    ''' </summary>
    Public Function validasiTglPK(ByRef errMsg As String, ByVal tgl As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal jnsDok As String, ByVal rev As String) As Boolean
        Dim vTgl() As String = Split(tgl, "/")
        Dim nmDok As String = "Dokumen"
        ' The blank check must run before the parts are indexed, because an empty string has no
        ' vTgl(2).
        If tgl.Trim = "" Then
            errMsg = "Tanggal Dokumen tidak boleh kosong."
            Return False
        End If
        If Double.Parse(vTgl(2)) > Double.Parse(msTh) Or (Double.Parse(vTgl(1)) > Double.Parse(ms2) And Double.Parse(vTgl(2)) = Double.Parse(msTh)) Then
            If jnsDok = "4" Or jnsDok = "5" Then
            Else
                errMsg = "Tanggal " & nmDok & " (" & tgl & ") tidak boleh melewati masa pelaporan."
                Return False
            End If
        ElseIf Double.Parse(vTgl(2)) = Double.Parse(msTh) And Double.Parse(vTgl(1)) < Double.Parse(ms1) Or Double.Parse(vTgl(2)) < Double.Parse(msTh) Then
            errMsg = C_TGL_PK_MUNDUR
        End If

        Return True
    End Function

    ''' <summary>
    ''' Counts rows of one period and revision, by default only those with fg_posting = 1; with
    ''' postingOnly False it counts every row of the period. On any failure it returns 0 and sets
    ''' errMsg, so a zero result alone does not tell an empty period from an error.
    ''' </summary>
    Public Function countFakturPosting(ByRef errMsg As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String, Optional ByVal postingOnly As Boolean = True) As Long
        Dim dr As OleDb.OleDbDataReader
        Try
            errMsg = "0"
            Dim c As New OleDb.OleDbCommand
            c.Connection = V_CONN
            ' ms1, ms2, msTh and rev are joined into the SQL text as numbers, so they must be
            ' numeric strings.
            c.CommandText = "SELECT COUNT(1) AS jum FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & rev & IIf(postingOnly, " AND fg_posting=1", "")
            dr = c.ExecuteReader
            ' COUNT returns exactly one row, so Read needs no check before the value is taken.
            dr.Read()
            countFakturPosting = CType(dr("jum"), Long)
            dr.Close()
        Catch ex As Exception
            errMsg = "Failed (get_count_faktur). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            countFakturPosting = 0
        End Try
    End Function

    ''' <summary>
    ''' Checks that a new or edited entry against document faktur keeps the total booked against it
    ''' within that document's own dpp, ppn and ppnbm. It reads the original amounts, then sums the
    ''' negated amounts of entries whose ket names faktur, counting only entries in the newest
    ''' revision of their period. On the first amount that would overflow it returns False, with a
    ''' message giving the total already used. Any exception also returns False.
    ''' </summary>
    Public Function getValNR(ByRef errMsg As String, _
                             ByVal faktur As String, _
                             ByVal pkpm As String, _
                             ByVal idTrans As String, _
                             ByVal dppIn As Double, _
                             ByVal ppnIn As Double, _
                             ByVal ppnbmIn As Double, _
                             ByVal npwp As String, _
                             ByVal isEdit As Boolean, _
                             Optional ByVal dppEdit As Double = 0, _
                             Optional ByVal ppnEdit As Double = 0, _
                             Optional ByVal ppnbmEdit As Double = 0 _
                             ) As Boolean
        Dim dr As OleDb.OleDbDataReader
        Dim dr2 As OleDb.OleDbDataReader
        Dim totDppr, totPpnr, totPpnbmr As Double
        Try
            errMsg = "0"
            Dim c As New OleDb.OleDbCommand
            c.Connection = V_CONN
            c.CommandText = "SELECT dpp, ppn, ppnbm " & _
                            "FROM trx_bukti_potong " & _
                            "WHERE no_dok = ? and jns_trans = ?"
            c.Parameters.AddWithValue("@no_dok", faktur)
            c.Parameters.AddWithValue("@jns_trans", pkpm)
            ' For PM the original is also matched on npwp and id_trans. OleDb binds ? placeholders
            ' by position, so @npwp must be added after the first two parameters, matching its
            ' place in the text.
            If pkpm = "PM" Then
                c.CommandText &= " AND npwp=? AND id_trans = " & idTrans & " "
                c.Parameters.AddWithValue("@npwp", npwp)
            End If
            dr = c.ExecuteReader

            Dim dppOri, ppnOri, ppnbmOri As Double

            ' When no original row exists, all three originals are 0, so any positive total makes
            ' the checks below fail.
            If dr.HasRows Then
                dr.Read()
                dppOri = dr(0)
                ppnOri = dr(1)
                ppnbmOri = dr(2)
            Else
                dppOri = 0
                ppnOri = 0
                ppnbmOri = 0
            End If

            dr.Close()

            ' PK entries are matched as jns_dok 2 rows, and PM entries as jns_dok 4 rows with the
            ' same npwp and id_trans. In both cases only rows with fg_aktif = 0 count.
            Dim kondisiNR As String = IIf(pkpm = "PK", _
                                          "AND jns_trans = 'PK' AND jns_dok=2", _
                                          "AND jns_trans = 'PM' AND jns_dok=4 AND npwp=? AND id_trans = " & idTrans)

            c.CommandText = "SELECT masa_bln1, masa_bln2, masa_thn, rev, dpp, ppn, ppnbm FROM trx_bukti_potong WHERE ket = ? AND fg_aktif = 0 " & kondisiNR
            ' The command object is reused, so its parameters are cleared. @ket is added first,
            ' then @npwp for PM only, matching the placeholder order in the new text.
            c.Parameters.Clear()
            c.Parameters.AddWithValue("@ket", faktur)
            If pkpm <> "PK" Then
                c.Parameters.AddWithValue("@npwp", npwp)
            End If

            dr = c.ExecuteReader
            Dim c2 As New OleDb.OleDbCommand
            c2.Connection = V_CONN
            ' For each entry, c2 counts rows of the same period with a higher rev. A count of 0
            ' means the entry belongs to the newest revision of its period. Older revisions are
            ' skipped, so an entry copied into several revisions is counted once.
            While dr.Read
                c2.CommandText = "SELECT COUNT(1) FROM trx_bukti_potong WHERE masa_bln1 = " & dr(0) & " AND masa_bln2 = " & dr(1) & " AND masa_thn = " & dr(2) & " AND rev > " & dr(3)
                dr2 = c2.ExecuteReader
                dr2.Read()
                If dr2(0) = 0 Then
                    ' Stored amounts are multiplied by -1, and DBNull counts as 0. Example:
                    ' entries stored as -300 and -200 give totDppr = 500.
                    totDppr += IIf(IsDBNull(dr(4)), 0, dr(4)) * -1
                    totPpnr += IIf(IsDBNull(dr(5)), 0, dr(5)) * -1
                    totPpnbmr += IIf(IsDBNull(dr(6)), 0, dr(6)) * -1
                End If
                dr2.Close()
            End While
            dr.Close()

            If Not isEdit Then

                ' dppIn is negated the same way. Example: dppOri 1000, totDppr 500 and dppIn -600
                ' give 500 + 600 = 1100 > 1000, so the check fails. dpp, ppn and ppnbm are tested
                ' in that order, and the first failure returns.
                If dppOri < totDppr + dppIn * -1 Then
                    errMsg = "DPP Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totDppr)
                    Return False
                ElseIf ppnOri < totPpnr + ppnIn * -1 Then
                    errMsg = "PPN Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totPpnr)
                    Return False
                ElseIf ppnbmOri < totPpnbmr + ppnbmIn * -1 Then
                    errMsg = "PPnBM Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totPpnbmr)
                    Return False
                End If
            Else
                ' When editing, the entry's old amounts are already inside the totals, so their
                ' negated value is taken back out. Example: dppOri 1000, totDppr 500 including an
                ' old -200, and a new dppIn of -400 give 500 + 400 - 200 = 700, which passes.
                If dppOri < totDppr + dppIn * -1 - dppEdit * -1 Then
                    errMsg = "DPP Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totDppr)
                    Return False
                ElseIf ppnOri < totPpnr + ppnIn * -1 - ppnEdit * -1 Then
                    errMsg = "PPN Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totPpnr)
                    Return False
                ElseIf ppnbmOri < totPpnbmr + ppnbmIn * -1 - ppnbmEdit * -1 Then
                    errMsg = "PPnBM Faktur " & faktur & " sudah pernah diretur sejumlah Rp. " & FORMAT_RUPIAH(totPpnbmr)
                    Return False
                End If
            End If

            Return True

        Catch ex As Exception
            errMsg = "Failed (get_retur). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns True only for a trimmed number shaped like "010.000-24.12345678". It needs three
    ''' dot-separated parts, the outer two of 3 and 8 characters. The middle part must split on "-"
    ''' into 3 and 2 characters, and all four pieces must pass IsNumeric. Any other shape returns
    ''' False, and exceptions are logged and also give False.
    ''' </summary>
    Public Function validasiFakturBaru(ByVal noFaktur As String) As Boolean
        Dim arrFaktur() As String
        Dim arrNomor() As String
        Dim y As String
        Dim tmpYear As String
        Try
            arrFaktur = Split(Trim(noFaktur), ".")
            y = Date.Today.ToString("yyyy")
            tmpYear = Mid(y, 1, 2)
            If arrFaktur.Count = 3 Then
                arrNomor = Split(arrFaktur(1), "-")
                If arrNomor.Count = 2 Then ' Masukin No Tahun
                    If arrFaktur(0).Length = 3 And arrFaktur(2).Length = 8 And arrNomor(0).Length = 3 And arrNomor(1).Length = 2 Then
                        If IsNumeric(arrFaktur(0)) And _
                            IsNumeric(arrFaktur(2)) And _
                            IsNumeric(arrNomor(0)) And _
                            IsNumeric(arrNomor(1)) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (validasi_format_faktur). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the two year digits inside a number that already has the shape validasiFakturBaru
    ''' accepts; other shapes throw here, since nothing is caught. The first two digits are taken
    ''' from the first two characters of msTh. Example: msTh "2024" with "010.000-22.00000001" gives
    ''' 2022, and 2024 - 2022 = 2 &gt; 1, so it fails. With the same msTh, year digits 23 or 24 pass
    ''' and 25 fails as later than the period.
    ''' </summary>
    Public Function validasiDigitFaktur(ByRef errMsg As String, ByVal noFaktur As String, ByVal msTh As String) As Boolean
        Dim digitTh As String = Mid(msTh, 1, 2)
        Dim strSrt() As String = Split(Trim(noFaktur), ".")
        Dim tahun() As String = Split(strSrt(1), "-")

        If (Double.Parse(digitTh & tahun(1)) > Double.Parse(msTh)) Then
            errMsg = "Digit Tahun Faktur tidak boleh lebih besar dari tahun pelaporan : " & noFaktur
            Return False
        ElseIf (Double.Parse(msTh) - Double.Parse(digitTh & tahun(1)) > 1) Then
            errMsg = "Digit Tahun Faktur tidak boleh lebih dari 1 tahun pelaporan : " & noFaktur
            Return False
        ElseIf (Double.Parse(strSrt(2).Trim) = 0) Then
            errMsg = "Nomor seri Faktur tidak boleh 0 : " & noFaktur
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Counts rows of one period and revision. Each optional filter uses "-1" to mean "not
    ''' applied", so only the arguments a caller passes narrow the count. jnsFktr is quoted as text,
    ''' while the other filters go in as numbers. Returns the count as a Double, or 0 with errMsg
    ''' set on failure.
    ''' </summary>
    Public Function cekFaktur(ByRef errMsg As String, ByVal ms1 As String, ByVal ms2 As String, ByVal th As String, ByVal rev As String _
                           , Optional ByVal jnsFktr As String = "-1" _
                           , Optional ByVal idTrans As String = "-1" _
                           , Optional ByVal fgPosting As String = "-1" _
                           , Optional ByVal fgAktif As String = "-1" _
                           ) As Double
        Dim dr As OleDb.OleDbDataReader
        Try
            errMsg = "0"
            Dim c As New OleDb.OleDbCommand
            c.Connection = V_CONN
            c.CommandText = "SELECT COUNT(1) FROM trx_bukti_potong WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & th & " AND rev = " & rev & _
                                IIf(jnsFktr = "-1", "", " AND jns_trans='" & jnsFktr & "'") & _
                                IIf(idTrans = "-1", "", " AND id_trans=" & idTrans) & _
                                IIf(fgPosting = "-1", "", " AND fg_posting=" & fgPosting) & _
                                IIf(fgAktif = "-1", "", " AND fg_aktif=" & fgAktif)
            dr = c.ExecuteReader
            dr.Read()
            cekFaktur = dr(0)
            dr.Close()
        Catch ex As Exception
            errMsg = "Failed (cek_spt). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            cekFaktur = 0
        End Try
    End Function

    ''' <summary>
    ''' Reports whether the period already has rows in any revision above rev. On a database error
    ''' it also returns True, with errMsg set, so callers treat a failure the same as a later
    ''' revision being present.
    ''' </summary>
    Public Function adaFakturPembetulan(ByRef errMsg As String, ByVal ms1 As Integer, ByVal ms2 As Integer, ByVal msTh As Integer, ByVal rev As Integer) As Boolean
        Try
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT id FROM trx_bukti_potong WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & msTh & " AND REV > " & rev, V_CONN)

            Dim dt As DataTable = New DataTable

            da.Fill(dt)

            ' Only an empty result returns False; a non-empty result and the Catch both end in
            ' True.
            If dt.Rows.Count = 0 Then
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (cek_faktur_pembetulan). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return True
        End Try

        Return True
    End Function

    Public Function noDokPKExist2(ByRef masaRet() As String, ByVal noDok As String, Optional ByVal isFPS As Boolean = True, Optional ByVal isPengganti As Boolean = False, Optional ByVal kdFk As String = "-1", Optional ByVal canDouble As Boolean = False) As Boolean
        Dim ret As Boolean = False
        Dim strSql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Try
            strSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev, dpp FROM trx_bukti_potong WHERE "
            If Not isFPS Then
                strSql &= "no_dok = '" & ADD_QUOTE_ON_SQL(noDok) & "' AND jns_dok <> 1 "
            Else
                Dim arrNodok() As String = Split(ADD_QUOTE_ON_SQL(noDok), ".")
                strSql &= "(jns_dok = 1 OR jns_dok = 5) AND "
                If kdFk <> "-1" Then
                    strSql &= "MID(no_dok,3,17) =  " & kdFk
                Else
                    ' FPS numbers are matched from their fourth character onward. For
                    ' "010.000-24.12345678" the text built below is ".000-24.12345678", which is
                    ' compared with MID(no_dok,4,16). The first three characters of the stored
                    ' number are therefore ignored. noDok needs at least three dot-separated parts
                    ' on this path.
                    strSql &= "MID(no_dok,4,16) =  "
                End If
                strSql &= "'." & arrNodok(1) & "." & arrNodok(2) & "' "
            End If
            strSql &= "AND jns_trans = 'PK' "

            ' With isPengganti the search is pinned to the exact period and revision in masaRet(0)
            ' to masaRet(3). Otherwise only unlocked rows with fg_aktif = 0 are searched.
            If isPengganti Then
                strSql &= "AND masa_bln1 = " & masaRet(0) & " AND masa_bln2 = " & masaRet(1) & " AND masa_thn = " & masaRet(2) & " AND rev = " & masaRet(3)
            Else
                strSql &= "AND fg_locked = 0 AND fg_aktif = 0 "
            End If
            da = New OleDbDataAdapter(strSql, V_CONN)
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count = 1 Then ' OK
            Else
                If dt.Rows.Count > 1 Then ' Double
                End If
            End If
            Return ret
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (cek_no_dok_pk). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Zeroes dpp, ppn and ppnbm of the row with id idPengganti. For PK the row keeps fg_aktif 0
    ''' when rev is "0" and gets 1 otherwise. For any other pkpm it gets fg_aktif 1 and fg_posting
    ''' 0. There is no Try, so database errors reach the caller.
    ''' </summary>
    Public Sub flagFDiganti(ByVal idPengganti As String, ByVal pkpm As String, ByVal rev As String)
        Dim c As New OleDb.OleDbCommand
        Dim strSQL As String
        If pkpm = "PK" Then
            strSQL = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=" & IIf(rev = "0", "0", "1") & " WHERE id=" & idPengganti
        Else
            strSQL = "UPDATE trx_bukti_potong SET dpp=0, ppn=0, ppnbm=0, fg_aktif=1, fg_posting = 0 WHERE id=" & idPengganti
        End If
        c.Connection = V_CONN
        c.CommandText = strSQL
        c.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Looks up the exact document number in the period and revision given by masaRet(0) to
    ''' masaRet(3). On a hit it overwrites masaRet(0) to masaRet(4) with the first row's period, rev
    ''' and id and returns True, so masaRet must have at least five elements. With no hit masaRet is
    ''' left as it was. Errors are logged and return False.
    ''' </summary>
    Public Function noDokPenggantiExist(ByRef masaRet() As String, ByVal pkpm As String, ByVal isFPS As Boolean, ByVal noDok As String, ByVal npwp As String, ByVal b2b3 As String) As Boolean
        Dim ret As Boolean = False
        Dim strSql As String
        Try
            If pkpm = "PK" Then
                strSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev, dpp FROM trx_bukti_potong WHERE "
                ' Non-FPS numbers exclude jns_dok 1, while FPS numbers must be jns_dok 1 or 5. The
                ' number is passed as a parameter, and the period values are joined in as text.
                If Not isFPS Then
                    strSql &= "no_dok = ? AND jns_dok <> 1 "
                Else
                    strSql &= "(jns_dok = 1 OR jns_dok = 5) AND "
                    strSql &= "no_dok = ? "
                End If
                strSql &= "AND jns_trans = 'PK' "
                strSql &= "AND masa_bln1 = " & masaRet(0) & " AND masa_bln2 = " & masaRet(1) & " AND masa_thn = " & masaRet(2) & " AND rev = " & masaRet(3)

                Dim da As New OleDbDataAdapter(strSql, V_CONN)
                da.SelectCommand.Parameters.AddWithValue("@no_dok", noDok)
                Dim dt As New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Dim rw As DataRow = dt.Rows(0)
                    masaRet(0) = rw("masa_bln1")
                    masaRet(1) = rw("masa_bln2")
                    masaRet(2) = rw("masa_thn")
                    masaRet(3) = rw("rev")
                    masaRet(4) = rw("id")
                    rw = Nothing
                    ret = True
                End If
            Else
                strSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev FROM trx_bukti_potong WHERE "
                strSql &= "no_dok = ? "
                strSql &= "AND jns_trans = 'PM' "
                strSql &= "AND masa_bln1 = " & masaRet(0) & " AND masa_bln2 = " & masaRet(1) & " AND masa_thn = " & masaRet(2) & " AND rev = " & masaRet(3) & " "
                strSql &= "AND npwp = ? "
                ' A non-empty b2b3 is used directly as the id_trans value.
                If b2b3 <> "" Then
                    strSql &= " AND id_trans = " & b2b3
                End If
                Dim da As New OleDbDataAdapter(strSql, V_CONN)
                da.SelectCommand.Parameters.AddWithValue("@no_dok", noDok)
                ' Dots and dashes are stripped before matching, so "12.345-6" is compared as
                ' "123456".
                da.SelectCommand.Parameters.AddWithValue("@npwp", Replace(Replace(npwp, ".", ""), "-", ""))
                Dim dt As New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Dim rw As DataRow = dt.Rows(0)
                    masaRet(0) = rw("masa_bln1")
                    masaRet(1) = rw("masa_bln2")
                    masaRet(2) = rw("masa_thn")
                    masaRet(3) = rw("rev")
                    masaRet(4) = rw("id")
                    rw = Nothing
                    ret = True
                End If
            End If

            Return ret

        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (cek_fp_pengganti). Message : " & ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Looks for an existing PK document with the given number. It decides whether the number
    ''' counts as found from how many rows match and from canDouble, isPengganti and masaRet(3).
    ''' When found, masaRet holds masa_bln1, masa_bln2, masa_thn, rev and id of the chosen row.
    ''' Several paths ReDim masaRet to six empty elements before deciding, so after a False result
    ''' masaRet may no longer hold the caller's period. masaRet needs four elements on entry, and
    ''' five where a row is written back without ReDim. Errors are logged and give False.
    ''' </summary>
    Public Function noDokPKExist(ByRef masaRet() As String, ByVal noDok As String, Optional ByVal isFPS As Boolean = True, Optional ByVal isPengganti As Boolean = False, Optional ByVal kdFk As String = "-1", Optional ByVal canDouble As Boolean = False) As Boolean
        Dim ret As Boolean = False
        Dim strSql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim rw As DataRow

        Dim jumlah1 As Integer
        Dim jumlah2 As Integer

        Dim i As Integer

        Try
            strSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev, dpp FROM trx_bukti_potong WHERE "
            ' Non-FPS numbers match the whole text and exclude jns_dok 1. FPS numbers match
            ' jns_dok 1 or 5 from their fourth character, so "010.000-24.12345678" is compared as
            ' ".000-24.12345678".
            If Not isFPS Then
                strSql &= "no_dok = '" & ADD_QUOTE_ON_SQL(noDok) & "' AND jns_dok <> 1 "
            Else
                Dim arrNodok() As String = Split(ADD_QUOTE_ON_SQL(noDok), ".")
                strSql &= "(jns_dok = 1 OR jns_dok = 5) AND "
                If kdFk <> "-1" Then
                    strSql &= "MID(no_dok,3,17) =  " & kdFk
                Else
                    strSql &= "MID(no_dok,4,16) =  "
                End If
                strSql &= "'." & arrNodok(1) & "." & arrNodok(2) & "' "
            End If
            strSql &= "AND jns_trans = 'PK' "

            If isPengganti Then
                strSql &= "AND masa_bln1 = " & masaRet(0) & " AND masa_bln2 = " & masaRet(1) & " AND masa_thn = " & masaRet(2) & " AND rev = " & masaRet(3)
            Else
                ' Without isPengganti the search stays on one side of month 3 of 2013. Since And
                ' binds tighter than Or, the test reads (both months > 3 in 2013) Or (year >
                ' 2013). Example: masaRet 4, 6, 2013 searches rows after that point, while 1, 3,
                ' 2013 searches rows up to it and all earlier years.
                If (CInt(masaRet(0)) > 3 And CInt(masaRet(1)) > 3 And CInt(masaRet(2)) = 2013 Or CInt(masaRet(2)) > 2013) Then
                    strSql &= "AND ((masa_bln1 > 3 AND masa_bln2 > 3 AND masa_thn = 2013) OR masa_thn > 2013) "
                Else
                    strSql &= "AND ((masa_bln1 <= 3 AND masa_bln2 <= 3 AND masa_thn = 2013) OR masa_thn < 2013) "
                End If
                strSql &= "AND fg_locked = 0 AND fg_aktif = 0 "
            End If
            da = New OleDbDataAdapter(strSql, V_CONN)
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count = 1 Then ' OK
                ' With one match while posting, the number counts as found only for a replacement
                ' lookup, which returns that row's period and id.
                If canDouble Then      ' POSTING
                    If isPengganti Then
                        rw = dt.Rows(0)
                        masaRet(0) = rw("masa_bln1")
                        masaRet(1) = rw("masa_bln2")
                        masaRet(2) = rw("masa_thn")
                        masaRet(3) = rw("rev")
                        masaRet(4) = rw("id")
                        rw = Nothing
                        ret = True
                    Else
                        ret = False
                    End If
                Else                    ' CREATE
                    ' For revision "0" the row is accepted only if no row points to it through
                    ' id_edit. jumlah1 is 1 here, so the test means "no referencing row". Example:
                    ' one row with id_edit equal to the found id gives jumlah2 = 1 and a False
                    ' result.
                    If masaRet(3) = "0" Then  ' PERTAMA KALI PM DI ENTRY
                        ReDim masaRet(5)
                        jumlah1 = dt.Rows.Count
                        rw = dt.Rows(0)
                        masaRet(0) = rw("masa_bln1")
                        masaRet(1) = rw("masa_bln2")
                        masaRet(2) = rw("masa_thn")
                        masaRet(3) = rw("rev")
                        masaRet(4) = rw("id")
                        rw = Nothing
                        strSql = "SELECT id FROM trx_bukti_potong WHERE id_edit = " & masaRet(4)
                        da.SelectCommand.CommandText = strSql
                        dt = New DataTable
                        da.Fill(dt)
                        jumlah2 = dt.Rows.Count

                        If jumlah1 > jumlah2 Then
                            ret = True
                        Else
                            ret = False
                        End If
                    Else                      ' TERUSAN PM DI ENTRY - BUAT PK USER MEM ENTRY BERURUTAN
                        ReDim masaRet(5)
                        If Not isPengganti Then
                            rw = dt.Rows(0)
                            ' The last two characters of the query, "0 ", are dropped and "1" is
                            ' appended, turning the trailing "fg_aktif = 0 " into "fg_aktif = 1".
                            ' If the number also exists as an inactive row the result is False.
                            ' Otherwise the first active row, kept in rw before dt was replaced,
                            ' is returned. This depends on fg_aktif = 0 being the last clause,
                            ' which holds on the non-pengganti path.
                            strSql = Mid(strSql, 1, strSql.Length - 2) & "1"
                            da.SelectCommand.CommandText = strSql
                            dt = New DataTable
                            da.Fill(dt)
                            If dt.Rows.Count > 0 Then
                                ret = False
                            Else
                                Dim rw1 As DataRow = rw
                                masaRet(0) = rw1("masa_bln1")
                                masaRet(1) = rw1("masa_bln2")
                                masaRet(2) = rw1("masa_thn")
                                masaRet(3) = rw1("rev")
                                masaRet(4) = rw1("id")
                                rw1 = Nothing
                                ret = True
                            End If
                        Else
                            ' This applies the same id_edit test as the revision "0" case.
                            jumlah1 = dt.Rows.Count
                            rw = dt.Rows(0)
                            masaRet(0) = rw("masa_bln1")
                            masaRet(1) = rw("masa_bln2")
                            masaRet(2) = rw("masa_thn")
                            masaRet(3) = rw("rev")
                            masaRet(4) = rw("id")
                            rw = Nothing
                            strSql = "SELECT id FROM trx_bukti_potong WHERE id_edit = " & masaRet(4)
                            da.SelectCommand.CommandText = strSql
                            dt = New DataTable
                            da.Fill(dt)
                            jumlah2 = dt.Rows.Count

                            If jumlah1 > jumlah2 Then
                                ret = True
                            Else
                                ret = False
                            End If
                        End If

                    End If
                End If
            Else
                ' With several matches while posting, the result is True for a replacement lookup,
                ' and masaRet is unchanged. While creating, the loop takes the first row whose
                ' period differs from masaRet(0) to masaRet(2). Failing that, it takes the first
                ' row whose masa_bln1 is at least masaRet(3). If no row qualifies, ret stays False
                ' and masaRet is unchanged.
                If dt.Rows.Count > 1 Then ' Double
                    If canDouble Then    ' POSTING
                        If isPengganti Then
                            ret = True
                        Else
                            ret = False
                        End If
                    Else                 ' CREATE

                        For i = 0 To dt.Rows.Count - 1
                            If Not (dt.Rows(i)("masa_bln1") = masaRet(0) And dt.Rows(i)("masa_bln2") = masaRet(1) And dt.Rows(i)("masa_thn") = masaRet(2)) Then
                                ret = True
                                ReDim masaRet(5)
                                Dim rw1 As DataRow = dt.Rows(i)
                                masaRet(0) = rw1("masa_bln1")
                                masaRet(1) = rw1("masa_bln2")
                                masaRet(2) = rw1("masa_thn")
                                masaRet(3) = rw1("rev")
                                masaRet(4) = rw1("id")
                                rw1 = Nothing
                                Exit For
                            Else
                                If dt.Rows(i)("masa_bln1") >= masaRet(3) Then
                                    ret = True
                                    ReDim masaRet(5)
                                    Dim rw2 As DataRow = dt.Rows(i)
                                    masaRet(0) = rw2("masa_bln1")
                                    masaRet(1) = rw2("masa_bln2")
                                    masaRet(2) = rw2("masa_thn")
                                    masaRet(3) = rw2("rev")
                                    masaRet(4) = rw2("id")
                                    rw2 = Nothing
                                    Exit For
                                End If
                            End If
                        Next
                    End If

                End If
            End If
            Return ret
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (cek_no_dok_pk). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' PM counterpart of noDokPKExist: it also matches npwp, and FPS numbers must be jns_dok 1 or
    ''' 7. When creating, any match counts as found unless it is a replacement lookup, and masaRet
    ''' is filled without ReDim, so it needs five elements. When posting, only a replacement lookup
    ''' counts, and masaRet is ReDimmed before filling. A lookup with no rows returns False.
    ''' </summary>
    Public Function noDokPMExist(ByRef masaRet() As String, ByVal noDok As String, ByVal isfps As Boolean, ByVal npwp As String, Optional ByVal isPengganti As Boolean = False, Optional ByVal B2B3 As String = "", Optional ByVal canDouble As Boolean = False) As Boolean
        Dim ret As Boolean = False
        Dim strSql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim rw As DataRow
        Dim noDokVal As String
        Try
            strSql = "SELECT id, masa_bln1, masa_bln2, masa_thn, rev FROM trx_bukti_potong WHERE "
            If Not isfps Then
                strSql &= "no_dok = ? AND jns_dok <> 1 "
                noDokVal = noDok
            Else
                Dim arrNodok() As String = Split(noDok, ".")
                strSql &= "(jns_dok = 1 OR jns_dok = 7) AND "
                ' The parameter carries the number from its first dot, so "010.000-24.12345678" is
                ' sent as ".000-24.12345678" and compared with MID(no_dok,4,16).
                strSql &= "MID(no_dok,4,16) = ? "
                noDokVal = "." & arrNodok(1) & "." & arrNodok(2)
            End If
            strSql &= "AND jns_trans = 'PM' "
            If isPengganti Then
                strSql &= "AND masa_bln1 = " & masaRet(0) & " AND masa_bln2 = " & masaRet(1) & " AND masa_thn = " & masaRet(2) & " AND rev = " & masaRet(3) & " "
            Else
                ' This is the same month-3-of-2013 split as noDokPKExist, except that masaRet(2)
                ' in the Or part is compared without CInt.
                If (CInt(masaRet(0)) > 3 And CInt(masaRet(1)) > 3 And CInt(masaRet(2)) = 2013 Or masaRet(2) > 2013) Then
                    strSql &= "AND ((masa_bln1 > 3 AND masa_bln2 > 3 AND masa_thn = 2013) OR masa_thn > 2013) "
                Else
                    strSql &= "AND ((masa_bln1 <= 3 AND masa_bln2 <= 3 AND masa_thn = 2013) OR masa_thn < 2013) "
                End If
                strSql &= "AND fg_locked = 0 AND fg_aktif = 0 "
            End If
            ' @no_dok is added before @npwp because the placeholders appear in that order; the
            ' period clauses carry no placeholders.
            strSql &= "AND npwp = ? "
            ' Only whether B2B3 is non-empty matters here; the filter admits id_trans 2 or 3
            ' whatever its value.
            If B2B3 <> "" Then
                strSql &= " AND (id_trans = 2 or id_trans = 3) "
            End If
            da = New OleDbDataAdapter(strSql, V_CONN)
            da.SelectCommand.Parameters.AddWithValue("@no_dok", noDokVal)
            da.SelectCommand.Parameters.AddWithValue("@npwp", npwp)
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then

                If canDouble Then
                    If isPengganti Then
                        ReDim masaRet(5)
                        rw = dt.Rows(0)
                        masaRet(0) = rw("masa_bln1")
                        masaRet(1) = rw("masa_bln2")
                        masaRet(2) = rw("masa_thn")
                        masaRet(3) = rw("rev")
                        masaRet(4) = rw("id")
                        rw = Nothing
                        ret = True
                    Else
                        ret = False
                    End If
                Else
                    If isPengganti Then
                        ret = False
                    Else
                        rw = dt.Rows(0)
                        masaRet(0) = rw("masa_bln1")
                        masaRet(1) = rw("masa_bln2")
                        masaRet(2) = rw("masa_thn")
                        masaRet(3) = rw("rev")
                        masaRet(4) = rw("id")
                        rw = Nothing
                        ret = True
                    End If
                End If
            End If
            Return ret
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (cek_no_dok_pm). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the counter for jns_fk from trx_fp_counter as text. Returns "0" when no row exists,
    ''' and the string "False" on an error after showing and logging it, so callers must check for
    ''' that text before using the value as a number.
    ''' </summary>
    Public Function getFakturNo(ByVal jns_fk As String) As String
        Dim dr As OleDb.OleDbDataReader
        Dim retVal As String = "0"
        Try
            Dim c As New OleDb.OleDbCommand("SELECT counter FROM trx_fp_counter WHERE jns_fk = " & jns_fk, V_CONN)
            dr = c.ExecuteReader
            If dr.HasRows Then
                dr.Read()

                retVal = dr(0)
            End If
            dr.Close()
            Return retVal
        Catch ex As Exception
            SHOW_ERROR("Failed (get_faktur_counter). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (get_faktur_counter). Message : " & ex.Message)
            Return "False"
        End Try
    End Function

    ''' <summary>
    ''' Adds 1 to the counter of jns_fk, or with isIncriment False writes newValue. newValue goes
    ''' into the SQL as is, so it must be numeric text. A jns_fk with no row updates nothing and
    ''' still returns True. Errors are logged and give False.
    ''' </summary>
    Public Function updateFakturNo(ByVal jns_fk As String, Optional ByVal isIncriment As Boolean = True, Optional ByVal newValue As String = "") As Boolean
        Try
            Dim c As New OleDb.OleDbCommand
            Dim strSQL As String
            If isIncriment Then
                strSQL = "UPDATE trx_fp_counter tx SET tx.counter = tx.counter + 1 WHERE jns_fk = " & jns_fk
            Else
                strSQL = "UPDATE trx_fp_counter tx SET tx.counter = " & newValue & " WHERE jns_fk = " & jns_fk
            End If
            c.Connection = V_CONN
            c.CommandText = strSQL
            c.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (update_counter_fp). Message : " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every row of the period and revision and puts the deleted-row count in errMsg. It
    ''' then calls updateFlagLocked, so the revision below is unlocked once nothing newer remains,
    ''' reversing the lock set by duplicateFaktur. If the unlock fails, errMsg holds that failure
    ''' message instead of the count and the result is False.
    ''' </summary>
    Public Function hapusAllFaktur(ByRef errMsg As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String) As Boolean
        Dim c As OleDbCommand
        Try
            c = New OleDbCommand
            c.Connection = V_CONN
            c.CommandText = "DELETE * FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & rev
            Dim res As Integer = c.ExecuteNonQuery
            errMsg = res.ToString

            If Not updateFlagLocked(errMsg, ms1, ms2, msTh, rev) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            errMsg = "Failed (delete_faktur). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' If no row of the period has a rev above rev, sets fg_locked = 0 on the rows of rev - 1.
    ''' Example: rev "2" with no rev 3 rows unlocks rev 1. rev must convert to an integer, and rev
    ''' "0" targets rev -1.
    ''' </summary>
    Public Function updateFlagLocked(ByRef errMsg As String, ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String) As Boolean
        Dim c As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Try
            c = New OleDbCommand
            c.Connection = V_CONN
            Dim strSQL As String = "SELECT COUNT(1) FROM trx_bukti_potong WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev>" & rev
            da = New OleDbDataAdapter(strSQL, V_CONN)
            dt = New DataTable
            da.Fill(dt)
            ' COUNT returns one row, so Rows(0) always exists here.
            If dt.Rows(0).Item(0) = 0 Then
                c.CommandText = "UPDATE trx_bukti_potong SET fg_locked = 0 WHERE masa_bln1=" & ms1 & " AND masa_bln2=" & ms2 & " AND masa_thn=" & msTh & " AND rev=" & Convert.ToInt32(rev) - 1
                c.ExecuteNonQuery()
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (update_flag_locked). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns, through the ByRef arguments, the summed dpp, ppn and ppnbm of one id_trans in one
    ''' period and revision, or zeros when no row matches. On an error the three outputs keep their
    ''' incoming values, and errMsg names the id_trans.
    ''' </summary>
    Protected Sub getSumFaktur(ByRef errMsg As String, ByRef dpp As Double, ByRef ppn As Double, ByRef ppnbm As Double, ByVal id_trans As String, ByVal ms1 As String, ByVal ms2 As String, ByVal th As String, ByVal rev As String)
        Dim c As OleDbCommand
        Dim dr As OleDbDataReader
        Dim strSQL, whereAddress As String
        Try
            c = New OleDbCommand
            c.Connection = V_CONN
            If id_trans = "5" Or id_trans = "2" Or id_trans = "3" Then
                whereAddress = ""
                ' Filtering on one id_trans and grouping by it yields at most one row. When
                ' nothing matches there is no row at all, which the HasRows test maps to zeros.
                strSQL = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm) FROM trx_bukti_potong  WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & th & " AND rev = " & rev & " AND id_trans = " & id_trans & whereAddress & " GROUP BY id_trans"
            Else
                strSQL = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm) FROM trx_bukti_potong  WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & th & " AND rev = " & rev & " AND id_trans = " & id_trans & " GROUP BY id_trans"
            End If
            c.CommandText = strSQL

            dr = c.ExecuteReader
            If dr.HasRows Then
                dr.Read()
                dpp = dr.Item(0)
                ppn = dr.Item(1)
                ppnbm = dr.Item(2)
            Else
                dpp = 0
                ppn = 0
                ppnbm = 0
            End If
            dr.Close()

        Catch ex As Exception
            errMsg = "Failed (get_faktur_" & id_trans & "). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Sums dpp, ppn and ppnbm of id_trans 5 rows whose id_trans_dtl is in kdFaktur, a comma list
    ''' such as "1,2" placed inside IN (...). Rows whose no_dok appears in the ket of a jns_dok 5
    ''' row from the same set are left out of the sum.
    ''' </summary>
    Public Sub getDetailPK(ByRef errMsg As String, ByRef dpp As Double, ByRef ppn As Double, ByRef ppnbm As Double, ByVal kdFaktur As String, ByVal ms1 As String, ByVal ms2 As String, ByVal th As String, ByVal rev As String)
        Dim c As OleDbCommand
        Dim dr As OleDbDataReader
        Dim o_faktur As String
        Try
            c = New OleDbCommand
            c.Connection = V_CONN
            o_faktur = ""
            c.CommandText = "SELECT ket FROM trx_bukti_potong  WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & th & " AND rev = " & rev & " AND id_trans = 5 AND id_trans_dtl IN (" & kdFaktur & ") AND jns_dok = 5"
            dr = c.ExecuteReader
            ' Each ket is quoted and followed by a comma, and the final comma is cut below.
            ' Example: kets A and B give " AND no_dok NOT IN ('A','B')". With no such rows, no
            ' filter is added.
            While dr.Read
                o_faktur &= "'" & dr(0) & "',"
            End While
            dr.Close()
            If o_faktur <> "" Then
                o_faktur = " AND no_dok NOT IN (" & Mid(o_faktur, 1, Len(o_faktur) - 1) & ")"
            End If
            c.CommandText = "SELECT SUM(dpp), SUM(ppn), SUM(ppnbm) FROM trx_bukti_potong  WHERE masa_bln1 = " & ms1 & " AND masa_bln2 = " & ms2 & " AND masa_thn = " & th & " AND rev = " & rev & " AND id_trans = 5 AND id_trans_dtl IN (" & kdFaktur & ")" & o_faktur & " GROUP BY id_trans"
            dr = c.ExecuteReader
            ' Without matching rows the outputs are zero; on an error they keep their incoming
            ' values.
            If dr.HasRows Then
                dr.Read()
                dpp = dr.Item(0)
                ppn = dr.Item(1)
                ppnbm = dr.Item(2)
            Else
                dpp = 0
                ppn = 0
                ppnbm = 0
            End If
            dr.Close()
        Catch ex As Exception
            errMsg = "Failed (get_detail_pk). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the next revision of the period held in trx_header_spt row idSpt. Every
    ''' trx_bukti_potong row of that period and revision is copied with rev + 1, then all rows of
    ''' the period up to the old revision get fg_locked = 1. On success errMsg holds
    ''' masa_bln1,masa_bln2,masa_thn,th_bk1,th_bk2,rev, where th_bk1 and th_bk2 are literal text and
    ''' rev is the old value. An unknown idSpt gives False with a message. Each insert is its own
    ''' command, so a failure part-way leaves the rows already inserted.
    ''' </summary>
    Public Function duplicateFaktur(ByRef errMsg As String, ByVal idSpt As String) As Boolean
        Dim c As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dtHeaderSpt As New DataTable
        Dim faktur_DT As New DataTable
        Dim faktur_Old As New DataTable

        Dim strSQL, strSQL2 As String
        Dim strKolom, strValues As String

        Dim r As DataRow

        Dim i As Integer
        Try
            da = New OleDbDataAdapter("SELECT * FROM trx_header_spt WHERE id=" & idSpt, V_CONN)
            da.Fill(dtHeaderSpt)
            If dtHeaderSpt.Rows.Count > 0 Then
                ' Rows are copied in id order. The id_edit lookup below only sees copies already
                ' inserted, so a referenced row with a lower id is found in the new revision.
                da.SelectCommand.CommandText = "SELECT * FROM trx_bukti_potong WHERE masa_bln1=" & _
                                                dtHeaderSpt.Rows(0).Item("masa_bln1") & " AND masa_bln2=" & _
                                                dtHeaderSpt.Rows(0).Item("masa_bln2") & " AND masa_thn=" & _
                                                dtHeaderSpt.Rows(0).Item("masa_thn") & " AND rev=" & _
                                                dtHeaderSpt.Rows(0).Item("rev") & " ORDER BY id"

                faktur_Old = New DataTable
                faktur_DT = New DataTable
                da.Fill(faktur_Old)
                c = New OleDbCommand
                c.Connection = V_CONN
                For i = 0 To faktur_Old.Rows.Count - 1
                    r = faktur_Old.Rows(i)
                    strKolom = ""
                    strValues = ""
                    Dim tglDok2 As String = Nothing
                    ' Nullable columns are added only when set, so NULL stays NULL in the copy.
                    ' jns_dok2 and jns_dok_pengganti are joined in as text, and tgl_dok2 is the
                    ' only optional value bound through a placeholder.
                    If Not IsDBNull(r.Item("jns_dok2")) Then
                        strKolom &= ",jns_dok2"
                        strValues &= "," & r.Item("jns_dok2")
                    End If
                    If Not IsDBNull(r.Item("tgl_dok2")) Then
                        strKolom &= ",tgl_dok2"
                        strValues &= ",?"
                        tglDok2 = Convert.ToString(r.Item("tgl_dok2"))
                    End If
                    If Not IsDBNull(r.Item("jns_dok_pengganti")) Then
                        strKolom &= ",jns_dok_pengganti"
                        strValues &= "," & r.Item("jns_dok_pengganti")
                    End If
                    ' id_edit is remapped to the new revision using the id of the rev + 1 row
                    ' whose no_dok equals this row's ket and whose jns_trans matches. If no such
                    ' copy exists, the old id_edit is kept. The select command is reused for every
                    ' row, so its parameters are cleared first.
                    If Not IsDBNull(r.Item("id_edit")) Then
                        strSQL2 = "SELECT id FROM trx_bukti_potong WHERE no_dok=? " & _
                                "AND masa_bln1=" & r.Item("masa_bln1") & " AND masa_bln2=" & r.Item("masa_bln2") & " " & _
                                "AND masa_thn=" & r.Item("masa_thn") & " AND rev=" & (Double.Parse(r.Item("rev")) + 1) & " " & "AND jns_trans=?"
                        da.SelectCommand.CommandText = strSQL2
                        da.SelectCommand.Parameters.Clear()
                        da.SelectCommand.Parameters.AddWithValue("@no_dok", Convert.ToString(r.Item("ket")))
                        da.SelectCommand.Parameters.AddWithValue("@jns_trans", Convert.ToString(r.Item("jns_trans")))
                        faktur_DT.Clear()
                        da.Fill(faktur_DT)
                        strKolom &= ",id_edit"
                        If faktur_DT.Rows.Count > 0 Then
                            strValues &= "," & faktur_DT.Rows(0).Item("id")
                        Else
                            strValues &= "," & r.Item("id_edit")
                        End If
                    End If
                    ' The ? placeholders run jns_trans, npwp, nama, no_dok, tgl_dok, ket,
                    ' date_created, user_created, date_update, user_update, then tgl_dok2 from
                    ' strValues when present. The AddWithValue calls below follow exactly that
                    ' order, as OleDb binds by position. Numeric and flag columns are joined from
                    ' the old row as text.
                    strSQL = "INSERT INTO trx_bukti_potong (masa_bln1,masa_bln2,masa_thn,rev,jns_trans,id_trans,id_trans_dtl,jns_dok,npwp_or_tin,npwp,nama,no_dok,tgl_dok,dpp,ppn,ppnbm,ket,fg_aktif,fg_locked, fg_posting,date_created, user_created,date_update, user_update" & strKolom & ") " & _
                            "VALUES (" & r.Item("masa_bln1") & "," & r.Item("masa_bln2") & "," & r.Item("masa_thn") & "," & (Double.Parse(r.Item("rev")) + 1) & ",?," & r.Item("id_trans") & "," & r.Item("id_trans_dtl") & "," & r.Item("jns_dok") & "," & r.Item("npwp_or_tin") & ",?,?,?,?," & r.Item("dpp") & "," & r.Item("ppn") & "," & r.Item("ppnbm") & ",?," & r.Item("fg_aktif") & "," & r.Item("fg_locked") & ", " & r.Item("fg_posting") & ",?,?,?,?" & strValues & ")"
                    c.CommandText = strSQL
                    c.Parameters.Clear()
                    c.Parameters.AddWithValue("@jns_trans", Convert.ToString(r.Item("jns_trans")))
                    c.Parameters.AddWithValue("@npwp", Convert.ToString(r.Item("npwp")))
                    c.Parameters.AddWithValue("@nama", Convert.ToString(r.Item("nama")))
                    c.Parameters.AddWithValue("@no_dok", Convert.ToString(r.Item("no_dok")))
                    c.Parameters.AddWithValue("@tgl_dok", Convert.ToString(r.Item("tgl_dok")))
                    c.Parameters.AddWithValue("@ket", Convert.ToString(r.Item("ket")))
                    c.Parameters.AddWithValue("@date_created", Convert.ToString(r.Item("date_created")))
                    c.Parameters.AddWithValue("@user_created", Convert.ToString(r.Item("user_created")))
                    c.Parameters.AddWithValue("@date_update", Convert.ToString(r.Item("date_update")))
                    c.Parameters.AddWithValue("@user_update", Convert.ToString(r.Item("user_update")))
                    If tglDok2 IsNot Nothing Then
                        c.Parameters.AddWithValue("@tgl_dok2", tglDok2)
                    End If
                    r = Nothing
                    c.ExecuteNonQuery()
                Next
                c.Parameters.Clear()
                ' Locking every rev up to the old one leaves only the new revision unlocked.
                ' hapusAllFaktur, through updateFlagLocked, unlocks the revision below again.
                c.CommandText = "UPDATE trx_bukti_potong SET fg_locked = 1 WHERE masa_bln1=" & dtHeaderSpt.Rows(0).Item("masa_bln1") & " AND masa_bln2=" & dtHeaderSpt.Rows(0).Item("masa_bln2") & " AND masa_thn=" & dtHeaderSpt.Rows(0).Item("masa_thn") & " AND rev<=" & dtHeaderSpt.Rows(0).Item("rev")
                c.ExecuteNonQuery()

                Dim row As DataRow = dtHeaderSpt.Rows(0)
                errMsg = row.Item("masa_bln1") & "," & row.Item("masa_bln2") & "," & row.Item("masa_thn") & ",th_bk1,th_bk2," & row.Item("rev")
                row = Nothing

                Return True
            Else
                errMsg = "Data tidak ditemukan !"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (duplicating_faktur). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns rows of ref_jatah_faktur, with opsi appended after the table name as raw SQL, for
    ''' example a WHERE or ORDER BY clause. An empty opsi returns the whole table. Errors are not
    ''' caught.
    ''' </summary>
    Public Function getListJatah(Optional ByVal opsi As String = "") As DataTable

        Dim da As New OleDbDataAdapter("SELECT * FROM ref_jatah_faktur " & opsi, V_CONN)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt

    End Function

    ''' <summary>
    ''' Inserts one row without a column list, so the three values fill the table's columns in their
    ''' defined order. The arguments are untyped and are sent as strings.
    ''' </summary>
    Public Sub simpanJatah(ByVal nomor, ByVal awal, ByVal akhir)
        Dim c As New OleDbCommand
        c.Connection = V_CONN
        c.CommandText = "INSERT INTO ref_jatah_faktur VALUES (?, ?, ?)"
        c.Parameters.AddWithValue("@nomor", Convert.ToString(nomor))
        c.Parameters.AddWithValue("@awal", Convert.ToString(awal))
        c.Parameters.AddWithValue("@akhir", Convert.ToString(akhir))
        c.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Updates awal and akhir of the row with the given nomor. Parameters are added in placeholder
    ''' order (awal, akhir, then nomor), and a nomor that matches no row changes nothing.
    ''' </summary>
    Public Sub editJatah(ByVal nomor, ByVal awal, ByVal akhir)
        Dim c As New OleDbCommand
        c.Connection = V_CONN
        c.CommandText = "UPDATE ref_jatah_faktur SET awal = ?, akhir = ? WHERE nomor = ?"
        c.Parameters.AddWithValue("@awal", Convert.ToString(awal))
        c.Parameters.AddWithValue("@akhir", Convert.ToString(akhir))
        c.Parameters.AddWithValue("@nomor", Convert.ToString(nomor))
        c.ExecuteNonQuery()
    End Sub

#End Region ' BUSS_RULE
End Class

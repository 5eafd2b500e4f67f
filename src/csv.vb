' Builds a semicolon-delimited export file for one record identified by id from tables read
' through V_CONN, and reads a text file back into a list of lines. createCSVLapor drives the
' export: it writes a profile line, an induk line and an AB line with one writer, then calls the
' header and detail generators in append mode for the form codes A1, A2, B1, B2 and B3 in that
' order. Finally it rewrites the whole file, either as text passed through capcay's EncryptString
' or as GZip, depending on the application version string. Each generator frames its lines with
' beginLine and endLine and reports failure through the ByRef errMsg, where an empty errMsg means
' success. The ProgressBar is advanced one step at many points, so its Maximum must allow for all
' of these steps.
Imports System.IO
Imports System.IO.Compression
Imports System.Data.OleDb

''' <summary>
''' Holds the line markers that every generator shares; its Dispose releases no resources and only
''' records that it was called.
''' </summary>
Public Class csv : Implements IDisposable

    Protected beginFile As String = Nothing, endFile As String = Nothing
    ''' <summary>
    ''' Every record line starts with beginLine and ends with endLine, e.g. a header line
    ''' "&lt;--;131;H-1111-A1;3;1500;--&gt;;".
    ''' </summary>
    Protected beginLine As String = "<--;", endLine As String = "-->;"

    ''' <summary>
    ''' Returns True only when every section was written and the final rewrite completed; on False,
    ''' errMsg holds the reason and the file at path may be partly written.
    ''' </summary>
    Public Function createCSVLapor(ByRef errMsg As String, ByVal path As String, ByVal id As String, ByRef pb1 As ProgressBar) As Boolean
        Try
            Dim sw As StreamWriter

            ' Append is False, so any existing file at path is replaced; every later generator
            ' opens the same path in append mode.
            sw = New StreamWriter(path, False)

            Dim strLine As String = Me.generateCSVProfil(errMsg)
            If Not errMsg = "" Then Return False

            ' The bar advances once before and once after each write, so these three sections add
            ' six steps.
            pb1.Value += 1
            strLine &= vbNewLine
            sw.Write(strLine)
            pb1.Value += 1

            strLine = Me.generateCSVInduk(errMsg, id)
            If Not errMsg = "" Then Return False

            pb1.Value += 1
            strLine &= vbNewLine
            sw.Write(strLine)
            pb1.Value += 1

            strLine = Me.generateCSVAB(errMsg, id)
            If Not errMsg = "" Then Return False

            pb1.Value += 1
            strLine &= vbNewLine
            sw.Write(strLine)
            pb1.Value += 1

            ' This writer must be closed before the header and detail methods open their own
            ' writers on the same path, because a second writer cannot open the file while this
            ' one holds it.
            sw.Flush()
            sw.Close()
            sw.Dispose()

            ' Each form's summary header line is written before that form's detail lines. The
            ' first failure stops the sequence, and the forms after it are not written.
            If Not Me.generateCSVHeaderAB(errMsg, path, id, "A1", pb1) Then Return False
            If Not Me.generateCSVDetilABNew(errMsg, path, id, "A1", pb1) Then Return False
            If Not Me.generateCSVHeaderAB(errMsg, path, id, "A2", pb1) Then Return False
            If Not Me.generateCSVDetilABNew(errMsg, path, id, "A2", pb1) Then Return False
            If Not Me.generateCSVHeaderAB(errMsg, path, id, "B1", pb1) Then Return False
            If Not Me.generateCSVDetilABNew(errMsg, path, id, "B1", pb1) Then Return False
            If Not Me.generateCSVHeaderAB(errMsg, path, id, "B2", pb1) Then Return False
            If Not Me.generateCSVDetilABNew(errMsg, path, id, "B2", pb1) Then Return False
            If Not Me.generateCSVHeaderAB(errMsg, path, id, "B3", pb1) Then Return False
            If Not Me.generateCSVDetilABNew(errMsg, path, id, "B3", pb1) Then Return False

            ' Reads the finished plain file fully into memory; VB array bounds are upper indexes,
            ' so a 1000-byte file gives indices 0 to 999.
            Dim fsRead As FileStream = New FileStream(path, FileMode.Open, FileAccess.Read)
            Dim bufferRead(fsRead.Length - 1) As Byte
            fsRead.Read(bufferRead, 0, bufferRead.Length)
            fsRead.Close()
            fsRead.Dispose()

            ' When the version string equals this exact value, the text is encrypted and written
            ' back as text. Otherwise the bytes read above are GZip-compressed over the same path,
            ' so bufferRead is used only in the Else branch.
            If My.Application.Info.Version.ToString = "1.1.0.0" Then
                ' The text content is read again as a string because EncryptString takes text, not
                ' the byte buffer.
                Dim s As StreamReader = New StreamReader(path)
                strLine = s.ReadToEnd()
                s.DiscardBufferedData()
                s.Close()
                s.Dispose()

                Dim objCapcay As New capcay
                Dim strAlgo As New StreamWriter(path, False)
                strAlgo.Write(objCapcay.EncryptString(strLine))
                pb1.Value += 1
                strAlgo.Flush()
                strAlgo.Close()
                strAlgo.Dispose()
                pb1.Value += 1
                strLine = ""
            Else
                ' FileMode.Create truncates the file; this works because the plain content is
                ' already held in bufferRead.
                Dim fsCreate As New FileStream(path, FileMode.Create, FileAccess.Write)
                Dim gz As GZipStream = New GZipStream(fsCreate, CompressionMode.Compress, False)
                gz.Write(bufferRead, 0, bufferRead.Length)
                ' Closing gz writes the GZip trailer. Because leaveOpen is False, closing gz also
                ' closes fsCreate, so the following closes and disposes have no further effect.
                gz.Close()
                fsCreate.Close()
                gz.Dispose()
                fsCreate.Dispose()
            End If

            Return True
        Catch ex As Exception
            ' Any exception in the whole sequence is converted into errMsg and logged, rather than
            ' passed to the caller.
            errMsg = "Failed (file_handler). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the single profile line from the first row of ref_profile, together with the
    ''' application version and V_TGL_COMPILE. An empty table throws on Rows(0), which ends in the
    ''' catch with errMsg set and "" returned.
    ''' </summary>
    Private Function generateCSVProfil(ByRef errMsg As String) As String
        generateCSVProfil = ""

        ' errMsg is cleared first, so a caller that tests for a non-empty errMsg sees only this
        ' call's outcome.
        errMsg = ""
        Try
            Dim ad As New OleDbDataAdapter("SELECT * FROM ref_profile", V_CONN)
            Dim dt As New DataTable
            ad.Fill(dt)

            With dt.Rows(0)
                ' Semicolons inside alamat are replaced with spaces so the address cannot add
                ' fields. The other fields are inserted as stored.
                generateCSVProfil = beginLine & "131;PROFIL;00;00;" & My.Application.Info.Version.ToString & ";" & V_TGL_COMPILE & ";60;" _
                                  & .Item("npwp") & ";" & .Item("nama_wp_profile") & ";" & .Item("tgl_pengukuhan") & ";" _
                                  & Replace(.Item("alamat"), ";", " ") & ";" & .Item("kode_pos") & ";" & .Item("telepon") & ";" _
                                  & .Item("no_hp") & ";" & .Item("klu") & ";@@@@@-111;" & .Item("nmpjspt") & ";" _
                                  & .Item("nmpemimpin") & ";" & .Item("kota_wp") & ";" & .Item("nofax") & ";" _
                                  & .Item("jabpemimpin") & ";" & .Item("jabpjspt") & ";" & endLine
            End With

            Return generateCSVProfil
        Catch ex As Exception
            errMsg = "Failed (generate_profil). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the induk line from four queries: the npwp and flagppnbm of the profile, the
    ''' trx_header_spt row, the trx_induk row and the trx_induk_lamp row. Field order in the output
    ''' follows the order of the appends below.
    ''' </summary>
    Private Function generateCSVInduk(ByRef errMsg As String, ByVal id As String) As String
        generateCSVInduk = ""

        errMsg = ""
        Try
            Dim arr() As String
            Dim ad As New OleDbDataAdapter("SELECT npwp, flagppnbm FROM ref_profile", V_CONN)
            Dim dtProfile As New DataTable
            ad.Fill(dtProfile)

            ' Only a missing profile has its own message. A missing header, induk or lamp row
            ' throws on Rows(0) and is reported through the catch.
            If dtProfile.Rows.Count = 0 Then
                errMsg = "ERROR : Cannot find profile."
                Return ""
            End If

            Dim strNpwp As String = dtProfile.Rows(0)(0)
            Dim flagPPNBM As String = dtProfile.Rows(0)(1)

            ' id is placed in the query text unquoted, so it must be a value the database reads as
            ' a number.
            ad.SelectCommand.CommandText = "SELECT * FROM trx_header_spt WHERE id = " & id
            Dim dtHeaderSPT As New DataTable
            ad.Fill(dtHeaderSPT)

            ad.SelectCommand.CommandText = "SELECT * FROM trx_induk WHERE id_spt = " & id
            ' dtProfile is reused for the trx_induk rows, so from here on, including the final
            ' block, dtProfile.Rows(0) is the induk row and not the profile.
            dtProfile = New DataTable
            ad.Fill(dtProfile)

            With dtProfile.Rows(0)
                ' Month fields and V_BK1/V_BK2 are left-padded to two digits, e.g. 3 becomes "03".
                generateCSVInduk = beginLine & "131;1111;60;" & strNpwp & ";" & _
                                 dtHeaderSPT.Rows(0)("masa_bln1").ToString.PadLeft(2, "0") & ";" & _
                                 dtHeaderSPT.Rows(0)("masa_bln2").ToString.PadLeft(2, "0") & ";" & _
                                 dtHeaderSPT.Rows(0)("masa_thn") & ";" & V_BK1.PadLeft(2, "0") & ";" & V_BK2.PadLeft(2, "0") & ";" & _
                                 dtHeaderSPT.Rows(0)("rev") & ";" & flagPPNBM & ";"

                ' Copies columns 1 to 19 of the induk row by position and skips column 0, so the
                ' output depends on the table's column order.
                For i As Integer = 1 To 19
                    generateCSVInduk &= .Item(i) & ";"
                Next

                'Hitung kolom 20
                Dim dblTmpTotalBayar As Double
                Dim strTmpStatusBayar As String

                ' The payment total comes from iijmld when rev is "0". For a later revision it
                ' comes from iijmlf, unless iijmlf is empty, in which case iijmld is used.
                If dtHeaderSPT.Rows(0)("rev") = "0" Then
                    dblTmpTotalBayar = Double.Parse(.Item("iijmld"))
                Else
                    If .Item("iijmlf") = "" Then
                        dblTmpTotalBayar = Double.Parse(.Item("iijmld"))
                    Else
                        dblTmpTotalBayar = Double.Parse(.Item("iijmlf"))
                    End If
                End If

                ' The sign maps to a status code, e.g. a total of 500 gives "1" and -250 gives
                ' "2".
                If dblTmpTotalBayar = 0 Then
                    strTmpStatusBayar = "0"
                ElseIf dblTmpTotalBayar > 0 Then
                    strTmpStatusBayar = "1"
                Else
                    strTmpStatusBayar = "2"
                End If

                'Hitung tanggal pembayaran
                generateCSVInduk &= strTmpStatusBayar & ";"

                ' When the payment number is empty, two empty fields are still written so that
                ' later columns keep their positions.
                If .Item("iintpng") = "" Then
                    generateCSVInduk &= ";;"
                Else
                    generateCSVInduk &= .Item("iitglg") & ";" & .Item("iintpng") & ";"
                End If

                'Hitung kolom 21
                generateCSVInduk &= .Item("iiopth11") & ";" & IIf(.Item("iiopth12") = "0", "0;0;", IIf(.Item("iiopth12") = "1", "1;0;", "0;1;"))

                'Hitung Kolom 22 dan 23
                generateCSVInduk &= IIf(.Item("iiopth212") = "0", "0;0;", IIf(.Item("iiopth212") = "1", "1;0;", "0;1;"))
                ' Each three-way option writes "0;0;" for "0", "1;0;" for "1" and "0;1;" for any
                ' other value. Here the last case also carries iihmspjk. Because IIf evaluates all
                ' its arguments, iihmspjk is read even when it is not used.
                generateCSVInduk &= IIf(.Item("iiopth31") = "0", "0;0;;", IIf(.Item("iiopth31") = "1", "1;0;;", "0;1;" & .Item("iihmspjk") & ";"))
                'Hitung kolom 24
                generateCSVInduk &= IIf(.Item("iiopth32") = "0", "0;", "1;")
                'Hitung kolom 25
                generateCSVInduk &= IIf(.Item("iiopth17c") = "0", "0;", "1;")
                ' Any value other than "0" or "1" selects the second flag, so an unexpected value
                ' is written as "0;1;".
                generateCSVInduk &= IIf(.Item("iiopth17cab") = "0", "0;0;", IIf(.Item("iiopth17cab") = "1", "1;0;", "0;1;"))
                'Hitung kolom 26
                generateCSVInduk &= IIf(.Item("iiopth17d") = "0", "0;", "1;")
                generateCSVInduk &= IIf(.Item("iiopth17dab") = "0", "0;0;", IIf(.Item("iiopth17dab") = "1", "1;0;", "0;1;"))
                'Hitung kolom 27
                generateCSVInduk &= IIf(.Item("iiopth94c") = "0", "0;", "1;")
                'Hitung kolom 28
                generateCSVInduk &= .Item("iiijmla") & ";" & .Item("iiijmlb") & ";"
                'Hitung kolom 29 dan 30
                If .Item("iiicntpn") = "" Then
                    ' Two empty fields keep the date and number columns aligned when there is no
                    ' payment number.
                    generateCSVInduk &= ";;"
                Else
                    generateCSVInduk &= .Item("iiictgl") & ";" & .Item("iiicntpn") & ";"
                End If

                'Hitung kolom 31-34
                generateCSVInduk &= .Item("ivjmla") & ";"
                ' Uses the same empty-pair rule as the earlier payment fields, so the column count
                ' does not depend on whether a payment exists.
                If .Item("ivbntpn") = "" Then
                    generateCSVInduk &= ";;"
                Else
                    generateCSVInduk &= .Item("ivbtgl") & ";" & .Item("ivbntpn") & ";"
                End If

                'Hitung kolom 35-39
                generateCSVInduk &= .Item("vjmla") & ";" & .Item("vjmlb") & ";" & .Item("vjmlc") & ";" & .Item("vjmld") & ";" & .Item("vjmle") & ";"
                'Hitung kolom 40 & 41
                Dim strTmpStatusLB As String = IIf(dtHeaderSPT.Rows(0)("rev") = "0", .Item("vjmlc"), .Item("vjmle"))
                ' The status source is vjmlc for rev "0" and vjmle otherwise, e.g. "150" gives "1"
                ' and "-40" gives "2". IIf evaluates every argument, so Double.Parse always runs,
                ' and a non-numeric value fails the whole line through the catch.
                generateCSVInduk &= IIf(strTmpStatusLB = "0", "0", IIf(Double.Parse(strTmpStatusLB) > 0, "1", "2")) & ";" & IIf(.Item("vfntpn") = "", ";;", .Item("vftgl") & ";" & .Item("vfntpn") & ";")
            End With

            ad.SelectCommand.CommandText = "SELECT * FROM trx_induk_lamp WHERE id_spt = " & id
            Dim dtIndukLamp As New DataTable
            ad.Fill(dtIndukLamp)

            With dtIndukLamp.Rows(0)
                ' Each opsi value is comma-separated, and only its leading parts are written, e.g.
                ' opsi7 "1,3" gives "1;3;". A value without a comma has no arr(1), so opsi7, opsi8
                ' and a selected opsi10 need both parts.
                arr = Split(.Item("opsi1"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi2"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi3"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi4"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi5"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi6"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi7"), ",")
                generateCSVInduk &= arr(0) & ";" & arr(1) & ";"

                arr = Split(.Item("opsi8"), ",")
                generateCSVInduk &= arr(0) & ";" & arr(1) & ";"

                arr = Split(.Item("opsi9"), ",")
                generateCSVInduk &= arr(0) & ";"

                arr = Split(.Item("opsi10"), ",")
                ' A selected opsi10 such as "1,2" gives "1;Lampiran Lain-lain;2;". Any other first
                ' part, e.g. "0", gives "0;;0;".
                If arr(0) = "1" Then
                    generateCSVInduk &= arr(0) & ";"
                    generateCSVInduk &= "Lampiran Lain-lain;"
                    generateCSVInduk &= arr(1) & ";"
                Else
                    generateCSVInduk &= arr(0) & ";;0;"
                End If
            End With

            With dtProfile.Rows(0)
                ' Reads the induk row: optkuasa "0" gives "1;0;" and any other value gives "0;1;",
                ' followed by tglspt and tempatspt.
                generateCSVInduk &= IIf(.Item("optkuasa") = "0", "1;0;", "0;1;") & .Item("tglspt") & ";" & .Item("tempatspt")
            End With

            generateCSVInduk &= ";" & endLine
            Return generateCSVInduk
        Catch ex As Exception
            errMsg = "Failed (generate_induk). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the single AB line from the trx_l1111ab row for this id. The adapter's initial
    ''' ref_profile query is replaced before Fill, so only trx_l1111ab is read.
    ''' </summary>
    Private Function generateCSVAB(ByRef errMsg As String, ByVal id As String) As String
        generateCSVAB = ""

        errMsg = ""
        Try
            Dim ad As New OleDbDataAdapter("SELECT * FROM ref_profile", V_CONN)
            ad.SelectCommand.CommandText = "SELECT * FROM trx_l1111ab WHERE id_spt = " & id
            Dim dtAB As New DataTable
            ad.Fill(dtAB)

            With dtAB.Rows(0)
                generateCSVAB = beginLine & "131;D-1111-AB;"
                ' Copies columns 1 to 31 by position, skipping column 0, then appends named
                ' columns.
                For i As Integer = 1 To 31
                    generateCSVAB &= .Item(i) & ";"
                Next
                ' The iiibtgl2 field is left empty when iiib2 is "0". IIf still reads iiibtgl2 in
                ' every case.
                generateCSVAB &= .Item("iiia2") & ";" & .Item("iiib1") & ";" & .Item("iiib2") & ";" & IIf(.Item("iiib2") = "0", "", .Item("iiibtgl2")) & ";" _
                               & .Item("iiib3") & ";" & .Item("iiib4") & ";" & .Item("iiic") & ";" _
                               & endLine
            End With

            Return generateCSVAB
        Catch ex As Exception
            errMsg = "Failed (generate_form.ab). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Appends one summary line for a form code: the row count and the dpp sum, plus the ppn and
    ''' ppnbm sums except for A1. Rows are counted in trx_bukti_potong for the header's period and
    ''' rev, with fg_aktif 0 and fg_posting 1. The bar advances once.
    ''' </summary>
    Private Function generateCSVHeaderAB(ByRef errMsg As String, ByVal path As String, ByVal id As String, ByVal formulir As String, ByRef pb1 As ProgressBar) As Boolean
        Dim strLine As String = ""
        errMsg = ""
        Dim sw As StreamWriter = Nothing
        Try
            sw = New StreamWriter(path, True)

            'Get Data Header FORM
            Dim ad As New OleDbDataAdapter("SELECT * FROM trx_header_spt WHERE id = " & id, V_CONN)
            Dim dtHeader As New DataTable
            ad.Fill(dtHeader)

            If dtHeader.Rows.Count = 0 Then
                errMsg = "ERROR. Cannot find header."
                Return False
            End If

            Dim idForm As String = Nothing
            ' Maps each form code to its id_trans value; generateCSVDetilABNew uses the same
            ' mapping, so both must be changed together.
            Select Case formulir
                Case "A1"
                    idForm = "4"
                Case "A2"
                    idForm = "5"
                Case "B1"
                    idForm = "1"
                Case "B2"
                    idForm = "2"
                Case "B3"
                    idForm = "3"
            End Select

            ' In VB, = treats Nothing as an empty string, so an unmatched form code reaches the
            ' error branch.
            If idForm = Nothing Then
                errMsg = "ERROR. Invalid formulir."
                Return False
            Else
                With dtHeader.Rows(0)
                    ' The query uses aggregates without GROUP BY, so it always returns exactly one
                    ' row, and Rows(0) exists even when nothing matches.
                    ad.SelectCommand.CommandText = "SELECT COUNT(1), SUM(dpp), SUM(ppn), SUM(ppnbm) FROM trx_bukti_potong " _
                                                 & "WHERE masa_bln1=" & .Item("masa_bln1") _
                                                 & " AND masa_bln2=" & .Item("masa_bln2") _
                                                 & " AND masa_thn=" & .Item("masa_thn") _
                                                 & " " & "AND rev=" & .Item("rev") _
                                                 & " " & "AND id_trans=" & idForm _
                                                 & " AND fg_aktif = 0 AND fg_posting = 1 "

                    Dim dtDetil As New DataTable
                    ad.Fill(dtDetil)

                    strLine = beginLine & "131;H-1111-" & formulir & ";"
                    ' For A1 the IIf yields "", so its line has two data fields where the other
                    ' forms have four.
                    strLine &= dtDetil.Rows(0)(0) & ";" & dtDetil.Rows(0)(1) & ";" & IIf(formulir = "A1", "", dtDetil.Rows(0)(2) & ";" & dtDetil.Rows(0)(3) & ";") _
                            & endLine & vbNewLine
                End With
            End If

            sw.Write(strLine)

            pb1.Value += 1

            sw.Flush()
            sw.Close()
            sw.Dispose()

            Return True
        Catch ex As Exception
            errMsg = "Failed (generate_header_form." & formulir & "). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return False
        Finally
            ' The Finally runs on every exit, including the early Returns, so the writer is closed
            ' after Close or Dispose above or after an error.
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Function

    ''' <summary>
    ''' Appends one line per trx_bukti_potong row matching the header's period, rev and form,
    ''' ordered by tgl_dok and then date_created. No matching rows appends nothing and still returns
    ''' True. The bar advances once per row.
    ''' </summary>
    Private Function generateCSVDetilABNew(ByRef errMsg As String, ByVal path As String, ByVal id As String, ByVal formulir As String, ByRef pb1 As ProgressBar) As Boolean
        Dim strLine As String = ""
        errMsg = ""
        Dim sw As StreamWriter = Nothing
        Try
            sw = New StreamWriter(path, True)

            'Get Data Header FORM
            Dim ad As New OleDbDataAdapter("SELECT * FROM trx_header_spt WHERE id = " & id, V_CONN)
            Dim dtHeader As New DataTable
            ad.Fill(dtHeader)

            If dtHeader.Rows.Count = 0 Then
                errMsg = "ERROR. Cannot find header."
                Return False
            End If

            Dim idForm As String = Nothing
            Select Case formulir
                Case "A1"
                    idForm = "4"
                Case "A2"
                    idForm = "5"
                Case "B1"
                    idForm = "1"
                Case "B2"
                    idForm = "2"
                Case "B3"
                    idForm = "3"
            End Select

            If idForm = Nothing Then
                errMsg = "ERROR. Invalid formulir."
                Return False
            Else
                With dtHeader.Rows(0)
                    ad.SelectCommand.CommandText = "SELECT * FROM trx_bukti_potong " _
                                                 & "WHERE masa_bln1=" & .Item("masa_bln1") _
                                                 & " AND masa_bln2=" & .Item("masa_bln2") _
                                                 & " AND masa_thn=" & .Item("masa_thn") _
                                                 & " " & "AND rev=" & .Item("rev") _
                                                 & " " & "AND id_trans=" & idForm _
                                                 & " AND fg_aktif = 0 AND fg_posting = 1 " _
                                                 & "ORDER BY tgl_dok, date_created"
                End With

                Dim dtDetil As New DataTable
                ad.Fill(dtDetil)

                For i As Integer = 0 To dtDetil.Rows.Count - 1
                    Dim strDetil As String = ""
                    With dtDetil.Rows(i)
                        'A1 = 4
                        If IsDBNull(.Item("ket")) Then .Item("ket") = ""

                        Select Case formulir
                            Case "A1"
                                ' Semicolons are removed from nama, no_dok and ket so that free
                                ' text cannot add fields.
                                strDetil &= beginLine & "131;D-1111-A1;04;" & Replace(.Item("nama"), ";", "") & ";" & Replace(.Item("no_dok"), ";", "") _
                                    & ";" & .Item("tgl_dok") & ";" & .Item("dpp") & ";" & Replace(.Item("ket"), ";", "") & ";" & endLine & vbNewLine
                                'A2 = 5
                            Case "A2"
                                strDetil &= beginLine & "131;D-1111-A2;05;" & .Item("jns_dok")
                                ' For jns_dok 2, 4 and 5, jns_dok2 is joined to jns_dok with no
                                ' separator, e.g. "2" and "1" give "21".
                                If .Item("jns_dok") = "2" Or .Item("jns_dok") = "4" Or .Item("jns_dok") = "5" Then
                                    strDetil &= .Item("jns_dok2")
                                End If
                                ' id_trans_dtl is padded to two digits, e.g. 7 becomes "07". The
                                ' flag field after it is "1" only when jns_dok is "5".
                                strDetil &= _
                                    ";" & .Item("npwp_or_tin") & ";" & Replace(.Item("nama"), ";", "") & ";" & .Item("npwp") & ";" & .Item("id_trans_dtl").ToString.PadLeft(2, "0") _
                                    & ";" & IIf(.Item("jns_dok") = "5", "1", "0") & ";" & Replace(.Item("no_dok"), ";", "") & ";" & .Item("tgl_dok") & ";" & .Item("dpp") & ";" & .Item("ppn") _
                                    & ";" & .Item("ppnbm") & ";" & Replace(.Item("ket"), ";", "") & ";" & endLine & vbNewLine
                                'B1 = 1
                            Case "B1"
                                strDetil &= beginLine & "131;D-1111-B1;01;" & .Item("jns_dok") & ";" & Replace(.Item("nama"), ";", "") & ";" _
                                    & Replace(.Item("no_dok"), ";", "") & ";" & .Item("tgl_dok") & ";" _
                                    & IIf(IsDBNull(.Item("tgl_dok2")), "", .Item("tgl_dok2")) & ";" & .Item("dpp") & ";" _
                                    & .Item("ppn") & ";" & .Item("ppnbm") & ";" & Replace(.Item("ket"), ";", "") & ";" _
                                    & endLine & vbNewLine
                                'B2 = 2
                            Case "B2"
                                strDetil &= beginLine & "131;D-1111-B2;02;" & .Item("jns_dok")
                                ' B2 adds the jns_dok2 suffix for codes 4, 6 and 7, and flags "1"
                                ' only for 7. B3 below follows the same layout with its own label.
                                If .Item("jns_dok") = "4" Or .Item("jns_dok") = "6" Or .Item("jns_dok") = "7" Then
                                    strDetil &= .Item("jns_dok2")
                                End If
                                strDetil &= _
                                    ";" & Replace(.Item("nama"), ";", "") & ";" & .Item("npwp") & ";" & .Item("id_trans_dtl").ToString.PadLeft(2, "0") _
                                    & ";" & IIf(.Item("jns_dok") = "7", "1", "0") & ";" & Replace(.Item("no_dok"), ";", "") & ";" & .Item("tgl_dok") & ";" & .Item("dpp") & ";" & .Item("ppn") _
                                    & ";" & .Item("ppnbm") & ";" & Replace(.Item("ket"), ";", "") & ";" & endLine & vbNewLine
                                'B3 = 3
                            Case "B3"
                                strDetil &= beginLine & "131;D-1111-B3;03;" & .Item("jns_dok")
                                If .Item("jns_dok") = "4" Or .Item("jns_dok") = "6" Or .Item("jns_dok") = "7" Then
                                    strDetil &= .Item("jns_dok2")
                                End If
                                strDetil &= _
                                    ";" & Replace(.Item("nama"), ";", "") & ";" & .Item("npwp") & ";" & .Item("id_trans_dtl").ToString.PadLeft(2, "0") _
                                    & ";" & IIf(.Item("jns_dok") = "7", "1", "0") & ";" & Replace(.Item("no_dok"), ";", "") & ";" & .Item("tgl_dok") & ";" & .Item("dpp") & ";" & .Item("ppn") _
                                    & ";" & .Item("ppnbm") & ";" & Replace(.Item("ket"), ";", "") & ";" & endLine & vbNewLine
                        End Select
                    End With

                    sw.Write(strDetil)
                    pb1.Value += 1
                Next
            End If

            sw.Flush()
            sw.Close()
            sw.Dispose()

            Return True
        Catch ex As Exception
            errMsg = "Failed (generate_form." & formulir & "). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return False
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the result of IsDate, which parses the string under the current culture's date
    ''' settings.
    ''' </summary>
    Protected Function validasiTgl(ByVal tgl As String) As Boolean
        Try
            If Not IsDate(tgl) Then Return False

            Return True
        Catch ex As Exception
            Call INSERT_LOG_TRACE("Failed (validasi_tgl). Message : " & ex.Message, "")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds every line of the file to the caller's list without clearing it first. On more than
    ''' 65000 lines it returns False, and the 65000 lines already added stay in lst.
    ''' </summary>
    Public Function readCSVImport(ByRef errMsg As String, ByRef lst As List(Of String), ByVal stPathFile As String) As Boolean
        Try
            Dim striLine As String, intLine As Integer
            ' The Boolean argument turns off byte-order-mark detection, so the file is read with
            ' StreamReader's default UTF-8 encoding.
            Dim sr As StreamReader = New StreamReader(stPathFile, False)

            intLine = 0
            striLine = sr.ReadLine()
            Do Until striLine Is Nothing
                intLine += 1
                ' The count is checked before each line is added, e.g. a 65001-line file adds
                ' 65000 lines and then fails.
                If intLine > 65000 Then
                    errMsg = "Jumlah Data melebihi batas maksimal 65.000 baris !"
                    Return False
                End If

                lst.Add(striLine)
                striLine = sr.ReadLine()
            Loop

            sr.Close()
            sr.Dispose()

            Return True
        Catch ex As Exception
            errMsg = "Failed (read_csv). Message : " & ex.Message
            Call INSERT_LOG_TRACE(errMsg, "")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' No resources are held, so this only marks the instance as disposed, and repeated calls do
    ''' nothing more.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True

    End Sub

#Region " IDisposable Support "

    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Follows the standard IDisposable pattern: it does the disposal and then tells the
        ' garbage collector that no finalization is needed.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Records that Dispose has run, so later calls skip the cleanup branch.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
End Class

' Fills a local-mode ReportViewer with one of two embedded report definitions for the id passed to
' Show, taking the report parameters from database rows. Show stores the report kind and id, and
' the Load handler then runs getInfo and getHeader. These build the shared header parameters
' p1–p15 and the signer fields, and Load stops if either fails. For "induk" Load sets p1–p16 and
' calls showReportInduk; for "lamp_ab" it sets a subset and calls showReportAB. Each of those
' reads one row through the shared connection V_CONN, turns columns into formatted amounts, split
' dates and X marks, and pushes them in groups with SetParameters before Load refreshes the
' viewer.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms

Public Class frmReportContainer
    ''' <summary>
    ''' rev holds the header's revision value from h_trans(5); showReportInduk reads it, so
    ''' getHeader must run first.
    ''' </summary>
    Dim ms1, ms2, msTh, rev As String
    ''' <summary>
    ''' Filled from info(7) and info(8) by getInfo; showReportInduk prints them as signer when
    ''' OPTKUASA is "0".
    ''' </summary>
    Dim nmPim, jbPim As String 'pemimpin
    ''' <summary>
    ''' Filled from info(9) and info(10) by getInfo; showReportInduk prints them as signer when
    ''' OPTKUASA is anything but "0".
    ''' </summary>
    Dim nmKu, jbKu As String 'kuasa
    ''' <summary>
    ''' Shared header parameters: getInfo builds p1–p8, getHeader builds p9–p15, and the Load
    ''' handler builds p16 just before use.
    ''' </summary>
    Dim p1, p2, p3, p4, p5, p6, p7, p8, p9, p10 As ReportParameter
    Dim p11, p12, p13, p14, p15, p16 As ReportParameter
    ''' <summary>
    ''' formToPrint selects the report ("induk" or "lamp_ab"), and sptToPrint is the id_spt value
    ''' bound into both data queries. Both stay unset until the overloaded Show runs.
    ''' </summary>
    Private formToPrint, sptToPrint As String
    
    ''' <summary>
    ''' Stores the report kind and id before calling MyBase.Show, because the Load event raised by
    ''' the first Show reads them. Calling the base Show directly would leave both fields Nothing.
    ''' </summary>
    Public Overloads Sub Show(ByVal printWhat As String, ByVal idHeader As String)
        formToPrint = printWhat
        sptToPrint = idHeader
        MyBase.Show()
    End Sub

    Private Sub frmReportContainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""
        ' Local mode is what lets the viewer render an .rdlc taken from the assembly's embedded
        ' resources, as both branches below do.
        ReportViewer1.ProcessingMode = ProcessingMode.Local 'ProcessingMode.Local

        'Common Information
        If Not getInfo(errMsg) Then
            ' On failure the error is shown and the handler returns before any report resource is
            ' set, so the viewer stays empty.
            SHOW_ERROR(errMsg)
            Exit Sub
        End If

        ' Must run after getInfo and before either show routine, because it sets rev and p9–p15,
        ' which the later steps read.
        If Not getHeader(errMsg, sptToPrint) Then
            SHOW_ERROR(errMsg)
            Exit Sub
        End If

        'setup report
        'report 1111 induk
        If formToPrint = "induk" Then
            ' The embedded resource must be set before SetParameters, because LocalReport checks
            ' each parameter name against the loaded definition and throws for names it does not
            ' define.
            ReportViewer1.LocalReport.ReportEmbeddedResource = "eSPT._1111.repInduk.rdlc"

            'Set parameter header perusahaan
            p16 = New ReportParameter("pPPnBM", IIf(V_FG_PPNBB, "X", "").ToString())
            ' With an initializer, the bound must equal the element count minus one (15 for 16
            ' items), so adding a parameter means raising the bound too. p16 carries "X" when the
            ' global V_FG_PPNBB is true and "" otherwise.
            Dim lp As ReportParameter() = New ReportParameter(15) {p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p16}
            ReportViewer1.LocalReport.SetParameters(lp)

            'show report 1111 induk
            showReportInduk()

            'report 1111 lampiran A dan B
        ElseIf formToPrint = "lamp_ab" Then
            ReportViewer1.LocalReport.ReportEmbeddedResource = "eSPT._1111.repAB.rdlc"

            ' Only nine of the shared parameters are passed here, so p2–p5, p12, p13 and p16 are
            ' built but not sent to this report.
            Dim lp As ReportParameter() = New ReportParameter(8) {p1, p6, p7, p8, p9, p10, p11, p14, p15}
            ReportViewer1.LocalReport.SetParameters(lp)

            'show report 1111 lampiran A dan B
            showReportAB()

        End If
        ' Runs even when formToPrint matches neither branch or a show routine caught an error, so
        ' the viewer renders with whatever parameters were set so far.
        ReportViewer1.RefreshReport()
        ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
    End Sub

    ''' <summary>
    ''' Reads the company record through common.getInfo and builds p1–p8 from it, also storing the
    ''' two signer name/title pairs. It returns False when the lookup fails or throws, and sets
    ''' errMsg for the caller to show.
    ''' </summary>
    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try

            Dim cls As common = New common()
            ' A one-element placeholder; the entries read below are those found in info after
            ' cls.getInfo returns. The code expects indices 0 through 10.
            Dim info() As String = {""} '

            If cls.getInfo(errMsg, info) Then
                'INFO HEADER 1
                p1 = New ReportParameter("pNama", Mid(info(2), 1, 46))
                p2 = New ReportParameter("pAlamat", Mid(info(1), 1, 48))
                p3 = New ReportParameter("pTelp", info(3))
                p4 = New ReportParameter("pHP", info(5))
                p5 = New ReportParameter("pKLU", info(4))

                ' info npwp
                p6 = New ReportParameter("pNPWP1", Mid(info(0), 1, 2) + "." + Mid(info(0), 3, 3) + "." + Mid(info(0), 6, 3) + "." + Mid(info(0), 9, 1))
                p7 = New ReportParameter("pNPWP2", Mid(info(0), 10, 3))
                p8 = New ReportParameter("pNPWP3", Mid(info(0), 13, 3))

                ' These four are read only by showReportInduk's signer section.
                nmPim = info(7)
                jbPim = info(8)
                nmKu = info(9)
                jbKu = info(10)
                Return True
            Else
                'INFO HEADER 1
                p1 = New ReportParameter("pNama", "N/A")
                ' On a failed lookup the parameters still get "N/A" values, but the False return
                ' makes Load stop anyway. The signer fields keep their earlier values.
                p2 = New ReportParameter("pAlamat", "N/A")
                p3 = New ReportParameter("pTelp", "N/A")
                p4 = New ReportParameter("pHP", "N/A")
                p5 = New ReportParameter("pKLU", "N/A")

                ' info npwp
                p6 = New ReportParameter("pNPWP1", "N/A")
                p7 = New ReportParameter("pNPWP2", "N/A")
                p8 = New ReportParameter("pNPWP3", "N/A")
                Return False
            End If

        Catch ex As Exception
            ' This also catches an info array with fewer than 11 entries, because the indexing
            ' above would throw.
            errMsg = "Failed (get_info). Message : " + ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Maps an exact string "0" to "10" to its fixed word, for example "3" to "Tiga". Any other
    ''' text, including padded values like " 3" or numbers above 10, gives " - ". The parameter
    ''' shadows the rev field.
    ''' </summary>
    Private Function int_to_str(ByVal rev As String) As String
        Select Case rev
            Case "0"
                Return "NOL"
            Case "1"
                Return "Satu"
            Case "2"
                Return "Dua"
            Case "3"
                Return "Tiga"
            Case "4"
                Return "Empat"
            Case "5"
                Return "Lima"
            Case "6"
                Return "Enam"
            Case "7"
                Return "Tujuh"
            Case "8"
                Return "Delapan"
            Case "9"
                Return "Sembilan"
            Case "10"
                Return "Sepuluh"
            Case Else
                Return " - "
        End Select
    End Function

    ''' <summary>
    ''' Loads the header for the given id through common.getHeader and builds p9–p15 from h_trans
    ''' indices 0, 1, 2 and 5, plus the globals V_BK1 and V_BK2. It stores rev for showReportInduk
    ''' and returns False with errMsg set on failure.
    ''' </summary>
    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try

            Dim cls_header As common = New common()
            Dim h_trans() As String = {""} '

            If cls_header.getHeader(errMsg, h_trans, id) Then
                ms1 = h_trans(0)
                ms2 = h_trans(1)
                msTh = h_trans(2)
                rev = h_trans(5)
                p9 = New ReportParameter("pMs1", h_trans(0))
                p10 = New ReportParameter("pMs2", h_trans(1))
                p11 = New ReportParameter("pThn", h_trans(2))
                p12 = New ReportParameter("pBk1", V_BK1.ToString())
                p13 = New ReportParameter("pBk2", V_BK2.ToString())
                p14 = New ReportParameter("pRev", h_trans(5))
                ' pRevTeks is the word form of the same revision value, so h_trans(5) = "2" gives
                ' pRev "2" and pRevTeks "Dua".
                p15 = New ReportParameter("pRevTeks", int_to_str(h_trans(5)))
                Return True
            Else
                ' On failure every header parameter is set to an empty string, but Load stops on
                ' the False return.
                p9 = New ReportParameter("pMs1", "")
                p10 = New ReportParameter("pMs2", "")
                p11 = New ReportParameter("pThn", "")
                p12 = New ReportParameter("pBk1", "")
                p13 = New ReportParameter("pBk2", "")
                p14 = New ReportParameter("pRev", "")
                p15 = New ReportParameter("pRevTeks", "")
                Return False
            End If

        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " + ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the joined trx_induk and trx_induk_lamp row for sptToPrint and converts its columns
    ''' into parameters for repInduk. Amounts go through FORMAT_RUPIAH, dates are split into day,
    ''' month and year boxes, option codes become "X" marks, and the signer comes from the getInfo
    ''' fields. Errors are shown and logged, and Load still refreshes the viewer afterwards.
    ''' </summary>
    Private Sub showReportInduk()
        Dim jenis_lampiran(1) As String
        Dim arrTgl() As String
        Dim comm As OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Dim idx As Integer = 1
        Dim tmp(2) As String

        Try
            'get all jenis lampiran
            Dim sc As String
            comm = New OleDbCommand
            comm.Connection = V_CONN
            sc = "SELECT * FROM ref_lamp"
            comm.CommandText = sc
            dr = comm.ExecuteReader
            While dr.Read
                ReDim Preserve jenis_lampiran(idx)
                jenis_lampiran(idx - 1) = dr("nm_ref")
                idx = idx + 1
            End While
            ' The reader must be closed before the same command runs its second query, because an
            ' OleDb connection allows only one open reader here.
            dr.Close()

            'get lampiran value
            sc = "SELECT * FROM trx_induk ind, trx_induk_lamp lmp " +
                "WHERE ind.id_spt = ?" &
                "  AND ind.id_spt = lmp.id_spt"

            comm.CommandText = sc
            ' OleDb binds parameters by position to each "?" and ignores the name, so adding
            ' another placeholder means adding values in the same order.
            comm.Parameters.AddWithValue("@id_spt", sptToPrint)
            dr = comm.ExecuteReader

            If dr.HasRows Then
                ' Only the first joined row is read; any further rows are ignored.
                dr.Read()

                'PPh 21
                Dim piA1, piA21, piA22, piA31, piA32, piA41, piA42, piA51, piA52, piAJml1, piAJml2, piB, piC As ReportParameter
                ' CType of a DBNull column to String throws, which the Catch below reports, so
                ' each amount column is expected to hold a value.
                piA1 = New ReportParameter("piA1", FORMAT_RUPIAH(CType(dr("IA11"), String)))
                piA21 = New ReportParameter("piA21", FORMAT_RUPIAH(CType(dr("IA21"), String)))
                piA22 = New ReportParameter("piA22", FORMAT_RUPIAH(CType(dr("IA22"), String)))
                piA31 = New ReportParameter("piA31", FORMAT_RUPIAH(CType(dr("IA31"), String)))
                piA32 = New ReportParameter("piA32", FORMAT_RUPIAH(CType(dr("IA32"), String)))
                piA41 = New ReportParameter("piA41", FORMAT_RUPIAH(CType(dr("IA41"), String)))
                piA42 = New ReportParameter("piA42", FORMAT_RUPIAH(CType(dr("IA42"), String)))
                piA51 = New ReportParameter("piA51", FORMAT_RUPIAH(CType(dr("IA51"), String)))
                piA52 = New ReportParameter("piA52", FORMAT_RUPIAH(CType(dr("IA52"), String)))
                piAJml1 = New ReportParameter("piAJml1", FORMAT_RUPIAH(CType(dr("IJMLA1"), String)))
                piAJml2 = New ReportParameter("piAJml2", FORMAT_RUPIAH(CType(dr("IJMLA2"), String)))
                piB = New ReportParameter("piB", FORMAT_RUPIAH(CType(dr("IJMLB"), String)))
                piC = New ReportParameter("piC", FORMAT_RUPIAH(CType(dr("IJMLC"), String)))

                'PPh pasal 22
                Dim piiA, piiB, piiC, piiD, piiE, piiF As ReportParameter
                piiA = New ReportParameter("piiA", FORMAT_RUPIAH(CType(dr("IIJMLA"), String)))
                piiB = New ReportParameter("piiB", FORMAT_RUPIAH(CType(dr("IIJMLB"), String)))
                piiC = New ReportParameter("piiC", FORMAT_RUPIAH(CType(dr("IIJMLC"), String)))
                piiD = New ReportParameter("piiD", FORMAT_RUPIAH(CType(dr("IIJMLD"), String)))
                ' These parameters start without values, and every branch below adds exactly one
                ' value to each, so each reaches SetParameters with a single value.
                piiE = New ReportParameter("piiE")
                piiF = New ReportParameter("piiF")
                Dim pvD, pvE As ReportParameter
                pvD = New ReportParameter("pvD")
                pvE = New ReportParameter("pvE")

                ' When the header revision is "0", the E and F lines of this section and pvD and
                ' pvE are left blank; for any other revision they are filled from the row.
                If rev = "0" Then
                    piiE.Values.Add("")
                    piiF.Values.Add("")

                    pvD.Values.Add("")
                    pvE.Values.Add("")
                Else
                    ' IIf evaluates both arms, so FORMAT_RUPIAH is called even for an empty field;
                    ' only the chosen result is added.
                    piiE.Values.Add(IIf(dr("IIJMLE") = "", "", FORMAT_RUPIAH(dr("IIJMLE"))))
                    piiF.Values.Add(IIf(dr("IIJMLF") = "", "", FORMAT_RUPIAH(dr("IIJMLF"))))
                    pvD.Values.Add(FORMAT_RUPIAH(CType(dr("VJMLD"), String)))
                    pvE.Values.Add(FORMAT_RUPIAH(CType(dr("VJMLE"), String)))
                End If

                Dim piiG As ReportParameter
                Dim piiGTgl1, piiGTgl2, piiGTgl3 As ReportParameter
                piiG = New ReportParameter("piiG")
                piiGTgl1 = New ReportParameter("piiGTgl1")
                piiGTgl2 = New ReportParameter("piiGTgl2")
                piiGTgl3 = New ReportParameter("piiGTgl3")
                ' The code treats this stored date as "no date" and leaves all three boxes blank.
                ' Any other value is formatted as dd-MM-yyyy and split on "-" into day, month and
                ' four-digit year.
                If dr("IITGLG") = "01/01/1990" Then
                    piiGTgl1.Values.Add("")
                    piiGTgl2.Values.Add("")
                    piiGTgl3.Values.Add("")
                Else
                    arrTgl = Split(Format(dr("IITGLG"), "dd-MM-yyyy"), "-")
                    piiGTgl1.Values.Add(arrTgl(0))
                    piiGTgl2.Values.Add(arrTgl(1))
                    piiGTgl3.Values.Add(arrTgl(2))
                End If

                ' A DBNull column becomes "", and any other value is passed through ToString.
                piiG.Values.Add(IIf(IsDBNull(dr("IINTPNG")), "", dr("IINTPNG")).ToString())

                'Pph Pasal 23
                Dim pH11, pH12a, pH12b, pH21, pH22, pH31a, pH31b, pHMs1, pHMs2, pH32, pH17C, pH17Ca, pH17Cb, pH17D, pH17Da, pH17Db, pH94c As ReportParameter
                pH11 = New ReportParameter("pH11")
                pH12a = New ReportParameter("pH12a")
                pH12b = New ReportParameter("pH12b")
                pH21 = New ReportParameter("pH21")
                pH22 = New ReportParameter("pH22")
                pH31a = New ReportParameter("pH31a")
                pH31b = New ReportParameter("pH31b")
                pHMs1 = New ReportParameter("pHMs1")
                pHMs2 = New ReportParameter("pHMs2")
                pH32 = New ReportParameter("pH32")
                pH17C = New ReportParameter("pH17C")
                pH17Ca = New ReportParameter("pH17Ca")
                pH17Cb = New ReportParameter("pH17Cb")
                pH17D = New ReportParameter("pH17D")
                pH17Da = New ReportParameter("pH17Da")
                pH17Db = New ReportParameter("pH17Db")
                pH94c = New ReportParameter("pH94c")

                ' All of the checkbox logic below applies only when KBLB is "2"; any other value
                ' leaves all 17 boxes blank.
                If dr("KBLB") = "2" Then
                    If dr("iiopth11") = "1" Then
                        pH11.Values.Add("X")
                    Else
                        pH11.Values.Add("")
                    End If

                    ' A three-way code: "0" marks neither box, "1" marks the first, and any other
                    ' value marks the second. iiopth212 and iiopth31 follow the same pattern.
                    If dr("iiopth12") = "0" Then
                        pH12a.Values.Add("")
                        pH12b.Values.Add("")
                    ElseIf dr("iiopth12") = "1" Then
                        pH12a.Values.Add("X")
                        pH12b.Values.Add("")
                    Else
                        pH12a.Values.Add("")
                        pH12b.Values.Add("X")
                    End If

                    If dr("iiopth212") = "0" Then
                        pH21.Values.Add("")
                        pH22.Values.Add("")
                    ElseIf dr("iiopth212") = "1" Then
                        pH21.Values.Add("X")
                        pH22.Values.Add("")
                    Else
                        pH21.Values.Add("")
                        pH22.Values.Add("X")
                    End If

                    ' Only the "second box" case fills the two period boxes, from iihmspjk. The
                    ' other two cases blank them.
                    If dr("iiopth31") = "0" Then
                        pH31a.Values.Add("")
                        pH31b.Values.Add("")
                        pHMs1.Values.Add("")
                        pHMs2.Values.Add("")
                    ElseIf dr("iiopth31") = "1" Then
                        pH31a.Values.Add("X")
                        pH31b.Values.Add("")
                        pHMs1.Values.Add("")
                        pHMs2.Values.Add("")
                    Else
                        pH31a.Values.Add("")
                        pH31b.Values.Add("X")
                        ' The stored value must contain a "-". Its first and second parts go to
                        ' the two boxes; without a second part, arrMasa(1) throws and the catch
                        ' below reports it.
                        Dim arrMasa() As String = Split(dr("iihmspjk"), "-")

                        pHMs1.Values.Add(arrMasa(0))
                        pHMs2.Values.Add(arrMasa(1))
                    End If

                    ' Here and for iiopth94c, only "0" clears the box and any other value marks
                    ' it.
                    If dr("iiopth32") = "0" Then
                        pH32.Values.Add("")
                    Else
                        pH32.Values.Add("X")
                    End If

                    ' When 17c is set, iiopth17cab picks its sub-box: "1" marks a, anything else
                    ' marks b. When 17c is "0", all three are blank. The 17d block below works the
                    ' same way.
                    If dr("iiopth17c") = "0" Then
                        pH17C.Values.Add("")
                        pH17Ca.Values.Add("")
                        pH17Cb.Values.Add("")
                    Else
                        pH17C.Values.Add("X")
                        If dr("iiopth17cab") = "1" Then
                            pH17Ca.Values.Add("X")
                            pH17Cb.Values.Add("")
                        Else
                            pH17Ca.Values.Add("")
                            pH17Cb.Values.Add("X")
                        End If
                    End If

                    If dr("iiopth17d") = "0" Then
                        pH17D.Values.Add("")
                        pH17Da.Values.Add("")
                        pH17Db.Values.Add("")
                    Else
                        pH17D.Values.Add("X")
                        If dr("iiopth17dab") = "1" Then
                            pH17Da.Values.Add("X")
                            pH17Db.Values.Add("")
                        Else
                            pH17Da.Values.Add("")
                            pH17Db.Values.Add("X")
                        End If
                    End If

                    If dr("iiopth94c") = "0" Then
                        pH94c.Values.Add("")
                    Else
                        pH94c.Values.Add("X")
                    End If
                Else
                    ' Each parameter still needs one value when the section does not apply, so all
                    ' are set to blank.
                    pH11.Values.Add("")
                    pH12a.Values.Add("")
                    pH12b.Values.Add("")
                    pH21.Values.Add("")
                    pH22.Values.Add("")
                    pH31a.Values.Add("")
                    pH31b.Values.Add("")
                    pHMs1.Values.Add("")
                    pHMs2.Values.Add("")
                    pH32.Values.Add("")
                    pH17C.Values.Add("")
                    pH17Ca.Values.Add("")
                    pH17Cb.Values.Add("")
                    pH17D.Values.Add("")
                    pH17Da.Values.Add("")
                    pH17Db.Values.Add("")
                    pH94c.Values.Add("")
                End If

                'PPh Pasal 25
                Dim piiiA, piiiB, piiiC, piiiCTgl1, piiiCTgl2, piiiCTgl3 As ReportParameter
                piiiA = New ReportParameter("piiiA", FORMAT_RUPIAH(CType(dr("IIIJMLA"), String)))
                piiiB = New ReportParameter("piiiB", FORMAT_RUPIAH(CType(dr("IIIJMLB"), String)))
                piiiCTgl1 = New ReportParameter("piiiCTgl1")
                piiiCTgl2 = New ReportParameter("piiiCTgl2")
                piiiCTgl3 = New ReportParameter("piiiCTgl3")
                ' Same date rule as above: the stored "no date" value blanks the boxes, and
                ' otherwise the day, month and year parts fill them.
                If dr("IIICTGL") = "01/01/1990" Then
                    piiiCTgl1.Values.Add("")
                    piiiCTgl2.Values.Add("")
                    piiiCTgl3.Values.Add("")
                Else
                    arrTgl = Split(Format(dr("IIICTGL"), "dd-MM-yyyy"), "-")
                    piiiCTgl1.Values.Add(arrTgl(0))
                    piiiCTgl2.Values.Add(arrTgl(1))
                    piiiCTgl3.Values.Add(arrTgl(2))
                End If
                ' A DBNull IIICNTPN prints as blank.
                piiiC = New ReportParameter("piiiC", IIf(IsDBNull(dr("IIICNTPN")), "", dr("IIICNTPN")).ToString())

                'PPh Pasal 26
                Dim pivA, pivB As ReportParameter
                Dim pivBTgl1, pivBTgl2, pivBTgl3 As ReportParameter
                pivA = New ReportParameter("pivA", FORMAT_RUPIAH(CType(dr("IVJMLA"), String)))
                pivBTgl1 = New ReportParameter("pivBTgl1")
                pivBTgl2 = New ReportParameter("pivBTgl2")
                pivBTgl3 = New ReportParameter("pivBTgl3")
                ' Same "no date" rule as the other dates in this method.
                If dr("IVBTGL") = "01/01/1990" Then
                    pivBTgl1.Values.Add("")
                    pivBTgl2.Values.Add("")
                    pivBTgl3.Values.Add("")
                Else
                    arrTgl = Split(Format(dr("IVBTGL"), "dd-MM-yyyy"), "-")
                    pivBTgl1.Values.Add(arrTgl(0))
                    pivBTgl2.Values.Add(arrTgl(1))
                    pivBTgl3.Values.Add(arrTgl(2))
                End If
                pivB = New ReportParameter("pivB", IIf(IsDBNull(dr("IVBNTPN")), "", dr("IVBNTPN")).ToString())

                'PPh Pasal 4 (2) Final
                Dim pvA, pvB, pvC As ReportParameter
                Dim pvF, pvFTgl1, pvFTgl2, pvFTgl3 As ReportParameter
                pvA = New ReportParameter("pvA", FORMAT_RUPIAH(CType(dr("VJMLA"), String)))
                pvB = New ReportParameter("pvB", FORMAT_RUPIAH(CType(dr("VJMLB"), String)))
                pvC = New ReportParameter("pvC", FORMAT_RUPIAH(CType(dr("VJMLC"), String)))
                pvFTgl1 = New ReportParameter("pvFTgl1")
                pvFTgl2 = New ReportParameter("pvFTgl2")
                pvFTgl3 = New ReportParameter("pvFTgl3")
                ' Same date rule, applied to VFTGL.
                If dr("VFTGL") = "01/01/1990" Then
                    pvFTgl1.Values.Add("")
                    pvFTgl2.Values.Add("")
                    pvFTgl3.Values.Add("")
                Else
                    arrTgl = Split(Format(dr("VFTGL"), "dd-MM-yyyy"), "-")
                    pvFTgl1.Values.Add(arrTgl(0))
                    pvFTgl2.Values.Add(arrTgl(1))
                    pvFTgl3.Values.Add(arrTgl(2))
                End If
                pvF = New ReportParameter("pvF", IIf(IsDBNull(dr("VFNTPN")), "", dr("VFNTPN")).ToString())

                'TANGGAL SURAT PERNYATAAN & TEMPAT
                Dim pKota, pTgl1, pTgl2, pTgl3 As ReportParameter
                ' ToString turns a DBNull TEMPATSPT into an empty string instead of throwing.
                pKota = New ReportParameter("pKota", dr("TEMPATSPT").ToString())
                pTgl1 = New ReportParameter("pTgl1")
                pTgl2 = New ReportParameter("pTgl2")
                pTgl3 = New ReportParameter("pTgl3")
                ' Unlike the other dates, the "no date" value here is replaced by today's date, so
                ' the signing date is never blank.
                If dr("TGLSPT") = "01/01/1990" Then
                    Dim d As Date = Date.Now
                    arrTgl = Split(d.ToString("dd-MM-yyyy"), "-")
                Else
                    arrTgl = Split(Format(dr("TGLSPT"), "dd-MM-yyyy"), "-")
                End If
                pTgl1.Values.Add(arrTgl(0))
                pTgl2.Values.Add(arrTgl(1))
                pTgl3.Values.Add(arrTgl(2))

                'PENANDATANGAN
                Dim pOptPKP, pOptKuasa, pNamaSPT, pJabSPT As ReportParameter
                pOptPKP = New ReportParameter("pOptPKP")
                pOptKuasa = New ReportParameter("pOptKuasa")
                pNamaSPT = New ReportParameter("pNamaSPT")
                pJabSPT = New ReportParameter("pJabSPT")
                ' "0" marks the first signer box and prints the name and title from info(7) and
                ' info(8). Any other value marks the second box and uses info(9) and info(10).
                If dr("OPTKUASA") = "0" Then
                    pOptPKP.Values.Add("X")
                    pOptKuasa.Values.Add("")
                    pNamaSPT.Values.Add(nmPim)
                    pJabSPT.Values.Add(jbPim)
                Else
                    pOptPKP.Values.Add("")
                    pOptKuasa.Values.Add("X")
                    pNamaSPT.Values.Add(nmKu)
                    pJabSPT.Values.Add(jbKu)
                End If

                'section lampiran perda
                Dim pvi1, pvi2, pvi3, pvi4, pvi5, pvi6, pvi7L, pvi8L, pvi9, pvi10, pvi10Nama, pvi10L As ReportParameter
                Dim pvi7, pvi8 As ReportParameter
                pvi1 = New ReportParameter("pvi1")
                pvi2 = New ReportParameter("pvi2")
                pvi3 = New ReportParameter("pvi3")
                pvi4 = New ReportParameter("pvi4")
                pvi5 = New ReportParameter("pvi5")
                pvi6 = New ReportParameter("pvi6")
                pvi7 = New ReportParameter("pvi7")
                pvi7L = New ReportParameter("pvi7L")
                pvi8 = New ReportParameter("pvi8")
                pvi8L = New ReportParameter("pvi8L")
                pvi9 = New ReportParameter("pvi9")
                pvi10 = New ReportParameter("pvi10")
                pvi10Nama = New ReportParameter("pvi10Nama")
                pvi10L = New ReportParameter("pvi10L")

                'lampiran 1
                tmp = Split(dr("OPSI1"), ",")
                ' Each OPSI column is comma-separated, and its first part decides the mark: "0"
                ' gives blank, anything else gives "X". For example "1,abc" gives "X".
                pvi1.Values.Add(IIf(tmp(0) = "0", "", "X"))

                tmp = Split(dr("OPSI2"), ",")
                pvi2.Values.Add(IIf(tmp(0) = "0", "", "X"))

                tmp = Split(dr("OPSI3"), ",")
                pvi3.Values.Add(IIf(tmp(0) = "0", "", "X"))

                tmp = Split(dr("OPSI4"), ",")
                pvi4.Values.Add(IIf(tmp(0) = "0", "", "X"))
                '70 lib 52 - perda
                tmp = Split(dr("OPSI5"), ",")
                pvi5.Values.Add(IIf(tmp(0) = "0", "", "X"))
                '71 lib 52 - perda pemimpin
                tmp = Split(dr("OPSI6"), ",")
                pvi6.Values.Add(IIf(tmp(0) = "0", "", "X"))

                tmp = Split(dr("OPSI7"), ",")
                ' For OPSI7, OPSI8 and OPSI10 a non-"0" first part must be followed by a second
                ' part, which is printed as the text. "0" alone leaves both blank, but a value
                ' such as "1" with no comma makes tmp(1) throw, and the Catch reports it.
                If tmp(0) = "0" Then
                    pvi7.Values.Add("")
                    pvi7L.Values.Add("")
                Else
                    pvi7.Values.Add("X")
                    pvi7L.Values.Add(tmp(1))
                End If

                tmp = Split(dr("OPSI8"), ",")
                If tmp(0) = "0" Then
                    pvi8.Values.Add("")
                    pvi8L.Values.Add("")
                Else
                    pvi8.Values.Add("X")
                    pvi8L.Values.Add(tmp(1))
                End If

                tmp = Split(dr("OPSI9"), ",")
                pvi9.Values.Add(IIf(tmp(0) = "0", "", "X"))

                tmp = Split(dr("OPSI10"), ",")
                If tmp(0) = "0" Then
                    pvi10.Values.Add("")
                    pvi10Nama.Values.Add("")
                    pvi10L.Values.Add("")
                Else
                    pvi10.Values.Add("X")
                    ' OPSI10 also prints a fixed label alongside its free text.
                    pvi10Nama.Values.Add("Lampiran Lainnya")
                    pvi10L.Values.Add(tmp(1))
                End If

                ' The reader is closed once all columns are read; the Finally block closes it
                ' instead if an exception came first.
                dr.Close()
                ' Each array's bound is its item count minus one (12 for 13 items). A parameter
                ' added to a group needs the bound raised too.
                Dim lp1 As ReportParameter() = New ReportParameter(12) {piA1, piA21, piA22, piA31, piA32, piA41, piA42, piA51, piA52, piAJml1, piAJml2, piB, piC}
                Dim lp2 As ReportParameter() = New ReportParameter(9) {piiA, piiB, piiC, piiD, piiE, piiF, piiG, piiGTgl1, piiGTgl2, piiGTgl3}
                Dim lp3 As ReportParameter() = New ReportParameter(5) {piiiA, piiiB, piiiC, piiiCTgl1, piiiCTgl2, piiiCTgl3}
                Dim lp4 As ReportParameter() = New ReportParameter(4) {pivA, pivB, pivBTgl1, pivBTgl2, pivBTgl3}
                Dim lp5 As ReportParameter() = New ReportParameter(8) {pvA, pvB, pvC, pvD, pvE, pvF, pvFTgl1, pvFTgl2, pvFTgl3}
                Dim lp6 As ReportParameter() = New ReportParameter(7) {pKota, pTgl1, pTgl2, pTgl3, pOptPKP, pOptKuasa, pNamaSPT, pJabSPT}
                Dim lp7 As ReportParameter() = New ReportParameter(16) {pH11, pH12a, pH12b, pH21, pH22, pH31a, pH31b, pHMs1, pHMs2, pH32, pH17C, pH17Ca, pH17Cb, pH17D, pH17Da, pH17Db, pH94c}
                Dim lp8 As ReportParameter() = New ReportParameter(13) {pvi1, pvi2, pvi3, pvi4, pvi5, pvi6, pvi7, pvi7L, pvi8, pvi8L, pvi9, pvi10, pvi10Nama, pvi10L}
                ' Each call sets only the parameters in its group. All names must be defined in
                ' repInduk.rdlc, or LocalReport throws and the Catch shows the error.
                ReportViewer1.LocalReport.SetParameters(lp1)
                ReportViewer1.LocalReport.SetParameters(lp2)
                ReportViewer1.LocalReport.SetParameters(lp7)
                ReportViewer1.LocalReport.SetParameters(lp3)
                ReportViewer1.LocalReport.SetParameters(lp4)
                ReportViewer1.LocalReport.SetParameters(lp5)
                ReportViewer1.LocalReport.SetParameters(lp8)
                ReportViewer1.LocalReport.SetParameters(lp6)
            Else
                ' With no matching row no data parameters are set, and Load still refreshes the
                ' viewer.
                SHOW_ERROR("Data tidak ditemukan !")
            End If

        Catch ex As Exception
            ' The message is both shown and logged; the method returns normally, so Load continues
            ' to RefreshReport.
            SHOW_ERROR("Failed (get_data_induk). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_data_induk). Message : " + ex.Message, "")
        Finally
            ' Covers any path where the reader is still open, including an exception thrown
            ' mid-read.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the trx_l1111ab row for sptToPrint and sends its amounts to repAB in three groups,
    ''' with the period field split into two boxes. Like showReportInduk, it shows and logs errors
    ''' without stopping Load.
    ''' </summary>
    Private Sub showReportAB()
        Dim comm As New OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Try
            'get lampiran value
            comm.Connection = V_CONN
            comm.CommandText = "SELECT * FROM trx_l1111ab WHERE id_spt = ?"
            ' The positional "?" takes this value; the parameter name is ignored by OleDb.
            comm.Parameters.AddWithValue("@id_spt", sptToPrint)
            dr = comm.ExecuteReader

            If dr.HasRows Then
                ' Only the first matching row is used.
                dr.Read()
                Dim piA, piB11, piB12, piB13, piB21, piB22, piB23, piC11, piC12, piC13, piC21, piC22, piC23, piC31, piC32, piC33, piC41, piC42, piC43 As ReportParameter
                ' A DBNull amount makes CType to String throw, and the Catch reports it.
                piA = New ReportParameter("piA", FORMAT_RUPIAH(CType(dr("IA"), String)))
                piB11 = New ReportParameter("piB11", FORMAT_RUPIAH(CType(dr("IB11"), String)))
                piB12 = New ReportParameter("piB12", FORMAT_RUPIAH(CType(dr("IB12"), String)))
                piB13 = New ReportParameter("piB13", FORMAT_RUPIAH(CType(dr("IB13"), String)))
                piB21 = New ReportParameter("piB21", FORMAT_RUPIAH(CType(dr("IB21"), String)))
                piB22 = New ReportParameter("piB22", FORMAT_RUPIAH(CType(dr("IB22"), String)))
                piB23 = New ReportParameter("piB23", FORMAT_RUPIAH(CType(dr("IB23"), String)))
                piC11 = New ReportParameter("piC11", FORMAT_RUPIAH(CType(dr("IC11"), String)))
                piC12 = New ReportParameter("piC12", FORMAT_RUPIAH(CType(dr("IC12"), String)))
                piC13 = New ReportParameter("piC13", FORMAT_RUPIAH(CType(dr("IC13"), String)))
                piC21 = New ReportParameter("piC21", FORMAT_RUPIAH(CType(dr("IC21"), String)))
                piC22 = New ReportParameter("piC22", FORMAT_RUPIAH(CType(dr("IC22"), String)))
                piC23 = New ReportParameter("piC23", FORMAT_RUPIAH(CType(dr("IC23"), String)))
                piC31 = New ReportParameter("piC31", FORMAT_RUPIAH(CType(dr("IC31"), String)))
                piC32 = New ReportParameter("piC32", FORMAT_RUPIAH(CType(dr("IC32"), String)))
                piC33 = New ReportParameter("piC33", FORMAT_RUPIAH(CType(dr("IC33"), String)))
                piC41 = New ReportParameter("piC41", FORMAT_RUPIAH(CType(dr("IC41"), String)))
                piC42 = New ReportParameter("piC42", FORMAT_RUPIAH(CType(dr("IC42"), String)))
                piC43 = New ReportParameter("piC43", FORMAT_RUPIAH(CType(dr("IC43"), String)))

                'B.
                Dim piiA1, piiA2, piiA3, piiB1, piiB2, piiB3, piiC1, piiC2, piiC3, piiD1, piiD2, piiD3 As ReportParameter
                piiA1 = New ReportParameter("piiA1", FORMAT_RUPIAH(CType(dr("IIA1"), String)))
                piiA2 = New ReportParameter("piiA2", FORMAT_RUPIAH(CType(dr("IIA2"), String)))
                piiA3 = New ReportParameter("piiA3", FORMAT_RUPIAH(CType(dr("IIA3"), String)))
                piiB1 = New ReportParameter("piiB1", FORMAT_RUPIAH(CType(dr("IIB1"), String)))
                piiB2 = New ReportParameter("piiB2", FORMAT_RUPIAH(CType(dr("IIB2"), String)))
                piiB3 = New ReportParameter("piiB3", FORMAT_RUPIAH(CType(dr("IIB3"), String)))
                piiC1 = New ReportParameter("piiC1", FORMAT_RUPIAH(CType(dr("IIC1"), String)))
                piiC2 = New ReportParameter("piiC2", FORMAT_RUPIAH(CType(dr("IIC2"), String)))
                piiC3 = New ReportParameter("piiC3", FORMAT_RUPIAH(CType(dr("IIC3"), String)))
                piiD1 = New ReportParameter("piiD1", FORMAT_RUPIAH(CType(dr("IID1"), String)))
                piiD2 = New ReportParameter("piiD2", FORMAT_RUPIAH(CType(dr("IID2"), String)))
                piiD3 = New ReportParameter("piiD3", FORMAT_RUPIAH(CType(dr("IID3"), String)))

                'C.
                Dim piiiA, piiiB1, piiiB2, piiiB3, piiiB4, piiiC As ReportParameter
                Dim piiiMs1, piiiMs2 As ReportParameter
                piiiA = New ReportParameter("piiiA", FORMAT_RUPIAH(CType(dr("IIIA2"), String)))
                piiiB1 = New ReportParameter("piiiB1", FORMAT_RUPIAH(CType(dr("IIIB1"), String)))
                piiiB2 = New ReportParameter("piiiB2", FORMAT_RUPIAH(CType(dr("IIIB2"), String)))
                piiiB3 = New ReportParameter("piiiB3", FORMAT_RUPIAH(CType(dr("IIIB3"), String)))
                piiiB4 = New ReportParameter("piiiB4", FORMAT_RUPIAH(CType(dr("IIIB4"), String)))
                piiiC = New ReportParameter("piiiC", FORMAT_RUPIAH(CType(dr("IIIC"), String)))
                piiiMs1 = New ReportParameter("piiiMs1")
                piiiMs2 = New ReportParameter("piiiMs2")
                ' An empty IIIBTgl2 blanks both period boxes. Otherwise the value is split on "-"
                ' and its first two parts fill the boxes; a value without "-" makes arrMasa(1)
                ' throw, and the Catch reports it.
                If dr("IIIBTgl2") = "" Then
                    piiiMs1.Values.Add("")
                    piiiMs2.Values.Add("")
                Else
                    Dim arrMasa() As String = Split(dr("IIIBTgl2"), "-")
                    piiiMs1.Values.Add(arrMasa(0))
                    piiiMs2.Values.Add(arrMasa(1))
                End If

                ' Closed before SetParameters, once all columns are read.
                dr.Close()
                Dim lps1, lps2, lps3 As ReportParameter()
                ' Bounds 18, 11 and 7 match the 19, 12 and 8 items. Each name must exist in
                ' repAB.rdlc.
                lps1 = New ReportParameter(18) {piA, piB11, piB12, piB13, piB21, piB22, piB23, piC11, piC12, piC13, piC21, piC22, piC23, piC31, piC32, piC33, piC41, piC42, piC43}
                lps2 = New ReportParameter(11) {piiA1, piiA2, piiA3, piiB1, piiB2, piiB3, piiC1, piiC2, piiC3, piiD1, piiD2, piiD3}
                lps3 = New ReportParameter(7) {piiiA, piiiB1, piiiB2, piiiB3, piiiB4, piiiC, piiiMs1, piiiMs2}
                ReportViewer1.LocalReport.SetParameters(lps1)
                ReportViewer1.LocalReport.SetParameters(lps2)
                ReportViewer1.LocalReport.SetParameters(lps3)
            Else
                ' Exit Sub still runs the Finally block, which closes the open reader.
                SHOW_ERROR("NO DATA FOUND !")
                Exit Sub
            End If

        Catch ex As Exception
            SHOW_ERROR("Failed (get_data_ab). Message : " + ex.Message)
            INSERT_LOG_TRACE("Failed (get_data_ab). Message : " + ex.Message, "")
        Finally
            ' Closes the reader on the no-row path and after exceptions.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        End Try
    End Sub

End Class

''' <summary>
''' Parses semicolon-separated partner lines, and looks up, inserts and updates rows of the
''' ref_partner table over the shared connection V_CONN. pastingLine validates one CSV line and
''' fills a result array for the caller. updateFromCSVFaktur reads a grid row, queries through
''' getLawanTransaksi, then calls insertLawanTransaksi in insert mode or name-only update mode,
''' depending on whether a match was found. Each method catches its own exceptions, logs them
''' through INSERT_LOG_TRACE and reports failure by returning False, putting the message in a ByRef
''' string where the method has one.
''' </summary>
Public Class csvPartner
    Inherits csv

    ''' <summary>
    ''' Returns True only when the line has exactly six fields and every check passes. arrSukses is
    ''' reallocated to nine slots, and slots 0 and 8 stay unset. Slots 1 to 7 receive the id, the
    ''' name, three pass-through fields, the type code and its label. Failures put the reason in
    ''' errParsing; errMsg is never written here.
    ''' </summary>
    Public Function pastingLine(ByRef errMsg As String, ByVal strLine As String, ByRef arrSukses() As String, ByRef errParsing As String) As Boolean
        Try
            Dim lines() As String
            Dim common As New common
            ReDim arrSukses(8)
            Dim faktur As New faktur

            ' Example: "123456789012345;Name;a;b;c;0" splits into six fields, passes the count
            ' check, and field 5 "0" routes it to the 15-character id check.
            lines = Split(strLine, ";")
            If lines.Count = 6 Then

                ' Field 5 chooses the id rule: "0" requires a numeric 15-character value whose
                ' first nine characters pass common.cekNPWP, and any other value only needs
                ' non-blank text. Codes other than "0" and "1" are still rejected further down by
                ' the label mapping, after the name check.
                If lines(5) = "0" Then
                    'wajib pajak
                    If Not IsNumeric(lines(0)) Or lines(0).Trim.Length <> 15 Or Not common.cekNPWP(Mid(lines(0).Trim, 1, 9), "", "") Then
                        errParsing = "NPWP tidak valid : " & lines(0)
                        Return False
                    Else
                        ' This branch stores the FORMAT_NPWP form, whereas the passport branch
                        ' keeps the raw, untrimmed field.
                        arrSukses(1) = FORMAT_NPWP(lines(0))
                    End If
                Else
                    'turis asing, taruh nomor paspor
                    If lines(0).Trim = "" Then
                        errParsing = "Nomor Paspor tidak boleh kosong."
                        Return False
                    Else
                        arrSukses(1) = lines(0)
                    End If
                End If

                'lawan transaksi
                If lines(1).Trim = "" Then
                    errParsing = "Nama Lawan Transaksi tidak boleh KOSONG."
                    Return False
                Else
                    arrSukses(2) = lines(1)
                End If

                ' Fields 2 to 4 are copied as they are, with no validation.
                arrSukses(3) = lines(2)
                arrSukses(4) = lines(3)
                arrSukses(5) = lines(4)
                ' The raw code goes into slot 6 only after this mapping has produced a label for
                ' slot 7.
                If lines(5) = "0" Then
                    arrSukses(7) = "Wajib Pajak"
                ElseIf lines(5) = "1" Then
                    arrSukses(7) = "Turis Asing"
                Else
                    errParsing = "Jenis Lawan Transaksi tidak dikenali : " & lines(5)
                    Return False
                End If
                arrSukses(6) = lines(5)

                Return True
            Else
                errParsing = "Format CSV Lawan Transaksi tidak dikenali : " & strLine
                Return False
            End If
        Catch ex As Exception
            errParsing = "Failed (parsing_line). Message : " & ex.Message
            INSERT_LOG_TRACE(errParsing, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one ref_partner row matches both the partner id and the numeric
    ''' type. tin must pass IsNumeric because it is concatenated unquoted into the SQL, while npwp
    ''' goes inside quotes through ADD_QUOTE_ON_SQL. A query failure is logged and returned as
    ''' False, the same result as "not found".
    ''' </summary>
    Public Function cekPartnerAda(ByVal npwp As String, ByVal tin As String) As Boolean
        Try
            If Not IsNumeric(tin) Then
                Throw New ArgumentException("npwp_or_tin tidak valid : " & tin)
            End If
            Dim da As New OleDb.OleDbDataAdapter("SELECT npwp_partner FROM ref_partner WHERE npwp_partner = '" & ADD_QUOTE_ON_SQL(npwp) & "' AND npwp_or_tin = " & tin, V_CONN)
            Dim dt As New DataTable
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (cek_partner_exist). Message : " & ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Expects cell 9 to hold the type code, cell 10 the id and cell 11 the name, and ensures
    ''' ref_partner has a matching entry. Rows with a blank id, or with type "0" and the fixed id
    ''' literal tested here, are skipped and count as success.
    ''' </summary>
    Public Function updateFromCSVFaktur(ByRef errMsg As String, ByVal dt As DataGridViewRow) As Boolean
        Try
            If (dt.Cells(9).Value = "0" And dt.Cells(10).Value = "00.000.000.0-000.000") Or dt.Cells(10).Value.Trim = "" Then
                Return True
            End If

            Dim dtPartner As New DataTable
            Dim status As Boolean
            Dim npwp As String
            Dim npwpOrTin As String

            npwpOrTin = dt.Cells(9).Value
            npwp = IIf(npwpOrTin = "0", Replace(Replace(dt.Cells(10).Value, ".", ""), "-", ""), dt.Cells(10).Value)

            ' npwpOrTin goes unquoted into the WHERE clause below, so it has to be numeric before
            ' the query is built.
            If Not IsNumeric(npwpOrTin) Then
                Throw New ArgumentException("npwp_or_tin tidak valid : " & npwpOrTin)
            End If

            If Not getLawanTransaksi(errMsg, dtPartner, "WHERE npwp_partner ='" & ADD_QUOTE_ON_SQL(npwp) & "' AND npwp_or_tin = " & npwpOrTin) Then
                Return False
            End If

            ' No match inserts a new row with empty address, postal code and phone. A match calls
            ' the name-only update with npwpOld equal to the same id, so the row keeps its id and
            ' only nama_wp_partner is rewritten from cell 11.
            If dtPartner.Rows.Count = 0 Then
                'new partner
                status = insertLawanTransaksi(npwp, dt.Cells(11).Value, "", "", "", npwpOrTin, False, "KOSONG", False)
            Else
                'existing partner, tapi kemungkinan salah ketik. 
                status = insertLawanTransaksi(npwp, dt.Cells(11).Value, "", "", "", npwpOrTin, True, npwp, True)
            End If

            ' insertLawanTransaksi returns False both when no row was affected and after showing
            ' and logging its own error, so this message is added on top in either case.
            If Not status Then
                errMsg = "Save failed (save_partner)"
                Return False
            End If

            Return True
        Catch ex As Exception
            errMsg = "Failed (update_partner_from_csv). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Chooses one of three statements. editMode with onlyNPWPnName updates only the id and name.
    ''' editMode alone updates every column and sets jenis_wp_partner to 0. Otherwise a new row is
    ''' inserted with jenis_wp_partner 0. Updates match rows by npwpOld. Mid cuts the name to 50
    ''' characters and the address to 255; the name is trimmed first in the update paths but not in
    ''' the insert. No return type is declared, so the Boolean results come back as Object.
    ''' </summary>
    Public Function insertLawanTransaksi(ByVal npwp As String, ByVal nmwp As String, ByVal alamat As String, ByVal kdpos As String, ByVal telp As String,
                                         ByVal npwpOrTin As String, Optional ByVal editMode As Boolean = False, Optional ByVal npwpOld As String = "KOSONG",
                                         Optional ByVal onlyNPWPnName As Boolean = False)
        Try
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = V_CONN

            Dim strSQL As String
            If editMode Then
                ' This branch skips the IsNumeric check because npwpOrTin does not appear in its
                ' SQL.
                If onlyNPWPnName Then
                    strSQL = "UPDATE ref_partner " _
                    & " SET npwp_partner = '" & ADD_QUOTE_ON_SQL(npwp) & "', " _
                    & "nama_wp_partner = '" & ADD_QUOTE_ON_SQL(Mid(nmwp.Trim, 1, 50)) & "' " _
                    & "WHERE npwp_partner = '" & ADD_QUOTE_ON_SQL(npwpOld) & "'"
                Else
                    If Not IsNumeric(npwpOrTin) Then
                        Throw New ArgumentException("npwp_or_tin tidak valid : " & npwpOrTin)
                    End If
                    strSQL = "UPDATE ref_partner " _
                    & " SET npwp_partner = '" & ADD_QUOTE_ON_SQL(npwp) & "', " _
                    & "nama_wp_partner = '" & ADD_QUOTE_ON_SQL(Mid(nmwp.Trim, 1, 50)) & "', " _
                    & "alamat_partner = '" & ADD_QUOTE_ON_SQL(Mid(alamat, 1, 255)) & "', " _
                    & "kode_pos_partner = '" & ADD_QUOTE_ON_SQL(kdpos) & "', " _
                    & "telepon_partner = '" & ADD_QUOTE_ON_SQL(telp) & "', " _
                    & "jenis_wp_partner = 0, " _
                    & "npwp_or_tin = " & npwpOrTin & " " _
                    & "WHERE npwp_partner = '" & ADD_QUOTE_ON_SQL(npwpOld) & "'"
                End If
            Else
                If Not IsNumeric(npwpOrTin) Then
                    Throw New ArgumentException("npwp_or_tin tidak valid : " & npwpOrTin)
                End If
                strSQL = "INSERT INTO ref_partner " _
                    & "(npwp_partner, " _
                    & "nama_wp_partner, " _
                    & "alamat_partner, " _
                    & "jenis_wp_partner, " _
                    & "npwp_or_tin, " _
                    & "kode_pos_partner, " _
                    & "telepon_partner) " _
                    & "VALUES " _
                    & "('" & ADD_QUOTE_ON_SQL(npwp) & "', " _
                    & "'" & ADD_QUOTE_ON_SQL(Mid(nmwp, 1, 50)) & "', " _
                    & "'" & ADD_QUOTE_ON_SQL(Mid(alamat, 1, 255)) & "', " _
                    & "0, " _
                    & "" & npwpOrTin & ", " _
                    & "'" & ADD_QUOTE_ON_SQL(kdpos) & "', " _
                    & "'" & ADD_QUOTE_ON_SQL(telp) & "')"
            End If

            cmd.CommandText = strSQL

            Dim jml As Integer
            ' ExecuteNonQuery returns the affected row count. Zero, for example an update whose
            ' npwpOld matches no row, yields False without any message.
            jml = cmd.ExecuteNonQuery()

            If jml > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Unlike the other methods, this one shows the error to the user through SHOW_ERROR as
            ' well as logging it.
            SHOW_ERROR("Save failed (save_partner). Message : " & ex.Message)
            INSERT_LOG_TRACE("Save failed (save_partner). Message : " & ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' opsi is appended verbatim after the table name, so callers pass a full WHERE clause (as
    ''' updateFromCSVFaktur does) or nothing to read every row. dt is replaced with a fresh table on
    ''' each call. errMsg is cleared before the query, so a True result always leaves it empty.
    ''' </summary>
    Public Function getLawanTransaksi(ByRef errMsg As String, ByRef dt As DataTable, Optional ByVal opsi As String = "") As Boolean
        errMsg = ""
        Try
            Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM ref_partner " & opsi, V_CONN)
            dt = New DataTable
            da.Fill(dt)
            Return True
        Catch ex As Exception
            errMsg = "Failed (c_get_partner). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

End Class

Imports System.Data.OleDb
Public Class common

    ''' <summary>
    ''' Taxpayer profile: 0 NPWP, 1 address, 2 name, 3 phone, 4 KLU, 5 mobile, 6 city, 7 and 8 the
    ''' leader's name and position, 9 and 10 the proxy's name and position.
    ''' </summary>
    Public Function getInfo(ByRef errMsg As String, ByRef info() As String) As Boolean
        Try
            ' errMsg starts as "0" and keeps it on success; each failure path overwrites it with a
            ' message.
            errMsg = "0"
            ' The column order fixes the info index layout. There is no ORDER BY, so if several
            ' profile rows exist, whichever row comes first is used.
            Dim cmd As New OleDbCommand("SELECT npwp, alamat, nama_wp_profile, telepon, klu, no_hp, kota_wp, nmpemimpin, jabpemimpin, nmpjspt, jabpjspt FROM ref_profile", V_CONN)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            ' An empty table returns False with a user message but is not logged, unlike the Catch
            ' path.
            If Not dr.Read Then
                dr.Close()
                errMsg = "Profil Wajib Pajak belum ada."
                Return False
            End If
            ' ReDim sizes the array from the column count, 11 here, and replaces whatever array
            ' the caller passed in.
            ReDim info(dr.FieldCount - 1)
            For i As Integer = 0 To dr.FieldCount - 1
                ' DBNull becomes "", so every slot holds a String. IIf evaluates both branches,
                ' but DBNull.ToString also yields "", so this does not throw.
                info(i) = IIf(IsDBNull(dr(i)), "", dr(i).ToString)
            Next
            dr.Close()
            Return True
        Catch ex As Exception
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' SPT header: 0 masa_bln1, 1 masa_bln2, 2 masa_thn, 3 kblb ("1" kurang bayar, "2" lebih
    ''' bayar), 4 not used, 5 rev, 6 to 9 iijmlb, iiijmlb, ivjmla and vjmlb of the Induk.
    ''' </summary>
    Public Function getHeader(ByRef errMsg As String, ByRef header() As String, ByVal id As String) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand("SELECT hd.masa_bln1, hd.masa_bln2, hd.masa_thn, ind.kblb, '', hd.rev, ind.iijmlb, ind.iiijmlb, ind.ivjmla, ind.vjmlb " & _
                                        "FROM trx_header_spt hd, trx_induk ind WHERE hd.id = ? AND ind.id_spt = hd.id", V_CONN)
            ' OleDb binds ? placeholders by position, so the name "@id" is only a label and the
            ' order of AddWithValue calls must match the placeholders.
            cmd.Parameters.AddWithValue("@id", id)
            Dim dr As OleDbDataReader = cmd.ExecuteReader
            ' The inner join also returns no row when the header exists but has no trx_induk row,
            ' which is reported as not found too.
            If Not dr.Read Then
                dr.Close()
                errMsg = "SPT tidak ditemukan."
                Return False
            End If
            ReDim header(dr.FieldCount - 1)
            For i As Integer = 0 To dr.FieldCount - 1
                ' DBNull.ToString gives "", so null columns read as empty strings here as well.
                header(i) = dr(i).ToString
            Next
            dr.Close()
            Return True
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the first nine digits of an NPWP: the ninth is the Luhn check digit of the first
    ''' eight.
    ''' </summary>
    Public Function cekNPWP(ByVal npwp As String, ByVal kdKpp As String, ByVal kdCabang As String) As Boolean
        npwp = npwp.Trim
        ' getNamaWPTrx passes the first nine digits of a 15-digit number. Any other length fails
        ' before any digit is read.
        If npwp.Length <> 9 Then Return False
        Dim total As Integer = 0
        For i As Integer = 0 To 8
            If Not Char.IsDigit(npwp(i)) Then Return False
            Dim digit As Integer = AscW(npwp(i)) - AscW("0"c)
            ' Odd indexes (the 2nd, 4th, 6th and 8th digits) are doubled, and a doubled value
            ' above 9 loses 9, e.g. 7 becomes 14, then 5.
            If i Mod 2 = 1 Then
                digit *= 2
                If digit > 9 Then digit -= 9
            End If
            total += digit
        Next
        ' "010000016": the two doubled 1s give 2 and 2, the check digit adds 6, the total is 10,
        ' so it is valid. "010000015" totals 9 and fails.
        Return total Mod 10 = 0
    End Function

    Public Function isProfileExist() As Boolean
        Try
            Dim cmd As New OleDbCommand("SELECT COUNT(1) FROM ref_profile", V_CONN)
            ' A query error is logged and returns False, the same result as an empty profile
            ' table.
            Return CInt(cmd.ExecuteScalar) > 0
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (is_profile_exist). Message : " & ex.Message)
            Return False
        End Try
    End Function

    Public Function getUsers(ByRef errMsg As String, ByRef dt As DataTable, ByVal kondisi As String) As Boolean
        Try
            errMsg = "0"
            ' kondisi is inserted verbatim between the table name and ORDER BY, so it must be
            ' empty or a complete clause such as a WHERE clause.
            Dim da As New OleDbDataAdapter("SELECT * FROM ref_user " & kondisi & " ORDER BY uname", V_CONN)
            ' Fill adds rows to dt rather than replacing them. A dt of Nothing throws inside the
            ' Try and returns False.
            da.Fill(dt)
            Return True
        Catch ex As Exception
            errMsg = "Failed (get_users). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when the user name is not taken yet.
    ''' </summary>
    Public Function unameOke(ByRef errMsg As String, ByVal uname As String) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand("SELECT COUNT(1) FROM ref_user WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@uname", uname)
            ' A count of zero means the name is free. A query error also returns False, like a
            ' taken name, and only errMsg differs from "0".
            Return CInt(cmd.ExecuteScalar) = 0
        Catch ex As Exception
            errMsg = "Failed (uname_oke). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' role is the string that frmTambahUserDetail builds: the group ("00" or "01") and nine
    ''' permission flags, each followed by ";".
    ''' </summary>
    Public Function tambahUname(ByVal uname As String, ByVal pwd As String, ByVal role As String) As Boolean
        Try
            Dim cmd As New OleDbCommand("INSERT INTO ref_user (uname, upwd, uaktif, nm_user, nip_user, kdgroup) VALUES (?, ?, ?, ?, ?, ?)", V_CONN)
            cmd.Parameters.AddWithValue("@uname", uname)
            cmd.Parameters.AddWithValue("@upwd", pwd)
            ' New users are stored active ("1"), and the display name is initially the user name
            ' itself.
            cmd.Parameters.AddWithValue("@uaktif", "1")
            cmd.Parameters.AddWithValue("@nm_user", uname)
            cmd.Parameters.AddWithValue("@nip_user", role)
            ' kdgroup is the text before the first ";", e.g. role "01;1;0;..." stores "01". A role
            ' without ";" is stored whole, and an empty role stores "".
            cmd.Parameters.AddWithValue("@kdgroup", Split(role, ";")(0))
            ' No duplicate check is made here; unameOke is the separate check.
            Return cmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (tambah_uname). Message : " & ex.Message)
            Return False
        End Try
    End Function

    Public Function updateUser(ByVal pwd As String, ByVal uname As String, ByVal role As String) As Boolean
        Try
            ' Parameters must be added in placeholder order: upwd, nip_user, kdgroup, then uname
            ' for the WHERE. Reordering the calls writes values into the wrong columns.
            Dim cmd As New OleDbCommand("UPDATE ref_user SET upwd = ?, nip_user = ?, kdgroup = ? WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@upwd", pwd)
            cmd.Parameters.AddWithValue("@nip_user", role)
            cmd.Parameters.AddWithValue("@kdgroup", Split(role, ";")(0))
            cmd.Parameters.AddWithValue("@uname", uname)
            ' An unknown uname updates zero rows and returns False.
            Return cmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (update_user). Message : " & ex.Message)
            Return False
        End Try
    End Function

    Public Function passwordOke(ByRef errMsg As String, ByVal pwd As String, ByVal uname As String) As Boolean
        Try
            errMsg = "0"
            Dim cmd As New OleDbCommand("SELECT upwd FROM ref_user WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@uname", uname)
            Dim upwd As Object = cmd.ExecuteScalar
            ' ExecuteScalar gives Nothing for an unknown user, which returns False before any
            ' comparison.
            Return upwd IsNot Nothing AndAlso upwd.ToString = pwd
        Catch ex As Exception
            errMsg = "Failed (password_oke). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg)
            Return False
        End Try
    End Function

    Public Function updatePassword(ByVal pwd As String, ByVal uname As String) As Boolean
        Try
            Dim cmd As New OleDbCommand("UPDATE ref_user SET upwd = ? WHERE uname = ?", V_CONN)
            cmd.Parameters.AddWithValue("@upwd", pwd)
            cmd.Parameters.AddWithValue("@uname", uname)
            ' Returns False when no row has that uname.
            Return cmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (update_password). Message : " & ex.Message)
            Return False
        End Try
    End Function

    Public Function getTarifPPN() As Integer
        Try
            Dim cmd As New OleDbCommand("SELECT tarif_ppn FROM setting_tarif", V_CONN)
            ' Only the first value of setting_tarif is read. An empty table gives Nothing, which
            ' CInt turns into 0 without logging. Failures also return 0, so a rate of 0 can mean
            ' an error.
            Return CInt(cmd.ExecuteScalar)
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (get_tarif_ppn). Message : " & ex.Message)
            Return 0
        End Try
    End Function

    Public Function getTarifVAT() As Double
        Try
            Dim cmd As New OleDbCommand("SELECT tarif_vat FROM setting_tarif", V_CONN)
            ' CDbl keeps fractions, unlike getTarifPPN's CInt.
            Return CDbl(cmd.ExecuteScalar)
        Catch ex As Exception
            INSERT_LOG_TRACE("Failed (get_tarif_vat). Message : " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Opens the help page that ships beside the program (under Mono in MONO_HELP_VIEWER).
    ''' </summary>
    Public Sub openHelp(Optional ByVal topik As String = "")
        ' The path is built from the program's directory, so the help folder must sit beside the
        ' executable. topik is passed as the help keyword and is empty by default.
        Help.ShowHelp(Nothing, IO.Path.Combine(My.Application.Info.DirectoryPath, "help", "bantuan.html"), topik)
    End Sub

End Class

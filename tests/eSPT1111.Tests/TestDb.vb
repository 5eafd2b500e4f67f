Imports System.IO

''' <summary>
''' A fresh copy of the shipped database, connected through F_CONNECT_DB and logged in as the
''' administrator, as the program does after Koneksi Database and Login.
''' </summary>
Public Module TestDb
    Public Function Open(Optional ByVal login As Boolean = True) As String
        Dim errMsg As String = ""
        F_CLOSE_DB(errMsg)
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db", "espt1111.mdb"), file)
        V_DB_FILE = file
        Assert.True(F_CONNECT_DB(errMsg), errMsg)
        If login Then
            Dim retMsg As String = ""
            F_LOGIN("admin", "admin", retMsg, errMsg)
            Assert.Equal("0", errMsg)
        End If
        Return file
    End Function

    ' SQL on V_CONN through the program's own OleDbCommand, late bound: the test project sees
    ' System.Data's OleDb classes too.
    Private Function Command(ByVal sql As String) As Object
        Dim conn As Object = V_CONN
        Return Activator.CreateInstance(conn.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, conn)
    End Function

    Public Sub Exec(ByVal sql As String)
        Command(sql).ExecuteNonQuery()
    End Sub

    Public Function Scalar(ByVal sql As String) As Object
        Return Command(sql).ExecuteScalar()
    End Function

    ''' <summary>The taxpayer profile, as frmProfile stores it.</summary>
    Public Sub AddProfile()
        Exec("INSERT INTO ref_profile (npwp, nppkp, nama_wp_profile, alamat, telepon, klu, kota_wp, nmpemimpin, jabpemimpin, nmpjspt, jabpjspt, flagppnbm, th1, th2, flagfaktur, no_hp) " &
             "VALUES ('012345674123000', '012345674123000', 'PT Contoh', 'Jl. Merdeka 1', '021123', '12345', 'Jakarta', 'Budi', 'Direktur', 'Ani', 'Kuasa', 0, 1, 12, 0, '0811')")
    End Sub

    ''' <summary>An invoice of the period, as the input forms store it (rev 0, not yet posted).</summary>
    Public Sub AddInvoice(ByVal jnsTrans As String, ByVal idTrans As Integer, ByVal idTransDtl As Integer, ByVal jnsDok As Integer,
                          ByVal noDok As String, ByVal dpp As Double, ByVal ppn As Double, Optional ByVal ms As Integer = 3, Optional ByVal th As Integer = 2013)
        Exec("INSERT INTO trx_bukti_potong (masa_bln1, masa_bln2, masa_thn, rev, jns_trans, id_trans, id_trans_dtl, jns_dok, npwp_or_tin, npwp, nama, no_dok, tgl_dok, dpp, ppn, ppnbm, ket, fg_posting) " &
             "VALUES (" & ms & ", " & ms & ", " & th & ", 0, '" & jnsTrans & "', " & idTrans & ", " & idTransDtl & ", " & jnsDok & ", 0, '011111119111000', 'CV Mitra', '" & noDok & "', '05/" & ms & "/" & th & "', " & dpp & ", " & ppn & ", 0, '', 0)")
    End Sub

    ''' <summary>March 2013: a domestic sale, a sale to a collector, an export and a purchase.</summary>
    Public Function PostMarch() As String
        Open()
        AddProfile()
        AddInvoice("PK", 5, 1, 1, "010.000-13.00000001", 1000000, 100000)
        AddInvoice("PK", 5, 2, 1, "010.000-13.00000002", 500000, 50000)
        AddInvoice("PK", 4, 13, 7, "PEB-1", 2000000, 0)
        AddInvoice("PM", 2, 1, 1, "010.000-13.00000009", 300000, 30000)
        Dim s As New spt, msg As String = "", id As String = "", kblb As String = ""
        Assert.True(s.postingFaktur(msg, "3", "3", "2013", "0"), msg)
        Assert.True(s.sptExist(msg, "3", "3", "2013", "0", id, kblb))
        Return id
    End Function
End Module

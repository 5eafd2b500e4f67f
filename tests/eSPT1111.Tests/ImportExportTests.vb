''' <summary>
''' Exercises the program's import and export paths against the shared test database: an invoice
''' export to a chosen folder, invoice and refund-invoice imports from delimited text files, and
''' partner imports from CSV and from an OleDb database file. Each import test writes its input to a
''' temp file and calls the form's private loadFile by reflection instead of going through a file
''' dialog. It then presses btImport and checks the stored rows through TestDb.Scalar.
''' Dialogs.Answer collects the boxes each step raises in order, so the expected arrays also fix
''' that order and the reply given to any confirmation.
''' </summary>
<Collection("database")>
Public Class ImportExportTests
    ''' <summary>
    ''' Private instance members of the forms are reached with these flags, as Dialogs.Raise does.
    ''' </summary>
    Private Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    <Fact>
    Public Sub EksporDataFakturWritesThePeriodsInvoicesToTheChosenFolder()
        TestDb.Open()
        TestDb.AddProfile()
        TestDb.AddInvoice("PK", 5, 1, 1, "010.000-13.00000001", 1000000, 100000)
        TestDb.AddInvoice("PM", 2, 1, 1, "010.000-13.00000009", 300000, 30000)
        ' The third invoice takes an extra argument 4, and the export yields only two data lines,
        ' so this invoice is left out of the file.
        TestDb.AddInvoice("PK", 5, 1, 1, "010.000-13.00000005", 700000, 70000, 4)
        ' A fresh folder named by a GUID keeps runs from reading each other's output.
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim f As New frmCreateCSV
        ' opsiForm is set by reflection before Show, so anything the form sets up on load already
        ' sees "eksporFaktur".
        GetType(frmCreateCSV).GetField("opsiForm", Hidden).SetValue(f, "eksporFaktur")
        f.Show()
        f.txTh.Text = "2013"
        ' Index 2 with year 2013 fixes the period carried in the output file name checked below.
        f.cbMs1.SelectedIndex = 2
        ' The folder dialog is answered with the test's folder, as a user picks one.
        Dim pick As New Timer With {.Interval = 50}
        AddHandler pick.Tick, Sub()
                                  For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                      ' DialogForm is the window behind the folder dialog; its
                                      ' private owner field holds the FolderBrowserDialog, whose
                                      ' SelectedPath is set before the window closes with OK.
                                      CType(d.GetType().GetField("owner", Hidden).GetValue(d), FolderBrowserDialog).SelectedPath = folder
                                      d.DialogResult = DialogResult.OK
                                  Next
                              End Sub
        ' This timer runs alongside Dialogs.Answer's own timer: one answers the folder pick, the
        ' other the final message box.
        pick.Start()
        Assert.Equal({"Informasi: File berhasil dibuat."}, Dialogs.Answer(Sub() f.btnSimpan.PerformClick()))
        pick.Stop()
        f.Close()
        Dim lines As String() = IO.File.ReadAllLines(IO.Path.Combine(folder, "DataFaktur_1111_0303201300.csv"))
        Assert.StartsWith("Kode Pajak;Kode Transaksi;", lines(0))
        ' Output invoices are written with code A and input invoices with B, and amounts appear as
        ' plain integers without group separators.
        Assert.Equal("A;2;1;1;0;011111119111000;CV Mitra;010.000-13.00000001;0;;;05/03/2013;;0303;2013;0;1000000;100000;0", lines(1))
        Assert.Equal("B;2;1;1;0;011111119111000;CV Mitra;010.000-13.00000009;0;;;05/03/2013;;0303;2013;0;300000;30000;0", lines(2))
        ' Only non-empty lines count: the header plus the two invoices.
        Assert.Equal(3, lines.Count(Function(l) l <> ""))
    End Sub

    <Fact>
    Public Sub ImportFakturStoresAGoodFileAndAReplacementAndRefusesAMalformedLine()
        TestDb.Open()
        TestDb.AddProfile()
        Dim file As String = IO.Path.GetTempFileName()
        ' The first line is a header; loadFile reports 2 rows, so the header is not counted.
        IO.File.WriteAllLines(file, {"header",
            "A;2;1;1;0;011111119111000;CV Mitra;010.000-13.00000001;0;;;05/03/2013;;0303;2013;0;1000000;100000;0",
            "B;2;1;1;0;011111119111000;CV Mitra;010.000-13.00000009;0;;;06/03/2013;;0303;2013;0;300000;30000;0"})
        Dim f As New frmImportFaktur
        f.Show(False)
        f.cbMsPjk1.SelectedIndex = 2
        ' loadFile is the private method the file pick leads to; calling it directly skips the
        ' open-file dialog.
        Assert.Equal({"Informasi: Jumlah Data : 2 baris"}, Dialogs.Answer(Sub() GetType(frmImportFaktur).GetMethod("loadFile", Hidden).Invoke(f, {file})))
        ' The import reports its counts and then asks whether to update partners. Answered No, no
        ' partner-update result box follows, unlike the refund import answered Yes.
        Assert.Equal({"Informasi: Hasil Import CSV Faktur Pajak : " & vbCrLf & "Jumlah Data = 2 baris" & vbCrLf & "Berhasil Load = 2 baris" & vbCrLf & "Gagal Load = 0 baris",
                      "Konfirmasi: Update data lawan transaksi ?"}, Dialogs.Answer(Sub() f.btImport.PerformClick(), DialogResult.No))
        Assert.Equal(100000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_trans = 'PK' AND masa_bln1 = 3 AND masa_thn = 2013 AND no_dok = '010.000-13.00000001'"))
        Assert.Equal(30000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_trans = 'PM' AND npwp = '011111119111000' AND no_dok = '010.000-13.00000009'"))

        ' Faktur Pajak Pengganti: a line without the replaced invoice's number is refused with its
        ' message; a good file then replaces the invoice, which is zeroed.
        f = New frmImportFaktur
        ' Show(True) opens the form for replacement invoices, where Show(False) above took
        ' ordinary ones.
        f.Show(True)
        f.cbMsPjk1.SelectedIndex = 2
        ' The fourth field is 5 and the tenth field, where the replaced invoice's number goes, is
        ' empty.
        IO.File.WriteAllLines(file, {"header", "A;2;1;5;0;011111119111000;CV Mitra;010.000-13.00000002;0;;0;07/03/2013;;0303;2013;0;1200000;120000;0"})
        Dialogs.Answer(Sub() GetType(frmImportFaktur).GetMethod("loadFile", Hidden).Invoke(f, {file}))
        ' The refused line goes to dgErr with its reason in column 2, and dgLoad stays empty.
        Assert.Equal(0, f.dgLoad.Rows.Count)
        Assert.Equal("Kolom Dokumen Pengganti kosong", f.dgErr.Rows(0).Cells(2).Value)
        ' dgErr is cleared so the next load starts with no error rows.
        f.dgErr.Rows.Clear()
        IO.File.WriteAllLines(file, {"header", "A;2;1;5;0;011111119111000;CV Mitra;010.000-13.00000002;0;010.000-13.00000001;0;07/03/2013;;0303;2013;0;1200000;120000;0"})
        Dialogs.Answer(Sub() GetType(frmImportFaktur).GetMethod("loadFile", Hidden).Invoke(f, {file}))
        Dialogs.Answer(Sub() f.btImport.PerformClick(), DialogResult.No)
        ' The replacement is stored with jns_dok 5 and the replaced number in ket, and the
        ' replaced invoice's ppn drops to 0.
        Assert.Equal(120000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_dok = 5 AND no_dok = '010.000-13.00000002' AND ket = '010.000-13.00000001'"))
        Assert.Equal(0.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE no_dok = '010.000-13.00000001'"))
    End Sub

    <Fact>
    Public Sub ImportFakturPajakKhususStoresTheVatRefundInvoiceAndItsTourist()
        TestDb.Open()
        TestDb.AddProfile()
        Dim retMsg As String = "", errMsg As String = ""
        ' F_LOGIN with the admin credentials runs before the form opens; retMsg and errMsg receive
        ' its messages and are not checked.
        F_LOGIN("admin", "admin", retMsg, errMsg)
        Dim file As String = IO.Path.GetTempFileName()
        ' A comma-separated refund line: the invoice number split over three fields, 060000, 13
        ' and 00000001, is stored joined as 060.000-13.00000001.
        IO.File.WriteAllLines(file, {"header", "012345674,123,000,-,A1234567,John Smith,060000,13,00000001,6000000,600000,05/03/2013,-"})
        Dim f As New frmImportVAT
        f.Show()
        Assert.Equal({"Informasi: Jumlah Data : 1 baris"}, Dialogs.Answer(Sub() GetType(frmImportVAT).GetMethod("loadFile", Hidden).Invoke(f, {file})))
        ' Loading the file sets cbMasa2 to index 2 from the line's date.
        Assert.Equal(2, f.cbMasa2.SelectedIndex)
        ' Answered Yes, the partner update runs and reports its failures, here 0.
        Assert.Equal({"Informasi: Hasil Import CSV VAT Refund : " & vbCrLf & "Jumlah Data = 1 baris" & vbCrLf & "Berhasil Load = 1 baris" & vbCrLf & "Gagal Load = 0 baris",
                      "Konfirmasi: Update data lawan transaksi ?", "Informasi: Hasil Update Lawan Transaksi : " & vbCrLf & "Gagal diupdate = 0"},
                     Dialogs.Answer(Sub() f.btImport.PerformClick(), DialogResult.Yes))
        ' The refund invoice is stored as an output invoice with detail 6, the foreign id in npwp
        ' and npwp_or_tin 1.
        Assert.Equal(600000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_trans = 'PK' AND id_trans_dtl = 6 AND npwp_or_tin = 1 AND npwp = 'A1234567' AND no_dok = '060.000-13.00000001' AND masa_bln1 = 3 AND masa_thn = 2013"))
        Assert.Equal("John Smith", TestDb.Scalar("SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = 'A1234567' AND npwp_or_tin = 1"))
    End Sub

    <Fact>
    Public Sub ImportLawanTransaksiFromCsvAndDb1107AddsNewPartnersAndRenamesKnownOnes()
        TestDb.Open()
        ' A partner already stored under the first line's NPWP lets the test show a rename as well
        ' as an addition.
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, nama_wp_partner, npwp_or_tin) VALUES ('011111119111000', 'CV Lama', 0)")
        Dim file As String = IO.Path.GetTempFileName()
        ' Fields run id, name, address, phone, postal code and npwp_or_tin; the check below reads
        ' postal code before phone.
        IO.File.WriteAllLines(file, {"header", "011111119111000;CV Mitra;Jl. Baru 2;021555;10110;0", "A1234567;John Smith;;;;1"})
        Dim f As New frmImportPartner
        f.Show()
        Assert.Equal({"Informasi: Jumlah Data : 2 baris"}, Dialogs.Answer(Sub() GetType(frmImportPartner).GetMethod("loadFile", Hidden).Invoke(f, {file})))
        Assert.Equal({"Informasi: Hasil Import CSV Lawan Transaksi : " & vbCrLf & "Jumlah Data = 2 baris" & vbCrLf & "Berhasil Load = 2 baris" & vbCrLf & "Gagal Load = 0 baris"},
                     Dialogs.Answer(Sub() f.btImport.PerformClick()))
        Assert.Equal("CV Mitra|Jl. Baru 2|10110|021555", TestDb.Scalar("SELECT nama_wp_partner || '|' || alamat_partner || '|' || kode_pos_partner || '|' || telepon_partner FROM ref_partner WHERE npwp_partner = '011111119111000'"))
        ' COUNT comes back as a Long here, hence 1L.
        Assert.Equal(1L, TestDb.Scalar("SELECT COUNT(1) FROM ref_partner WHERE npwp_partner = 'A1234567' AND npwp_or_tin = 1"))

        ' A 1107 database: an "Access" file with table partner_info, opened through OleDb.
        Dim db1107 As String = IO.Path.GetTempFileName()
        ' A second connection of V_CONN's own type is created, so the file is opened with the
        ' program's provider; its members are late bound.
        Dim conn As Object = Activator.CreateInstance(CObj(V_CONN).GetType())
        conn.ConnectionString = "Data Source=" & db1107
        conn.Open()
        For Each sql As String In {"CREATE TABLE partner_info (npwp_partner VARCHAR(50), nama_wp_partner VARCHAR(50), alamat_partner VARCHAR(255), telepon_partner VARCHAR(20), kode_pos_partner VARCHAR(5))",
                                   "INSERT INTO partner_info VALUES ('012345674123000', 'PT Sumber', NULL, NULL, NULL)"}
            ' The command type is fetched by name from the connection's assembly and built from
            ' the SQL and the connection.
            Activator.CreateInstance(CObj(V_CONN).GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, conn).ExecuteNonQuery()
        Next
        conn.Close()
        f = New frmImportPartner
        f.Show()
        ' Index 1 makes loadFile read a database file instead of CSV, and its count box then says
        ' "record" instead of "baris".
        f.ComboBox1.SelectedIndex = 1
        Assert.Equal({"Informasi: Jumlah Data : 1 record"}, Dialogs.Answer(Sub() GetType(frmImportPartner).GetMethod("loadFile", Hidden).Invoke(f, {db1107})))
        Dialogs.Answer(Sub() f.btImport.PerformClick())
        ' The partner from partner_info is stored as an NPWP partner, with npwp_or_tin 0.
        Assert.Equal("PT Sumber", TestDb.Scalar("SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = '012345674123000' AND npwp_or_tin = 0"))
    End Sub
End Class

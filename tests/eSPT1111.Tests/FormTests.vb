''' <summary>
''' Drives the program's forms through their own controls and private handlers against the shared
''' test database, then checks what they show, which message boxes they raise and which rows they
''' write. Most tests start from TestDb.PostMarch. Its returned id is either stored in the global
''' V_ID_SPT_OPEN before a form opens, or handed straight to a report or export call, so every form
''' reads the same posted SPT. Dialogs.Answer closes and collects the message boxes, and
''' Dialogs.Raise runs handlers the test cannot click. The xUnit collection attribute groups these
''' tests with the other database tests so they run one at a time over that shared global state.
''' </summary>
<Collection("database")>
Public Class FormTests

    <Fact>
    Public Sub LoginFormClosesOkOrProfileNullAndStaysOpenOnAWrongPassword()
        TestDb.Open(False)
        Dim f As New frmLogin
        f.Show()
        f.txtUser.Text = "admin"
        f.txtPassword.Text = "salah"
        ' A wrong password must raise exactly this one warning and leave DialogResult at None, so
        ' the form stays open for another try.
        Assert.Equal({"Perhatian: Password tidak sesuai."}, Dialogs.Answer(Sub() f.OK.PerformClick()))
        Assert.Equal(DialogResult.None, f.DialogResult)
        f.txtPassword.Text = "admin"
        ' The correct password raises no box and ends with Yes. After TestDb.AddProfile, a fresh
        ' form on the same login ends with OK, so the two results differ only by that call.
        Assert.Empty(Dialogs.Answer(Sub() f.OK.PerformClick()))
        Assert.Equal(DialogResult.Yes, f.DialogResult)

        TestDb.AddProfile()
        f = New frmLogin
        f.Show()
        f.txtUser.Text = "admin"
        f.txtPassword.Text = "admin"
        ' Not wrapped in Dialogs.Answer because no box is expected here; a modal box would block
        ' the test thread.
        f.OK.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
    End Sub

    <Fact>
    Public Sub IndukShowsThePostedFiguresAndSavesWhatIsTyped()
        ' frmInduk takes no id, so the posted SPT is chosen through the global V_ID_SPT_OPEN,
        ' which must be set before the form is shown.
        V_ID_SPT_OPEN = TestDb.PostMarch()
        Dim f As New frmInduk
        ' Show runs inside Answer so a box raised while loading is closed and captured rather than
        ' hanging the test; none is expected.
        Assert.Empty(Dialogs.Answer(Sub() f.Show()))
        Assert.Equal("PT Contoh", f.lbNmPKP.Text)
        ' Figures come back grouped with dots as thousands separators, not as raw numbers.
        Assert.Equal("3.500.000", f.ijmla1.Text)
        Assert.Equal("70.000", f.iid.Text)
        Assert.Equal("Formulir 1111 AB", f.dgLamp.Rows(0).Cells(1).Value)

        f.ib.Text = "7.000"
        f.TabControl1.SelectedIndex = 3
        ' Saving with 7.000 in ib gives ic 3.507.000 on reload: the 3.500.000 shown in ijmla1 plus
        ' the 7.000 typed.
        Assert.Equal({"Informasi: Data berhasil disimpan."}, Dialogs.Answer(Sub() f.btSimpan.PerformClick()))
        f.Close()
        ' A new form reloads from the database, so the value in ic shows the save persisted and
        ' was not just left in the old form's text box.
        f = New frmInduk
        f.Show()
        Assert.Equal("3.507.000", f.ic.Text)
        Assert.Equal(3507000.0, TestDb.Scalar("SELECT ijmlc FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN))
        f.Close()
    End Sub

    <Fact>
    Public Sub CetakSptHandsTheViewersTheSptsFiguresAndInvoices()
        Dim id As String = TestDb.PostMarch()
        Dim induk As New frmReportContainer
        Assert.Empty(Dialogs.Answer(Sub() induk.Show("induk", id)))
        ' The viewer's first child control carries the report parameters as "name = value" text,
        ' which the assertions search.
        Dim shown As String = induk.ReportViewer1.Controls(0).Text
        Assert.Contains("pNama = PT Contoh", shown)
        Assert.Contains("piiD = 70.000", shown)
        induk.Close()

        Dim a2 As New frmReportContainerCry
        Assert.Empty(Dialogs.Answer(Sub() a2.Show("A2", id)))
        ' ReportSource is typed Object, so Section2.ReportObjects is reached by late binding,
        ' which needs Option Strict Off.
        Dim report As Object = a2.ReportViewer1.ReportSource
        Assert.Equal("1.500.000", report.Section2.ReportObjects("txJumDPP").Text)
        ' The first child is taken as a grid whose DataSource is the invoice table; column 3 of
        ' its first row holds the invoice number.
        Dim rows As DataGridView = a2.ReportViewer1.Controls(0)
        Assert.Equal("010.000-13.00000001", CType(rows.DataSource, DataTable).Rows(0)(3))
        a2.Close()

        ' A1 and B1 use the same container as A2; for this SPT their DPP totals are 2.000.000 and
        ' 0, against A2's 1.500.000.
        For Each form As String() In {New String() {"A1", "2.000.000"}, New String() {"B1", "0"}}
            Dim lamp As New frmReportContainerCry
            Assert.Empty(Dialogs.Answer(Sub() lamp.Show(form(0), id)))
            report = lamp.ReportViewer1.ReportSource
            Assert.Equal(form(1), report.Section2.ReportObjects("txJumDPP").Text)
            lamp.Close()
        Next
    End Sub

    <Fact>
    Public Sub SspSavedReachesTheIndukAndADeletedOneLeavesIt()
        V_ID_SPT_OPEN = TestDb.PostMarch()
        Dim f As New frmInputSSP
        f.Show("1")
        f.txtJnsStor.Text = "999"
        ' An unknown code 999 makes the leave handler warn and clear the code box, while txtMapPPN
        ' reads 411211 afterwards.
        Assert.Equal({"Perhatian: Kode Jenis Setor tidak terdefinisi."}, Dialogs.Answer(Sub() Dialogs.Raise(f, "txtJnsStor_Leave")))
        Assert.Equal({"411211", ""}, {f.txtMapPPN.Text, f.txtJnsStor.Text})
        f.txtJnsStor.Text = "100"
        ' Raised without Answer because code 100 is expected to be accepted without a box.
        Dialogs.Raise(f, "txtJnsStor_Leave")
        f.txtNTPN.Text = "NTPN1"
        f.txtJumByr.Text = "70000"
        Assert.Equal({"Informasi: SSP Berhasil Disimpan."}, Dialogs.Answer(Sub() f.btnSimpan.PerformClick()))
        f.Close()
        ' Saving the SSP writes its NTPN into trx_induk.iintpng of the open SPT.
        Assert.Equal("NTPN1", TestDb.Scalar("SELECT iintpng FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN))

        Dim list As New frmDaftarSSP
        list.Show()
        Assert.Equal("411211", list.dg.Rows(0).Cells(3).Value)
        list.dg.CurrentCell = list.dg.Rows(0).Cells(1)
        ' A row is selected by setting CurrentCell and raising dg_CellClick, as a mouse click
        ' would; btHapus then acts on that row.
        Dialogs.Raise(list, "dg_CellClick", New DataGridViewCellEventArgs(1, 0))
        ' Answered Yes, the confirmation is followed by a success box, and deleting the SSP sets
        ' iintpng back to an empty string.
        Assert.Equal({"Konfirmasi Hapus: Anda yakin ?", "Informasi: 1 record berhasil dihapus."}, Dialogs.Answer(Sub() list.btHapus.PerformClick(), DialogResult.Yes))
        Assert.Equal(0, list.dg.Rows.Count)
        Assert.Equal("", TestDb.Scalar("SELECT iintpng FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN))
        list.Close()
    End Sub

    <Fact>
    Public Sub SspOfBuildingOneselfAtAnElevenPercentRateReachesTheInduk()
        V_ID_SPT_OPEN = TestDb.PostMarch()
        ' The rate is set to 11 both in setting_tarif and in the global V_TARIF_PPN, so the save
        ' sees 11 whichever one it reads.
        TestDb.Exec("UPDATE setting_tarif SET tarif_ppn = 11")
        V_TARIF_PPN = 11
        Dim f As New frmInputSSP
        f.Show("3")
        f.txtNTPN.Text = "NTPN3"
        f.txtJumByr.Text = "1000"
        Assert.Equal({"Informasi: SSP Berhasil Disimpan."}, Dialogs.Answer(Sub() f.btnSimpan.PerformClick()))
        f.Close()
        Assert.Equal(1000.0, TestDb.Scalar("SELECT iiijmlb FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN))
        ' 1000 paid at 11 percent gives 1000 × 100 / 11 = 9090.909…, which rounds to the asserted
        ' 9090.91.
        Assert.Equal(9090.91, Math.Round(TestDb.Scalar("SELECT iiijmla FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN), 2))
    End Sub

    <Fact>
    Public Sub SspPPnBMKeepsTheMapCodeChosenWhenSavedAndEdited()
        V_ID_SPT_OPEN = TestDb.PostMarch()
        Dim f As New frmInputSSP
        f.Show("2")
        ' Index 1 of the PPnBM map list is the code 411222 that the row is later found by.
        f.cbMapPPnBM.SelectedIndex = 1
        f.txtJnsStor.Text = "100"
        Dialogs.Raise(f, "txtJnsStor_Leave")
        f.txtNTPN.Text = "NTPN2"
        f.txtJumByr.Text = "30000"
        Assert.Equal({"Informasi: SSP Berhasil Disimpan."}, Dialogs.Answer(Sub() f.btnSimpan.PerformClick()))
        f.Close()
        Dim id As String = TestDb.Scalar("SELECT id FROM trx_ssp WHERE kdmap = '411222'").ToString()

        f = New frmInputSSP
        ' The saved SSP is reopened by its id with True for editing, and the map code must show as
        ' chosen.
        f.Show("2", True, id)
        Assert.Equal("411222", f.cbMapPPnBM.Text)
        f.txtJumByr.Text = "40000"
        Assert.Equal({"Informasi: SSP Berhasil Disimpan."}, Dialogs.Answer(Sub() f.btnSimpan.PerformClick()))
        Assert.Equal("411222", TestDb.Scalar("SELECT kdmap FROM trx_ssp WHERE jumbayar = 40000"))
        ' After the edit, the row keeps 411222 with the new amount, and vfntpn in the Induk still
        ' holds the NTPN.
        Assert.Equal("NTPN2", TestDb.Scalar("SELECT vfntpn FROM trx_induk WHERE id_spt = " & V_ID_SPT_OPEN))
    End Sub

    <Fact>
    Public Sub BuatCsvWritesTheSptToAGzipFile()
        Dim id As String = TestDb.PostMarch()
        Dim path As String = IO.Path.GetTempFileName()
        Dim errMsg As String = ""
        ' createCSVLapor reports failure through its Boolean result and the ByRef errMsg, which
        ' becomes the assertion message.
        Assert.True(New csv().createCSVLapor(errMsg, path, id, New ProgressBar With {.Maximum = 100}), errMsg)
        Dim text As String
        ' The export is gzip-compressed text, so it is read back through GZipStream before its
        ' lines are searched.
        Using gz As New IO.Compression.GZipStream(IO.File.OpenRead(path), IO.Compression.CompressionMode.Decompress), r As New IO.StreamReader(gz)
            text = r.ReadToEnd()
        End Using
        Assert.Contains("<--;131;1111;60;012345674123000;03;03;2013;", text)
        Assert.Contains("<--;131;H-1111-A2;2;1500000;150000;0;-->;", text)
        ' The decompressed text must hold no NUL character anywhere.
        Assert.DoesNotContain(vbNullChar, text)
    End Sub

    <Fact>
    Public Sub CompactDatabaseCompactsInPlaceAndKeepsTheOld()
        Dim file As String = TestDb.PostMarch()
        Dim errMsg As String = ""
        Dim name As String = IO.Path.GetFileName(V_DB_FILE)
        Dim folder As String = IO.Path.GetDirectoryName(V_DB_FILE)
        F_CLOSE_DB(errMsg)
        ' The path is rejoined with a literal backslash and reconnected before compaction;
        ' afterwards it is rebuilt with Path.Combine to reconnect.
        V_DB_FILE = folder & "\" & name
        Assert.True(F_CONNECT_DB(errMsg), errMsg)
        Dim f As New frmMain
        ' After compaction, a copy named Old_ plus the name must remain, no New_ file may be left,
        ' and the data opens again under the original name.
        Assert.Equal({"Info: Finished Compacting Database!"}, Dialogs.Answer(Sub() Dialogs.Raise(f, "CompactDatabaseToolStripMenuItem_Click")))
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "Old_" & name)))
        Assert.False(IO.File.Exists(IO.Path.Combine(folder, "New_" & name)))
        V_DB_FILE = IO.Path.Combine(folder, name)
        Assert.True(F_CONNECT_DB(errMsg), errMsg)
        ' The 4 rows in trx_bukti_potong must survive compaction.
        Assert.Equal(4, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong"))
    End Sub
End Class

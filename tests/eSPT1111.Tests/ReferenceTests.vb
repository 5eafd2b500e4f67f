Imports System.ComponentModel

' Tools > Referensi. A list form's Tambah/Ubah opens its entry form with ShowDialog; the tests open
' that form themselves with the list's arguments and fill it once it is shown.
<Collection("database")>
Public Class ReferenceTests

    <Fact>
    Public Sub NomorFakturStoresTheTypedCounterOfTheChosenKind()
        TestDb.Open()
        Dim f As New frmRefFaktur
        f.Show()
        ' A fresh database shows the first counter as 00000001.
        Assert.Equal("00000001", f.txtNoSeri.Text)
        f.txtNoSeri.Text = "00000123"
        Assert.Equal({"Informasi: Nomor Seri Faktur berhasil diubah."}, Dialogs.Answer(Sub() f.btCreate.PerformClick()))
        f.chkVAT.Checked = True
        ' Checking chkVAT and raising its click handler unchecks chkNormal, so the next btCreate
        ' writes the other counter.
        Dialogs.Raise(f, "chkVAT_Click")
        Assert.False(f.chkNormal.Checked)
        f.txtNoSeri.Text = "00000077"
        Dialogs.Answer(Sub() f.btCreate.PerformClick())
        f.Close()
        ' The two saves land in separate rows: kind 1 holds 123, and kind 6 holds 77 after the
        ' switch.
        Assert.Equal(123, TestDb.Scalar("SELECT counter FROM trx_fp_counter WHERE jns_fk = 1"))
        Assert.Equal(77, TestDb.Scalar("SELECT counter FROM trx_fp_counter WHERE jns_fk = 6"))
    End Sub

    <Fact>
    Public Sub LawanTransaksiIsAddedChangedAndDeletedAndAWrongNpwpRefused()
        TestDb.Open()
        Dim list As New frmListPartner
        list.Show()
        Dim add As New frmInputPartnerDetail
        ' Both saves run from Shown, inside ShowDialog's modal loop. The first NPWP is refused and
        ' the corrected one saved, so Answer collects two boxes in that order.
        AddHandler add.Shown, Sub()
                                  add.txtNPWP1.Text = "01.234.567.5" : add.txtNPWP2.Text = "123.000" : add.txtNMWP.Text = "PT Satu"
                                  add.btSimpan.PerformClick()
                                  add.txtNPWP1.Text = "01.234.567.4"
                                  add.btSimpan.PerformClick()
                              End Sub
        Assert.Equal({"Informasi: NPWP tidak valid.", "Informasi: Data berhasil disimpan."}, Dialogs.Answer(Sub() add.ShowDialog(False, "", "", False)))
        ' Button1 reloads the list before it is read.
        list.Button1.PerformClick()
        Assert.Equal("01.234.567.4-123.000", list.dgLoad.Rows(0).Cells(2).Value)

        list.dgLoad.CurrentCell = list.dgLoad.Rows(0).Cells(2)
        ' A row is selected by setting CurrentCell and raising dgLoad_Click, as a mouse click
        ' would, and the list then acts on that partner.
        Dialogs.Raise(list, "dgLoad_Click")
        Dim edit As New frmInputPartnerDetail
        AddHandler edit.Shown, Sub()
                                   edit.txtNMWP.Text = "PT Dua"
                                   edit.btSimpan.PerformClick()
                               End Sub
        ' The edit form gets the selected NPWP and True for editing; the rename lands on the row
        ' stored under the digits-only NPWP.
        Dialogs.Answer(Sub() edit.ShowDialog(False, list.dgLoad.Rows(0).Cells(2).Value, "", True))
        list.Button1.PerformClick()
        Assert.Equal("PT Dua", list.dgLoad.Rows(0).Cells(3).Value)
        Assert.Equal("PT Dua", TestDb.Scalar("SELECT nama_wp_partner FROM ref_partner WHERE npwp_partner = '012345674123000'"))

        list.dgLoad.CurrentCell = list.dgLoad.Rows(0).Cells(2)
        Dialogs.Raise(list, "dgLoad_Click")
        Assert.Equal({"Konfirmasi Hapus: Anda yakin ?", "Informasi: 1 record berhasil dihapus."}, Dialogs.Answer(Sub() list.btHapus.PerformClick(), DialogResult.Yes))
        Assert.Equal(0, list.dgLoad.Rows.Count)
        Assert.Equal(0, TestDb.Scalar("SELECT COUNT(1) FROM ref_partner"))
        list.Close()
    End Sub

    <Fact>
    Public Sub BatasanVatRefundIsStoredAndRefusesATouristInvoiceBelowIt()
        TestDb.Open()
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, nama_wp_partner, jenis_wp_partner, npwp_or_tin) VALUES ('A1234567', 'JOHN DOE', 0, 1)")
        Dim f As New frmRefVAT
        f.Show()
        ' A fresh database shows a limit of 500.000.
        Assert.Equal("500.000", f.txtTarif.Text)
        f.txtTarif.Text = "1.000.000"
        Assert.Equal({"Informasi: Data berhasil disimpan"}, Dialogs.Answer(Sub() f.btCreate.PerformClick()))
        ' Typed with dot separators, the limit is stored as 1000000.
        Assert.Equal(1000000.0, TestDb.Scalar("SELECT tarif_vat FROM setting_tarif"))

        Dim pk As New frmInputPk
        ' The period labels are filled before Show, as the invoice list would fill them, so the
        ' form checks against that period.
        pk.lbBln1.Text = "Apr" : pk.lbBln2.Text = "Apr" : pk.lbThMasa.Text = "2013" : pk.lbRev.Text = "0"
        pk.Show()
        pk.txtDtlTrans.Text = "6"
        pk.chkTin.Checked = True
        pk.txtTin.Text = "A1234567"
        ' Leaving the TIN box looks the partner up and fills txtNamaWP.
        Dialogs.Raise(pk, "txtTin_Leave")
        Assert.Equal("JOHN DOE", pk.txtNamaWP.Text)
        pk.txtDok3.Text = "00000001" : pk.txtDPP.Text = "6.000.000" : pk.txtPPN.Text = "600.000"
        ' A refund invoice with ppn 600.000 is refused because it is below the 1.000.000 limit
        ' just saved.
        Assert.Equal({"Perhatian: PPN untuk VAT Refund minimal Rp. 1.000.000"}, Dialogs.Answer(Sub() pk.btnSimpan.PerformClick()))
        pk.Close()
    End Sub

    <Fact>
    Public Sub MasaPajakMasukanIsStoredAndWidensTheInputInvoiceDateCheck()
        TestDb.Open()
        Dim fk As New faktur, msg As String = ""
        ' As frmInputPm checks a purchase invoice (2, 1, document 1) of July 2013 dated in February.
        Assert.False(fk.validasiTglPM(msg, "05/02/2013", "Dokumen", "2", "1", "1", 7, 7, "2013"))
        Assert.Equal("Tanggal Dokumen (05/02/2013) melebihi yang ditetapkan.", msg)
        Dim f As New frmRefPM
        f.Show()
        Assert.Equal("3", f.txtTarif.Text)
        f.txtTarif.Text = "6"
        Assert.Equal({"Informasi: Data berhasil disimpan"}, Dialogs.Answer(Sub() f.btCreate.PerformClick()))
        ' The value is stored as the counter of kind 3 in trx_fp_counter.
        Assert.Equal(6, TestDb.Scalar("SELECT counter FROM trx_fp_counter WHERE jns_fk = 3"))
        ' After the value goes from 3 to 6, validasiTglPM accepts the same date it refused before.
        Assert.True(fk.validasiTglPM(msg, "05/02/2013", "Dokumen", "2", "1", "1", 7, 7, "2013"), msg)
    End Sub

    <Fact>
    Public Sub JatahFakturIsAddedAndChangedThroughTheSortedListAndBoundsOutputInvoiceNumbers()
        TestDb.Open()
        Dim list As New frmListJatahFaktur
        list.Show()
        ' The allotments are added in reverse order, so the sort below has to reorder them.
        For Each j As String() In {New String() {"S-2", "000-13.00000201", "000-13.00000300"}, New String() {"S-1", "000-13.00000001", "000-13.00000050"}}
            Dim add As New frmInputJatah
            AddHandler add.Shown, Sub()
                                      add.nomor.Text = j(0) : add.noSeri1.Text = j(1) : add.noSeri2.Text = j(2)
                                      add.OK.PerformClick()
                                  End Sub
            ' Not wrapped in Answer because the save is expected to raise no box; "-1" with False
            ' opens a new entry.
            add.ShowDialog(False, "-1")
        Next
        ' frmListPartner_Load is the list's load handler, raised again to reload it after the
        ' additions.
        Dialogs.Raise(list, "frmListPartner_Load")
        list.dgLoad.Sort(list.dgLoad.Columns(2), ListSortDirection.Ascending)
        ' After sorting by column 2, S-1 is row 0, the allotment edited below.
        Assert.Equal({"S-1", "S-2"}, {list.dgLoad.Rows(0).Cells(1).Value, list.dgLoad.Rows(1).Cells(1).Value})
        list.dgLoad.CurrentCell = list.dgLoad.Rows(0).Cells(1)
        Dialogs.Raise(list, "dgLoad_Click")
        Dim edit As New frmInputJatah
        AddHandler edit.Shown, Sub()
                                   edit.noSeri2.Text = "000-13.00000100"
                                   edit.OK.PerformClick()
                               End Sub
        ' True with the allotment's number opens it for editing, and its end becomes
        ' 000-13.00000100.
        edit.ShowDialog(True, list.dgLoad.Rows(0).Cells(1).Value)
        Assert.Equal("000-13.00000100", TestDb.Scalar("SELECT akhir FROM ref_jatah_faktur WHERE nomor = 'S-1'"))
        list.Close()

        Dim pk As New frmInputPk
        pk.lbBln1.Text = "Apr" : pk.lbBln2.Text = "Apr" : pk.lbThMasa.Text = "2013" : pk.lbRev.Text = "0"
        pk.Show()
        pk.txtNPWP.Text = "00.000.000.0-000.000"
        pk.txtDok3.Text = "00000150" : pk.txtDPP.Text = "1.000.000" : pk.txtPPN.Text = "100.000"
        ' Serial 150 is refused because it lies outside both allotments, 1–100 after the edit and
        ' 201–300.
        Assert.Equal({"Perhatian: Nomor Seri Faktur tidak sesuai dengan jatah."}, Dialogs.Answer(Sub() pk.btnSimpan.PerformClick()))
        pk.txtDok3.Text = "00000080"
        ' Serial 80 is accepted because it falls within 1–100; it would have been refused before
        ' the edit, when the range was 1–50.
        Dialogs.Answer(Sub() pk.btnSimpan.PerformClick())
        ' The saved number is stored with the 010.000-13 prefix.
        Assert.Equal(1, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong WHERE no_dok = '010.000-13.00000080'"))
        pk.Close()
    End Sub
End Class

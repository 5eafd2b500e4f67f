''' <summary>
''' Tests the SPT workflow: posting a period's invoices into Lampiran AB and Induk, a nil SPT,
''' making a correction, opening through frmConfirmOpen, deleting, saving Lampiran AB, and the SSP
''' check before CSV export. Each test starts from a fresh database copy made by TestDb, usually
''' through PostMarch. PostMarch posts four March 2013 invoices as revision 0. The "database"
''' collection stops xUnit from running these tests in parallel, because they share the global
''' connection and V_ID_SPT_OPEN.
''' </summary>
<Collection("database")>
Public Class SptTests

    <Fact>
    Public Sub PostingTurnsThePeriodsInvoicesIntoLampiranABAndInduk()
        Dim id As String = TestDb.PostMarch()
        ' Posting marks all four invoices that PostMarch added.
        Assert.Equal(4, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong WHERE fg_posting = 1"))
        Assert.Equal(2000000.0, TestDb.Scalar("SELECT ia FROM trx_l1111ab WHERE id_spt = " & id))
        ' 1,500,000 is the DPP of the two PK invoices with id_trans 5 (1,000,000 + 500,000).
        Assert.Equal(1500000.0, TestDb.Scalar("SELECT ib11 FROM trx_l1111ab WHERE id_spt = " & id))
        ' 50,000 is the PPN of the second of those invoices only.
        Assert.Equal(50000.0, TestDb.Scalar("SELECT ic22 FROM trx_l1111ab WHERE id_spt = " & id))
        ' 30,000 is the PPN of the single PM purchase.
        Assert.Equal(30000.0, TestDb.Scalar("SELECT iiic FROM trx_l1111ab WHERE id_spt = " & id))
        ' 3,500,000 is the export's 2,000,000 plus the 1,500,000 above.
        Assert.Equal(3500000.0, TestDb.Scalar("SELECT ijmla1 FROM trx_induk WHERE id_spt = " & id))
        ' 100,000 is the 150,000 PPN on the two sales minus the 50,000 counted in ic22.
        Assert.Equal(100000.0, TestDb.Scalar("SELECT iijmla FROM trx_induk WHERE id_spt = " & id))
        ' 70,000 is iijmla's 100,000 minus the 30,000 input tax.
        Assert.Equal(70000.0, TestDb.Scalar("SELECT iijmld FROM trx_induk WHERE id_spt = " & id))

        ' h starts with one element, but index 5 is read below, so getHeader has to hand back a
        ' larger array.
        Dim h(0) As String, msg As String = ""
        Assert.True(New common().getHeader(msg, h, id))
        Assert.Equal({"3", "3", "2013", "1"}, h.Take(4).ToArray())
        Assert.Equal("0", h(5))
    End Sub

    <Fact>
    Public Sub NilSptIsMadeForAPeriodWithoutInvoices()
        TestDb.Open()
        Dim s As New spt, msg As String = "", id As String = "", kblb As String = ""
        ' April has no SPT yet, and sptExist signals this with msg "0".
        Assert.False(s.sptExist(msg, "4", "4", "2013", "0", id, kblb))
        Assert.Equal("0", msg)
        ' cekFaktur finds nothing to post for April.
        Assert.Equal(0.0, s.cekFaktur(msg, "4", "4", "2013", "0", "-1", "-1", "-1", "-1"))
        ' Posting still succeeds with no invoices and yields a nil SPT, so kblb comes back "0".
        Assert.True(s.postingFaktur(msg, "4", "4", "2013", "0"), msg)
        Assert.True(s.sptExist(msg, "4", "4", "2013", "0", id, kblb))
        Assert.Equal("0", kblb)
    End Sub

    <Fact>
    Public Sub CorrectionCopiesInvoicesSspAndEnteredValuesIntoRevisionOne()
        Dim id As String = TestDb.PostMarch()
        ' These values are entered on the Induk before the correction, so copyManualInput has
        ' something to carry over.
        TestDb.Exec("UPDATE trx_induk SET ijmlb = 7000, tempatspt = 'Bogor' WHERE id_spt = " & id)
        TestDb.Exec("INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & id & ", 1, '411211', '100', 'NTPN1', 70000, '10/04/2013')")

        ' What frmConfirmOpen does for BUAT SPT PEMBETULAN.
        Dim s As New spt, p As New ssp, msg As String = "", newId As String = "", kblb As String = ""
        ' duplicateFaktur returns the period in msg as comma-separated fields, with the revision
        ' at index 5.
        Assert.True(s.duplicateFaktur(msg, id), msg)
        Dim temp() As String = Split(msg, ",")
        ' temp(5) + 1 turns the string "0" into the number 1, the new revision.
        Assert.True(s.postingFaktur(msg, temp(0), temp(1), temp(2), temp(5) + 1), msg)
        Assert.True(s.sptExist(msg, temp(0), temp(1), temp(2), temp(5) + 1, newId, kblb))
        ' newId is filled by sptExist just above, so the correction must be posted before manual
        ' input is copied.
        Assert.True(s.copyManualInput(msg, id, newId, temp(5) + 1), msg)
        ' And does not short-circuit, so updateSSPInduk runs even if duplicateSSP fails.
        Assert.True(p.duplicateSSP(msg, id, newId) And p.updateSSPInduk(msg, newId), msg)

        Assert.Equal(4, TestDb.Scalar("SELECT COUNT(1) FROM trx_bukti_potong WHERE rev = 1"))
        Assert.Equal("Bogor", TestDb.Scalar("SELECT tempatspt FROM trx_induk WHERE id_spt = " & newId))
        ' 3,507,000 is the 3,500,000 from posting plus the 7,000 copied ijmlb.
        Assert.Equal(3507000.0, TestDb.Scalar("SELECT ijmlc FROM trx_induk WHERE id_spt = " & newId))
        ' The 70,000 SSP is carried into the new Induk.
        Assert.Equal("70000", TestDb.Scalar("SELECT iijmle FROM trx_induk WHERE id_spt = " & newId))
        Assert.Equal("0", TestDb.Scalar("SELECT iijmlf FROM trx_induk WHERE id_spt = " & newId))
        Assert.Equal("NTPN1", TestDb.Scalar("SELECT iintpng FROM trx_induk WHERE id_spt = " & newId))
        Assert.Equal("1", s.getMaxRev("3", "2013"))
    End Sub

    <Fact>
    Public Sub BukaOpensTheSptButNotACorrectionThatExists()
        Dim id As String = TestDb.PostMarch()
        Dim f As frmConfirmOpen = Nothing, correction As Boolean
        ' The choice is made and Buka clicked once the dialog shows.
        Dim buka As New Timer With {.Interval = 50}
        ' Tick fires inside ShowDialog's modal loop, and the guard skips ticks before the form
        ' exists or shows.
        AddHandler buka.Tick, Sub()
                                  If f Is Nothing OrElse Not f.Visible Then Return
                                  f.rb2.Checked = correction
                                  f.btKonfirmBuka.PerformClick()
                              End Sub
        buka.Start()
        ' Cleared so the assertion proves ShowDialog set it.
        V_ID_SPT_OPEN = ""
        f = New frmConfirmOpen
        Assert.Equal(DialogResult.Yes, f.ShowDialog(id, "3", "3", "2013", "0", "1", "12"))
        Assert.Equal(id, V_ID_SPT_OPEN)

        ' A revision 1 header for March makes a correction appear to exist already.
        TestDb.Exec("INSERT INTO trx_header_spt (masa_bln1, masa_bln2, masa_thn, rev) VALUES (3, 3, 2013, 1)")
        V_ID_SPT_OPEN = ""
        correction = True
        f = New frmConfirmOpen
        Dim res As DialogResult
        ' Dialogs.Answer collects the message boxes shown while the dialog runs.
        Assert.Equal({"Perhatian: SPT Pembetulan sudah pernah ada."}, Dialogs.Answer(Sub() res = f.ShowDialog(id, "3", "3", "2013", "0", "1", "12")))
        buka.Stop()
        Assert.NotEqual(DialogResult.Yes, res)
        Assert.Equal("", V_ID_SPT_OPEN)
    End Sub

    <Fact>
    Public Sub HapusSptDeletesTheSptAndOnRequestItsInvoices()
        Dim id As String = TestDb.PostMarch()
        Dim s As New spt, res As String = ""
        Assert.True(s.hapusSPT(res, id), res)
        ' hapusSPT returns the deleted SPT's period as semicolon-separated fields.
        Dim tmp() As String = Split(res, ";")
        Assert.Equal({"3", "3", "2013", "0"}, {tmp(0), tmp(1), tmp(2), tmp(5)})
        Assert.Equal(0, TestDb.Scalar("SELECT COUNT(1) FROM trx_induk"))
        Assert.Equal(0, TestDb.Scalar("SELECT COUNT(1) FROM trx_header_spt"))
        Assert.True(s.hapusAllFaktur(res, tmp(0), tmp(1), tmp(2), tmp(5)), res)
        ' "4" matches the number of invoices PostMarch added.
        Assert.Equal("4", res)
    End Sub

    <Fact>
    Public Sub LampiranABSaveUpdatesTheInduk()
        Dim id As String = TestDb.PostMarch()
        V_ID_SPT_OPEN = id
        ' What frmLampAB's Simpan hands over: 1B2x typed in, 1C1x and 3C recomputed, formatted.
        Dim values() As String = {"200000", "20000", "0", "1200000", "120000", "0", "5000", "02-2013", "0", "0", "5000", "35000", ""}
        Dim s As New spt, msg As String = ""
        Assert.True(s.updateLampAB(msg, values, id), msg)
        ' Amounts are passed formatted with dots as thousands separators.
        Assert.True(s.updateIndukFromAB(msg, id, "0", "1.200.000", "120.000", 0, "35.000", "0"), msg)
        Assert.Equal("02-2013", TestDb.Scalar("SELECT iiibtgl2 FROM trx_l1111ab WHERE id_spt = " & id))
        Assert.Equal(120000.0, TestDb.Scalar("SELECT ia22 FROM trx_induk WHERE id_spt = " & id))
        ' iijmld moves from 70,000 to 85,000 once the new 3C of 35,000 is passed in.
        Assert.Equal(85000.0, TestDb.Scalar("SELECT iijmld FROM trx_induk WHERE id_spt = " & id))
    End Sub

    <Fact>
    Public Sub CsvCheckWantsTheKurangBayarPaidBySsp()
        Dim id As String = TestDb.PostMarch()
        Dim s As New spt, msg As String = "", bayar As String = "", kurang As String = "", kbSSP As Boolean
        ' The 70,000 to pay is not yet covered by an SSP, so the check fails.
        Assert.False(s.sptKbSSP(msg, id, bayar, kurang, kbSSP))
        Assert.True(kbSSP)
        Assert.Equal("70000", kurang)
        TestDb.Exec("INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & id & ", 1, '411211', '100', 'NTPN1', 70000, '10/04/2013')")
        ' An SSP of exactly 70,000 satisfies the check.
        Assert.True(s.sptKbSSP(msg, id, bayar, kurang, kbSSP))
    End Sub
End Class

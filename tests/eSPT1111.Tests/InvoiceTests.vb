''' <summary>
''' Saves output and input invoices through the invoice list and its entry forms, then checks the
''' amounts stored and listed. It also probes the output-invoice number lookup and the Lampiran A2
''' listing. The entry forms open modally from btBaru, so SaveThroughBaru fills each one from a
''' timer tick that fires inside that modal loop and closes the form itself. The tests share the
''' database collection because they reopen the database and set globals that the forms read.
''' </summary>
<Collection("database")>
Public Class InvoiceTests

    ''' <summary>
    ''' Input Data > Pajak Keluaran or Masukan for March 2013: Baru opens the modal input form T, which a
    ''' timer fills in as the user types (partner NPWP, serial number, DPP) and saves.
    ''' </summary>
    Private Function SaveThroughBaru(Of T As Form)(ByVal jns As String, ByVal nomor As String, ByVal dpp As String) As frmDaftarFaktur
        TestDb.Open()
        TestDb.AddProfile()
        TestDb.Exec("INSERT INTO ref_partner (npwp_partner, nama_wp_partner, npwp_or_tin) VALUES ('011111119111000', 'CV Mitra', 0)")
        ' seen stays Nothing if the entry form never appears, so the final assertion fails instead
        ' of the test hanging.
        Dim list As New frmDaftarFaktur, seen As List(Of String) = Nothing
        list.Show(jns)
        list.cbMsPjk1.SelectedIndex = 2
        list.txtThPjk.Text = "2013"
        Dim fill As New Timer With {.Interval = 50}
        AddHandler fill.Tick, Sub()
                                  Dim f As Form = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If f Is Nothing Then Return
                                  ' The timer stops before filling because the save's message box
                                  ' pumps messages, and a further tick would otherwise fill the
                                  ' form again.
                                  fill.Stop()
                                  ' T is only known as a Form, so controls are found by name,
                                  ' searching nested containers.
                                  Dim c As Func(Of String, Control) = Function(name) f.Controls.Find(name, True)(0)
                                  c("txtNPWP").Text = "011111119111000"
                                  ' Setting Text moves no focus, so the leave handlers are raised
                                  ' by hand, as tabbing out would.
                                  Dialogs.Raise(f, "txtNPWP_Leave")
                                  c("txtDok3").Text = nomor
                                  c("txtDPP").Text = dpp
                                  Dialogs.Raise(f, "txtDPP_Leave")
                                  seen = Dialogs.Answer(Sub() CType(c("btnSimpan"), Button).PerformClick())
                                  ' The form is closed only if the save left it open; closing it
                                  ' ends btBaru's modal call.
                                  If f.Visible Then f.Close()
                              End Sub
        fill.Start()
        list.btBaru.PerformClick()
        fill.Stop()
        ' The save box asks "Input lagi ?", and Answer's default OK is the reply it gets.
        Assert.Equal({"Informasi: Data berhasil disimpan." & vbCrLf & vbCrLf & "Input lagi ?"}, seen)
        Return list
    End Function

    <Fact>
    Public Sub PajakKeluaranBaruSavesTheInvoiceWithTenPercentPpnAndListsIt()
        Dim list As frmDaftarFaktur = SaveThroughBaru(Of frmInputPk)("PK", "12", "1000000")
        ' DPP 1000000 gives ppn 100000, ten percent, and the serial 12 is stored as
        ' 010.000-13.00000012.
        Assert.Equal(100000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_trans = 'PK' AND id_trans = 5 AND masa_bln1 = 3 AND no_dok = '010.000-13.00000012' AND dpp = 1000000"))
        Dim row As DataGridViewRow = list.dg.Rows(0)
        ' The list shows the partner name upper-cased and groups figures with dots.
        Assert.Equal({"CV MITRA", "010.000-13.00000012", "1.000.000", "100.000"}, {row.Cells(2).Value, row.Cells(6).Value, row.Cells(8).Value, row.Cells(9).Value})
        ' Shown again while a later page, which the list no longer has, is chosen.
        list.txtHalaman.Text = "2"
        list.btTampil.PerformClick()
        ' The list still shows its one row rather than an empty page.
        Assert.Equal(1, list.dg.Rows.Count)
        ' Close runs inside Answer so any box raised on closing is taken.
        Dialogs.Answer(Sub() list.Close())
    End Sub

    <Fact>
    Public Sub PajakMasukanBaruSavesTheInvoiceWithTenPercentPpnAndListsIt()
        Dim list As frmDaftarFaktur = SaveThroughBaru(Of frmInputPm)("PM", "34", "300000")
        ' DPP 300000 gives ppn 30000, ten percent.
        Assert.Equal(30000.0, TestDb.Scalar("SELECT ppn FROM trx_bukti_potong WHERE jns_trans = 'PM' AND id_trans = 2 AND masa_bln1 = 3 AND no_dok = '010.000-13.00000034' AND dpp = 300000"))
        Dim row As DataGridViewRow = list.dg.Rows(0)
        Assert.Equal({"CV MITRA", "010.000-13.00000034", "300.000", "30.000"}, {row.Cells(2).Value, row.Cells(6).Value, row.Cells(8).Value, row.Cells(9).Value})
        Dialogs.Answer(Sub() list.Close())
    End Sub

    <Fact>
    Public Sub AnOutputInvoiceNumberStillActiveIsFoundInACorrectionUnlessItWasReplaced()
        TestDb.Open()
        TestDb.AddInvoice("PK", 5, 1, 1, "010.000-13.00000001", 1000000, 100000)
        TestDb.Exec("UPDATE trx_bukti_potong SET rev = 1")
        Dim masa() As String = {"3", "3", "2013", "1"}
        Assert.True(New faktur().noDokPKExist(masa, "010.000-13.00000001"))
        ' The period array handed to noDokPKExist must come back with its four values unchanged.
        Assert.Equal({"3", "3", "2013", "1"}, masa.Take(4))
        TestDb.AddInvoice("PK", 5, 1, 1, "010.000-13.00000001", 1000000, 100000)
        ' The second row, moved from rev 0 to rev 1 with fg_aktif 1, makes the same number no
        ' longer found.
        TestDb.Exec("UPDATE trx_bukti_potong SET rev = 1, fg_aktif = 1 WHERE rev = 0")
        masa = {"3", "3", "2013", "1"}
        Assert.False(New faktur().noDokPKExist(masa, "010.000-13.00000001"))
    End Sub

    <Fact>
    Public Sub LampiranA2ListsThePostedSptsInvoicesAndTotals()
        V_ID_SPT_OPEN = TestDb.PostMarch()
        Dim main As New frmMain
        main.Show()
        Assert.Empty(Dialogs.Answer(Sub() Dialogs.Raise(main, "LampA2ToolStripMenuItem_Click")))
        ' The menu handler opens frmLampDaftar as an MDI child of main, where it is found through
        ' MdiChildren.
        Dim f As frmLampDaftar = main.MdiChildren.OfType(Of frmLampDaftar)().Single()
        Assert.Equal("FORMULIR 1111 A2", f.lbForm.Text)
        Assert.Equal(2, f.dg.Rows.Count)
        Dim row As DataGridViewRow = f.dg.Rows(1)
        ' The second row shows the NPWP formatted with dots and a dash, and its figures grouped
        ' with dots.
        Assert.Equal({"CV Mitra", "01.111.111.9-111.000", "010.000-13.00000002", "500.000", "50.000"},
                     {row.Cells(1).Value, row.Cells(2).Value, row.Cells(3).Value, row.Cells(5).Value, row.Cells(6).Value})
        ' The DPP total 1.500.000 matches the A2 figure that the report test reads.
        Assert.Equal({"1.500.000", "150.000", "0"}, {f.txtJum1.Text, f.txtJum2.Text, f.txtJum3.Text})
        f.Close()
        main.Dispose()
    End Sub
End Class

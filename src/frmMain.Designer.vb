<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KoneksiDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.KeluarAplikasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PajakKeluaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FakturPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SPTNonTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostingDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.DaftarRincianKendaraanBermotorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfilWajibPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingSPTPPN1111ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampiranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampABToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.LampA1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampA2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LampB1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampB2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LampB3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndukToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.SuratSetoranPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarSuratSetoranPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.SSPPPNYangTelahDibayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.HapusSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CetakSPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuatCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GantiPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TambahUsernameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GantiPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EksportDataFakturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFakturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FakturPajakPenggantiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FakturVATRefundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LawanTransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReferensiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomorFakturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LawanTransaksiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatasanVATRefundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasaPajakMasukanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompactDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CekUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformasiAplikasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.JatahFakturPajakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.InputDataToolStripMenuItem, Me.SettingToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ToolsToolStripMenuItem1, Me.ToolStripMenuItem8})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(703, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KoneksiDatabaseToolStripMenuItem, Me.LogoutToolStripMenuItem, Me.ToolStripMenuItem5, Me.KeluarAplikasiToolStripMenuItem})
        Me.MenuToolStripMenuItem.Image = My.Resources.Resources.computer16
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.MenuToolStripMenuItem.Text = "&Program"
        '
        'KoneksiDatabaseToolStripMenuItem
        '
        Me.KoneksiDatabaseToolStripMenuItem.Name = "KoneksiDatabaseToolStripMenuItem"
        Me.KoneksiDatabaseToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.KoneksiDatabaseToolStripMenuItem.Text = "Koneksi &Database"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Enabled = False
        Me.LogoutToolStripMenuItem.Image = My.Resources.Resources.Log_Out_24x24
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.LogoutToolStripMenuItem.Text = "&Logout"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(164, 6)
        '
        'KeluarAplikasiToolStripMenuItem
        '
        Me.KeluarAplikasiToolStripMenuItem.Image = My.Resources.Resources.Remove_24x24
        Me.KeluarAplikasiToolStripMenuItem.Name = "KeluarAplikasiToolStripMenuItem"
        Me.KeluarAplikasiToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.KeluarAplikasiToolStripMenuItem.Text = "&Keluar Aplikasi"
        '
        'InputDataToolStripMenuItem
        '
        Me.InputDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PajakKeluaranToolStripMenuItem, Me.FakturPajakToolStripMenuItem, Me.ToolStripMenuItem1, Me.SPTNonTransaksiToolStripMenuItem, Me.PostingDataToolStripMenuItem, Me.ToolStripMenuItem6, Me.DaftarRincianKendaraanBermotorToolStripMenuItem})
        Me.InputDataToolStripMenuItem.Enabled = False
        Me.InputDataToolStripMenuItem.Image = My.Resources.Resources.edit16
        Me.InputDataToolStripMenuItem.Name = "InputDataToolStripMenuItem"
        Me.InputDataToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.InputDataToolStripMenuItem.Text = "&Input Data"
        '
        'PajakKeluaranToolStripMenuItem
        '
        Me.PajakKeluaranToolStripMenuItem.Name = "PajakKeluaranToolStripMenuItem"
        Me.PajakKeluaranToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PajakKeluaranToolStripMenuItem.Text = "Pajak &Keluaran"
        '
        'FakturPajakToolStripMenuItem
        '
        Me.FakturPajakToolStripMenuItem.Name = "FakturPajakToolStripMenuItem"
        Me.FakturPajakToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.FakturPajakToolStripMenuItem.Text = "Pajak &Masukan"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(258, 6)
        '
        'SPTNonTransaksiToolStripMenuItem
        '
        Me.SPTNonTransaksiToolStripMenuItem.Name = "SPTNonTransaksiToolStripMenuItem"
        Me.SPTNonTransaksiToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.SPTNonTransaksiToolStripMenuItem.Text = "SPT &Tanpa Rincian Faktur"
        '
        'PostingDataToolStripMenuItem
        '
        Me.PostingDataToolStripMenuItem.Image = My.Resources.Resources.Synchronize_24x24
        Me.PostingDataToolStripMenuItem.Name = "PostingDataToolStripMenuItem"
        Me.PostingDataToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PostingDataToolStripMenuItem.Text = "Posting &Data"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(258, 6)
        Me.ToolStripMenuItem6.Visible = False
        '
        'DaftarRincianKendaraanBermotorToolStripMenuItem
        '
        Me.DaftarRincianKendaraanBermotorToolStripMenuItem.Name = "DaftarRincianKendaraanBermotorToolStripMenuItem"
        Me.DaftarRincianKendaraanBermotorToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.DaftarRincianKendaraanBermotorToolStripMenuItem.Text = "Daftar Rincian Kendaraan Bermotor"
        Me.DaftarRincianKendaraanBermotorToolStripMenuItem.Visible = False
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilWajibPajakToolStripMenuItem, Me.SettingSPTPPN1111ToolStripMenuItem})
        Me.SettingToolStripMenuItem.Enabled = False
        Me.SettingToolStripMenuItem.Image = My.Resources.Resources.application16
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.SettingToolStripMenuItem.Text = "Se&tting"
        '
        'ProfilWajibPajakToolStripMenuItem
        '
        Me.ProfilWajibPajakToolStripMenuItem.Image = My.Resources.Resources.User_24x24
        Me.ProfilWajibPajakToolStripMenuItem.Name = "ProfilWajibPajakToolStripMenuItem"
        Me.ProfilWajibPajakToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ProfilWajibPajakToolStripMenuItem.Text = "Profil &Wajib Pajak"
        '
        'SettingSPTPPN1111ToolStripMenuItem
        '
        Me.SettingSPTPPN1111ToolStripMenuItem.Enabled = False
        Me.SettingSPTPPN1111ToolStripMenuItem.Image = My.Resources.Resources.Properties_24x24
        Me.SettingSPTPPN1111ToolStripMenuItem.Name = "SettingSPTPPN1111ToolStripMenuItem"
        Me.SettingSPTPPN1111ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SettingSPTPPN1111ToolStripMenuItem.Text = "&Setting SPT PPN 1111"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LampiranToolStripMenuItem, Me.IndukToolStripMenuItem, Me.ToolStripMenuItem14, Me.SuratSetoranPajakToolStripMenuItem, Me.ToolStripMenuItem7, Me.HapusSPTToolStripMenuItem, Me.CetakSPTToolStripMenuItem, Me.BuatCSVToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Enabled = False
        Me.ToolsToolStripMenuItem.Image = My.Resources.Resources.documents16
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ToolsToolStripMenuItem.Text = "&SPT"
        '
        'LampiranToolStripMenuItem
        '
        Me.LampiranToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LampABToolStripMenuItem, Me.ToolStripMenuItem15, Me.LampA1ToolStripMenuItem, Me.LampA2ToolStripMenuItem, Me.ToolStripMenuItem2, Me.LampB1ToolStripMenuItem, Me.LampB2ToolStripMenuItem, Me.LampB3ToolStripMenuItem})
        Me.LampiranToolStripMenuItem.Enabled = False
        Me.LampiranToolStripMenuItem.Image = CType(resources.GetObject("LampiranToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LampiranToolStripMenuItem.Name = "LampiranToolStripMenuItem"
        Me.LampiranToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.LampiranToolStripMenuItem.Text = "&Lampiran SPT 1111"
        '
        'LampABToolStripMenuItem
        '
        Me.LampABToolStripMenuItem.Name = "LampABToolStripMenuItem"
        Me.LampABToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampABToolStripMenuItem.Text = "Lampiran AB"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(139, 6)
        '
        'LampA1ToolStripMenuItem
        '
        Me.LampA1ToolStripMenuItem.Name = "LampA1ToolStripMenuItem"
        Me.LampA1ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampA1ToolStripMenuItem.Text = "Lampiran A1"
        '
        'LampA2ToolStripMenuItem
        '
        Me.LampA2ToolStripMenuItem.Name = "LampA2ToolStripMenuItem"
        Me.LampA2ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampA2ToolStripMenuItem.Text = "Lampiran A2"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(139, 6)
        '
        'LampB1ToolStripMenuItem
        '
        Me.LampB1ToolStripMenuItem.Name = "LampB1ToolStripMenuItem"
        Me.LampB1ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampB1ToolStripMenuItem.Text = "Lampiran B1"
        '
        'LampB2ToolStripMenuItem
        '
        Me.LampB2ToolStripMenuItem.Name = "LampB2ToolStripMenuItem"
        Me.LampB2ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampB2ToolStripMenuItem.Text = "Lampiran B2"
        '
        'LampB3ToolStripMenuItem
        '
        Me.LampB3ToolStripMenuItem.Name = "LampB3ToolStripMenuItem"
        Me.LampB3ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LampB3ToolStripMenuItem.Text = "Lampiran B3"
        '
        'IndukToolStripMenuItem
        '
        Me.IndukToolStripMenuItem.Enabled = False
        Me.IndukToolStripMenuItem.Image = My.Resources.Resources.Text_Document_24x24
        Me.IndukToolStripMenuItem.Name = "IndukToolStripMenuItem"
        Me.IndukToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.IndukToolStripMenuItem.Text = "&Induk SPT 1111"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(176, 6)
        '
        'SuratSetoranPajakToolStripMenuItem
        '
        Me.SuratSetoranPajakToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarSuratSetoranPajakToolStripMenuItem, Me.ToolStripMenuItem16, Me.SSPPPNYangTelahDibayarToolStripMenuItem, Me.SSPPPnBMYangTelahDibayarToolStripMenuItem, Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem, Me.SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem})
        Me.SuratSetoranPajakToolStripMenuItem.Enabled = False
        Me.SuratSetoranPajakToolStripMenuItem.Name = "SuratSetoranPajakToolStripMenuItem"
        Me.SuratSetoranPajakToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SuratSetoranPajakToolStripMenuItem.Text = "&Surat Setoran Pajak"
        '
        'DaftarSuratSetoranPajakToolStripMenuItem
        '
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Image = My.Resources.Resources.Copy_v2_16x16
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Name = "DaftarSuratSetoranPajakToolStripMenuItem"
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.DaftarSuratSetoranPajakToolStripMenuItem.Text = "Daftar Surat Setoran Pajak"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(334, 6)
        '
        'SSPPPNYangTelahDibayarToolStripMenuItem
        '
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Name = "SSPPPNYangTelahDibayarToolStripMenuItem"
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.SSPPPNYangTelahDibayarToolStripMenuItem.Text = "SSP PPN Yang Telah Dibayar"
        '
        'SSPPPnBMYangTelahDibayarToolStripMenuItem
        '
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Name = "SSPPPnBMYangTelahDibayarToolStripMenuItem"
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.SSPPPnBMYangTelahDibayarToolStripMenuItem.Text = "SSP PPnBM Yang Telah Dibayar"
        '
        'SSPAtasKegiatanMembangunSendiriToolStripMenuItem
        '
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Name = "SSPAtasKegiatanMembangunSendiriToolStripMenuItem"
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Text = "SSP Atas Kegiatan Membangun Sendiri"
        '
        'SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem
        '
        Me.SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem.Name = "SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem"
        Me.SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem.Size = New System.Drawing.Size(337, 22)
        Me.SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem.Text = "SSP Pembayaran Kembali PM PKP Gagal Produksi"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(176, 6)
        '
        'HapusSPTToolStripMenuItem
        '
        Me.HapusSPTToolStripMenuItem.Image = My.Resources.Resources.Delete_24x24
        Me.HapusSPTToolStripMenuItem.Name = "HapusSPTToolStripMenuItem"
        Me.HapusSPTToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.HapusSPTToolStripMenuItem.Text = "&Hapus SPT"
        '
        'CetakSPTToolStripMenuItem
        '
        Me.CetakSPTToolStripMenuItem.Image = My.Resources.Resources.Print_24x24
        Me.CetakSPTToolStripMenuItem.Name = "CetakSPTToolStripMenuItem"
        Me.CetakSPTToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CetakSPTToolStripMenuItem.Text = "&Cetak SPT"
        '
        'BuatCSVToolStripMenuItem
        '
        Me.BuatCSVToolStripMenuItem.Image = My.Resources.Resources.Archive_24x24
        Me.BuatCSVToolStripMenuItem.Name = "BuatCSVToolStripMenuItem"
        Me.BuatCSVToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.BuatCSVToolStripMenuItem.Text = "Buat CS&V"
        '
        'ToolsToolStripMenuItem1
        '
        Me.ToolsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GantiPasswordToolStripMenuItem, Me.ToolStripMenuItem3, Me.EksportDataFakturToolStripMenuItem, Me.ImportDataToolStripMenuItem, Me.ToolStripMenuItem4, Me.ReferensiToolStripMenuItem, Me.CompactDatabaseToolStripMenuItem, Me.ToolStripMenuItem9, Me.CekUpdateToolStripMenuItem, Me.InformasiAplikasiToolStripMenuItem})
        Me.ToolsToolStripMenuItem1.Enabled = False
        Me.ToolsToolStripMenuItem1.Image = My.Resources.Resources.configure16
        Me.ToolsToolStripMenuItem1.Name = "ToolsToolStripMenuItem1"
        Me.ToolsToolStripMenuItem1.Size = New System.Drawing.Size(64, 20)
        Me.ToolsToolStripMenuItem1.Text = "T&ools"
        '
        'GantiPasswordToolStripMenuItem
        '
        Me.GantiPasswordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TambahUsernameToolStripMenuItem, Me.GantiPasswordToolStripMenuItem1})
        Me.GantiPasswordToolStripMenuItem.Name = "GantiPasswordToolStripMenuItem"
        Me.GantiPasswordToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.GantiPasswordToolStripMenuItem.Text = "&Users"
        '
        'TambahUsernameToolStripMenuItem
        '
        Me.TambahUsernameToolStripMenuItem.Image = My.Resources.Resources.Add_24x24
        Me.TambahUsernameToolStripMenuItem.Name = "TambahUsernameToolStripMenuItem"
        Me.TambahUsernameToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.TambahUsernameToolStripMenuItem.Text = "Administrasi &User"
        '
        'GantiPasswordToolStripMenuItem1
        '
        Me.GantiPasswordToolStripMenuItem1.Image = My.Resources.Resources.Key_24x24
        Me.GantiPasswordToolStripMenuItem1.Name = "GantiPasswordToolStripMenuItem1"
        Me.GantiPasswordToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.GantiPasswordToolStripMenuItem1.Text = "Ganti &Password"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(174, 6)
        '
        'EksportDataFakturToolStripMenuItem
        '
        Me.EksportDataFakturToolStripMenuItem.Image = My.Resources.Resources.Upload_24x24
        Me.EksportDataFakturToolStripMenuItem.Name = "EksportDataFakturToolStripMenuItem"
        Me.EksportDataFakturToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.EksportDataFakturToolStripMenuItem.Text = "&Eksport Data Faktur"
        '
        'ImportDataToolStripMenuItem
        '
        Me.ImportDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataFakturToolStripMenuItem, Me.FakturPajakPenggantiToolStripMenuItem, Me.FakturVATRefundToolStripMenuItem, Me.LawanTransaksiToolStripMenuItem})
        Me.ImportDataToolStripMenuItem.Image = My.Resources.Resources.Download_24x24
        Me.ImportDataToolStripMenuItem.Name = "ImportDataToolStripMenuItem"
        Me.ImportDataToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ImportDataToolStripMenuItem.Text = "&Import Data"
        '
        'DataFakturToolStripMenuItem
        '
        Me.DataFakturToolStripMenuItem.Name = "DataFakturToolStripMenuItem"
        Me.DataFakturToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.DataFakturToolStripMenuItem.Text = "&Faktur Pajak"
        '
        'FakturPajakPenggantiToolStripMenuItem
        '
        Me.FakturPajakPenggantiToolStripMenuItem.Name = "FakturPajakPenggantiToolStripMenuItem"
        Me.FakturPajakPenggantiToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.FakturPajakPenggantiToolStripMenuItem.Text = "Faktur Pajak &Pengganti"
        '
        'FakturVATRefundToolStripMenuItem
        '
        Me.FakturVATRefundToolStripMenuItem.Name = "FakturVATRefundToolStripMenuItem"
        Me.FakturVATRefundToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.FakturVATRefundToolStripMenuItem.Text = "Faktur Pajak &Khusus"
        '
        'LawanTransaksiToolStripMenuItem
        '
        Me.LawanTransaksiToolStripMenuItem.Name = "LawanTransaksiToolStripMenuItem"
        Me.LawanTransaksiToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.LawanTransaksiToolStripMenuItem.Text = "&Lawan Transaksi"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(174, 6)
        '
        'ReferensiToolStripMenuItem
        '
        Me.ReferensiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NomorFakturToolStripMenuItem, Me.LawanTransaksiToolStripMenuItem1, Me.BatasanVATRefundToolStripMenuItem, Me.MasaPajakMasukanToolStripMenuItem, Me.JatahFakturPajakToolStripMenuItem})
        Me.ReferensiToolStripMenuItem.Name = "ReferensiToolStripMenuItem"
        Me.ReferensiToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ReferensiToolStripMenuItem.Text = "&Referensi"
        '
        'NomorFakturToolStripMenuItem
        '
        Me.NomorFakturToolStripMenuItem.Name = "NomorFakturToolStripMenuItem"
        Me.NomorFakturToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.NomorFakturToolStripMenuItem.Text = "Nomor &Faktur"
        '
        'LawanTransaksiToolStripMenuItem1
        '
        Me.LawanTransaksiToolStripMenuItem1.Name = "LawanTransaksiToolStripMenuItem1"
        Me.LawanTransaksiToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.LawanTransaksiToolStripMenuItem1.Text = "Lawan &Transaksi"
        '
        'BatasanVATRefundToolStripMenuItem
        '
        Me.BatasanVATRefundToolStripMenuItem.Name = "BatasanVATRefundToolStripMenuItem"
        Me.BatasanVATRefundToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.BatasanVATRefundToolStripMenuItem.Text = "Batasan VAT Refund"
        '
        'MasaPajakMasukanToolStripMenuItem
        '
        Me.MasaPajakMasukanToolStripMenuItem.Name = "MasaPajakMasukanToolStripMenuItem"
        Me.MasaPajakMasukanToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.MasaPajakMasukanToolStripMenuItem.Text = "Masa Pajak Masukan"
        '
        'CompactDatabaseToolStripMenuItem
        '
        Me.CompactDatabaseToolStripMenuItem.Name = "CompactDatabaseToolStripMenuItem"
        Me.CompactDatabaseToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CompactDatabaseToolStripMenuItem.Text = "Compact Database"
        Me.CompactDatabaseToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(174, 6)
        '
        'CekUpdateToolStripMenuItem
        '
        Me.CekUpdateToolStripMenuItem.Name = "CekUpdateToolStripMenuItem"
        Me.CekUpdateToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CekUpdateToolStripMenuItem.Text = "Cek Update"
        Me.CekUpdateToolStripMenuItem.Visible = False
        '
        'InformasiAplikasiToolStripMenuItem
        '
        Me.InformasiAplikasiToolStripMenuItem.Image = My.Resources.Resources.Information_24x24
        Me.InformasiAplikasiToolStripMenuItem.Name = "InformasiAplikasiToolStripMenuItem"
        Me.InformasiAplikasiToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.InformasiAplikasiToolStripMenuItem.Text = "Informasi &Aplikasi"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem8.Text = "?"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 470)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(703, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(129, 17)
        Me.ToolStripStatusLabel1.Text = "Aplikasi SPT PPN 1111"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'JatahFakturPajakToolStripMenuItem
        '
        Me.JatahFakturPajakToolStripMenuItem.Name = "JatahFakturPajakToolStripMenuItem"
        Me.JatahFakturPajakToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.JatahFakturPajakToolStripMenuItem.Text = "Jatah Faktur Pajak"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.espt_pasti
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(703, 492)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "e-SPT Pajak Pertambahan Nilai 1111"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KoneksiDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeluarAplikasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PajakKeluaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SPTNonTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostingDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HapusSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakSPTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuatCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GantiPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EksportDataFakturToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfilWajibPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingSPTPPN1111ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformasiAplikasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LampiranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampABToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampA1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampA2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampB1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampB2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LampB3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IndukToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratSetoranPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DaftarSuratSetoranPajakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SSPPPNYangTelahDibayarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSPPPnBMYangTelahDibayarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSPAtasKegiatanMembangunSendiriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFakturToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LawanTransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FakturVATRefundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferensiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomorFakturToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LawanTransaksiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BatasanVATRefundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TambahUsernameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GantiPasswordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CekUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompactDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DaftarRincianKendaraanBermotorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasaPajakMasukanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FakturPajakPenggantiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JatahFakturPajakToolStripMenuItem As ToolStripMenuItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDaftarFaktur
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaftarFaktur))
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.chk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.trans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.docs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.noDok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tglDok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dpp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ppn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ppnbm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ket = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fgLocked = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btFilter = New System.Windows.Forms.Button()
        Me.btBaru = New System.Windows.Forms.Button()
        Me.btUbah = New System.Windows.Forms.Button()
        Me.btHapus = New System.Windows.Forms.Button()
        Me.btPosting = New System.Windows.Forms.Button()
        Me.btKeluar = New System.Windows.Forms.Button()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.pnFilter = New System.Windows.Forms.Panel()
        Me.txtFNPWP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFTglDok = New System.Windows.Forms.MaskedTextBox()
        Me.btnCloseFilter = New System.Windows.Forms.Button()
        Me.cbFJDok = New System.Windows.Forms.ComboBox()
        Me.cbFJTrans = New System.Windows.Forms.ComboBox()
        Me.txtFNoDok = New System.Windows.Forms.TextBox()
        Me.txtFWP = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btFilterGo = New System.Windows.Forms.Button()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btTampil = New System.Windows.Forms.Button()
        Me.txtRev = New System.Windows.Forms.TextBox()
        Me.txtThPjk = New System.Windows.Forms.TextBox()
        Me.cbMsPjk2 = New System.Windows.Forms.ComboBox()
        Me.cbMsPjk1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbKLU = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbTelp = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbAlamat = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbNPWP = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbNmPKP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbJudul = New System.Windows.Forms.Label()
        Me.txtHalaman = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtMaxRec = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbTotRet = New System.Windows.Forms.Label()
        Me.lbTotHal = New System.Windows.Forms.Label()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFilter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chk, Me.no, Me.nama, Me.tin, Me.trans, Me.docs, Me.noDok, Me.tglDok, Me.dpp, Me.ppn, Me.ppnbm, Me.ket, Me.id, Me.fgLocked})
        Me.dg.Location = New System.Drawing.Point(2, 136)
        Me.dg.Name = "dg"
        Me.dg.RowHeadersVisible = False
        Me.dg.Size = New System.Drawing.Size(992, 318)
        Me.dg.TabIndex = 1
        '
        'chk
        '
        Me.chk.HeaderText = ""
        Me.chk.Name = "chk"
        Me.chk.Width = 30
        '
        'no
        '
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.no.Width = 30
        '
        'nama
        '
        Me.nama.HeaderText = "Nama Pembeli / Penerima"
        Me.nama.Name = "nama"
        Me.nama.ReadOnly = True
        Me.nama.Width = 150
        '
        'tin
        '
        Me.tin.HeaderText = "NPWP / Paspor"
        Me.tin.Name = "tin"
        Me.tin.ReadOnly = True
        Me.tin.Width = 80
        '
        'trans
        '
        Me.trans.HeaderText = "Jenis Transaksi"
        Me.trans.Name = "trans"
        Me.trans.ReadOnly = True
        '
        'docs
        '
        Me.docs.HeaderText = "Jenis Dokumen"
        Me.docs.Name = "docs"
        Me.docs.ReadOnly = True
        '
        'noDok
        '
        Me.noDok.HeaderText = "Kode / Nomor Seri Dokumen"
        Me.noDok.Name = "noDok"
        Me.noDok.ReadOnly = True
        Me.noDok.Width = 115
        '
        'tglDok
        '
        Me.tglDok.HeaderText = "Tanggal Dokumen"
        Me.tglDok.Name = "tglDok"
        Me.tglDok.ReadOnly = True
        Me.tglDok.Width = 80
        '
        'dpp
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dpp.DefaultCellStyle = DataGridViewCellStyle1
        Me.dpp.HeaderText = "DPP (Rupiah)"
        Me.dpp.Name = "dpp"
        Me.dpp.ReadOnly = True
        Me.dpp.Width = 150
        '
        'ppn
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppn.DefaultCellStyle = DataGridViewCellStyle2
        Me.ppn.HeaderText = "PPN (Rupiah)"
        Me.ppn.Name = "ppn"
        Me.ppn.ReadOnly = True
        '
        'ppnbm
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppnbm.DefaultCellStyle = DataGridViewCellStyle3
        Me.ppnbm.HeaderText = "PPnBM (Rupiah)"
        Me.ppnbm.Name = "ppnbm"
        Me.ppnbm.ReadOnly = True
        '
        'ket
        '
        Me.ket.HeaderText = "Keterangan"
        Me.ket.Name = "ket"
        Me.ket.ReadOnly = True
        Me.ket.Width = 115
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'fgLocked
        '
        Me.fgLocked.HeaderText = "fgLocked"
        Me.fgLocked.Name = "fgLocked"
        Me.fgLocked.Visible = False
        '
        'btFilter
        '
        Me.btFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFilter.Location = New System.Drawing.Point(2, 495)
        Me.btFilter.Name = "btFilter"
        Me.btFilter.Size = New System.Drawing.Size(75, 23)
        Me.btFilter.TabIndex = 2
        Me.btFilter.Text = "&Filter"
        Me.btFilter.UseVisualStyleBackColor = True
        '
        'btBaru
        '
        Me.btBaru.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btBaru.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBaru.Image = My.Resources.Resources.New_16x16
        Me.btBaru.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btBaru.Location = New System.Drawing.Point(519, 496)
        Me.btBaru.Name = "btBaru"
        Me.btBaru.Size = New System.Drawing.Size(75, 23)
        Me.btBaru.TabIndex = 4
        Me.btBaru.Text = "   &Baru"
        Me.btBaru.UseVisualStyleBackColor = True
        '
        'btUbah
        '
        Me.btUbah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUbah.Enabled = False
        Me.btUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUbah.Image = My.Resources.Resources.Edit_16x16
        Me.btUbah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUbah.Location = New System.Drawing.Point(595, 496)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(75, 23)
        Me.btUbah.TabIndex = 5
        Me.btUbah.Text = "   &Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'btHapus
        '
        Me.btHapus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHapus.Enabled = False
        Me.btHapus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHapus.Image = My.Resources.Resources.Delete_16x16
        Me.btHapus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHapus.Location = New System.Drawing.Point(671, 496)
        Me.btHapus.Name = "btHapus"
        Me.btHapus.Size = New System.Drawing.Size(75, 23)
        Me.btHapus.TabIndex = 6
        Me.btHapus.Text = "   &Hapus"
        Me.btHapus.UseVisualStyleBackColor = True
        '
        'btPosting
        '
        Me.btPosting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPosting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPosting.Image = My.Resources.Resources.Synchronize_16x16
        Me.btPosting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPosting.Location = New System.Drawing.Point(747, 496)
        Me.btPosting.Name = "btPosting"
        Me.btPosting.Size = New System.Drawing.Size(75, 23)
        Me.btPosting.TabIndex = 7
        Me.btPosting.Text = "    &Posting"
        Me.btPosting.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(843, 495)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 8
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(919, 495)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 9
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'pnFilter
        '
        Me.pnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnFilter.Controls.Add(Me.txtFNPWP)
        Me.pnFilter.Controls.Add(Me.Label5)
        Me.pnFilter.Controls.Add(Me.txtFTglDok)
        Me.pnFilter.Controls.Add(Me.btnCloseFilter)
        Me.pnFilter.Controls.Add(Me.cbFJDok)
        Me.pnFilter.Controls.Add(Me.cbFJTrans)
        Me.pnFilter.Controls.Add(Me.txtFNoDok)
        Me.pnFilter.Controls.Add(Me.txtFWP)
        Me.pnFilter.Controls.Add(Me.Label22)
        Me.pnFilter.Controls.Add(Me.Label23)
        Me.pnFilter.Controls.Add(Me.Label21)
        Me.pnFilter.Controls.Add(Me.Label20)
        Me.pnFilter.Controls.Add(Me.Label19)
        Me.pnFilter.Controls.Add(Me.btFilterGo)
        Me.pnFilter.Location = New System.Drawing.Point(2, 288)
        Me.pnFilter.Name = "pnFilter"
        Me.pnFilter.Size = New System.Drawing.Size(295, 201)
        Me.pnFilter.TabIndex = 3
        Me.pnFilter.Visible = False
        '
        'txtFNPWP
        '
        Me.txtFNPWP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFNPWP.Location = New System.Drawing.Point(103, 12)
        Me.txtFNPWP.MaxLength = 50
        Me.txtFNPWP.Name = "txtFNPWP"
        Me.txtFNPWP.Size = New System.Drawing.Size(159, 21)
        Me.txtFNPWP.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "NPWP"
        '
        'txtFTglDok
        '
        Me.txtFTglDok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFTglDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTglDok.Location = New System.Drawing.Point(103, 146)
        Me.txtFTglDok.Mask = "##/##/####"
        Me.txtFTglDok.Name = "txtFTglDok"
        Me.txtFTglDok.Size = New System.Drawing.Size(159, 21)
        Me.txtFTglDok.TabIndex = 4
        '
        'btnCloseFilter
        '
        Me.btnCloseFilter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCloseFilter.Image = My.Resources.Resources.Delete_16x16
        Me.btnCloseFilter.Location = New System.Drawing.Point(266, 1)
        Me.btnCloseFilter.Name = "btnCloseFilter"
        Me.btnCloseFilter.Size = New System.Drawing.Size(26, 23)
        Me.btnCloseFilter.TabIndex = 6
        Me.btnCloseFilter.UseVisualStyleBackColor = True
        '
        'cbFJDok
        '
        Me.cbFJDok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbFJDok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFJDok.FormattingEnabled = True
        Me.cbFJDok.Location = New System.Drawing.Point(103, 91)
        Me.cbFJDok.Name = "cbFJDok"
        Me.cbFJDok.Size = New System.Drawing.Size(159, 21)
        Me.cbFJDok.TabIndex = 2
        '
        'cbFJTrans
        '
        Me.cbFJTrans.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbFJTrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFJTrans.FormattingEnabled = True
        Me.cbFJTrans.Location = New System.Drawing.Point(103, 65)
        Me.cbFJTrans.Name = "cbFJTrans"
        Me.cbFJTrans.Size = New System.Drawing.Size(159, 21)
        Me.cbFJTrans.TabIndex = 1
        '
        'txtFNoDok
        '
        Me.txtFNoDok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFNoDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFNoDok.Location = New System.Drawing.Point(103, 118)
        Me.txtFNoDok.MaxLength = 50
        Me.txtFNoDok.Name = "txtFNoDok"
        Me.txtFNoDok.Size = New System.Drawing.Size(159, 21)
        Me.txtFNoDok.TabIndex = 3
        '
        'txtFWP
        '
        Me.txtFWP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFWP.Location = New System.Drawing.Point(103, 39)
        Me.txtFWP.MaxLength = 50
        Me.txtFWP.Name = "txtFWP"
        Me.txtFWP.Size = New System.Drawing.Size(159, 21)
        Me.txtFWP.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 152)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 13)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Tanggal Dokumen"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 100)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Jenis Dokumen"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 13)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Nomor Seri Dok."
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Jenis Transaksi"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Nama WP"
        '
        'btFilterGo
        '
        Me.btFilterGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btFilterGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btFilterGo.Image = My.Resources.Resources.Search_16x16
        Me.btFilterGo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btFilterGo.Location = New System.Drawing.Point(182, 171)
        Me.btFilterGo.Name = "btFilterGo"
        Me.btFilterGo.Size = New System.Drawing.Size(80, 23)
        Me.btFilterGo.TabIndex = 5
        Me.btFilterGo.Text = "&Tampilkan"
        Me.btFilterGo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btFilterGo.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAll.Location = New System.Drawing.Point(9, 472)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(55, 17)
        Me.chkAll.TabIndex = 10
        Me.chkAll.Text = "Semua"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btTampil)
        Me.Panel1.Controls.Add(Me.txtRev)
        Me.Panel1.Controls.Add(Me.txtThPjk)
        Me.Panel1.Controls.Add(Me.cbMsPjk2)
        Me.Panel1.Controls.Add(Me.cbMsPjk1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lbKLU)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lbTelp)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lbAlamat)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lbNPWP)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lbNmPKP)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lbJudul)
        Me.Panel1.Location = New System.Drawing.Point(2, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 127)
        Me.Panel1.TabIndex = 11
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.CyvirenLogo
        Me.PictureBox1.Location = New System.Drawing.Point(9, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 37
        Me.PictureBox1.TabStop = False
        '
        'btTampil
        '
        Me.btTampil.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btTampil.BackColor = System.Drawing.SystemColors.Control
        Me.btTampil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTampil.Image = CType(resources.GetObject("btTampil.Image"), System.Drawing.Image)
        Me.btTampil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTampil.Location = New System.Drawing.Point(886, 82)
        Me.btTampil.Name = "btTampil"
        Me.btTampil.Size = New System.Drawing.Size(91, 37)
        Me.btTampil.TabIndex = 36
        Me.btTampil.Text = "&Tampilkan"
        Me.btTampil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btTampil.UseVisualStyleBackColor = False
        '
        'txtRev
        '
        Me.txtRev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRev.Location = New System.Drawing.Point(830, 74)
        Me.txtRev.MaxLength = 2
        Me.txtRev.Name = "txtRev"
        Me.txtRev.Size = New System.Drawing.Size(20, 22)
        Me.txtRev.TabIndex = 35
        Me.txtRev.Text = "0"
        Me.txtRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtThPjk
        '
        Me.txtThPjk.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtThPjk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtThPjk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThPjk.Location = New System.Drawing.Point(918, 46)
        Me.txtThPjk.MaxLength = 4
        Me.txtThPjk.Name = "txtThPjk"
        Me.txtThPjk.Size = New System.Drawing.Size(33, 22)
        Me.txtThPjk.TabIndex = 32
        Me.txtThPjk.Text = "2010"
        Me.txtThPjk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbMsPjk2
        '
        Me.cbMsPjk2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMsPjk2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMsPjk2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMsPjk2.FormattingEnabled = True
        Me.cbMsPjk2.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "Mei", "Jun", "Jul", "Agu", "Sep", "Okt", "Nov", "Des"})
        Me.cbMsPjk2.Location = New System.Drawing.Point(858, 46)
        Me.cbMsPjk2.Name = "cbMsPjk2"
        Me.cbMsPjk2.Size = New System.Drawing.Size(49, 22)
        Me.cbMsPjk2.TabIndex = 31
        '
        'cbMsPjk1
        '
        Me.cbMsPjk1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.cbMsPjk1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMsPjk1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMsPjk1.FormattingEnabled = True
        Me.cbMsPjk1.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "Mei", "Jun", "Jul", "Agu", "Sep", "Okt", "Nov", "Des"})
        Me.cbMsPjk1.Location = New System.Drawing.Point(788, 46)
        Me.cbMsPjk1.Name = "cbMsPjk1"
        Me.cbMsPjk1.Size = New System.Drawing.Size(49, 22)
        Me.cbMsPjk1.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(905, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 14)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = " - "
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(837, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 14)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "s.d"
        '
        'lbKLU
        '
        Me.lbKLU.AutoSize = True
        Me.lbKLU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKLU.Location = New System.Drawing.Point(214, 94)
        Me.lbKLU.Name = "lbKLU"
        Me.lbKLU.Size = New System.Drawing.Size(30, 14)
        Me.lbKLU.TabIndex = 30
        Me.lbKLU.Text = "KLU"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(136, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 14)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "KLU"
        '
        'lbTelp
        '
        Me.lbTelp.AutoSize = True
        Me.lbTelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTelp.Location = New System.Drawing.Point(214, 72)
        Me.lbTelp.Name = "lbTelp"
        Me.lbTelp.Size = New System.Drawing.Size(56, 14)
        Me.lbTelp.TabIndex = 28
        Me.lbTelp.Text = "No. Telp"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(136, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 14)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "No. Telp"
        '
        'lbAlamat
        '
        Me.lbAlamat.AutoSize = True
        Me.lbAlamat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlamat.Location = New System.Drawing.Point(214, 50)
        Me.lbAlamat.Name = "lbAlamat"
        Me.lbAlamat.Size = New System.Drawing.Size(50, 14)
        Me.lbAlamat.TabIndex = 11
        Me.lbAlamat.Text = "Alamat"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(136, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 14)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Alamat"
        '
        'lbNPWP
        '
        Me.lbNPWP.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lbNPWP.AutoSize = True
        Me.lbNPWP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNPWP.Location = New System.Drawing.Point(789, 28)
        Me.lbNPWP.Name = "lbNPWP"
        Me.lbNPWP.Size = New System.Drawing.Size(43, 14)
        Me.lbNPWP.TabIndex = 13
        Me.lbNPWP.Text = "NPWP"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(730, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "NPWP"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(730, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 14)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Pembetulan Ke"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(730, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 14)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Masa"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(197, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 14)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = ":"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(809, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 16)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = ":"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(197, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 14)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = ":"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(772, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 14)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = ":"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(197, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 14)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = ":"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(772, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 14)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = ":"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(197, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 14)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = ":"
        '
        'lbNmPKP
        '
        Me.lbNmPKP.AutoSize = True
        Me.lbNmPKP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNmPKP.Location = New System.Drawing.Point(214, 28)
        Me.lbNmPKP.Name = "lbNmPKP"
        Me.lbNmPKP.Size = New System.Drawing.Size(68, 14)
        Me.lbNmPKP.TabIndex = 16
        Me.lbNmPKP.Text = "Nama PKP"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(136, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 14)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Nama PKP"
        '
        'lbJudul
        '
        Me.lbJudul.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbJudul.AutoSize = True
        Me.lbJudul.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJudul.Location = New System.Drawing.Point(3, 2)
        Me.lbJudul.Name = "lbJudul"
        Me.lbJudul.Size = New System.Drawing.Size(228, 16)
        Me.lbJudul.TabIndex = 1
        Me.lbJudul.Text = "DAFTAR FAKTUR PAJAK KELUARAN"
        '
        'txtHalaman
        '
        Me.txtHalaman.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHalaman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHalaman.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHalaman.Location = New System.Drawing.Point(843, 458)
        Me.txtHalaman.MaxLength = 8
        Me.txtHalaman.Name = "txtHalaman"
        Me.txtHalaman.Size = New System.Drawing.Size(33, 22)
        Me.txtHalaman.TabIndex = 36
        Me.txtHalaman.Text = "1"
        Me.txtHalaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(819, 458)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 23)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "<"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(939, 458)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 23)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = ">"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(784, 458)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(33, 23)
        Me.Button3.TabIndex = 39
        Me.Button3.Text = "<<"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(961, 458)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(33, 23)
        Me.Button4.TabIndex = 40
        Me.Button4.Text = ">>"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtMaxRec
        '
        Me.txtMaxRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxRec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxRec.Location = New System.Drawing.Point(678, 458)
        Me.txtMaxRec.MaxLength = 8
        Me.txtMaxRec.Name = "txtMaxRec"
        Me.txtMaxRec.Size = New System.Drawing.Size(33, 22)
        Me.txtMaxRec.TabIndex = 41
        Me.txtMaxRec.Text = "1000"
        Me.txtMaxRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(711, 462)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 14)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "per halaman"
        '
        'lbTotRet
        '
        Me.lbTotRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotRet.AutoSize = True
        Me.lbTotRet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotRet.Location = New System.Drawing.Point(518, 462)
        Me.lbTotRet.Name = "lbTotRet"
        Me.lbTotRet.Size = New System.Drawing.Size(74, 14)
        Me.lbTotRet.TabIndex = 42
        Me.lbTotRet.Text = "Total record"
        '
        'lbTotHal
        '
        Me.lbTotHal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTotHal.AutoSize = True
        Me.lbTotHal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotHal.Location = New System.Drawing.Point(876, 462)
        Me.lbTotHal.Name = "lbTotHal"
        Me.lbTotHal.Size = New System.Drawing.Size(26, 14)
        Me.lbTotHal.TabIndex = 42
        Me.lbTotHal.Text = "dari"
        '
        'frmDaftarFaktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(996, 530)
        Me.Controls.Add(Me.lbTotHal)
        Me.Controls.Add(Me.lbTotRet)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMaxRec)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtHalaman)
        Me.Controls.Add(Me.pnFilter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btPosting)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.btHapus)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btBaru)
        Me.Controls.Add(Me.btFilter)
        Me.Controls.Add(Me.dg)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDaftarFaktur"
        Me.Text = "Daftar Faktur Pajak Keluaran"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFilter.ResumeLayout(False)
        Me.pnFilter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents btFilter As System.Windows.Forms.Button
    Friend WithEvents btBaru As System.Windows.Forms.Button
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents btHapus As System.Windows.Forms.Button
    Friend WithEvents btPosting As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents pnFilter As System.Windows.Forms.Panel
    Friend WithEvents btFilterGo As System.Windows.Forms.Button
    Friend WithEvents txtFWP As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFNoDok As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbFJDok As System.Windows.Forms.ComboBox
    Friend WithEvents cbFJTrans As System.Windows.Forms.ComboBox
    Friend WithEvents btnCloseFilter As System.Windows.Forms.Button
    Friend WithEvents txtFTglDok As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents btTampil As System.Windows.Forms.Button
    Friend WithEvents txtRev As System.Windows.Forms.TextBox
    Friend WithEvents txtThPjk As System.Windows.Forms.TextBox
    Friend WithEvents cbMsPjk2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbMsPjk1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbKLU As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbTelp As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbAlamat As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbNPWP As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbNmPKP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents docs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents noDok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tglDok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppnbm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ket As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fgLocked As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtHalaman As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtMaxRec As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFNPWP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbTotRet As System.Windows.Forms.Label
    Friend WithEvents lbTotHal As System.Windows.Forms.Label
End Class

Partial Class frmInputPk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputPk))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbJnsTrans = New System.Windows.Forms.ComboBox
        Me.txtJnsTrans = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnTrans2 = New System.Windows.Forms.Panel
        Me.dtDok = New System.Windows.Forms.DateTimePicker
        Me.chkTin = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.cbDokC = New System.Windows.Forms.ComboBox
        Me.cbDok = New System.Windows.Forms.ComboBox
        Me.cbDtlTrans = New System.Windows.Forms.ComboBox
        Me.txtNamaWP = New System.Windows.Forms.TextBox
        Me.dokC3 = New System.Windows.Forms.TextBox
        Me.txtDok3 = New System.Windows.Forms.TextBox
        Me.dokC0 = New System.Windows.Forms.TextBox
        Me.dokC2 = New System.Windows.Forms.TextBox
        Me.txtDok0 = New System.Windows.Forms.TextBox
        Me.dokC1 = New System.Windows.Forms.TextBox
        Me.txtDok2 = New System.Windows.Forms.TextBox
        Me.txtDok1 = New System.Windows.Forms.TextBox
        Me.txtDokC = New System.Windows.Forms.TextBox
        Me.txtDok = New System.Windows.Forms.TextBox
        Me.txtDtlTrans = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbDok = New System.Windows.Forms.Label
        Me.lbNoTrx = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDokLain = New System.Windows.Forms.TextBox
        Me.txtGantiDok = New System.Windows.Forms.TextBox
        Me.txtTin = New System.Windows.Forms.TextBox
        Me.txtNPWP = New System.Windows.Forms.MaskedTextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtPPnBM = New System.Windows.Forms.TextBox
        Me.txtPPN = New System.Windows.Forms.TextBox
        Me.txtDPP = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btHelp = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.pnTrans1 = New System.Windows.Forms.Panel
        Me.cbKetEks = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDokEks = New System.Windows.Forms.TextBox
        Me.txtDtlTransEks = New System.Windows.Forms.TextBox
        Me.dtPEB = New System.Windows.Forms.DateTimePicker
        Me.txtNmWPEks = New System.Windows.Forms.TextBox
        Me.dokEks1 = New System.Windows.Forms.TextBox
        Me.dokEks2 = New System.Windows.Forms.TextBox
        Me.txtNoPEB = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbBln2 = New System.Windows.Forms.Label
        Me.lbBln1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbThMasa = New System.Windows.Forms.Label
        Me.lbRev = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.pnTrans2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnTrans1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cbJnsTrans)
        Me.Panel1.Controls.Add(Me.txtJnsTrans)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(2, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 47)
        Me.Panel1.TabIndex = 1
        '
        'cbJnsTrans
        '
        Me.cbJnsTrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJnsTrans.FormattingEnabled = True
        Me.cbJnsTrans.Location = New System.Drawing.Point(147, 10)
        Me.cbJnsTrans.Name = "cbJnsTrans"
        Me.cbJnsTrans.Size = New System.Drawing.Size(261, 21)
        Me.cbJnsTrans.TabIndex = 1
        '
        'txtJnsTrans
        '
        Me.txtJnsTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJnsTrans.Location = New System.Drawing.Point(123, 11)
        Me.txtJnsTrans.MaxLength = 1
        Me.txtJnsTrans.Name = "txtJnsTrans"
        Me.txtJnsTrans.Size = New System.Drawing.Size(21, 21)
        Me.txtJnsTrans.TabIndex = 0
        Me.txtJnsTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Jenis Transaksi"
        '
        'pnTrans2
        '
        Me.pnTrans2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTrans2.Controls.Add(Me.dtDok)
        Me.pnTrans2.Controls.Add(Me.chkTin)
        Me.pnTrans2.Controls.Add(Me.Button1)
        Me.pnTrans2.Controls.Add(Me.cbDokC)
        Me.pnTrans2.Controls.Add(Me.cbDok)
        Me.pnTrans2.Controls.Add(Me.cbDtlTrans)
        Me.pnTrans2.Controls.Add(Me.txtNamaWP)
        Me.pnTrans2.Controls.Add(Me.dokC3)
        Me.pnTrans2.Controls.Add(Me.txtDok3)
        Me.pnTrans2.Controls.Add(Me.dokC0)
        Me.pnTrans2.Controls.Add(Me.dokC2)
        Me.pnTrans2.Controls.Add(Me.txtDok0)
        Me.pnTrans2.Controls.Add(Me.dokC1)
        Me.pnTrans2.Controls.Add(Me.txtDok2)
        Me.pnTrans2.Controls.Add(Me.txtDok1)
        Me.pnTrans2.Controls.Add(Me.txtDokC)
        Me.pnTrans2.Controls.Add(Me.txtDok)
        Me.pnTrans2.Controls.Add(Me.txtDtlTrans)
        Me.pnTrans2.Controls.Add(Me.Label13)
        Me.pnTrans2.Controls.Add(Me.Label16)
        Me.pnTrans2.Controls.Add(Me.Label17)
        Me.pnTrans2.Controls.Add(Me.lbDok)
        Me.pnTrans2.Controls.Add(Me.lbNoTrx)
        Me.pnTrans2.Controls.Add(Me.Label10)
        Me.pnTrans2.Controls.Add(Me.Label7)
        Me.pnTrans2.Controls.Add(Me.Label5)
        Me.pnTrans2.Controls.Add(Me.txtDokLain)
        Me.pnTrans2.Controls.Add(Me.txtGantiDok)
        Me.pnTrans2.Controls.Add(Me.txtTin)
        Me.pnTrans2.Controls.Add(Me.txtNPWP)
        Me.pnTrans2.Location = New System.Drawing.Point(2, 107)
        Me.pnTrans2.Name = "pnTrans2"
        Me.pnTrans2.Size = New System.Drawing.Size(430, 224)
        Me.pnTrans2.TabIndex = 2
        '
        'dtDok
        '
        Me.dtDok.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDok.Location = New System.Drawing.Point(123, 189)
        Me.dtDok.Name = "dtDok"
        Me.dtDok.Size = New System.Drawing.Size(91, 21)
        Me.dtDok.TabIndex = 21
        '
        'chkTin
        '
        Me.chkTin.AutoSize = True
        Me.chkTin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTin.Location = New System.Drawing.Point(126, 79)
        Me.chkTin.Name = "chkTin"
        Me.chkTin.Size = New System.Drawing.Size(90, 17)
        Me.chkTin.TabIndex = 6
        Me.chkTin.Text = "Nomor Paspor"
        Me.chkTin.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(257, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 21)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cbDokC
        '
        Me.cbDokC.Enabled = False
        Me.cbDokC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDokC.FormattingEnabled = True
        Me.cbDokC.Location = New System.Drawing.Point(147, 54)
        Me.cbDokC.Name = "cbDokC"
        Me.cbDokC.Size = New System.Drawing.Size(261, 21)
        Me.cbDokC.TabIndex = 5
        '
        'cbDok
        '
        Me.cbDok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDok.FormattingEnabled = True
        Me.cbDok.Location = New System.Drawing.Point(147, 31)
        Me.cbDok.Name = "cbDok"
        Me.cbDok.Size = New System.Drawing.Size(261, 21)
        Me.cbDok.TabIndex = 3
        '
        'cbDtlTrans
        '
        Me.cbDtlTrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDtlTrans.FormattingEnabled = True
        Me.cbDtlTrans.Location = New System.Drawing.Point(147, 8)
        Me.cbDtlTrans.Name = "cbDtlTrans"
        Me.cbDtlTrans.Size = New System.Drawing.Size(261, 21)
        Me.cbDtlTrans.TabIndex = 1
        '
        'txtNamaWP
        '
        Me.txtNamaWP.BackColor = System.Drawing.Color.LightYellow
        Me.txtNamaWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNamaWP.Location = New System.Drawing.Point(123, 119)
        Me.txtNamaWP.MaxLength = 50
        Me.txtNamaWP.Name = "txtNamaWP"
        Me.txtNamaWP.ReadOnly = True
        Me.txtNamaWP.Size = New System.Drawing.Size(285, 21)
        Me.txtNamaWP.TabIndex = 10
        '
        'dokC3
        '
        Me.dokC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC3.Location = New System.Drawing.Point(227, 165)
        Me.dokC3.MaxLength = 8
        Me.dokC3.Name = "dokC3"
        Me.dokC3.Size = New System.Drawing.Size(77, 21)
        Me.dokC3.TabIndex = 13
        Me.dokC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok3
        '
        Me.txtDok3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok3.Location = New System.Drawing.Point(227, 142)
        Me.txtDok3.MaxLength = 8
        Me.txtDok3.Name = "txtDok3"
        Me.txtDok3.Size = New System.Drawing.Size(77, 21)
        Me.txtDok3.TabIndex = 13
        Me.txtDok3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokC0
        '
        Me.dokC0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC0.Location = New System.Drawing.Point(123, 165)
        Me.dokC0.MaxLength = 3
        Me.dokC0.Name = "dokC0"
        Me.dokC0.Size = New System.Drawing.Size(28, 21)
        Me.dokC0.TabIndex = 12
        Me.dokC0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokC2
        '
        Me.dokC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC2.Location = New System.Drawing.Point(197, 165)
        Me.dokC2.MaxLength = 2
        Me.dokC2.Name = "dokC2"
        Me.dokC2.Size = New System.Drawing.Size(28, 21)
        Me.dokC2.TabIndex = 12
        Me.dokC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok0
        '
        Me.txtDok0.BackColor = System.Drawing.Color.LightYellow
        Me.txtDok0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok0.Location = New System.Drawing.Point(123, 142)
        Me.txtDok0.MaxLength = 3
        Me.txtDok0.Name = "txtDok0"
        Me.txtDok0.ReadOnly = True
        Me.txtDok0.Size = New System.Drawing.Size(28, 21)
        Me.txtDok0.TabIndex = 12
        Me.txtDok0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokC1
        '
        Me.dokC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokC1.Location = New System.Drawing.Point(153, 165)
        Me.dokC1.MaxLength = 3
        Me.dokC1.Name = "dokC1"
        Me.dokC1.Size = New System.Drawing.Size(42, 21)
        Me.dokC1.TabIndex = 11
        Me.dokC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok2
        '
        Me.txtDok2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok2.Location = New System.Drawing.Point(197, 142)
        Me.txtDok2.MaxLength = 2
        Me.txtDok2.Name = "txtDok2"
        Me.txtDok2.Size = New System.Drawing.Size(28, 21)
        Me.txtDok2.TabIndex = 12
        Me.txtDok2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok1
        '
        Me.txtDok1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok1.Location = New System.Drawing.Point(153, 142)
        Me.txtDok1.MaxLength = 3
        Me.txtDok1.Name = "txtDok1"
        Me.txtDok1.Size = New System.Drawing.Size(42, 21)
        Me.txtDok1.TabIndex = 11
        Me.txtDok1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDokC
        '
        Me.txtDokC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDokC.Enabled = False
        Me.txtDokC.Location = New System.Drawing.Point(123, 55)
        Me.txtDokC.MaxLength = 2
        Me.txtDokC.Name = "txtDokC"
        Me.txtDokC.Size = New System.Drawing.Size(21, 21)
        Me.txtDokC.TabIndex = 4
        Me.txtDokC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDok
        '
        Me.txtDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDok.Location = New System.Drawing.Point(123, 32)
        Me.txtDok.MaxLength = 2
        Me.txtDok.Name = "txtDok"
        Me.txtDok.Size = New System.Drawing.Size(21, 21)
        Me.txtDok.TabIndex = 2
        Me.txtDok.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDtlTrans
        '
        Me.txtDtlTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDtlTrans.Location = New System.Drawing.Point(123, 9)
        Me.txtDtlTrans.MaxLength = 2
        Me.txtDtlTrans.Name = "txtDtlTrans"
        Me.txtDtlTrans.Size = New System.Drawing.Size(21, 21)
        Me.txtDtlTrans.TabIndex = 0
        Me.txtDtlTrans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 124)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Nama Lawan Transaksi"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "No. Seri yang Diganti"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 194)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Tanggal Dokumen"
        '
        'lbDok
        '
        Me.lbDok.AutoSize = True
        Me.lbDok.Location = New System.Drawing.Point(11, 147)
        Me.lbDok.Name = "lbDok"
        Me.lbDok.Size = New System.Drawing.Size(85, 13)
        Me.lbDok.TabIndex = 1
        Me.lbDok.Text = "Nomor Dokumen"
        '
        'lbNoTrx
        '
        Me.lbNoTrx.AutoSize = True
        Me.lbNoTrx.Location = New System.Drawing.Point(11, 83)
        Me.lbNoTrx.Name = "lbNoTrx"
        Me.lbNoTrx.Size = New System.Drawing.Size(105, 13)
        Me.lbNoTrx.TabIndex = 1
        Me.lbNoTrx.Text = "N.P.W.P Lawan Trx."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Dok. yang Diganti"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Dokumen Transaksi"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Detail Transaksi"
        '
        'txtDokLain
        '
        Me.txtDokLain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDokLain.Location = New System.Drawing.Point(123, 142)
        Me.txtDokLain.MaxLength = 255
        Me.txtDokLain.Name = "txtDokLain"
        Me.txtDokLain.Size = New System.Drawing.Size(145, 21)
        Me.txtDokLain.TabIndex = 14
        Me.txtDokLain.Visible = False
        '
        'txtGantiDok
        '
        Me.txtGantiDok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGantiDok.Location = New System.Drawing.Point(123, 165)
        Me.txtGantiDok.MaxLength = 255
        Me.txtGantiDok.Name = "txtGantiDok"
        Me.txtGantiDok.Size = New System.Drawing.Size(145, 21)
        Me.txtGantiDok.TabIndex = 20
        Me.txtGantiDok.Visible = False
        '
        'txtTin
        '
        Me.txtTin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTin.Location = New System.Drawing.Point(123, 96)
        Me.txtTin.MaxLength = 255
        Me.txtTin.Name = "txtTin"
        Me.txtTin.Size = New System.Drawing.Size(128, 21)
        Me.txtTin.TabIndex = 8
        Me.txtTin.Visible = False
        '
        'txtNPWP
        '
        Me.txtNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP.Location = New System.Drawing.Point(123, 96)
        Me.txtNPWP.Mask = "00,000,000,0-000,000"
        Me.txtNPWP.Name = "txtNPWP"
        Me.txtNPWP.Size = New System.Drawing.Size(128, 21)
        Me.txtNPWP.TabIndex = 7
        Me.txtNPWP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtPPnBM)
        Me.Panel3.Controls.Add(Me.txtPPN)
        Me.Panel3.Controls.Add(Me.txtDPP)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(2, 337)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(430, 92)
        Me.Panel3.TabIndex = 4
        '
        'txtPPnBM
        '
        Me.txtPPnBM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPPnBM.Location = New System.Drawing.Point(265, 56)
        Me.txtPPnBM.MaxLength = 50
        Me.txtPPnBM.Name = "txtPPnBM"
        Me.txtPPnBM.Size = New System.Drawing.Size(160, 21)
        Me.txtPPnBM.TabIndex = 2
        Me.txtPPnBM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPPN
        '
        Me.txtPPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPPN.Location = New System.Drawing.Point(265, 33)
        Me.txtPPN.MaxLength = 50
        Me.txtPPN.Name = "txtPPN"
        Me.txtPPN.Size = New System.Drawing.Size(160, 21)
        Me.txtPPN.TabIndex = 1
        Me.txtPPN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDPP
        '
        Me.txtDPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDPP.Location = New System.Drawing.Point(265, 10)
        Me.txtDPP.MaxLength = 50
        Me.txtDPP.Name = "txtDPP"
        Me.txtDPP.Size = New System.Drawing.Size(160, 21)
        Me.txtDPP.TabIndex = 0
        Me.txtDPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(225, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Pajak Penjualan Atas Barang Mewah (PPnBM)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Pajak Pertambahan Nilai (PPN)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(151, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Dasar Pengenaan Pajak (DPP)"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(357, 435)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 7
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(281, 435)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 6
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Image = My.Resources.Resources.Save_16x16
        Me.btnSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSimpan.Location = New System.Drawing.Point(205, 435)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 5
        Me.btnSimpan.Text = "&Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'pnTrans1
        '
        Me.pnTrans1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTrans1.Controls.Add(Me.cbKetEks)
        Me.pnTrans1.Controls.Add(Me.Label12)
        Me.pnTrans1.Controls.Add(Me.txtDokEks)
        Me.pnTrans1.Controls.Add(Me.txtDtlTransEks)
        Me.pnTrans1.Controls.Add(Me.dtPEB)
        Me.pnTrans1.Controls.Add(Me.txtNmWPEks)
        Me.pnTrans1.Controls.Add(Me.dokEks1)
        Me.pnTrans1.Controls.Add(Me.dokEks2)
        Me.pnTrans1.Controls.Add(Me.txtNoPEB)
        Me.pnTrans1.Controls.Add(Me.Label26)
        Me.pnTrans1.Controls.Add(Me.Label27)
        Me.pnTrans1.Controls.Add(Me.Label28)
        Me.pnTrans1.Location = New System.Drawing.Point(2, 107)
        Me.pnTrans1.Name = "pnTrans1"
        Me.pnTrans1.Size = New System.Drawing.Size(430, 141)
        Me.pnTrans1.TabIndex = 3
        '
        'cbKetEks
        '
        Me.cbKetEks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKetEks.FormattingEnabled = True
        Me.cbKetEks.Items.AddRange(New Object() {"Ekspor BKP Berwujud", "Ekspor BKP Tidak Berwujud", "Ekspor JKP"})
        Me.cbKetEks.Location = New System.Drawing.Point(123, 32)
        Me.cbKetEks.Name = "cbKetEks"
        Me.cbKetEks.Size = New System.Drawing.Size(164, 21)
        Me.cbKetEks.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(114, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Jenis Transaksi Ekspor"
        '
        'txtDokEks
        '
        Me.txtDokEks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDokEks.Location = New System.Drawing.Point(153, 106)
        Me.txtDokEks.MaxLength = 10
        Me.txtDokEks.Name = "txtDokEks"
        Me.txtDokEks.ReadOnly = True
        Me.txtDokEks.Size = New System.Drawing.Size(24, 21)
        Me.txtDokEks.TabIndex = 15
        Me.txtDokEks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDokEks.Visible = False
        '
        'txtDtlTransEks
        '
        Me.txtDtlTransEks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDtlTransEks.Location = New System.Drawing.Point(123, 106)
        Me.txtDtlTransEks.MaxLength = 10
        Me.txtDtlTransEks.Name = "txtDtlTransEks"
        Me.txtDtlTransEks.ReadOnly = True
        Me.txtDtlTransEks.Size = New System.Drawing.Size(24, 21)
        Me.txtDtlTransEks.TabIndex = 15
        Me.txtDtlTransEks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDtlTransEks.Visible = False
        '
        'dtPEB
        '
        Me.dtPEB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtPEB.Location = New System.Drawing.Point(124, 79)
        Me.dtPEB.Name = "dtPEB"
        Me.dtPEB.Size = New System.Drawing.Size(91, 21)
        Me.dtPEB.TabIndex = 3
        '
        'txtNmWPEks
        '
        Me.txtNmWPEks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNmWPEks.Location = New System.Drawing.Point(123, 9)
        Me.txtNmWPEks.MaxLength = 50
        Me.txtNmWPEks.Name = "txtNmWPEks"
        Me.txtNmWPEks.Size = New System.Drawing.Size(285, 21)
        Me.txtNmWPEks.TabIndex = 0
        '
        'dokEks1
        '
        Me.dokEks1.BackColor = System.Drawing.Color.LightYellow
        Me.dokEks1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokEks1.Location = New System.Drawing.Point(123, 56)
        Me.dokEks1.MaxLength = 255
        Me.dokEks1.Name = "dokEks1"
        Me.dokEks1.ReadOnly = True
        Me.dokEks1.Size = New System.Drawing.Size(34, 21)
        Me.dokEks1.TabIndex = 2
        Me.dokEks1.Text = "EBKP"
        Me.dokEks1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dokEks2
        '
        Me.dokEks2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dokEks2.Location = New System.Drawing.Point(160, 56)
        Me.dokEks2.MaxLength = 255
        Me.dokEks2.Name = "dokEks2"
        Me.dokEks2.Size = New System.Drawing.Size(127, 21)
        Me.dokEks2.TabIndex = 2
        '
        'txtNoPEB
        '
        Me.txtNoPEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoPEB.Location = New System.Drawing.Point(123, 56)
        Me.txtNoPEB.MaxLength = 255
        Me.txtNoPEB.Name = "txtNoPEB"
        Me.txtNoPEB.Size = New System.Drawing.Size(164, 21)
        Me.txtNoPEB.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Persetujuan Ekspor"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Nomor Dokumen"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(116, 13)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Nama Lawan Transaksi"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lbBln2)
        Me.Panel2.Controls.Add(Me.lbBln1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lbThMasa)
        Me.Panel2.Controls.Add(Me.lbRev)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 46)
        Me.Panel2.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(86, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(59, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(98, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "s.d."
        '
        'lbBln2
        '
        Me.lbBln2.AutoSize = True
        Me.lbBln2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln2.Location = New System.Drawing.Point(123, 5)
        Me.lbBln2.Name = "lbBln2"
        Me.lbBln2.Size = New System.Drawing.Size(34, 14)
        Me.lbBln2.TabIndex = 14
        Me.lbBln2.Text = "bln2"
        Me.lbBln2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbBln1
        '
        Me.lbBln1.AutoSize = True
        Me.lbBln1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln1.Location = New System.Drawing.Point(68, 5)
        Me.lbBln1.Name = "lbBln1"
        Me.lbBln1.Size = New System.Drawing.Size(34, 14)
        Me.lbBln1.TabIndex = 4
        Me.lbBln1.Text = "bln1"
        Me.lbBln1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(154, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "-"
        '
        'lbThMasa
        '
        Me.lbThMasa.AutoSize = True
        Me.lbThMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbThMasa.Location = New System.Drawing.Point(162, 5)
        Me.lbThMasa.Name = "lbThMasa"
        Me.lbThMasa.Size = New System.Drawing.Size(60, 14)
        Me.lbThMasa.TabIndex = 2
        Me.lbThMasa.Text = "thnMasa"
        Me.lbThMasa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbRev
        '
        Me.lbRev.AutoSize = True
        Me.lbRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRev.Location = New System.Drawing.Point(96, 25)
        Me.lbRev.Name = "lbRev"
        Me.lbRev.Size = New System.Drawing.Size(15, 14)
        Me.lbRev.TabIndex = 5
        Me.lbRev.Text = "0"
        Me.lbRev.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(-1, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 14)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Pembetulan Ke"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-1, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Masa Pajak"
        '
        'frmInputPk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(433, 470)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnTrans2)
        Me.Controls.Add(Me.pnTrans1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputPk"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input Pajak Keluaran"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnTrans2.ResumeLayout(False)
        Me.pnTrans2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnTrans1.ResumeLayout(False)
        Me.pnTrans1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

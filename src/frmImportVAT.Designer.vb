<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportVAT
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportVAT))
        Me.txPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btBrowse = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgLoad = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jns_trans = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pkpm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id_trans = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nm_trans = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.id_trans_dtl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nm_dtl_trans = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jns_dok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nm_dok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tin_or_npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp_tin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kd_dok1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.no_dok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kd_dok2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dok_ganti = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tgl_dok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tgl_dok2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ms_pjk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.th_pjk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.th_bk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ppn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ppnbm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgErr = New System.Windows.Forms.DataGridView
        Me.noErr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.baris_ke = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.errMsg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btHelp = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.btImport = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtRev = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTh = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbMasa2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbMasa1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txPath
        '
        Me.txPath.BackColor = System.Drawing.Color.LightYellow
        Me.txPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txPath.Location = New System.Drawing.Point(96, 12)
        Me.txPath.Name = "txPath"
        Me.txPath.ReadOnly = True
        Me.txPath.Size = New System.Drawing.Size(456, 21)
        Me.txPath.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Lokasi File CSV"
        '
        'btBrowse
        '
        Me.btBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBrowse.Location = New System.Drawing.Point(558, 12)
        Me.btBrowse.Name = "btBrowse"
        Me.btBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btBrowse.TabIndex = 0
        Me.btBrowse.Text = "Browse File"
        Me.btBrowse.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dgLoad)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(654, 255)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daftar Hasil Load yang Valid"
        '
        'dgLoad
        '
        Me.dgLoad.AllowUserToAddRows = False
        Me.dgLoad.AllowUserToDeleteRows = False
        Me.dgLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.jns_trans, Me.pkpm, Me.id_trans, Me.nm_trans, Me.id_trans_dtl, Me.nm_dtl_trans, Me.jns_dok, Me.nm_dok, Me.tin_or_npwp, Me.npwp_tin, Me.nama, Me.kd_dok1, Me.no_dok, Me.kd_dok2, Me.dok_ganti, Me.tgl_dok, Me.tgl_dok2, Me.ms_pjk, Me.th_pjk, Me.th_bk, Me.rev, Me.dpp, Me.ppn, Me.ppnbm})
        Me.dgLoad.Location = New System.Drawing.Point(0, 20)
        Me.dgLoad.Name = "dgLoad"
        Me.dgLoad.RowHeadersVisible = False
        Me.dgLoad.Size = New System.Drawing.Size(654, 235)
        Me.dgLoad.TabIndex = 5
        '
        'no
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.no.DefaultCellStyle = DataGridViewCellStyle1
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.Width = 30
        '
        'jns_trans
        '
        Me.jns_trans.HeaderText = "jns_trans"
        Me.jns_trans.Name = "jns_trans"
        Me.jns_trans.Visible = False
        '
        'pkpm
        '
        Me.pkpm.HeaderText = "Kode Pajak"
        Me.pkpm.Name = "pkpm"
        Me.pkpm.Visible = False
        Me.pkpm.Width = 40
        '
        'id_trans
        '
        Me.id_trans.HeaderText = "id_trans"
        Me.id_trans.Name = "id_trans"
        Me.id_trans.Visible = False
        '
        'nm_trans
        '
        Me.nm_trans.HeaderText = "Kode Transaksi"
        Me.nm_trans.Name = "nm_trans"
        Me.nm_trans.Visible = False
        '
        'id_trans_dtl
        '
        Me.id_trans_dtl.HeaderText = "id_trans_dtl"
        Me.id_trans_dtl.Name = "id_trans_dtl"
        Me.id_trans_dtl.Visible = False
        '
        'nm_dtl_trans
        '
        Me.nm_dtl_trans.HeaderText = "Kode Status"
        Me.nm_dtl_trans.Name = "nm_dtl_trans"
        Me.nm_dtl_trans.Visible = False
        '
        'jns_dok
        '
        Me.jns_dok.HeaderText = "jns_dok"
        Me.jns_dok.Name = "jns_dok"
        Me.jns_dok.Visible = False
        '
        'nm_dok
        '
        Me.nm_dok.HeaderText = "Kode Dokumen"
        Me.nm_dok.Name = "nm_dok"
        Me.nm_dok.Visible = False
        '
        'tin_or_npwp
        '
        Me.tin_or_npwp.HeaderText = "tin_or_npwp"
        Me.tin_or_npwp.Name = "tin_or_npwp"
        Me.tin_or_npwp.Visible = False
        '
        'npwp_tin
        '
        Me.npwp_tin.HeaderText = "Nomor Paspor"
        Me.npwp_tin.Name = "npwp_tin"
        '
        'nama
        '
        Me.nama.HeaderText = "Lawan Transaksi"
        Me.nama.Name = "nama"
        '
        'kd_dok1
        '
        Me.kd_dok1.HeaderText = "kd_dok1"
        Me.kd_dok1.Name = "kd_dok1"
        Me.kd_dok1.Visible = False
        '
        'no_dok
        '
        Me.no_dok.HeaderText = "Nomor Dokumen"
        Me.no_dok.Name = "no_dok"
        '
        'kd_dok2
        '
        Me.kd_dok2.HeaderText = "kd_dok2"
        Me.kd_dok2.Name = "kd_dok2"
        Me.kd_dok2.Visible = False
        '
        'dok_ganti
        '
        Me.dok_ganti.HeaderText = "No. Dok. yg Diganti/diretur"
        Me.dok_ganti.Name = "dok_ganti"
        Me.dok_ganti.Visible = False
        '
        'tgl_dok
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tgl_dok.DefaultCellStyle = DataGridViewCellStyle10
        Me.tgl_dok.HeaderText = "Tgl. Dokumen"
        Me.tgl_dok.Name = "tgl_dok"
        Me.tgl_dok.Width = 80
        '
        'tgl_dok2
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tgl_dok2.DefaultCellStyle = DataGridViewCellStyle12
        Me.tgl_dok2.HeaderText = "Tgl. SSP"
        Me.tgl_dok2.Name = "tgl_dok2"
        Me.tgl_dok2.Visible = False
        Me.tgl_dok2.Width = 80
        '
        'ms_pjk
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ms_pjk.DefaultCellStyle = DataGridViewCellStyle2
        Me.ms_pjk.HeaderText = "Masa Pajak"
        Me.ms_pjk.Name = "ms_pjk"
        Me.ms_pjk.Visible = False
        Me.ms_pjk.Width = 50
        '
        'th_pjk
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.th_pjk.DefaultCellStyle = DataGridViewCellStyle3
        Me.th_pjk.HeaderText = "Tahun Pajak"
        Me.th_pjk.Name = "th_pjk"
        Me.th_pjk.Visible = False
        Me.th_pjk.Width = 40
        '
        'th_bk
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.th_bk.DefaultCellStyle = DataGridViewCellStyle4
        Me.th_bk.HeaderText = "Tahun Buku"
        Me.th_bk.Name = "th_bk"
        Me.th_bk.Visible = False
        Me.th_bk.Width = 50
        '
        'rev
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.rev.DefaultCellStyle = DataGridViewCellStyle5
        Me.rev.HeaderText = "Rev."
        Me.rev.Name = "rev"
        Me.rev.Visible = False
        Me.rev.Width = 30
        '
        'dpp
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dpp.DefaultCellStyle = DataGridViewCellStyle6
        Me.dpp.HeaderText = "DPP"
        Me.dpp.Name = "dpp"
        '
        'ppn
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppn.DefaultCellStyle = DataGridViewCellStyle7
        Me.ppn.HeaderText = "PPN"
        Me.ppn.Name = "ppn"
        '
        'ppnbm
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ppnbm.DefaultCellStyle = DataGridViewCellStyle8
        Me.ppnbm.HeaderText = "PPnBM"
        Me.ppnbm.Name = "ppnbm"
        Me.ppnbm.Visible = False
        '
        'dgErr
        '
        Me.dgErr.AllowUserToAddRows = False
        Me.dgErr.AllowUserToDeleteRows = False
        Me.dgErr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgErr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgErr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.noErr, Me.baris_ke, Me.errMsg})
        Me.dgErr.Location = New System.Drawing.Point(0, 20)
        Me.dgErr.Name = "dgErr"
        Me.dgErr.RowHeadersVisible = False
        Me.dgErr.Size = New System.Drawing.Size(654, 169)
        Me.dgErr.TabIndex = 4
        '
        'noErr
        '
        Me.noErr.HeaderText = "No."
        Me.noErr.Name = "noErr"
        Me.noErr.Width = 30
        '
        'baris_ke
        '
        Me.baris_ke.HeaderText = "Baris Ke-"
        Me.baris_ke.Name = "baris_ke"
        Me.baris_ke.Width = 80
        '
        'errMsg
        '
        Me.errMsg.HeaderText = "Deskripsi Kesalahan"
        Me.errMsg.Name = "errMsg"
        Me.errMsg.Width = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgErr)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 300)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(654, 189)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Daftar Hasil Load yang Salah"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(584, 552)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 3
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(508, 552)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 2
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btImport
        '
        Me.btImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btImport.Image = My.Resources.Resources.Download_16x16
        Me.btImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btImport.Location = New System.Drawing.Point(431, 552)
        Me.btImport.Name = "btImport"
        Me.btImport.Size = New System.Drawing.Size(75, 23)
        Me.btImport.TabIndex = 1
        Me.btImport.Text = "&Import"
        Me.btImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btImport.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtRev)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtTh)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.cbMasa2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cbMasa1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 496)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(654, 50)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Import ke Masa Pajak :"
        '
        'txtRev
        '
        Me.txtRev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRev.Location = New System.Drawing.Point(544, 15)
        Me.txtRev.MaxLength = 2
        Me.txtRev.Name = "txtRev"
        Me.txtRev.Size = New System.Drawing.Size(28, 21)
        Me.txtRev.TabIndex = 9
        Me.txtRev.Text = "0"
        Me.txtRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(475, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Pembetulan"
        '
        'txtTh
        '
        Me.txtTh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTh.Location = New System.Drawing.Point(329, 15)
        Me.txtTh.MaxLength = 4
        Me.txtTh.Name = "txtTh"
        Me.txtTh.Size = New System.Drawing.Size(62, 21)
        Me.txtTh.TabIndex = 7
        Me.txtTh.Text = "0"
        Me.txtTh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(257, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tahun Pajak"
        '
        'cbMasa2
        '
        Me.cbMasa2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbMasa2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasa2.FormattingEnabled = True
        Me.cbMasa2.Location = New System.Drawing.Point(169, 15)
        Me.cbMasa2.Name = "cbMasa2"
        Me.cbMasa2.Size = New System.Drawing.Size(55, 21)
        Me.cbMasa2.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "s.d."
        '
        'cbMasa1
        '
        Me.cbMasa1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbMasa1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasa1.FormattingEnabled = True
        Me.cbMasa1.Location = New System.Drawing.Point(86, 15)
        Me.cbMasa1.Name = "cbMasa1"
        Me.cbMasa1.Size = New System.Drawing.Size(55, 21)
        Me.cbMasa1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Masa Pajak"
        '
        'pb1
        '
        Me.pb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(5, 552)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(420, 23)
        Me.pb1.TabIndex = 7
        '
        'frmImportVAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(663, 584)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btImport)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txPath)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportVAT"
        Me.Text = "Import Data Faktur Pajak Khusus dari Aplikasi VAT Refund"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgErr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btBrowse As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgErr As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btImport As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbMasa2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbMasa1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRev As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents noErr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents baris_ke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents errMsg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgLoad As System.Windows.Forms.DataGridView
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jns_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pkpm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_trans_dtl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_dtl_trans As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jns_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nm_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tin_or_npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp_tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kd_dok1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents no_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kd_dok2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dok_ganti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tgl_dok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tgl_dok2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ms_pjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents th_pjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents th_bk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppnbm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar

End Class

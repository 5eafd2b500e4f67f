<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDaftarSSP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaftarSSP))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbBln2 = New System.Windows.Forms.Label()
        Me.lbBln1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbThMasa = New System.Windows.Forms.Label()
        Me.lbRev = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.btHapus = New System.Windows.Forms.Button()
        Me.btKeluar = New System.Windows.Forms.Button()
        Me.btUbah = New System.Windows.Forms.Button()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.edit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tglSSP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.msPjk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.map = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jnsSetor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jnsSSP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nilai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ntpn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kdJnsSSP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btRefresh = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(2, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(603, 46)
        Me.Panel2.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(516, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(97, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "s.d."
        '
        'lbBln2
        '
        Me.lbBln2.AutoSize = True
        Me.lbBln2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln2.Location = New System.Drawing.Point(121, 25)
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
        Me.lbBln1.Location = New System.Drawing.Point(70, 25)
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
        Me.Label6.Location = New System.Drawing.Point(152, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "-"
        '
        'lbThMasa
        '
        Me.lbThMasa.AutoSize = True
        Me.lbThMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbThMasa.Location = New System.Drawing.Point(160, 25)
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
        Me.lbRev.Location = New System.Drawing.Point(526, 5)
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
        Me.Label8.Location = New System.Drawing.Point(429, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 14)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Pembetulan Ke"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Daftar Surat Setoran Pajak"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Masa Pajak"
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = Global.eSPT._1111.My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(532, 333)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 7
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btHapus
        '
        Me.btHapus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHapus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHapus.Image = Global.eSPT._1111.My.Resources.Resources.Delete_16x16
        Me.btHapus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHapus.Location = New System.Drawing.Point(380, 333)
        Me.btHapus.Name = "btHapus"
        Me.btHapus.Size = New System.Drawing.Size(75, 23)
        Me.btHapus.TabIndex = 5
        Me.btHapus.Text = "      &Hapus"
        Me.btHapus.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(456, 333)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 6
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btUbah
        '
        Me.btUbah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUbah.Image = Global.eSPT._1111.My.Resources.Resources.Edit_16x16
        Me.btUbah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUbah.Location = New System.Drawing.Point(304, 333)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(75, 23)
        Me.btUbah.TabIndex = 5
        Me.btUbah.Text = "    &Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.edit, Me.tglSSP, Me.msPjk, Me.map, Me.jnsSetor, Me.jnsSSP, Me.nilai, Me.ntpn, Me.id, Me.kdJnsSSP})
        Me.dg.Location = New System.Drawing.Point(2, 55)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.Size = New System.Drawing.Size(603, 272)
        Me.dg.TabIndex = 8
        '
        'edit
        '
        Me.edit.HeaderText = ""
        Me.edit.Name = "edit"
        Me.edit.ReadOnly = True
        Me.edit.Width = 30
        '
        'tglSSP
        '
        Me.tglSSP.HeaderText = "Tgl. SSP"
        Me.tglSSP.Name = "tglSSP"
        Me.tglSSP.ReadOnly = True
        Me.tglSSP.Width = 70
        '
        'msPjk
        '
        Me.msPjk.HeaderText = "Masa Pajak"
        Me.msPjk.Name = "msPjk"
        Me.msPjk.ReadOnly = True
        Me.msPjk.Width = 90
        '
        'map
        '
        Me.map.HeaderText = "Kode MAP"
        Me.map.Name = "map"
        Me.map.ReadOnly = True
        Me.map.Width = 50
        '
        'jnsSetor
        '
        Me.jnsSetor.HeaderText = "Kd Jns Setor"
        Me.jnsSetor.Name = "jnsSetor"
        Me.jnsSetor.ReadOnly = True
        Me.jnsSetor.Width = 50
        '
        'jnsSSP
        '
        Me.jnsSSP.HeaderText = "Jenis SSP"
        Me.jnsSSP.Name = "jnsSSP"
        Me.jnsSSP.ReadOnly = True
        Me.jnsSSP.Width = 80
        '
        'nilai
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.nilai.DefaultCellStyle = DataGridViewCellStyle1
        Me.nilai.HeaderText = "Nilai SSP (Rp)"
        Me.nilai.Name = "nilai"
        Me.nilai.ReadOnly = True
        '
        'ntpn
        '
        Me.ntpn.HeaderText = "NTPN"
        Me.ntpn.Name = "ntpn"
        Me.ntpn.ReadOnly = True
        Me.ntpn.Width = 120
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'kdJnsSSP
        '
        Me.kdJnsSSP.HeaderText = "jnsSSP"
        Me.kdJnsSSP.Name = "kdJnsSSP"
        Me.kdJnsSSP.ReadOnly = True
        Me.kdJnsSSP.Visible = False
        '
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = Global.eSPT._1111.My.Resources.Resources.Refresh_16x16
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(2, 333)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btRefresh.TabIndex = 9
        Me.btRefresh.Text = "Refresh"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.UseVisualStyleBackColor = True
        '
        'frmDaftarSSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(608, 359)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btHapus)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDaftarSSP"
        Me.Text = "Daftar Surat Setoran Pajak"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbBln2 As System.Windows.Forms.Label
    Friend WithEvents lbBln1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbThMasa As System.Windows.Forms.Label
    Friend WithEvents lbRev As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btHapus As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents edit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tglSSP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents msPjk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents map As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsSetor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsSSP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nilai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ntpn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdJnsSSP As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListPartner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListPartner))
        Me.btHelp = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.btTambah = New System.Windows.Forms.Button
        Me.dgLoad = New System.Windows.Forms.DataGridView
        Me.edit = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alamat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kdPos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp_or_tin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.jnsWP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btHapus = New System.Windows.Forms.Button
        Me.btUbah = New System.Windows.Forms.Button
        Me.tFilter = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(582, 313)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 5
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(506, 313)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 4
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'btTambah
        '
        Me.btTambah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btTambah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTambah.Image = My.Resources.Resources.User_16x16
        Me.btTambah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTambah.Location = New System.Drawing.Point(278, 313)
        Me.btTambah.Name = "btTambah"
        Me.btTambah.Size = New System.Drawing.Size(75, 23)
        Me.btTambah.TabIndex = 1
        Me.btTambah.Text = "   &Baru"
        Me.btTambah.UseVisualStyleBackColor = True
        '
        'dgLoad
        '
        Me.dgLoad.AllowUserToAddRows = False
        Me.dgLoad.AllowUserToDeleteRows = False
        Me.dgLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLoad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.edit, Me.no, Me.npwp, Me.nama, Me.alamat, Me.telp, Me.kdPos, Me.npwp_or_tin, Me.jnsWP})
        Me.dgLoad.Location = New System.Drawing.Point(4, 42)
        Me.dgLoad.Name = "dgLoad"
        Me.dgLoad.ReadOnly = True
        Me.dgLoad.RowHeadersVisible = False
        Me.dgLoad.Size = New System.Drawing.Size(652, 264)
        Me.dgLoad.TabIndex = 0
        '
        'edit
        '
        Me.edit.HeaderText = ""
        Me.edit.Name = "edit"
        Me.edit.ReadOnly = True
        Me.edit.Width = 30
        '
        'no
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.no.DefaultCellStyle = DataGridViewCellStyle1
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Width = 30
        '
        'npwp
        '
        Me.npwp.HeaderText = "NPWP / No. Paspor"
        Me.npwp.Name = "npwp"
        Me.npwp.ReadOnly = True
        '
        'nama
        '
        Me.nama.HeaderText = "Nama"
        Me.nama.Name = "nama"
        Me.nama.ReadOnly = True
        '
        'alamat
        '
        Me.alamat.HeaderText = "Alamat"
        Me.alamat.Name = "alamat"
        Me.alamat.ReadOnly = True
        '
        'telp
        '
        Me.telp.HeaderText = "Telepon"
        Me.telp.Name = "telp"
        Me.telp.ReadOnly = True
        '
        'kdPos
        '
        Me.kdPos.HeaderText = "Kode Pos"
        Me.kdPos.Name = "kdPos"
        Me.kdPos.ReadOnly = True
        '
        'npwp_or_tin
        '
        Me.npwp_or_tin.HeaderText = "npwp_or_tin"
        Me.npwp_or_tin.Name = "npwp_or_tin"
        Me.npwp_or_tin.ReadOnly = True
        Me.npwp_or_tin.Visible = False
        '
        'jnsWP
        '
        Me.jnsWP.HeaderText = "Jenis Lawan Transaksi"
        Me.jnsWP.Name = "jnsWP"
        Me.jnsWP.ReadOnly = True
        '
        'btHapus
        '
        Me.btHapus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHapus.Enabled = False
        Me.btHapus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHapus.Image = My.Resources.Resources.Delete_16x16
        Me.btHapus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHapus.Location = New System.Drawing.Point(430, 313)
        Me.btHapus.Name = "btHapus"
        Me.btHapus.Size = New System.Drawing.Size(75, 23)
        Me.btHapus.TabIndex = 3
        Me.btHapus.Text = "   &Hapus"
        Me.btHapus.UseVisualStyleBackColor = True
        '
        'btUbah
        '
        Me.btUbah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btUbah.Enabled = False
        Me.btUbah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUbah.Image = My.Resources.Resources.Edit_16x16
        Me.btUbah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUbah.Location = New System.Drawing.Point(354, 313)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(75, 23)
        Me.btUbah.TabIndex = 2
        Me.btUbah.Text = "   &Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'tFilter
        '
        Me.tFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tFilter.Location = New System.Drawing.Point(102, 15)
        Me.tFilter.Name = "tFilter"
        Me.tFilter.Size = New System.Drawing.Size(466, 21)
        Me.tFilter.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.Search_16x16
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(574, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "      &Cari"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Nama WP / NPWP"
        '
        'frmListPartner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(661, 345)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tFilter)
        Me.Controls.Add(Me.dgLoad)
        Me.Controls.Add(Me.btHapus)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btTambah)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btKeluar)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListPartner"
        Me.Text = "Daftar Lawan Transaksi"
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btTambah As System.Windows.Forms.Button
    Friend WithEvents dgLoad As System.Windows.Forms.DataGridView
    Friend WithEvents btHapus As System.Windows.Forms.Button
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents edit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alamat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kdPos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp_or_tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jnsWP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tFilter As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

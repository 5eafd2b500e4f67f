<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListJatahFaktur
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListJatahFaktur))
        Me.btHelp = New System.Windows.Forms.Button
        Me.btKeluar = New System.Windows.Forms.Button
        Me.btTambah = New System.Windows.Forms.Button
        Me.dgLoad = New System.Windows.Forms.DataGridView
        Me.btHapus = New System.Windows.Forms.Button
        Me.btUbah = New System.Windows.Forms.Button
        Me.edit = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.nomor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.awal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.akhir = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(363, 270)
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
        Me.btKeluar.Location = New System.Drawing.Point(287, 270)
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
        Me.btTambah.Image = My.Resources.Resources.New_16x16
        Me.btTambah.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btTambah.Location = New System.Drawing.Point(59, 270)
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
        Me.dgLoad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.edit, Me.nomor, Me.awal, Me.akhir})
        Me.dgLoad.Location = New System.Drawing.Point(4, 5)
        Me.dgLoad.Name = "dgLoad"
        Me.dgLoad.ReadOnly = True
        Me.dgLoad.RowHeadersVisible = False
        Me.dgLoad.Size = New System.Drawing.Size(433, 258)
        Me.dgLoad.TabIndex = 0
        '
        'btHapus
        '
        Me.btHapus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHapus.Enabled = False
        Me.btHapus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHapus.Image = My.Resources.Resources.Delete_16x16
        Me.btHapus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHapus.Location = New System.Drawing.Point(211, 270)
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
        Me.btUbah.Location = New System.Drawing.Point(135, 270)
        Me.btUbah.Name = "btUbah"
        Me.btUbah.Size = New System.Drawing.Size(75, 23)
        Me.btUbah.TabIndex = 2
        Me.btUbah.Text = "   &Ubah"
        Me.btUbah.UseVisualStyleBackColor = True
        '
        'edit
        '
        Me.edit.HeaderText = ""
        Me.edit.Name = "edit"
        Me.edit.ReadOnly = True
        Me.edit.Width = 30
        '
        'nomor
        '
        Me.nomor.HeaderText = "Nomor Surat"
        Me.nomor.Name = "nomor"
        Me.nomor.ReadOnly = True
        Me.nomor.Width = 150
        '
        'awal
        '
        Me.awal.HeaderText = "Nomor Awal"
        Me.awal.Name = "awal"
        Me.awal.ReadOnly = True
        '
        'akhir
        '
        Me.akhir.HeaderText = "Nomor Akhir"
        Me.akhir.Name = "akhir"
        Me.akhir.ReadOnly = True
        '
        'frmListJatahFaktur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(442, 302)
        Me.Controls.Add(Me.dgLoad)
        Me.Controls.Add(Me.btHapus)
        Me.Controls.Add(Me.btUbah)
        Me.Controls.Add(Me.btTambah)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btKeluar)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListJatahFaktur"
        Me.Text = "Daftar Jatah Faktur Pajak"
        CType(Me.dgLoad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents btTambah As System.Windows.Forms.Button
    Friend WithEvents dgLoad As System.Windows.Forms.DataGridView
    Friend WithEvents btHapus As System.Windows.Forms.Button
    Friend WithEvents btUbah As System.Windows.Forms.Button
    Friend WithEvents edit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents nomor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents awal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents akhir As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

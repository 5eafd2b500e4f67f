<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPickWP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPickWP))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCari = New System.Windows.Forms.TextBox
        Me.dgWP = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.npwp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btPilih = New System.Windows.Forms.Button
        CType(Me.dgWP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pencarian Berdasarkan Nama :"
        '
        'txtCari
        '
        Me.txtCari.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCari.Location = New System.Drawing.Point(7, 26)
        Me.txtCari.Name = "txtCari"
        Me.txtCari.Size = New System.Drawing.Size(313, 21)
        Me.txtCari.TabIndex = 0
        '
        'dgWP
        '
        Me.dgWP.AllowUserToAddRows = False
        Me.dgWP.AllowUserToDeleteRows = False
        Me.dgWP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgWP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.npwp, Me.nama})
        Me.dgWP.Location = New System.Drawing.Point(7, 54)
        Me.dgWP.MultiSelect = False
        Me.dgWP.Name = "dgWP"
        Me.dgWP.ReadOnly = True
        Me.dgWP.RowHeadersVisible = False
        Me.dgWP.Size = New System.Drawing.Size(313, 255)
        Me.dgWP.TabIndex = 1
        '
        'no
        '
        Me.no.HeaderText = "No."
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Width = 30
        '
        'npwp
        '
        Me.npwp.HeaderText = "N.P.W.P"
        Me.npwp.MaxInputLength = 50
        Me.npwp.Name = "npwp"
        Me.npwp.ReadOnly = True
        '
        'nama
        '
        Me.nama.HeaderText = "Nama Lawan Transaksi"
        Me.nama.MaxInputLength = 255
        Me.nama.Name = "nama"
        Me.nama.ReadOnly = True
        Me.nama.Width = 160
        '
        'btPilih
        '
        Me.btPilih.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPilih.Location = New System.Drawing.Point(245, 320)
        Me.btPilih.Name = "btPilih"
        Me.btPilih.Size = New System.Drawing.Size(75, 23)
        Me.btPilih.TabIndex = 2
        Me.btPilih.Text = "Pilih"
        Me.btPilih.UseVisualStyleBackColor = True
        '
        'frmPickWP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 355)
        Me.Controls.Add(Me.btPilih)
        Me.Controls.Add(Me.dgWP)
        Me.Controls.Add(Me.txtCari)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPickWP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Daftar Lawan Transaksi"
        CType(Me.dgWP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCari As System.Windows.Forms.TextBox
    Friend WithEvents dgWP As System.Windows.Forms.DataGridView
    Friend WithEvents btPilih As System.Windows.Forms.Button
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents npwp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

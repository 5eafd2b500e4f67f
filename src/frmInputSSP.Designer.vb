<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputSSP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputSSP))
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btKeluar = New System.Windows.Forms.Button()
        Me.pnTrans2 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.txtNPWP = New System.Windows.Forms.TextBox()
        Me.dtDok = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbJnsStor = New System.Windows.Forms.ComboBox()
        Me.txtJumByr = New System.Windows.Forms.TextBox()
        Me.txtNTPN = New System.Windows.Forms.TextBox()
        Me.txtJnsStor = New System.Windows.Forms.TextBox()
        Me.txtUraian = New System.Windows.Forms.TextBox()
        Me.txtMapPPN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbMapPPnBM = New System.Windows.Forms.ComboBox()
        Me.Panel2.SuspendLayout()
        Me.pnTrans2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Panel2.Size = New System.Drawing.Size(427, 46)
        Me.Panel2.TabIndex = 3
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
        Me.Label4.Location = New System.Drawing.Point(95, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "s.d."
        '
        'lbBln2
        '
        Me.lbBln2.AutoSize = True
        Me.lbBln2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBln2.Location = New System.Drawing.Point(119, 5)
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
        Me.Label6.Location = New System.Drawing.Point(150, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "-"
        '
        'lbThMasa
        '
        Me.lbThMasa.AutoSize = True
        Me.lbThMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbThMasa.Location = New System.Drawing.Point(158, 5)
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
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(354, 362)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 4
        Me.btHelp.Text = "Ban&tuan"
        Me.btHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpan.Image = My.Resources.Resources.Save_16x16
        Me.btnSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSimpan.Location = New System.Drawing.Point(202, 362)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 2
        Me.btnSimpan.Text = "&Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btKeluar
        '
        Me.btKeluar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btKeluar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKeluar.Location = New System.Drawing.Point(278, 362)
        Me.btKeluar.Name = "btKeluar"
        Me.btKeluar.Size = New System.Drawing.Size(75, 23)
        Me.btKeluar.TabIndex = 3
        Me.btKeluar.Text = "&Keluar"
        Me.btKeluar.UseVisualStyleBackColor = True
        '
        'pnTrans2
        '
        Me.pnTrans2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnTrans2.Controls.Add(Me.Label10)
        Me.pnTrans2.Controls.Add(Me.Label7)
        Me.pnTrans2.Controls.Add(Me.Label5)
        Me.pnTrans2.Controls.Add(Me.txtAlamat)
        Me.pnTrans2.Controls.Add(Me.txtNama)
        Me.pnTrans2.Controls.Add(Me.txtNPWP)
        Me.pnTrans2.Location = New System.Drawing.Point(2, 55)
        Me.pnTrans2.Name = "pnTrans2"
        Me.pnTrans2.Size = New System.Drawing.Size(427, 89)
        Me.pnTrans2.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Alamat"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Nama"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "N.P.W.P"
        '
        'txtAlamat
        '
        Me.txtAlamat.BackColor = System.Drawing.Color.LightYellow
        Me.txtAlamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlamat.Location = New System.Drawing.Point(123, 53)
        Me.txtAlamat.MaxLength = 2
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.ReadOnly = True
        Me.txtAlamat.Size = New System.Drawing.Size(286, 21)
        Me.txtAlamat.TabIndex = 2
        '
        'txtNama
        '
        Me.txtNama.BackColor = System.Drawing.Color.LightYellow
        Me.txtNama.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNama.Location = New System.Drawing.Point(123, 30)
        Me.txtNama.MaxLength = 2
        Me.txtNama.Name = "txtNama"
        Me.txtNama.ReadOnly = True
        Me.txtNama.Size = New System.Drawing.Size(286, 21)
        Me.txtNama.TabIndex = 1
        '
        'txtNPWP
        '
        Me.txtNPWP.BackColor = System.Drawing.Color.LightYellow
        Me.txtNPWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP.Location = New System.Drawing.Point(123, 7)
        Me.txtNPWP.MaxLength = 2
        Me.txtNPWP.Name = "txtNPWP"
        Me.txtNPWP.ReadOnly = True
        Me.txtNPWP.Size = New System.Drawing.Size(128, 21)
        Me.txtNPWP.TabIndex = 0
        '
        'dtDok
        '
        Me.dtDok.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDok.Location = New System.Drawing.Point(123, 164)
        Me.dtDok.Name = "dtDok"
        Me.dtDok.Size = New System.Drawing.Size(91, 21)
        Me.dtDok.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 169)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Tanggal Setor"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dtDok)
        Me.Panel1.Controls.Add(Me.cbJnsStor)
        Me.Panel1.Controls.Add(Me.txtJumByr)
        Me.Panel1.Controls.Add(Me.txtNTPN)
        Me.Panel1.Controls.Add(Me.txtJnsStor)
        Me.Panel1.Controls.Add(Me.txtUraian)
        Me.Panel1.Controls.Add(Me.txtMapPPN)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.cbMapPPnBM)
        Me.Panel1.Location = New System.Drawing.Point(2, 150)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 200)
        Me.Panel1.TabIndex = 1
        '
        'cbJnsStor
        '
        Me.cbJnsStor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJnsStor.FormattingEnabled = True
        Me.cbJnsStor.Location = New System.Drawing.Point(179, 32)
        Me.cbJnsStor.Name = "cbJnsStor"
        Me.cbJnsStor.Size = New System.Drawing.Size(229, 21)
        Me.cbJnsStor.TabIndex = 3
        '
        'txtJumByr
        '
        Me.txtJumByr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJumByr.Location = New System.Drawing.Point(123, 141)
        Me.txtJumByr.MaxLength = 50
        Me.txtJumByr.Name = "txtJumByr"
        Me.txtJumByr.Size = New System.Drawing.Size(128, 21)
        Me.txtJumByr.TabIndex = 6
        Me.txtJumByr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNTPN
        '
        Me.txtNTPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNTPN.Location = New System.Drawing.Point(123, 119)
        Me.txtNTPN.MaxLength = 255
        Me.txtNTPN.Name = "txtNTPN"
        Me.txtNTPN.Size = New System.Drawing.Size(128, 21)
        Me.txtNTPN.TabIndex = 5
        '
        'txtJnsStor
        '
        Me.txtJnsStor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJnsStor.Location = New System.Drawing.Point(123, 33)
        Me.txtJnsStor.MaxLength = 3
        Me.txtJnsStor.Name = "txtJnsStor"
        Me.txtJnsStor.Size = New System.Drawing.Size(50, 21)
        Me.txtJnsStor.TabIndex = 2
        Me.txtJnsStor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUraian
        '
        Me.txtUraian.BackColor = System.Drawing.Color.LightYellow
        Me.txtUraian.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUraian.Location = New System.Drawing.Point(123, 55)
        Me.txtUraian.MaxLength = 255
        Me.txtUraian.Multiline = True
        Me.txtUraian.Name = "txtUraian"
        Me.txtUraian.ReadOnly = True
        Me.txtUraian.Size = New System.Drawing.Size(285, 62)
        Me.txtUraian.TabIndex = 4
        '
        'txtMapPPN
        '
        Me.txtMapPPN.BackColor = System.Drawing.Color.LightYellow
        Me.txtMapPPN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMapPPN.Location = New System.Drawing.Point(123, 11)
        Me.txtMapPPN.MaxLength = 6
        Me.txtMapPPN.Name = "txtMapPPN"
        Me.txtMapPPN.ReadOnly = True
        Me.txtMapPPN.Size = New System.Drawing.Size(50, 21)
        Me.txtMapPPN.TabIndex = 0
        Me.txtMapPPN.Text = "411211"
        Me.txtMapPPN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Uraian Pembayaran"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 145)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Jumlah Pembayaran"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "NTPN"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Kode Jenis Setoran"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Kode MAP"
        '
        'cbMapPPnBM
        '
        Me.cbMapPPnBM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMapPPnBM.FormattingEnabled = True
        Me.cbMapPPnBM.Items.AddRange(New Object() {"411221", "411222"})
        Me.cbMapPPnBM.Location = New System.Drawing.Point(123, 10)
        Me.cbMapPPnBM.Name = "cbMapPPnBM"
        Me.cbMapPPnBM.Size = New System.Drawing.Size(66, 21)
        Me.cbMapPPnBM.TabIndex = 1
        Me.cbMapPPnBM.Visible = False
        '
        'frmInputSSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btKeluar
        Me.ClientSize = New System.Drawing.Size(431, 395)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnTrans2)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btKeluar)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInputSSP"
        Me.ShowInTaskbar = False
        Me.Text = "Input Surat Setoran Pajak"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnTrans2.ResumeLayout(False)
        Me.pnTrans2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btKeluar As System.Windows.Forms.Button
    Friend WithEvents pnTrans2 As System.Windows.Forms.Panel
    Friend WithEvents dtDok As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtUraian As System.Windows.Forms.TextBox
    Friend WithEvents txtMapPPN As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbJnsStor As System.Windows.Forms.ComboBox
    Friend WithEvents txtJnsStor As System.Windows.Forms.TextBox
    Friend WithEvents txtJumByr As System.Windows.Forms.TextBox
    Friend WithEvents txtNTPN As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbMapPPnBM As System.Windows.Forms.ComboBox
    Friend WithEvents txtNPWP As System.Windows.Forms.TextBox
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
End Class

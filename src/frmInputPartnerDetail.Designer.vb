<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputPartnerDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputPartnerDetail))
        Me.lbNpwpTin = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNMWP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btSimpan = New System.Windows.Forms.Button()
        Me.txtNPWP1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbJnsWP = New System.Windows.Forms.ComboBox()
        Me.txtTin = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTelp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKdPos = New System.Windows.Forms.TextBox()
        Me.txtNPWP2 = New System.Windows.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'lbNpwpTin
        '
        Me.lbNpwpTin.AutoSize = True
        Me.lbNpwpTin.Location = New System.Drawing.Point(13, 20)
        Me.lbNpwpTin.Name = "lbNpwpTin"
        Me.lbNpwpTin.Size = New System.Drawing.Size(48, 13)
        Me.lbNpwpTin.TabIndex = 0
        Me.lbNpwpTin.Text = "N.P.W.P"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nama"
        '
        'txtNMWP
        '
        Me.txtNMWP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNMWP.Location = New System.Drawing.Point(104, 35)
        Me.txtNMWP.MaxLength = 50
        Me.txtNMWP.Name = "txtNMWP"
        Me.txtNMWP.Size = New System.Drawing.Size(286, 21)
        Me.txtNMWP.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Alamat"
        '
        'txtAlamat
        '
        Me.txtAlamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlamat.Location = New System.Drawing.Point(104, 58)
        Me.txtAlamat.MaxLength = 255
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(286, 21)
        Me.txtAlamat.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(16, 161)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 1)
        Me.Panel1.TabIndex = 2
        '
        'btSimpan
        '
        Me.btSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Location = New System.Drawing.Point(315, 175)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 8
        Me.btSimpan.Text = "Simpan"
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'txtNPWP1
        '
        Me.txtNPWP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP1.Location = New System.Drawing.Point(104, 12)
        Me.txtNPWP1.Mask = "00,000,000,0"
        Me.txtNPWP1.Name = "txtNPWP1"
        Me.txtNPWP1.ReadOnly = True
        Me.txtNPWP1.Size = New System.Drawing.Size(70, 21)
        Me.txtNPWP1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Jenis Partner"
        Me.Label5.Visible = False
        '
        'cbJnsWP
        '
        Me.cbJnsWP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbJnsWP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJnsWP.FormattingEnabled = True
        Me.cbJnsWP.Location = New System.Drawing.Point(104, 134)
        Me.cbJnsWP.Name = "cbJnsWP"
        Me.cbJnsWP.Size = New System.Drawing.Size(286, 21)
        Me.cbJnsWP.TabIndex = 7
        Me.cbJnsWP.Visible = False
        '
        'txtTin
        '
        Me.txtTin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTin.Location = New System.Drawing.Point(104, 12)
        Me.txtTin.MaxLength = 50
        Me.txtTin.Name = "txtTin"
        Me.txtTin.ReadOnly = True
        Me.txtTin.Size = New System.Drawing.Size(128, 21)
        Me.txtTin.TabIndex = 0
        Me.txtTin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Telepon"
        '
        'txtTelp
        '
        Me.txtTelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelp.Location = New System.Drawing.Point(104, 104)
        Me.txtTelp.MaxLength = 30
        Me.txtTelp.Name = "txtTelp"
        Me.txtTelp.Size = New System.Drawing.Size(128, 21)
        Me.txtTelp.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Kode Pos"
        '
        'txtKdPos
        '
        Me.txtKdPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdPos.Location = New System.Drawing.Point(104, 81)
        Me.txtKdPos.MaxLength = 5
        Me.txtKdPos.Name = "txtKdPos"
        Me.txtKdPos.Size = New System.Drawing.Size(70, 21)
        Me.txtKdPos.TabIndex = 5
        '
        'txtNPWP2
        '
        Me.txtNPWP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNPWP2.Location = New System.Drawing.Point(180, 12)
        Me.txtNPWP2.Mask = "000,000"
        Me.txtNPWP2.Name = "txtNPWP2"
        Me.txtNPWP2.Size = New System.Drawing.Size(52, 21)
        Me.txtNPWP2.TabIndex = 2
        '
        'frmInputPartnerDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 208)
        Me.Controls.Add(Me.txtNPWP2)
        Me.Controls.Add(Me.cbJnsWP)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtKdPos)
        Me.Controls.Add(Me.txtTelp)
        Me.Controls.Add(Me.txtAlamat)
        Me.Controls.Add(Me.txtNMWP)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbNpwpTin)
        Me.Controls.Add(Me.txtNPWP1)
        Me.Controls.Add(Me.txtTin)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputPartnerDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Data Lawan Transaksi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbNpwpTin As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNMWP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents txtNPWP1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbJnsWP As System.Windows.Forms.ComboBox
    Friend WithEvents txtTin As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTelp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKdPos As System.Windows.Forms.TextBox
    Friend WithEvents txtNPWP2 As System.Windows.Forms.MaskedTextBox
End Class

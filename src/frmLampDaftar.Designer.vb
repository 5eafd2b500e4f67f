<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLampDaftar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLampDaftar))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbRev = New System.Windows.Forms.Label
        Me.lbNPWP = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbMsPjk = New System.Windows.Forms.Label
        Me.lbNmPKP = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbForm = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGridView
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nama = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.noDok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tglDok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ppn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ppnbm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ket = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.pn3 = New System.Windows.Forms.Panel
        Me.lbJum3 = New System.Windows.Forms.Label
        Me.btCetak = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.txtJum3 = New System.Windows.Forms.TextBox
        Me.txtJum2 = New System.Windows.Forms.TextBox
        Me.pn2 = New System.Windows.Forms.Panel
        Me.lbJum2 = New System.Windows.Forms.Label
        Me.txtJum1 = New System.Windows.Forms.TextBox
        Me.pn1 = New System.Windows.Forms.Panel
        Me.lbJum1 = New System.Windows.Forms.Label
        Me.btRefresh = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbJudul = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMaxRec = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtHalaman = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pn3.SuspendLayout()
        Me.pn2.SuspendLayout()
        Me.pn1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lbRev)
        Me.Panel1.Controls.Add(Me.lbNPWP)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lbMsPjk)
        Me.Panel1.Controls.Add(Me.lbNmPKP)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(2, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(709, 52)
        Me.Panel1.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(487, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 14)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = ":"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(80, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = ":"
        '
        'lbRev
        '
        Me.lbRev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRev.AutoSize = True
        Me.lbRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRev.Location = New System.Drawing.Point(504, 30)
        Me.lbRev.Name = "lbRev"
        Me.lbRev.Size = New System.Drawing.Size(24, 14)
        Me.lbRev.TabIndex = 1
        Me.lbRev.Text = "rev"
        '
        'lbNPWP
        '
        Me.lbNPWP.AutoSize = True
        Me.lbNPWP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNPWP.Location = New System.Drawing.Point(97, 30)
        Me.lbNPWP.Name = "lbNPWP"
        Me.lbNPWP.Size = New System.Drawing.Size(41, 14)
        Me.lbNPWP.TabIndex = 1
        Me.lbNPWP.Text = "NPWP"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(396, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 14)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Pembetulan Ke"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "NPWP"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(487, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 14)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(80, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = ":"
        '
        'lbMsPjk
        '
        Me.lbMsPjk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMsPjk.AutoSize = True
        Me.lbMsPjk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMsPjk.Location = New System.Drawing.Point(504, 7)
        Me.lbMsPjk.Name = "lbMsPjk"
        Me.lbMsPjk.Size = New System.Drawing.Size(34, 14)
        Me.lbMsPjk.TabIndex = 1
        Me.lbMsPjk.Text = "masa"
        '
        'lbNmPKP
        '
        Me.lbNmPKP.AutoSize = True
        Me.lbNmPKP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNmPKP.Location = New System.Drawing.Point(97, 7)
        Me.lbNmPKP.Name = "lbNmPKP"
        Me.lbNmPKP.Size = New System.Drawing.Size(62, 14)
        Me.lbNmPKP.TabIndex = 1
        Me.lbNmPKP.Text = "Nama PKP"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(396, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Masa Pajak"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nama PKP"
        '
        'lbForm
        '
        Me.lbForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbForm.AutoSize = True
        Me.lbForm.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbForm.Location = New System.Drawing.Point(10, 10)
        Me.lbForm.Name = "lbForm"
        Me.lbForm.Size = New System.Drawing.Size(130, 16)
        Me.lbForm.TabIndex = 0
        Me.lbForm.Text = "FORMULIR 1111 A1"
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.nama, Me.tin, Me.noDok, Me.tglDok, Me.dpp, Me.ppn, Me.ppnbm, Me.ket})
        Me.dg.Location = New System.Drawing.Point(2, 99)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.Size = New System.Drawing.Size(709, 296)
        Me.dg.TabIndex = 1
        '
        'no
        '
        Me.no.HeaderText = "No."
        Me.no.MaxInputLength = 5
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Width = 40
        '
        'nama
        '
        Me.nama.HeaderText = "Nama Pembeli BKP/Penerima JKP"
        Me.nama.Name = "nama"
        Me.nama.ReadOnly = True
        Me.nama.Width = 140
        '
        'tin
        '
        Me.tin.HeaderText = "NPWP/Nomor Paspor"
        Me.tin.Name = "tin"
        Me.tin.ReadOnly = True
        Me.tin.Width = 130
        '
        'noDok
        '
        Me.noDok.HeaderText = "Kode dan Nomor Seri"
        Me.noDok.Name = "noDok"
        Me.noDok.ReadOnly = True
        Me.noDok.Width = 140
        '
        'tglDok
        '
        Me.tglDok.HeaderText = "Tanggal"
        Me.tglDok.Name = "tglDok"
        Me.tglDok.ReadOnly = True
        Me.tglDok.Width = 80
        '
        'dpp
        '
        Me.dpp.HeaderText = "DPP (Rupiah)"
        Me.dpp.Name = "dpp"
        Me.dpp.ReadOnly = True
        Me.dpp.Width = 120
        '
        'ppn
        '
        Me.ppn.HeaderText = "PPN (Rupiah)"
        Me.ppn.Name = "ppn"
        Me.ppn.ReadOnly = True
        '
        'ppnbm
        '
        Me.ppnbm.HeaderText = "PPnBM (Rupiah)"
        Me.ppnbm.Name = "ppnbm"
        Me.ppnbm.ReadOnly = True
        '
        'ket
        '
        Me.ket.HeaderText = "Kode dan No Seri FP Yang Diganti/Diretur/Dibatalkan"
        Me.ket.Name = "ket"
        Me.ket.ReadOnly = True
        Me.ket.Width = 80
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(2, 430)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(709, 38)
        Me.Panel2.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(251, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 14)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Jumlah"
        '
        'pn3
        '
        Me.pn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.pn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn3.Controls.Add(Me.lbJum3)
        Me.pn3.Location = New System.Drawing.Point(588, 430)
        Me.pn3.Name = "pn3"
        Me.pn3.Size = New System.Drawing.Size(123, 17)
        Me.pn3.TabIndex = 3
        '
        'lbJum3
        '
        Me.lbJum3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbJum3.AutoSize = True
        Me.lbJum3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJum3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbJum3.Location = New System.Drawing.Point(35, 0)
        Me.lbJum3.Name = "lbJum3"
        Me.lbJum3.Size = New System.Drawing.Size(44, 14)
        Me.lbJum3.TabIndex = 2
        Me.lbJum3.Text = "PPnBM"
        '
        'btCetak
        '
        Me.btCetak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCetak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCetak.Image = Global.eSPT._1111.My.Resources.Resources.Print_24x24
        Me.btCetak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCetak.Location = New System.Drawing.Point(484, 473)
        Me.btCetak.Name = "btCetak"
        Me.btCetak.Size = New System.Drawing.Size(75, 23)
        Me.btCetak.TabIndex = 3
        Me.btCetak.Text = "Cetak"
        Me.btCetak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCetak.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(560, 473)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Keluar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = Global.eSPT._1111.My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(636, 473)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 5
        Me.btHelp.Text = "      Bantuan"
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'txtJum3
        '
        Me.txtJum3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJum3.BackColor = System.Drawing.Color.LightYellow
        Me.txtJum3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJum3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJum3.Location = New System.Drawing.Point(588, 446)
        Me.txtJum3.Name = "txtJum3"
        Me.txtJum3.ReadOnly = True
        Me.txtJum3.Size = New System.Drawing.Size(123, 22)
        Me.txtJum3.TabIndex = 2
        Me.txtJum3.Text = "0"
        Me.txtJum3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJum2
        '
        Me.txtJum2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJum2.BackColor = System.Drawing.Color.LightYellow
        Me.txtJum2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJum2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJum2.Location = New System.Drawing.Point(466, 446)
        Me.txtJum2.Name = "txtJum2"
        Me.txtJum2.ReadOnly = True
        Me.txtJum2.Size = New System.Drawing.Size(123, 22)
        Me.txtJum2.TabIndex = 1
        Me.txtJum2.Text = "0"
        Me.txtJum2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pn2
        '
        Me.pn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.pn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn2.Controls.Add(Me.lbJum2)
        Me.pn2.Location = New System.Drawing.Point(466, 430)
        Me.pn2.Name = "pn2"
        Me.pn2.Size = New System.Drawing.Size(123, 17)
        Me.pn2.TabIndex = 7
        '
        'lbJum2
        '
        Me.lbJum2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbJum2.AutoSize = True
        Me.lbJum2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJum2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbJum2.Location = New System.Drawing.Point(44, 0)
        Me.lbJum2.Name = "lbJum2"
        Me.lbJum2.Size = New System.Drawing.Size(29, 14)
        Me.lbJum2.TabIndex = 2
        Me.lbJum2.Text = "PPN"
        '
        'txtJum1
        '
        Me.txtJum1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJum1.BackColor = System.Drawing.Color.LightYellow
        Me.txtJum1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJum1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJum1.Location = New System.Drawing.Point(344, 446)
        Me.txtJum1.Name = "txtJum1"
        Me.txtJum1.ReadOnly = True
        Me.txtJum1.Size = New System.Drawing.Size(123, 22)
        Me.txtJum1.TabIndex = 0
        Me.txtJum1.Text = "0"
        Me.txtJum1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pn1
        '
        Me.pn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.pn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn1.Controls.Add(Me.lbJum1)
        Me.pn1.Location = New System.Drawing.Point(344, 430)
        Me.pn1.Name = "pn1"
        Me.pn1.Size = New System.Drawing.Size(123, 17)
        Me.pn1.TabIndex = 9
        '
        'lbJum1
        '
        Me.lbJum1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbJum1.AutoSize = True
        Me.lbJum1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJum1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbJum1.Location = New System.Drawing.Point(44, 0)
        Me.lbJum1.Name = "lbJum1"
        Me.lbJum1.Size = New System.Drawing.Size(29, 14)
        Me.lbJum1.TabIndex = 2
        Me.lbJum1.Text = "DPP"
        '
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = Global.eSPT._1111.My.Resources.Resources.Refresh_16x16
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(2, 473)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btRefresh.TabIndex = 10
        Me.btRefresh.Text = "Refresh"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.LightYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lbForm)
        Me.Panel3.Location = New System.Drawing.Point(560, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(151, 41)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.LightYellow
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lbJudul)
        Me.Panel4.Location = New System.Drawing.Point(2, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(559, 41)
        Me.Panel4.TabIndex = 11
        '
        'lbJudul
        '
        Me.lbJudul.AutoSize = True
        Me.lbJudul.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJudul.Location = New System.Drawing.Point(3, 10)
        Me.lbJudul.Name = "lbJudul"
        Me.lbJudul.Size = New System.Drawing.Size(463, 16)
        Me.lbJudul.TabIndex = 1
        Me.lbJudul.Text = "DAFTAR EKSPOR BPK BERWUJUD, BKP TIDAK BERWUJUD, DAN/ATAU JKP"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(488, 405)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "per halaman"
        '
        'txtMaxRec
        '
        Me.txtMaxRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxRec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxRec.Location = New System.Drawing.Point(455, 401)
        Me.txtMaxRec.MaxLength = 8
        Me.txtMaxRec.Name = "txtMaxRec"
        Me.txtMaxRec.Size = New System.Drawing.Size(33, 22)
        Me.txtMaxRec.TabIndex = 48
        Me.txtMaxRec.Text = "1000"
        Me.txtMaxRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(678, 401)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(33, 23)
        Me.Button4.TabIndex = 47
        Me.Button4.Text = ">>"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(561, 401)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(33, 23)
        Me.Button3.TabIndex = 46
        Me.Button3.Text = "<<"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(656, 401)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 23)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(596, 401)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 23)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "<"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtHalaman
        '
        Me.txtHalaman.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHalaman.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHalaman.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHalaman.Location = New System.Drawing.Point(620, 401)
        Me.txtHalaman.MaxLength = 8
        Me.txtHalaman.Name = "txtHalaman"
        Me.txtHalaman.Size = New System.Drawing.Size(33, 22)
        Me.txtHalaman.TabIndex = 43
        Me.txtHalaman.Text = "1"
        Me.txtHalaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmLampDaftar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(715, 501)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMaxRec)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.txtHalaman)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.txtJum1)
        Me.Controls.Add(Me.pn1)
        Me.Controls.Add(Me.txtJum2)
        Me.Controls.Add(Me.pn2)
        Me.Controls.Add(Me.txtJum3)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btCetak)
        Me.Controls.Add(Me.pn3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLampDaftar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Formulir 1111A1 SPT Pajak Pertambahan Nilai"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pn3.ResumeLayout(False)
        Me.pn3.PerformLayout()
        Me.pn2.ResumeLayout(False)
        Me.pn2.PerformLayout()
        Me.pn1.ResumeLayout(False)
        Me.pn1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbNmPKP As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbRev As System.Windows.Forms.Label
    Friend WithEvents lbNPWP As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbMsPjk As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pn3 As System.Windows.Forms.Panel
    Friend WithEvents lbJum3 As System.Windows.Forms.Label
    Friend WithEvents btCetak As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents txtJum3 As System.Windows.Forms.TextBox
    Friend WithEvents lbForm As System.Windows.Forms.Label
    Friend WithEvents txtJum2 As System.Windows.Forms.TextBox
    Friend WithEvents pn2 As System.Windows.Forms.Panel
    Friend WithEvents lbJum2 As System.Windows.Forms.Label
    Friend WithEvents txtJum1 As System.Windows.Forms.TextBox
    Friend WithEvents pn1 As System.Windows.Forms.Panel
    Friend WithEvents lbJum1 As System.Windows.Forms.Label
    Friend WithEvents no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nama As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents noDok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tglDok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ppnbm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ket As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRec As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtHalaman As System.Windows.Forms.TextBox
End Class

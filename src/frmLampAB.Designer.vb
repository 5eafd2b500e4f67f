<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLampAB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLampAB))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txt1C43 = New System.Windows.Forms.TextBox
        Me.txt1C33 = New System.Windows.Forms.TextBox
        Me.txt1C23 = New System.Windows.Forms.TextBox
        Me.txt1B23 = New System.Windows.Forms.TextBox
        Me.txt1C13 = New System.Windows.Forms.TextBox
        Me.txt1B13 = New System.Windows.Forms.TextBox
        Me.txt1C42 = New System.Windows.Forms.TextBox
        Me.txt1C32 = New System.Windows.Forms.TextBox
        Me.txt1C22 = New System.Windows.Forms.TextBox
        Me.txt1B22 = New System.Windows.Forms.TextBox
        Me.txt1C12 = New System.Windows.Forms.TextBox
        Me.txt1B12 = New System.Windows.Forms.TextBox
        Me.txt1C41 = New System.Windows.Forms.TextBox
        Me.txt1C31 = New System.Windows.Forms.TextBox
        Me.txt1C21 = New System.Windows.Forms.TextBox
        Me.txt1B21 = New System.Windows.Forms.TextBox
        Me.txt1C11 = New System.Windows.Forms.TextBox
        Me.txt1B11 = New System.Windows.Forms.TextBox
        Me.txt1A1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.txt2D3 = New System.Windows.Forms.TextBox
        Me.txt2C3 = New System.Windows.Forms.TextBox
        Me.txt2B3 = New System.Windows.Forms.TextBox
        Me.txt2A3 = New System.Windows.Forms.TextBox
        Me.txt2D2 = New System.Windows.Forms.TextBox
        Me.txt2C2 = New System.Windows.Forms.TextBox
        Me.txt2B2 = New System.Windows.Forms.TextBox
        Me.txt2A2 = New System.Windows.Forms.TextBox
        Me.txt2D1 = New System.Windows.Forms.TextBox
        Me.txt2C1 = New System.Windows.Forms.TextBox
        Me.txt2B1 = New System.Windows.Forms.TextBox
        Me.txt2A1 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtMsKom = New System.Windows.Forms.MaskedTextBox
        Me.txt3A3 = New System.Windows.Forms.TextBox
        Me.txt3C = New System.Windows.Forms.TextBox
        Me.txt3B4 = New System.Windows.Forms.TextBox
        Me.txt3B2 = New System.Windows.Forms.TextBox
        Me.txt3B3 = New System.Windows.Forms.TextBox
        Me.txt3B1 = New System.Windows.Forms.TextBox
        Me.txt3A2 = New System.Windows.Forms.TextBox
        Me.txt3A1 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lbKomRev = New System.Windows.Forms.Label
        Me.lbKomSblm = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbForm = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbJudul = New System.Windows.Forms.Label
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
        Me.btRefresh = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.btCetak = New System.Windows.Forms.Button
        Me.btSimpan = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 101)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(709, 284)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txt1C43)
        Me.TabPage1.Controls.Add(Me.txt1C33)
        Me.TabPage1.Controls.Add(Me.txt1C23)
        Me.TabPage1.Controls.Add(Me.txt1B23)
        Me.TabPage1.Controls.Add(Me.txt1C13)
        Me.TabPage1.Controls.Add(Me.txt1B13)
        Me.TabPage1.Controls.Add(Me.txt1C42)
        Me.TabPage1.Controls.Add(Me.txt1C32)
        Me.TabPage1.Controls.Add(Me.txt1C22)
        Me.TabPage1.Controls.Add(Me.txt1B22)
        Me.TabPage1.Controls.Add(Me.txt1C12)
        Me.TabPage1.Controls.Add(Me.txt1B12)
        Me.TabPage1.Controls.Add(Me.txt1C41)
        Me.TabPage1.Controls.Add(Me.txt1C31)
        Me.TabPage1.Controls.Add(Me.txt1C21)
        Me.TabPage1.Controls.Add(Me.txt1B21)
        Me.TabPage1.Controls.Add(Me.txt1C11)
        Me.TabPage1.Controls.Add(Me.txt1B11)
        Me.TabPage1.Controls.Add(Me.txt1A1)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(701, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "                              BAGIAN I                              "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txt1C43
        '
        Me.txt1C43.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C43.Location = New System.Drawing.Point(593, 218)
        Me.txt1C43.Name = "txt1C43"
        Me.txt1C43.ReadOnly = True
        Me.txt1C43.Size = New System.Drawing.Size(100, 21)
        Me.txt1C43.TabIndex = 14
        Me.txt1C43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C33
        '
        Me.txt1C33.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C33.Location = New System.Drawing.Point(593, 193)
        Me.txt1C33.Name = "txt1C33"
        Me.txt1C33.ReadOnly = True
        Me.txt1C33.Size = New System.Drawing.Size(100, 21)
        Me.txt1C33.TabIndex = 11
        Me.txt1C33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C23
        '
        Me.txt1C23.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C23.Location = New System.Drawing.Point(594, 168)
        Me.txt1C23.Name = "txt1C23"
        Me.txt1C23.ReadOnly = True
        Me.txt1C23.Size = New System.Drawing.Size(100, 21)
        Me.txt1C23.TabIndex = 8
        Me.txt1C23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B23
        '
        Me.txt1B23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B23.Location = New System.Drawing.Point(594, 98)
        Me.txt1B23.Name = "txt1B23"
        Me.txt1B23.Size = New System.Drawing.Size(100, 21)
        Me.txt1B23.TabIndex = 2
        Me.txt1B23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C13
        '
        Me.txt1C13.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C13.Location = New System.Drawing.Point(594, 143)
        Me.txt1C13.Name = "txt1C13"
        Me.txt1C13.ReadOnly = True
        Me.txt1C13.Size = New System.Drawing.Size(100, 21)
        Me.txt1C13.TabIndex = 5
        Me.txt1C13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B13
        '
        Me.txt1B13.BackColor = System.Drawing.Color.LightYellow
        Me.txt1B13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B13.Location = New System.Drawing.Point(594, 73)
        Me.txt1B13.Name = "txt1B13"
        Me.txt1B13.ReadOnly = True
        Me.txt1B13.Size = New System.Drawing.Size(100, 21)
        Me.txt1B13.TabIndex = 18
        Me.txt1B13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C42
        '
        Me.txt1C42.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C42.Location = New System.Drawing.Point(494, 218)
        Me.txt1C42.Name = "txt1C42"
        Me.txt1C42.ReadOnly = True
        Me.txt1C42.Size = New System.Drawing.Size(100, 21)
        Me.txt1C42.TabIndex = 13
        Me.txt1C42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C32
        '
        Me.txt1C32.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C32.Location = New System.Drawing.Point(494, 193)
        Me.txt1C32.Name = "txt1C32"
        Me.txt1C32.ReadOnly = True
        Me.txt1C32.Size = New System.Drawing.Size(100, 21)
        Me.txt1C32.TabIndex = 10
        Me.txt1C32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C22
        '
        Me.txt1C22.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C22.Location = New System.Drawing.Point(495, 168)
        Me.txt1C22.Name = "txt1C22"
        Me.txt1C22.ReadOnly = True
        Me.txt1C22.Size = New System.Drawing.Size(100, 21)
        Me.txt1C22.TabIndex = 7
        Me.txt1C22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B22
        '
        Me.txt1B22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B22.Location = New System.Drawing.Point(495, 98)
        Me.txt1B22.Name = "txt1B22"
        Me.txt1B22.Size = New System.Drawing.Size(100, 21)
        Me.txt1B22.TabIndex = 1
        Me.txt1B22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C12
        '
        Me.txt1C12.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C12.Location = New System.Drawing.Point(495, 143)
        Me.txt1C12.Name = "txt1C12"
        Me.txt1C12.ReadOnly = True
        Me.txt1C12.Size = New System.Drawing.Size(100, 21)
        Me.txt1C12.TabIndex = 4
        Me.txt1C12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B12
        '
        Me.txt1B12.BackColor = System.Drawing.Color.LightYellow
        Me.txt1B12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B12.Location = New System.Drawing.Point(495, 73)
        Me.txt1B12.Name = "txt1B12"
        Me.txt1B12.ReadOnly = True
        Me.txt1B12.Size = New System.Drawing.Size(100, 21)
        Me.txt1B12.TabIndex = 17
        Me.txt1B12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C41
        '
        Me.txt1C41.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C41.Location = New System.Drawing.Point(395, 218)
        Me.txt1C41.Name = "txt1C41"
        Me.txt1C41.ReadOnly = True
        Me.txt1C41.Size = New System.Drawing.Size(100, 21)
        Me.txt1C41.TabIndex = 12
        Me.txt1C41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C31
        '
        Me.txt1C31.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C31.Location = New System.Drawing.Point(395, 193)
        Me.txt1C31.Name = "txt1C31"
        Me.txt1C31.ReadOnly = True
        Me.txt1C31.Size = New System.Drawing.Size(100, 21)
        Me.txt1C31.TabIndex = 9
        Me.txt1C31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C21
        '
        Me.txt1C21.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C21.Location = New System.Drawing.Point(396, 168)
        Me.txt1C21.Name = "txt1C21"
        Me.txt1C21.ReadOnly = True
        Me.txt1C21.Size = New System.Drawing.Size(100, 21)
        Me.txt1C21.TabIndex = 6
        Me.txt1C21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B21
        '
        Me.txt1B21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B21.Location = New System.Drawing.Point(396, 98)
        Me.txt1B21.Name = "txt1B21"
        Me.txt1B21.Size = New System.Drawing.Size(100, 21)
        Me.txt1B21.TabIndex = 0
        Me.txt1B21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1C11
        '
        Me.txt1C11.BackColor = System.Drawing.Color.LightYellow
        Me.txt1C11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1C11.Location = New System.Drawing.Point(396, 143)
        Me.txt1C11.Name = "txt1C11"
        Me.txt1C11.ReadOnly = True
        Me.txt1C11.Size = New System.Drawing.Size(100, 21)
        Me.txt1C11.TabIndex = 3
        Me.txt1C11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1B11
        '
        Me.txt1B11.BackColor = System.Drawing.Color.LightYellow
        Me.txt1B11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1B11.Location = New System.Drawing.Point(396, 73)
        Me.txt1B11.Name = "txt1B11"
        Me.txt1B11.ReadOnly = True
        Me.txt1B11.Size = New System.Drawing.Size(100, 21)
        Me.txt1B11.TabIndex = 16
        Me.txt1B11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt1A1
        '
        Me.txt1A1.BackColor = System.Drawing.Color.LightYellow
        Me.txt1A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1A1.Location = New System.Drawing.Point(396, 28)
        Me.txt1A1.Name = "txt1A1"
        Me.txt1A1.ReadOnly = True
        Me.txt1A1.Size = New System.Drawing.Size(100, 21)
        Me.txt1A1.TabIndex = 15
        Me.txt1A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(598, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "PPnBM (Rupiah)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(508, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "PPN (Rupiah)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(407, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "DPP (Rupiah)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(31, 220)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(365, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "4. Penyerahan yang dibebaskan dari pengenaan PPN atau PPN dan PPnBM"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(31, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(304, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "3. Penyerahan yang PPN atau PPN dan PPnBM tidak dipungut "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(31, 170)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(349, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "2. Penyerahan yang PPN atau PPN dan PPnBM dipungut oleh Pemungut"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 100)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(333, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "2. Penyerahan Dalam Negeri dengan Faktur Pajak yang Digunggung"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(31, 145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(331, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "1. Penyerahan yang PPN atau PPN dan PPnBM-nya dipungut sendiri"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(31, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(361, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "1. Penyerahan Dalam Negeri dengan Faktur Pajak yang Tidak Digunggung"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(210, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "C. Rincian Penyerahan Dalam Negeri"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(166, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "B. Penyerahan Dalam Negeri"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A. Ekspor BKP Berwujud/BKP Tidak Berwujud/JKP"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.txt2D3)
        Me.TabPage2.Controls.Add(Me.txt2C3)
        Me.TabPage2.Controls.Add(Me.txt2B3)
        Me.TabPage2.Controls.Add(Me.txt2A3)
        Me.TabPage2.Controls.Add(Me.txt2D2)
        Me.TabPage2.Controls.Add(Me.txt2C2)
        Me.TabPage2.Controls.Add(Me.txt2B2)
        Me.TabPage2.Controls.Add(Me.txt2A2)
        Me.TabPage2.Controls.Add(Me.txt2D1)
        Me.TabPage2.Controls.Add(Me.txt2C1)
        Me.TabPage2.Controls.Add(Me.txt2B1)
        Me.TabPage2.Controls.Add(Me.txt2A1)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(701, 258)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "                              BAGIAN II                              "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(598, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(97, 13)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "PPnBM (Rupiah)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(508, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "PPN (Rupiah)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(407, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 13)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "DPP (Rupiah)"
        '
        'txt2D3
        '
        Me.txt2D3.BackColor = System.Drawing.Color.LightYellow
        Me.txt2D3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2D3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2D3.Location = New System.Drawing.Point(593, 127)
        Me.txt2D3.Name = "txt2D3"
        Me.txt2D3.ReadOnly = True
        Me.txt2D3.Size = New System.Drawing.Size(100, 21)
        Me.txt2D3.TabIndex = 11
        Me.txt2D3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2C3
        '
        Me.txt2C3.BackColor = System.Drawing.Color.LightYellow
        Me.txt2C3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2C3.Location = New System.Drawing.Point(593, 96)
        Me.txt2C3.Name = "txt2C3"
        Me.txt2C3.ReadOnly = True
        Me.txt2C3.Size = New System.Drawing.Size(100, 21)
        Me.txt2C3.TabIndex = 8
        Me.txt2C3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2B3
        '
        Me.txt2B3.BackColor = System.Drawing.Color.LightYellow
        Me.txt2B3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2B3.Location = New System.Drawing.Point(594, 65)
        Me.txt2B3.Name = "txt2B3"
        Me.txt2B3.ReadOnly = True
        Me.txt2B3.Size = New System.Drawing.Size(100, 21)
        Me.txt2B3.TabIndex = 5
        Me.txt2B3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2A3
        '
        Me.txt2A3.BackColor = System.Drawing.Color.LightYellow
        Me.txt2A3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2A3.Location = New System.Drawing.Point(594, 34)
        Me.txt2A3.Name = "txt2A3"
        Me.txt2A3.ReadOnly = True
        Me.txt2A3.Size = New System.Drawing.Size(100, 21)
        Me.txt2A3.TabIndex = 2
        Me.txt2A3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2D2
        '
        Me.txt2D2.BackColor = System.Drawing.Color.LightYellow
        Me.txt2D2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2D2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2D2.Location = New System.Drawing.Point(494, 127)
        Me.txt2D2.Name = "txt2D2"
        Me.txt2D2.ReadOnly = True
        Me.txt2D2.Size = New System.Drawing.Size(100, 21)
        Me.txt2D2.TabIndex = 10
        Me.txt2D2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2C2
        '
        Me.txt2C2.BackColor = System.Drawing.Color.LightYellow
        Me.txt2C2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2C2.Location = New System.Drawing.Point(494, 96)
        Me.txt2C2.Name = "txt2C2"
        Me.txt2C2.ReadOnly = True
        Me.txt2C2.Size = New System.Drawing.Size(100, 21)
        Me.txt2C2.TabIndex = 7
        Me.txt2C2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2B2
        '
        Me.txt2B2.BackColor = System.Drawing.Color.LightYellow
        Me.txt2B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2B2.Location = New System.Drawing.Point(495, 65)
        Me.txt2B2.Name = "txt2B2"
        Me.txt2B2.ReadOnly = True
        Me.txt2B2.Size = New System.Drawing.Size(100, 21)
        Me.txt2B2.TabIndex = 4
        Me.txt2B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2A2
        '
        Me.txt2A2.BackColor = System.Drawing.Color.LightYellow
        Me.txt2A2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2A2.Location = New System.Drawing.Point(495, 34)
        Me.txt2A2.Name = "txt2A2"
        Me.txt2A2.ReadOnly = True
        Me.txt2A2.Size = New System.Drawing.Size(100, 21)
        Me.txt2A2.TabIndex = 1
        Me.txt2A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2D1
        '
        Me.txt2D1.BackColor = System.Drawing.Color.LightYellow
        Me.txt2D1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2D1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2D1.Location = New System.Drawing.Point(395, 127)
        Me.txt2D1.Name = "txt2D1"
        Me.txt2D1.ReadOnly = True
        Me.txt2D1.Size = New System.Drawing.Size(100, 21)
        Me.txt2D1.TabIndex = 9
        Me.txt2D1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2C1
        '
        Me.txt2C1.BackColor = System.Drawing.Color.LightYellow
        Me.txt2C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2C1.Location = New System.Drawing.Point(395, 96)
        Me.txt2C1.Name = "txt2C1"
        Me.txt2C1.ReadOnly = True
        Me.txt2C1.Size = New System.Drawing.Size(100, 21)
        Me.txt2C1.TabIndex = 6
        Me.txt2C1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2B1
        '
        Me.txt2B1.BackColor = System.Drawing.Color.LightYellow
        Me.txt2B1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2B1.Location = New System.Drawing.Point(396, 65)
        Me.txt2B1.Name = "txt2B1"
        Me.txt2B1.ReadOnly = True
        Me.txt2B1.Size = New System.Drawing.Size(100, 21)
        Me.txt2B1.TabIndex = 3
        Me.txt2B1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt2A1
        '
        Me.txt2A1.BackColor = System.Drawing.Color.LightYellow
        Me.txt2A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2A1.Location = New System.Drawing.Point(396, 34)
        Me.txt2A1.Name = "txt2A1"
        Me.txt2A1.ReadOnly = True
        Me.txt2A1.Size = New System.Drawing.Size(100, 21)
        Me.txt2A1.TabIndex = 0
        Me.txt2A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(226, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "D. Jumlah Perolehan (II.A + II.B + II.C)"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 104)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(214, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "     atau Perolehan yang Mendapat Fasilitas"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 92)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(389, 13)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "C. Import atau Perolehan Yang PM-nya Tidak Dapat Dikreditkan dan/atau Impor"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(351, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "B. Perolehan BKP/JKP dari Dalam Negeri yang PM-nya Dapat Dikreditkan"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(382, 13)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "     Pemanfaatan JKP dari Luar Daerah Pabean yang PM-nya Dapat Dikreditkan"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(389, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "A. Import BKP, Pemanfaatan BKP Tidak Berwujud dari Luar Daerah Pabean, dan"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtMsKom)
        Me.TabPage3.Controls.Add(Me.txt3A3)
        Me.TabPage3.Controls.Add(Me.txt3C)
        Me.TabPage3.Controls.Add(Me.txt3B4)
        Me.TabPage3.Controls.Add(Me.txt3B2)
        Me.TabPage3.Controls.Add(Me.txt3B3)
        Me.TabPage3.Controls.Add(Me.txt3B1)
        Me.TabPage3.Controls.Add(Me.txt3A2)
        Me.TabPage3.Controls.Add(Me.txt3A1)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.lbKomRev)
        Me.TabPage3.Controls.Add(Me.lbKomSblm)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(701, 258)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "                           BAGIAN III                           "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtMsKom
        '
        Me.txtMsKom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMsKom.Location = New System.Drawing.Point(435, 102)
        Me.txtMsKom.Mask = "00-0000"
        Me.txtMsKom.Name = "txtMsKom"
        Me.txtMsKom.Size = New System.Drawing.Size(53, 21)
        Me.txtMsKom.TabIndex = 4
        Me.txtMsKom.Text = "012010"
        Me.txtMsKom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3A3
        '
        Me.txt3A3.BackColor = System.Drawing.Color.LightYellow
        Me.txt3A3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3A3.Location = New System.Drawing.Point(594, 28)
        Me.txt3A3.Name = "txt3A3"
        Me.txt3A3.Size = New System.Drawing.Size(100, 21)
        Me.txt3A3.TabIndex = 2
        Me.txt3A3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3C
        '
        Me.txt3C.BackColor = System.Drawing.Color.LightYellow
        Me.txt3C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3C.Location = New System.Drawing.Point(495, 209)
        Me.txt3C.Name = "txt3C"
        Me.txt3C.ReadOnly = True
        Me.txt3C.Size = New System.Drawing.Size(100, 21)
        Me.txt3C.TabIndex = 8
        Me.txt3C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3B4
        '
        Me.txt3B4.BackColor = System.Drawing.Color.LightYellow
        Me.txt3B4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3B4.Location = New System.Drawing.Point(495, 184)
        Me.txt3B4.Name = "txt3B4"
        Me.txt3B4.ReadOnly = True
        Me.txt3B4.Size = New System.Drawing.Size(100, 21)
        Me.txt3B4.TabIndex = 7
        Me.txt3B4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3B2
        '
        Me.txt3B2.BackColor = System.Drawing.SystemColors.Window
        Me.txt3B2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3B2.Location = New System.Drawing.Point(495, 102)
        Me.txt3B2.Name = "txt3B2"
        Me.txt3B2.Size = New System.Drawing.Size(100, 21)
        Me.txt3B2.TabIndex = 5
        Me.txt3B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3B3
        '
        Me.txt3B3.BackColor = System.Drawing.SystemColors.Window
        Me.txt3B3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3B3.Location = New System.Drawing.Point(495, 153)
        Me.txt3B3.Name = "txt3B3"
        Me.txt3B3.Size = New System.Drawing.Size(100, 21)
        Me.txt3B3.TabIndex = 6
        Me.txt3B3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3B1
        '
        Me.txt3B1.BackColor = System.Drawing.SystemColors.Window
        Me.txt3B1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3B1.Location = New System.Drawing.Point(495, 73)
        Me.txt3B1.Name = "txt3B1"
        Me.txt3B1.Size = New System.Drawing.Size(100, 21)
        Me.txt3B1.TabIndex = 3
        Me.txt3B1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3A2
        '
        Me.txt3A2.BackColor = System.Drawing.Color.LightYellow
        Me.txt3A2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3A2.Location = New System.Drawing.Point(495, 28)
        Me.txt3A2.Name = "txt3A2"
        Me.txt3A2.Size = New System.Drawing.Size(100, 21)
        Me.txt3A2.TabIndex = 1
        Me.txt3A2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt3A1
        '
        Me.txt3A1.BackColor = System.Drawing.Color.LightYellow
        Me.txt3A1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3A1.Location = New System.Drawing.Point(396, 28)
        Me.txt3A1.Name = "txt3A1"
        Me.txt3A1.ReadOnly = True
        Me.txt3A1.Size = New System.Drawing.Size(100, 21)
        Me.txt3A1.TabIndex = 0
        Me.txt3A1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(598, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 13)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "PPnBM (Rupiah)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(508, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "PPN (Rupiah)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(407, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(81, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "DPP (Rupiah)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(31, 186)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(188, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "4. Jumlah (III.B.1 + III.B.2 + III.B.3)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(31, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(341, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "2. Kompensasi kelebihan PPN karena pembetulan SPT PPN Masa Pajak"
        '
        'lbKomRev
        '
        Me.lbKomRev.AutoSize = True
        Me.lbKomRev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKomRev.ForeColor = System.Drawing.Color.DimGray
        Me.lbKomRev.Location = New System.Drawing.Point(391, 124)
        Me.lbKomRev.Name = "lbKomRev"
        Me.lbKomRev.Size = New System.Drawing.Size(16, 13)
        Me.lbKomRev.TabIndex = 6
        Me.lbKomRev.Text = "   "
        '
        'lbKomSblm
        '
        Me.lbKomSblm.AutoSize = True
        Me.lbKomSblm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKomSblm.ForeColor = System.Drawing.Color.DimGray
        Me.lbKomSblm.Location = New System.Drawing.Point(312, 87)
        Me.lbKomSblm.Name = "lbKomSblm"
        Me.lbKomSblm.Size = New System.Drawing.Size(16, 13)
        Me.lbKomSblm.TabIndex = 6
        Me.lbKomSblm.Text = "   "
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.Location = New System.Drawing.Point(31, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(362, 13)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "    Nilai Kompensasi kelebihan PPN karena pembetulan SPT PPN Masa Pajak"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Location = New System.Drawing.Point(31, 87)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(285, 13)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "    Nilai Kompensasi kelebihan PPN Masa Pajak Sebelumnya"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(31, 161)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(206, 13)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "    penambah (pengurang) Pajak Masukan"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(31, 149)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(376, 13)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "3. Hasil Penghitungan Kembali Pajak Masukan yang telah dikreditkan sebagai "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(31, 75)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(263, 13)
        Me.Label34.TabIndex = 6
        Me.Label34.Text = "1. Kompensasi kelebihan PPN Masa Pajak sebelumnya"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 211)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(397, 13)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "C. Jumlah Pajak Masukan yang Dapat Diperhitungkan (III.A + III.B.4)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(6, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(153, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "B. Pajak Masukan Lainnya"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 30)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(395, 13)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "A. Pajak Masukan atas Perolehan yang Dapat Dikreditkan (II.A+II.B)"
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
        Me.Panel3.TabIndex = 7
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
        Me.lbForm.Text = "FORMULIR 1111 AB"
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
        Me.Panel4.TabIndex = 6
        '
        'lbJudul
        '
        Me.lbJudul.AutoSize = True
        Me.lbJudul.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbJudul.Location = New System.Drawing.Point(3, 10)
        Me.lbJudul.Name = "lbJudul"
        Me.lbJudul.Size = New System.Drawing.Size(298, 16)
        Me.lbJudul.TabIndex = 1
        Me.lbJudul.Text = "REKAPITULASI PENYERAHAN DAN PEROLEHAN"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lbMsPjk)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lbRev)
        Me.Panel1.Controls.Add(Me.lbNPWP)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lbNmPKP)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(2, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(709, 52)
        Me.Panel1.TabIndex = 8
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
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = My.Resources.Resources.Refresh_16x16
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(2, 393)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btRefresh.TabIndex = 5
        Me.btRefresh.Text = "Refresh"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.UseVisualStyleBackColor = True
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHelp.Image = My.Resources.Resources.Help_16x16
        Me.btHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btHelp.Location = New System.Drawing.Point(636, 393)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(75, 23)
        Me.btHelp.TabIndex = 4
        Me.btHelp.Text = "      Bantuan"
        Me.btHelp.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(560, 393)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Keluar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btCetak
        '
        Me.btCetak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCetak.Enabled = False
        Me.btCetak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCetak.Image = My.Resources.Resources.Print_24x24
        Me.btCetak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCetak.Location = New System.Drawing.Point(484, 393)
        Me.btCetak.Name = "btCetak"
        Me.btCetak.Size = New System.Drawing.Size(75, 23)
        Me.btCetak.TabIndex = 2
        Me.btCetak.Text = "Cetak"
        Me.btCetak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCetak.UseVisualStyleBackColor = True
        '
        'btSimpan
        '
        Me.btSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSimpan.Enabled = False
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Image = My.Resources.Resources.Save_16x16
        Me.btSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSimpan.Location = New System.Drawing.Point(408, 393)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 1
        Me.btSimpan.Text = "      Simpan"
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'frmLampAB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(714, 423)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btCetak)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLampAB"
        Me.Text = "Formulir 1111 AB SPT Pajak Pertambahan Nilai"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbForm As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbJudul As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbRev As System.Windows.Forms.Label
    Friend WithEvents lbNPWP As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbMsPjk As System.Windows.Forms.Label
    Friend WithEvents lbNmPKP As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt1A1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt1C23 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B23 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C13 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B13 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C22 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B22 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C12 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B12 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C21 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B21 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C11 As System.Windows.Forms.TextBox
    Friend WithEvents txt1B11 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt1C43 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C33 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C42 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C32 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C41 As System.Windows.Forms.TextBox
    Friend WithEvents txt1C31 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btCetak As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt2D3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2C3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2B3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2A3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2D2 As System.Windows.Forms.TextBox
    Friend WithEvents txt2C2 As System.Windows.Forms.TextBox
    Friend WithEvents txt2B2 As System.Windows.Forms.TextBox
    Friend WithEvents txt2A2 As System.Windows.Forms.TextBox
    Friend WithEvents txt2D1 As System.Windows.Forms.TextBox
    Friend WithEvents txt2C1 As System.Windows.Forms.TextBox
    Friend WithEvents txt2B1 As System.Windows.Forms.TextBox
    Friend WithEvents txt2A1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt3A3 As System.Windows.Forms.TextBox
    Friend WithEvents txt3B2 As System.Windows.Forms.TextBox
    Friend WithEvents txt3B1 As System.Windows.Forms.TextBox
    Friend WithEvents txt3A2 As System.Windows.Forms.TextBox
    Friend WithEvents txt3A1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txt3C As System.Windows.Forms.TextBox
    Friend WithEvents txt3B4 As System.Windows.Forms.TextBox
    Friend WithEvents txt3B3 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtMsKom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btSimpan As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbKomRev As System.Windows.Forms.Label
    Friend WithEvents lbKomSblm As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
End Class

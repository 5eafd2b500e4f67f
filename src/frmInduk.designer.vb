<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInduk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInduk))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbMasa = New System.Windows.Forms.Label()
        Me.lbNPWP = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbKLU = New System.Windows.Forms.Label()
        Me.lbHP = New System.Windows.Forms.Label()
        Me.lbRev = New System.Windows.Forms.Label()
        Me.lbTelp = New System.Windows.Forms.Label()
        Me.lbAlamat = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbNmPKP = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ijmla2 = New System.Windows.Forms.TextBox()
        Me.ia52 = New System.Windows.Forms.TextBox()
        Me.ia42 = New System.Windows.Forms.TextBox()
        Me.ia32 = New System.Windows.Forms.TextBox()
        Me.ia22 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ic = New System.Windows.Forms.TextBox()
        Me.ib = New System.Windows.Forms.TextBox()
        Me.ijmla1 = New System.Windows.Forms.TextBox()
        Me.ia51 = New System.Windows.Forms.TextBox()
        Me.ia41 = New System.Windows.Forms.TextBox()
        Me.ia31 = New System.Windows.Forms.TextBox()
        Me.ia21 = New System.Windows.Forms.TextBox()
        Me.ia1 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btSSPLKBN = New System.Windows.Forms.Button()
        Me.iihMsKom = New System.Windows.Forms.MaskedTextBox()
        Me.iih31b = New System.Windows.Forms.CheckBox()
        Me.iih22 = New System.Windows.Forms.CheckBox()
        Me.iih12b = New System.Windows.Forms.CheckBox()
        Me.iih94c = New System.Windows.Forms.CheckBox()
        Me.iih17d2 = New System.Windows.Forms.CheckBox()
        Me.iih17d1 = New System.Windows.Forms.CheckBox()
        Me.iih17d = New System.Windows.Forms.CheckBox()
        Me.iih17c2 = New System.Windows.Forms.CheckBox()
        Me.iih17c1 = New System.Windows.Forms.CheckBox()
        Me.iih17c = New System.Windows.Forms.CheckBox()
        Me.iih32 = New System.Windows.Forms.CheckBox()
        Me.iih31a = New System.Windows.Forms.CheckBox()
        Me.iih21 = New System.Windows.Forms.CheckBox()
        Me.iih12a = New System.Windows.Forms.CheckBox()
        Me.iih11 = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.iigtgl = New System.Windows.Forms.TextBox()
        Me.iigntpn = New System.Windows.Forms.TextBox()
        Me.tx_iif = New System.Windows.Forms.TextBox()
        Me.iic = New System.Windows.Forms.TextBox()
        Me.iie = New System.Windows.Forms.TextBox()
        Me.iib = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbLKBNPrev = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.iid = New System.Windows.Forms.TextBox()
        Me.iia = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btSSPPPnBM = New System.Windows.Forms.Button()
        Me.btSSPGagal = New System.Windows.Forms.Button()
        Me.btSSPKMS = New System.Windows.Forms.Button()
        Me.vftgl = New System.Windows.Forms.TextBox()
        Me.ivbtgl = New System.Windows.Forms.TextBox()
        Me.vfntpn = New System.Windows.Forms.TextBox()
        Me.iiictgl = New System.Windows.Forms.TextBox()
        Me.ivbntpn = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.iiicntpn = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.iiib = New System.Windows.Forms.TextBox()
        Me.iva = New System.Windows.Forms.TextBox()
        Me.ve = New System.Windows.Forms.TextBox()
        Me.vd = New System.Windows.Forms.TextBox()
        Me.vc = New System.Windows.Forms.TextBox()
        Me.vb = New System.Windows.Forms.TextBox()
        Me.va = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.iiia = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.tglSPT = New System.Windows.Forms.DateTimePicker()
        Me.kota = New System.Windows.Forms.TextBox()
        Me.kuasa = New System.Windows.Forms.CheckBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.pkp = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.dgLamp = New System.Windows.Forms.DataGridView()
        Me.no = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lampiran = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jmlLembar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.btRefresh = New System.Windows.Forms.Button()
        Me.btHelp = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btSimpan = New System.Windows.Forms.Button()
        Me.btCetak = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgLamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(2, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(158, 86)
        Me.Panel1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 11)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "DIREKTORAT JENDERAL PAJAK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 11)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "KEMENTERIAN KEUANGAN RI"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.DepkeuLogo
        Me.PictureBox1.Location = New System.Drawing.Point(43, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 57)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(158, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(378, 86)
        Me.Panel2.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(114, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 22)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "(SPT MASA PPN)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.5!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(8, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 17)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Surat Pemberitahuan Masa Pajak Pertambahan Nilai"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightYellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(535, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(158, 86)
        Me.Panel3.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(66, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 39)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "1111"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(-1, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "FORMULIR"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightYellow
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.lbMasa)
        Me.Panel4.Controls.Add(Me.lbNPWP)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lbKLU)
        Me.Panel4.Controls.Add(Me.lbHP)
        Me.Panel4.Controls.Add(Me.lbRev)
        Me.Panel4.Controls.Add(Me.lbTelp)
        Me.Panel4.Controls.Add(Me.lbAlamat)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.lbNmPKP)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(2, 86)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(691, 64)
        Me.Panel4.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(445, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(11, 14)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = ":"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(383, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 14)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Masa"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(445, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 14)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = ":"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(383, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 14)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "NPWP"
        '
        'lbMasa
        '
        Me.lbMasa.AutoSize = True
        Me.lbMasa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMasa.Location = New System.Drawing.Point(454, 22)
        Me.lbMasa.Name = "lbMasa"
        Me.lbMasa.Size = New System.Drawing.Size(34, 14)
        Me.lbMasa.TabIndex = 6
        Me.lbMasa.Text = "masa"
        '
        'lbNPWP
        '
        Me.lbNPWP.AutoSize = True
        Me.lbNPWP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNPWP.Location = New System.Drawing.Point(454, 3)
        Me.lbNPWP.Name = "lbNPWP"
        Me.lbNPWP.Size = New System.Drawing.Size(38, 14)
        Me.lbNPWP.TabIndex = 3
        Me.lbNPWP.Text = "npwp"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(329, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 14)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = ":"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(197, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 14)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = ":"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(473, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 14)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = ":"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(67, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 14)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = ":"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 14)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = ":"
        '
        'lbKLU
        '
        Me.lbKLU.AutoSize = True
        Me.lbKLU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKLU.Location = New System.Drawing.Point(338, 41)
        Me.lbKLU.Name = "lbKLU"
        Me.lbKLU.Size = New System.Drawing.Size(42, 14)
        Me.lbKLU.TabIndex = 6
        Me.lbKLU.Text = "08448"
        '
        'lbHP
        '
        Me.lbHP.AutoSize = True
        Me.lbHP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHP.Location = New System.Drawing.Point(206, 41)
        Me.lbHP.Name = "lbHP"
        Me.lbHP.Size = New System.Drawing.Size(91, 14)
        Me.lbHP.TabIndex = 6
        Me.lbHP.Text = "080000000000"
        '
        'lbRev
        '
        Me.lbRev.AutoSize = True
        Me.lbRev.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRev.Location = New System.Drawing.Point(482, 41)
        Me.lbRev.Name = "lbRev"
        Me.lbRev.Size = New System.Drawing.Size(24, 14)
        Me.lbRev.TabIndex = 6
        Me.lbRev.Text = "rev"
        '
        'lbTelp
        '
        Me.lbTelp.AutoSize = True
        Me.lbTelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTelp.Location = New System.Drawing.Point(76, 41)
        Me.lbTelp.Name = "lbTelp"
        Me.lbTelp.Size = New System.Drawing.Size(95, 14)
        Me.lbTelp.TabIndex = 6
        Me.lbTelp.Text = "021-000000000"
        '
        'lbAlamat
        '
        Me.lbAlamat.AutoSize = True
        Me.lbAlamat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAlamat.Location = New System.Drawing.Point(76, 22)
        Me.lbAlamat.Name = "lbAlamat"
        Me.lbAlamat.Size = New System.Drawing.Size(42, 14)
        Me.lbAlamat.TabIndex = 6
        Me.lbAlamat.Text = "alamat"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(301, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 14)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "KLU"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(175, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 14)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "HP"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(383, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 14)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Pembetulan Ke"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 14)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Telepon"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Alamat"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(67, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 14)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = ":"
        '
        'lbNmPKP
        '
        Me.lbNmPKP.AutoSize = True
        Me.lbNmPKP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNmPKP.Location = New System.Drawing.Point(76, 3)
        Me.lbNmPKP.Name = "lbNmPKP"
        Me.lbNmPKP.Size = New System.Drawing.Size(27, 14)
        Me.lbNmPKP.TabIndex = 3
        Me.lbNmPKP.Text = "pkp"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 14)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Nama PKP"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(2, 154)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(690, 407)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ijmla2)
        Me.TabPage1.Controls.Add(Me.ia52)
        Me.TabPage1.Controls.Add(Me.ia42)
        Me.TabPage1.Controls.Add(Me.ia32)
        Me.TabPage1.Controls.Add(Me.ia22)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.ic)
        Me.TabPage1.Controls.Add(Me.ib)
        Me.TabPage1.Controls.Add(Me.ijmla1)
        Me.TabPage1.Controls.Add(Me.ia51)
        Me.TabPage1.Controls.Add(Me.ia41)
        Me.TabPage1.Controls.Add(Me.ia31)
        Me.TabPage1.Controls.Add(Me.ia21)
        Me.TabPage1.Controls.Add(Me.ia1)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(682, 381)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "                  BAGIAN I                  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ijmla2
        '
        Me.ijmla2.BackColor = System.Drawing.Color.LightYellow
        Me.ijmla2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ijmla2.Location = New System.Drawing.Point(546, 141)
        Me.ijmla2.Name = "ijmla2"
        Me.ijmla2.ReadOnly = True
        Me.ijmla2.Size = New System.Drawing.Size(131, 21)
        Me.ijmla2.TabIndex = 12
        Me.ijmla2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia52
        '
        Me.ia52.BackColor = System.Drawing.Color.LightYellow
        Me.ia52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia52.Location = New System.Drawing.Point(546, 121)
        Me.ia52.Name = "ia52"
        Me.ia52.ReadOnly = True
        Me.ia52.Size = New System.Drawing.Size(131, 21)
        Me.ia52.TabIndex = 10
        Me.ia52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia42
        '
        Me.ia42.BackColor = System.Drawing.Color.LightYellow
        Me.ia42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia42.Location = New System.Drawing.Point(546, 101)
        Me.ia42.Name = "ia42"
        Me.ia42.ReadOnly = True
        Me.ia42.Size = New System.Drawing.Size(131, 21)
        Me.ia42.TabIndex = 8
        Me.ia42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia32
        '
        Me.ia32.BackColor = System.Drawing.Color.LightYellow
        Me.ia32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia32.Location = New System.Drawing.Point(546, 81)
        Me.ia32.Name = "ia32"
        Me.ia32.ReadOnly = True
        Me.ia32.Size = New System.Drawing.Size(131, 21)
        Me.ia32.TabIndex = 6
        Me.ia32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia22
        '
        Me.ia22.BackColor = System.Drawing.Color.LightYellow
        Me.ia22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia22.Location = New System.Drawing.Point(546, 61)
        Me.ia22.Name = "ia22"
        Me.ia22.ReadOnly = True
        Me.ia22.Size = New System.Drawing.Size(131, 21)
        Me.ia22.TabIndex = 4
        Me.ia22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(592, 17)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 13)
        Me.Label31.TabIndex = 20
        Me.Label31.Text = "PPN"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(442, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "DPP"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(197, 13)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "I. PENYERAHAN BARANG DAN JASA"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(17, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(91, 13)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "A. Terutang PPN:"
        '
        'ic
        '
        Me.ic.BackColor = System.Drawing.Color.LightYellow
        Me.ic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ic.Location = New System.Drawing.Point(393, 181)
        Me.ic.Name = "ic"
        Me.ic.ReadOnly = True
        Me.ic.Size = New System.Drawing.Size(131, 21)
        Me.ic.TabIndex = 1
        Me.ic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ib
        '
        Me.ib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ib.Location = New System.Drawing.Point(393, 161)
        Me.ib.Name = "ib"
        Me.ib.Size = New System.Drawing.Size(131, 21)
        Me.ib.TabIndex = 0
        Me.ib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ijmla1
        '
        Me.ijmla1.BackColor = System.Drawing.Color.LightYellow
        Me.ijmla1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ijmla1.Location = New System.Drawing.Point(393, 141)
        Me.ijmla1.Name = "ijmla1"
        Me.ijmla1.ReadOnly = True
        Me.ijmla1.Size = New System.Drawing.Size(131, 21)
        Me.ijmla1.TabIndex = 11
        Me.ijmla1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia51
        '
        Me.ia51.BackColor = System.Drawing.Color.LightYellow
        Me.ia51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia51.Location = New System.Drawing.Point(393, 121)
        Me.ia51.Name = "ia51"
        Me.ia51.ReadOnly = True
        Me.ia51.Size = New System.Drawing.Size(131, 21)
        Me.ia51.TabIndex = 9
        Me.ia51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia41
        '
        Me.ia41.BackColor = System.Drawing.Color.LightYellow
        Me.ia41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia41.Location = New System.Drawing.Point(393, 101)
        Me.ia41.Name = "ia41"
        Me.ia41.ReadOnly = True
        Me.ia41.Size = New System.Drawing.Size(131, 21)
        Me.ia41.TabIndex = 7
        Me.ia41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia31
        '
        Me.ia31.BackColor = System.Drawing.Color.LightYellow
        Me.ia31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia31.Location = New System.Drawing.Point(393, 81)
        Me.ia31.Name = "ia31"
        Me.ia31.ReadOnly = True
        Me.ia31.Size = New System.Drawing.Size(131, 21)
        Me.ia31.TabIndex = 5
        Me.ia31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia21
        '
        Me.ia21.BackColor = System.Drawing.Color.LightYellow
        Me.ia21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia21.Location = New System.Drawing.Point(393, 61)
        Me.ia21.Name = "ia21"
        Me.ia21.ReadOnly = True
        Me.ia21.Size = New System.Drawing.Size(131, 21)
        Me.ia21.TabIndex = 3
        Me.ia21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ia1
        '
        Me.ia1.BackColor = System.Drawing.Color.LightYellow
        Me.ia1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ia1.Location = New System.Drawing.Point(393, 41)
        Me.ia1.Name = "ia1"
        Me.ia1.ReadOnly = True
        Me.ia1.Size = New System.Drawing.Size(131, 21)
        Me.ia1.TabIndex = 2
        Me.ia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 183)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(208, 13)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "C. Jumlah Seluruh Penyerahan (I.A + I.B)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(17, 163)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(114, 13)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "B. Tidak Terutang PPN"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(31, 143)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(232, 13)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Jumlah (I.A.1 + I.A.2 + I.A.3 + I.A.4 + I.A.5)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(31, 123)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(262, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "5. Penyerahan yang dibebaskan dari pengenaan PPN"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(31, 103)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(219, 13)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "4. Penyerahan yang PPn-nya tidak dipungut"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(31, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(290, 13)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "3. Penyerahan yang PPN-nya dipungut oleh Pemungut PPN"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(31, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(258, 13)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "2. Penyerahan yang PPN-nya harus dipungut sendiri"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(372, 183)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 13)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "Rp."
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(372, 163)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 13)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Rp."
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(526, 143)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(24, 13)
        Me.Label50.TabIndex = 19
        Me.Label50.Text = "Rp."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(372, 143)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 13)
        Me.Label43.TabIndex = 19
        Me.Label43.Text = "Rp."
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(526, 123)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 13)
        Me.Label49.TabIndex = 19
        Me.Label49.Text = "Rp."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(372, 123)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 19
        Me.Label42.Text = "Rp."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(526, 103)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 13)
        Me.Label48.TabIndex = 19
        Me.Label48.Text = "Rp."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(372, 103)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 13)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Rp."
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(526, 83)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "Rp."
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(372, 83)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 13)
        Me.Label40.TabIndex = 19
        Me.Label40.Text = "Rp."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(526, 63)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(24, 13)
        Me.Label46.TabIndex = 19
        Me.Label46.Text = "Rp."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(372, 63)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 13)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Rp."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(372, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 13)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Rp."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(31, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 19
        Me.Label26.Text = "1. Ekspor"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btSSPLKBN)
        Me.TabPage2.Controls.Add(Me.iihMsKom)
        Me.TabPage2.Controls.Add(Me.iih31b)
        Me.TabPage2.Controls.Add(Me.iih22)
        Me.TabPage2.Controls.Add(Me.iih12b)
        Me.TabPage2.Controls.Add(Me.iih94c)
        Me.TabPage2.Controls.Add(Me.iih17d2)
        Me.TabPage2.Controls.Add(Me.iih17d1)
        Me.TabPage2.Controls.Add(Me.iih17d)
        Me.TabPage2.Controls.Add(Me.iih17c2)
        Me.TabPage2.Controls.Add(Me.iih17c1)
        Me.TabPage2.Controls.Add(Me.iih17c)
        Me.TabPage2.Controls.Add(Me.iih32)
        Me.TabPage2.Controls.Add(Me.iih31a)
        Me.TabPage2.Controls.Add(Me.iih21)
        Me.TabPage2.Controls.Add(Me.iih12a)
        Me.TabPage2.Controls.Add(Me.iih11)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.iigtgl)
        Me.TabPage2.Controls.Add(Me.iigntpn)
        Me.TabPage2.Controls.Add(Me.tx_iif)
        Me.TabPage2.Controls.Add(Me.iic)
        Me.TabPage2.Controls.Add(Me.iie)
        Me.TabPage2.Controls.Add(Me.iib)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Label118)
        Me.TabPage2.Controls.Add(Me.Label78)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.Label69)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.Label72)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.Label80)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.lbLKBNPrev)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.iid)
        Me.TabPage2.Controls.Add(Me.iia)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(682, 381)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "                 BAGIAN II                 "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btSSPLKBN
        '
        Me.btSSPLKBN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPLKBN.Location = New System.Drawing.Point(408, 165)
        Me.btSSPLKBN.Name = "btSSPLKBN"
        Me.btSSPLKBN.Size = New System.Drawing.Size(26, 21)
        Me.btSSPLKBN.TabIndex = 53
        Me.btSSPLKBN.Text = "..."
        Me.btSSPLKBN.UseVisualStyleBackColor = True
        '
        'iihMsKom
        '
        Me.iihMsKom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iihMsKom.Location = New System.Drawing.Point(546, 242)
        Me.iihMsKom.Mask = "00-0000"
        Me.iihMsKom.Name = "iihMsKom"
        Me.iihMsKom.Size = New System.Drawing.Size(64, 21)
        Me.iihMsKom.TabIndex = 15
        Me.iihMsKom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'iih31b
        '
        Me.iih31b.AutoSize = True
        Me.iih31b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih31b.Location = New System.Drawing.Point(457, 245)
        Me.iih31b.Name = "iih31b"
        Me.iih31b.Size = New System.Drawing.Size(91, 17)
        Me.iih31b.TabIndex = 14
        Me.iih31b.Text = "ke Masa Pajak"
        Me.iih31b.UseVisualStyleBackColor = True
        '
        'iih22
        '
        Me.iih22.AutoSize = True
        Me.iih22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih22.Location = New System.Drawing.Point(458, 225)
        Me.iih22.Name = "iih22"
        Me.iih22.Size = New System.Drawing.Size(179, 17)
        Me.iih22.TabIndex = 12
        Me.iih22.Text = "Selain PKP Pasal 9 ayat (4b) PPN"
        Me.iih22.UseVisualStyleBackColor = True
        '
        'iih12b
        '
        Me.iih12b.AutoSize = True
        Me.iih12b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih12b.Location = New System.Drawing.Point(458, 205)
        Me.iih12b.Name = "iih12b"
        Me.iih12b.Size = New System.Drawing.Size(223, 17)
        Me.iih12b.TabIndex = 10
        Me.iih12b.Text = "Butir II.F (Diisi dalam hal SPT Pembetulan)"
        Me.iih12b.UseVisualStyleBackColor = True
        '
        'iih94c
        '
        Me.iih94c.AutoSize = True
        Me.iih94c.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih94c.Location = New System.Drawing.Point(185, 345)
        Me.iih94c.Name = "iih94c"
        Me.iih94c.Size = New System.Drawing.Size(346, 17)
        Me.iih94c.TabIndex = 23
        Me.iih94c.Text = "Pasal 9 ayat (4c) PPN dilakukan dengan Pengembalian Pendahuluan"
        Me.iih94c.UseVisualStyleBackColor = True
        '
        'iih17d2
        '
        Me.iih17d2.AutoSize = True
        Me.iih17d2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17d2.Location = New System.Drawing.Point(516, 325)
        Me.iih17d2.Name = "iih17d2"
        Me.iih17d2.Size = New System.Drawing.Size(154, 17)
        Me.iih17d2.TabIndex = 22
        Me.iih17d2.Text = "Pengembalian Pendahuluan"
        Me.iih17d2.UseVisualStyleBackColor = True
        '
        'iih17d1
        '
        Me.iih17d1.AutoSize = True
        Me.iih17d1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17d1.Location = New System.Drawing.Point(380, 325)
        Me.iih17d1.Name = "iih17d1"
        Me.iih17d1.Size = New System.Drawing.Size(94, 17)
        Me.iih17d1.TabIndex = 21
        Me.iih17d1.Text = "Prosedur Biasa"
        Me.iih17d1.UseVisualStyleBackColor = True
        '
        'iih17d
        '
        Me.iih17d.AutoSize = True
        Me.iih17d.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17d.Location = New System.Drawing.Point(185, 325)
        Me.iih17d.Name = "iih17d"
        Me.iih17d.Size = New System.Drawing.Size(92, 17)
        Me.iih17d.TabIndex = 20
        Me.iih17d.Text = "Pasal 17D KUP"
        Me.iih17d.UseVisualStyleBackColor = True
        '
        'iih17c2
        '
        Me.iih17c2.AutoSize = True
        Me.iih17c2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17c2.Location = New System.Drawing.Point(516, 305)
        Me.iih17c2.Name = "iih17c2"
        Me.iih17c2.Size = New System.Drawing.Size(154, 17)
        Me.iih17c2.TabIndex = 19
        Me.iih17c2.Text = "Pengembalian Pendahuluan"
        Me.iih17c2.UseVisualStyleBackColor = True
        '
        'iih17c1
        '
        Me.iih17c1.AutoSize = True
        Me.iih17c1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17c1.Location = New System.Drawing.Point(380, 305)
        Me.iih17c1.Name = "iih17c1"
        Me.iih17c1.Size = New System.Drawing.Size(94, 17)
        Me.iih17c1.TabIndex = 18
        Me.iih17c1.Text = "Prosedur Biasa"
        Me.iih17c1.UseVisualStyleBackColor = True
        '
        'iih17c
        '
        Me.iih17c.AutoSize = True
        Me.iih17c.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih17c.Location = New System.Drawing.Point(185, 305)
        Me.iih17c.Name = "iih17c"
        Me.iih17c.Size = New System.Drawing.Size(92, 17)
        Me.iih17c.TabIndex = 17
        Me.iih17c.Text = "Pasal 17C KUP"
        Me.iih17c.UseVisualStyleBackColor = True
        '
        'iih32
        '
        Me.iih32.AutoSize = True
        Me.iih32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih32.Location = New System.Drawing.Point(151, 265)
        Me.iih32.Name = "iih32"
        Me.iih32.Size = New System.Drawing.Size(136, 17)
        Me.iih32.TabIndex = 16
        Me.iih32.Text = "Dikembalikan (Restitusi)"
        Me.iih32.UseVisualStyleBackColor = True
        '
        'iih31a
        '
        Me.iih31a.AutoSize = True
        Me.iih31a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih31a.Location = New System.Drawing.Point(151, 245)
        Me.iih31a.Name = "iih31a"
        Me.iih31a.Size = New System.Drawing.Size(229, 17)
        Me.iih31a.TabIndex = 13
        Me.iih31a.Text = "Dikompensasikan ke Masa Pajak berikutnya"
        Me.iih31a.UseVisualStyleBackColor = True
        '
        'iih21
        '
        Me.iih21.AutoSize = True
        Me.iih21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih21.Location = New System.Drawing.Point(152, 225)
        Me.iih21.Name = "iih21"
        Me.iih21.Size = New System.Drawing.Size(148, 17)
        Me.iih21.TabIndex = 11
        Me.iih21.Text = "PKP Pasal 9 ayat (4b) PPN"
        Me.iih21.UseVisualStyleBackColor = True
        '
        'iih12a
        '
        Me.iih12a.AutoSize = True
        Me.iih12a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih12a.Location = New System.Drawing.Point(338, 205)
        Me.iih12a.Name = "iih12a"
        Me.iih12a.Size = New System.Drawing.Size(67, 17)
        Me.iih12a.TabIndex = 9
        Me.iih12a.Text = "Butir II.D"
        Me.iih12a.UseVisualStyleBackColor = True
        '
        'iih11
        '
        Me.iih11.AutoSize = True
        Me.iih11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iih11.Location = New System.Drawing.Point(53, 205)
        Me.iih11.Name = "iih11"
        Me.iih11.Size = New System.Drawing.Size(256, 17)
        Me.iih11.TabIndex = 8
        Me.iih11.Text = "Butir II.D (Diisi dalam hal SPT bukan Pembetulan)"
        Me.iih11.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 12)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(302, 13)
        Me.Label53.TabIndex = 52
        Me.Label53.Text = "II. PENGHITUNGAN PPN KURANG BAYAR/LEBIH BAYAR"
        '
        'iigtgl
        '
        Me.iigtgl.BackColor = System.Drawing.Color.LightYellow
        Me.iigtgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iigtgl.Location = New System.Drawing.Point(307, 165)
        Me.iigtgl.Name = "iigtgl"
        Me.iigtgl.ReadOnly = True
        Me.iigtgl.Size = New System.Drawing.Size(95, 21)
        Me.iigtgl.TabIndex = 6
        Me.iigtgl.Text = "dd-MM-yyyy"
        Me.iigtgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'iigntpn
        '
        Me.iigntpn.BackColor = System.Drawing.Color.LightYellow
        Me.iigntpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iigntpn.Location = New System.Drawing.Point(498, 165)
        Me.iigntpn.Name = "iigntpn"
        Me.iigntpn.ReadOnly = True
        Me.iigntpn.Size = New System.Drawing.Size(180, 21)
        Me.iigntpn.TabIndex = 7
        '
        'tx_iif
        '
        Me.tx_iif.BackColor = System.Drawing.SystemColors.Window
        Me.tx_iif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tx_iif.Location = New System.Drawing.Point(547, 145)
        Me.tx_iif.Name = "tx_iif"
        Me.tx_iif.Size = New System.Drawing.Size(131, 21)
        Me.tx_iif.TabIndex = 5
        Me.tx_iif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iic
        '
        Me.iic.BackColor = System.Drawing.Color.LightYellow
        Me.iic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iic.Location = New System.Drawing.Point(547, 65)
        Me.iic.Name = "iic"
        Me.iic.ReadOnly = True
        Me.iic.Size = New System.Drawing.Size(131, 21)
        Me.iic.TabIndex = 2
        Me.iic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iie
        '
        Me.iie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iie.Location = New System.Drawing.Point(547, 125)
        Me.iie.Name = "iie"
        Me.iie.Size = New System.Drawing.Size(131, 21)
        Me.iie.TabIndex = 4
        Me.iie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iib
        '
        Me.iib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iib.Location = New System.Drawing.Point(547, 45)
        Me.iib.Name = "iib"
        Me.iib.Size = New System.Drawing.Size(131, 21)
        Me.iib.TabIndex = 1
        Me.iib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(460, 167)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(43, 13)
        Me.Label64.TabIndex = 46
        Me.Label64.Text = "NTPN : "
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(614, 245)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(59, 13)
        Me.Label118.TabIndex = 46
        Me.Label118.Text = "(mm-yyyy)"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(403, 247)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 13)
        Me.Label78.TabIndex = 46
        Me.Label78.Text = "atau"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(404, 227)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(29, 13)
        Me.Label73.TabIndex = 46
        Me.Label73.Text = "atau"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(404, 207)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(29, 13)
        Me.Label69.TabIndex = 46
        Me.Label69.Text = "atau"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(436, 227)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(23, 13)
        Me.Label74.TabIndex = 46
        Me.Label74.Text = "2.2"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(129, 267)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(23, 13)
        Me.Label77.TabIndex = 46
        Me.Label77.Text = "3.2"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(129, 247)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(23, 13)
        Me.Label76.TabIndex = 46
        Me.Label76.Text = "3.1"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(130, 227)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(23, 13)
        Me.Label72.TabIndex = 46
        Me.Label72.Text = "2.1"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(316, 207)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(23, 13)
        Me.Label68.TabIndex = 46
        Me.Label68.Text = "1.2"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(479, 307)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(29, 13)
        Me.Label85.TabIndex = 46
        Me.Label85.Text = "atau"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(149, 347)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(29, 13)
        Me.Label81.TabIndex = 46
        Me.Label81.Text = "atau"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(479, 327)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(29, 13)
        Me.Label84.TabIndex = 46
        Me.Label84.Text = "atau"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(284, 307)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(97, 13)
        Me.Label83.TabIndex = 46
        Me.Label83.Text = "dilakukan dengan :"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(284, 327)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(97, 13)
        Me.Label82.TabIndex = 46
        Me.Label82.Text = "dilakukan dengan :"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(149, 327)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 13)
        Me.Label80.TabIndex = 46
        Me.Label80.Text = "atau"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(149, 287)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(143, 13)
        Me.Label79.TabIndex = 46
        Me.Label79.Text = "Khusus Restitusi untuk PKP :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(46, 247)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(71, 13)
        Me.Label75.TabIndex = 46
        Me.Label75.Text = "diminta untuk"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(47, 227)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 13)
        Me.Label71.TabIndex = 46
        Me.Label71.Text = "Oleh"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(32, 207)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(23, 13)
        Me.Label67.TabIndex = 46
        Me.Label67.Text = "1.1"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(17, 187)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(138, 13)
        Me.Label66.TabIndex = 46
        Me.Label66.Text = "H. PPN lebih dibayar pada :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(17, 167)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(211, 13)
        Me.Label65.TabIndex = 46
        Me.Label65.Text = "G. PPN yang kurang bayar dilunasi tanggal"
        '
        'lbLKBNPrev
        '
        Me.lbLKBNPrev.AutoSize = True
        Me.lbLKBNPrev.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLKBNPrev.ForeColor = System.Drawing.Color.DimGray
        Me.lbLKBNPrev.Location = New System.Drawing.Point(448, 127)
        Me.lbLKBNPrev.Name = "lbLKBNPrev"
        Me.lbLKBNPrev.Size = New System.Drawing.Size(13, 13)
        Me.lbLKBNPrev.TabIndex = 46
        Me.lbLKBNPrev.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(35, 127)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(417, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Nilai PPN yang kurang atau (lebih) bayar pada SPT yang dibetulkan sebelumnya : Rp" & _
            ". "
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(17, 147)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(344, 13)
        Me.Label63.TabIndex = 46
        Me.Label63.Text = "F. PPN yang kurang atau (lebih) bayar karena pembetulan (II.D - II.E)"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(17, 67)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(224, 13)
        Me.Label56.TabIndex = 46
        Me.Label56.Text = "C. Pajak Masukan yang dapat diperhitungkan"
        '
        'iid
        '
        Me.iid.BackColor = System.Drawing.Color.LightYellow
        Me.iid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iid.Location = New System.Drawing.Point(547, 85)
        Me.iid.Name = "iid"
        Me.iid.ReadOnly = True
        Me.iid.Size = New System.Drawing.Size(131, 21)
        Me.iid.TabIndex = 3
        Me.iid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iia
        '
        Me.iia.BackColor = System.Drawing.Color.LightYellow
        Me.iia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iia.Location = New System.Drawing.Point(547, 25)
        Me.iia.Name = "iia"
        Me.iia.ReadOnly = True
        Me.iia.Size = New System.Drawing.Size(131, 21)
        Me.iia.TabIndex = 0
        Me.iia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(17, 107)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(318, 13)
        Me.Label61.TabIndex = 46
        Me.Label61.Text = "E. PPN yang kurang atau (lebih) bayar pada SPT yang dibetulkan"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(17, 47)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(254, 13)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "B. PPN disetor dimuka dalam masa pajak yang sama"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(526, 147)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(24, 13)
        Me.Label60.TabIndex = 35
        Me.Label60.Text = "Rp."
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(526, 67)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 13)
        Me.Label52.TabIndex = 35
        Me.Label52.Text = "Rp."
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(17, 87)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(279, 13)
        Me.Label59.TabIndex = 47
        Me.Label59.Text = "D. PPN yang kurang atau (lebih) bayar (II.A - II.B - II.C)"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(526, 127)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(24, 13)
        Me.Label58.TabIndex = 35
        Me.Label58.Text = "Rp."
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(17, 27)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(349, 13)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "A. Pajak Keluaran yang harus dipungut sendiri (Jumlah PPN pada I.A.2)"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(526, 87)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(24, 13)
        Me.Label57.TabIndex = 35
        Me.Label57.Text = "Rp."
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(526, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 35
        Me.Label51.Text = "Rp."
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(526, 27)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(24, 13)
        Me.Label62.TabIndex = 35
        Me.Label62.Text = "Rp."
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btSSPPPnBM)
        Me.TabPage3.Controls.Add(Me.btSSPGagal)
        Me.TabPage3.Controls.Add(Me.btSSPKMS)
        Me.TabPage3.Controls.Add(Me.vftgl)
        Me.TabPage3.Controls.Add(Me.ivbtgl)
        Me.TabPage3.Controls.Add(Me.vfntpn)
        Me.TabPage3.Controls.Add(Me.iiictgl)
        Me.TabPage3.Controls.Add(Me.ivbntpn)
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.TabPage3.Controls.Add(Me.iiicntpn)
        Me.TabPage3.Controls.Add(Me.Label99)
        Me.TabPage3.Controls.Add(Me.Label92)
        Me.TabPage3.Controls.Add(Me.iiib)
        Me.TabPage3.Controls.Add(Me.iva)
        Me.TabPage3.Controls.Add(Me.ve)
        Me.TabPage3.Controls.Add(Me.vd)
        Me.TabPage3.Controls.Add(Me.vc)
        Me.TabPage3.Controls.Add(Me.vb)
        Me.TabPage3.Controls.Add(Me.va)
        Me.TabPage3.Controls.Add(Me.Label108)
        Me.TabPage3.Controls.Add(Me.iiia)
        Me.TabPage3.Controls.Add(Me.Label106)
        Me.TabPage3.Controls.Add(Me.Label91)
        Me.TabPage3.Controls.Add(Me.Label104)
        Me.TabPage3.Controls.Add(Me.Label97)
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.TabPage3.Controls.Add(Me.Label100)
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.TabPage3.Controls.Add(Me.Label109)
        Me.TabPage3.Controls.Add(Me.Label96)
        Me.TabPage3.Controls.Add(Me.Label95)
        Me.TabPage3.Controls.Add(Me.Label98)
        Me.TabPage3.Controls.Add(Me.Label107)
        Me.TabPage3.Controls.Add(Me.Label86)
        Me.TabPage3.Controls.Add(Me.Label105)
        Me.TabPage3.Controls.Add(Me.Label89)
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.TabPage3.Controls.Add(Me.Label93)
        Me.TabPage3.Controls.Add(Me.Label101)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.Label88)
        Me.TabPage3.Controls.Add(Me.Label87)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(682, 381)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "               BAGIAN III - IV - V               "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btSSPPPnBM
        '
        Me.btSSPPPnBM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPPPnBM.Location = New System.Drawing.Point(363, 265)
        Me.btSSPPPnBM.Name = "btSSPPPnBM"
        Me.btSSPPPnBM.Size = New System.Drawing.Size(26, 21)
        Me.btSSPPPnBM.TabIndex = 62
        Me.btSSPPPnBM.Text = "..."
        Me.btSSPPPnBM.UseVisualStyleBackColor = True
        '
        'btSSPGagal
        '
        Me.btSSPGagal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPGagal.Location = New System.Drawing.Point(363, 125)
        Me.btSSPGagal.Name = "btSSPGagal"
        Me.btSSPGagal.Size = New System.Drawing.Size(26, 21)
        Me.btSSPGagal.TabIndex = 61
        Me.btSSPGagal.Text = "..."
        Me.btSSPGagal.UseVisualStyleBackColor = True
        '
        'btSSPKMS
        '
        Me.btSSPKMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSSPKMS.Location = New System.Drawing.Point(363, 65)
        Me.btSSPKMS.Name = "btSSPKMS"
        Me.btSSPKMS.Size = New System.Drawing.Size(26, 21)
        Me.btSSPKMS.TabIndex = 60
        Me.btSSPKMS.Text = "..."
        Me.btSSPKMS.UseVisualStyleBackColor = True
        '
        'vftgl
        '
        Me.vftgl.BackColor = System.Drawing.Color.LightYellow
        Me.vftgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vftgl.Location = New System.Drawing.Point(262, 265)
        Me.vftgl.Name = "vftgl"
        Me.vftgl.ReadOnly = True
        Me.vftgl.Size = New System.Drawing.Size(95, 21)
        Me.vftgl.TabIndex = 12
        Me.vftgl.Text = "dd-MM-yyyy"
        Me.vftgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ivbtgl
        '
        Me.ivbtgl.BackColor = System.Drawing.Color.LightYellow
        Me.ivbtgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ivbtgl.Location = New System.Drawing.Point(262, 125)
        Me.ivbtgl.Name = "ivbtgl"
        Me.ivbtgl.ReadOnly = True
        Me.ivbtgl.Size = New System.Drawing.Size(95, 21)
        Me.ivbtgl.TabIndex = 5
        Me.ivbtgl.Text = "dd-MM-yyyy"
        Me.ivbtgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'vfntpn
        '
        Me.vfntpn.BackColor = System.Drawing.Color.LightYellow
        Me.vfntpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vfntpn.Location = New System.Drawing.Point(498, 265)
        Me.vfntpn.Name = "vfntpn"
        Me.vfntpn.ReadOnly = True
        Me.vfntpn.Size = New System.Drawing.Size(180, 21)
        Me.vfntpn.TabIndex = 13
        Me.vfntpn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iiictgl
        '
        Me.iiictgl.BackColor = System.Drawing.Color.LightYellow
        Me.iiictgl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iiictgl.Location = New System.Drawing.Point(262, 65)
        Me.iiictgl.Name = "iiictgl"
        Me.iiictgl.ReadOnly = True
        Me.iiictgl.Size = New System.Drawing.Size(95, 21)
        Me.iiictgl.TabIndex = 2
        Me.iiictgl.Text = "dd-MM-yyyy"
        Me.iiictgl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ivbntpn
        '
        Me.ivbntpn.BackColor = System.Drawing.Color.LightYellow
        Me.ivbntpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ivbntpn.Location = New System.Drawing.Point(499, 125)
        Me.ivbntpn.Name = "ivbntpn"
        Me.ivbntpn.ReadOnly = True
        Me.ivbntpn.Size = New System.Drawing.Size(180, 21)
        Me.ivbntpn.TabIndex = 6
        Me.ivbntpn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(460, 267)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(43, 13)
        Me.Label110.TabIndex = 59
        Me.Label110.Text = "NTPN : "
        '
        'iiicntpn
        '
        Me.iiicntpn.BackColor = System.Drawing.Color.LightYellow
        Me.iiicntpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iiicntpn.Location = New System.Drawing.Point(498, 65)
        Me.iiicntpn.Name = "iiicntpn"
        Me.iiicntpn.ReadOnly = True
        Me.iiicntpn.Size = New System.Drawing.Size(180, 21)
        Me.iiicntpn.TabIndex = 3
        Me.iiicntpn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(461, 127)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(43, 13)
        Me.Label99.TabIndex = 59
        Me.Label99.Text = "NTPN : "
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(460, 67)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(43, 13)
        Me.Label92.TabIndex = 59
        Me.Label92.Text = "NTPN : "
        '
        'iiib
        '
        Me.iiib.BackColor = System.Drawing.Color.LightYellow
        Me.iiib.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iiib.Location = New System.Drawing.Point(226, 45)
        Me.iiib.Name = "iiib"
        Me.iiib.ReadOnly = True
        Me.iiib.Size = New System.Drawing.Size(131, 21)
        Me.iiib.TabIndex = 1
        Me.iiib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iva
        '
        Me.iva.BackColor = System.Drawing.Color.LightYellow
        Me.iva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iva.Location = New System.Drawing.Point(226, 105)
        Me.iva.Name = "iva"
        Me.iva.ReadOnly = True
        Me.iva.Size = New System.Drawing.Size(131, 21)
        Me.iva.TabIndex = 4
        Me.iva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        've
        '
        Me.ve.BackColor = System.Drawing.Color.LightYellow
        Me.ve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ve.Location = New System.Drawing.Point(547, 245)
        Me.ve.Name = "ve"
        Me.ve.ReadOnly = True
        Me.ve.Size = New System.Drawing.Size(131, 21)
        Me.ve.TabIndex = 11
        Me.ve.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'vd
        '
        Me.vd.BackColor = System.Drawing.SystemColors.Window
        Me.vd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vd.Location = New System.Drawing.Point(547, 225)
        Me.vd.Name = "vd"
        Me.vd.Size = New System.Drawing.Size(131, 21)
        Me.vd.TabIndex = 10
        Me.vd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'vc
        '
        Me.vc.BackColor = System.Drawing.Color.LightYellow
        Me.vc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vc.Location = New System.Drawing.Point(547, 205)
        Me.vc.Name = "vc"
        Me.vc.ReadOnly = True
        Me.vc.Size = New System.Drawing.Size(131, 21)
        Me.vc.TabIndex = 9
        Me.vc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'vb
        '
        Me.vb.BackColor = System.Drawing.SystemColors.Window
        Me.vb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vb.Location = New System.Drawing.Point(547, 185)
        Me.vb.Name = "vb"
        Me.vb.Size = New System.Drawing.Size(131, 21)
        Me.vb.TabIndex = 8
        Me.vb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'va
        '
        Me.va.BackColor = System.Drawing.Color.LightYellow
        Me.va.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.va.Location = New System.Drawing.Point(547, 165)
        Me.va.Name = "va"
        Me.va.ReadOnly = True
        Me.va.Size = New System.Drawing.Size(131, 21)
        Me.va.TabIndex = 7
        Me.va.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(526, 247)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(24, 13)
        Me.Label108.TabIndex = 56
        Me.Label108.Text = "Rp."
        '
        'iiia
        '
        Me.iiia.BackColor = System.Drawing.Color.LightYellow
        Me.iiia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iiia.Location = New System.Drawing.Point(226, 25)
        Me.iiia.Name = "iiia"
        Me.iiia.ReadOnly = True
        Me.iiia.Size = New System.Drawing.Size(131, 21)
        Me.iiia.TabIndex = 0
        Me.iiia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(526, 227)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(24, 13)
        Me.Label106.TabIndex = 56
        Me.Label106.Text = "Rp."
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(205, 47)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(24, 13)
        Me.Label91.TabIndex = 56
        Me.Label91.Text = "Rp."
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(526, 207)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(24, 13)
        Me.Label104.TabIndex = 56
        Me.Label104.Text = "Rp."
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(205, 107)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(24, 13)
        Me.Label97.TabIndex = 56
        Me.Label97.Text = "Rp."
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(526, 187)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(24, 13)
        Me.Label102.TabIndex = 56
        Me.Label102.Text = "Rp."
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(526, 167)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(24, 13)
        Me.Label100.TabIndex = 56
        Me.Label100.Text = "Rp."
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(205, 27)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(24, 13)
        Me.Label90.TabIndex = 56
        Me.Label90.Text = "Rp."
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(17, 267)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(204, 13)
        Me.Label109.TabIndex = 53
        Me.Label109.Text = "F. PPnBM kurang dibayar dilunasi tanggal"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(6, 92)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(428, 13)
        Me.Label96.TabIndex = 54
        Me.Label96.Text = "IV. PEMBAYARAN KEMBALI PAJAK MASUKAN BAGI PKP GAGAL BERPRODUKSI"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(17, 127)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(97, 13)
        Me.Label95.TabIndex = 53
        Me.Label95.Text = "B. Dilunasi Tanggal"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(6, 152)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(250, 13)
        Me.Label98.TabIndex = 54
        Me.Label98.Text = "V. PAJAK PENJUALAN ATAS BARANG MEWAH"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(17, 247)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(354, 13)
        Me.Label107.TabIndex = 53
        Me.Label107.Text = "E. PPnBM yang kurang atau (lebih) bayar karena pembetulan (V.C - V.D)"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(6, 12)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(326, 13)
        Me.Label86.TabIndex = 54
        Me.Label86.Text = "III. PPN TERUTANG ATAS KEGIATAN MEMBANGUN SENDIRI"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(17, 227)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(326, 13)
        Me.Label105.TabIndex = 53
        Me.Label105.Text = "D. PPnBM yan kurang atau (lebih) bayar pada SPT yang dibetulkan"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(17, 67)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(98, 13)
        Me.Label89.TabIndex = 53
        Me.Label89.Text = "C. Dilunasi Tanggal"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(17, 207)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(259, 13)
        Me.Label103.TabIndex = 53
        Me.Label103.Text = "C. PPnBM yang kurang atau (lebih) bayar (V.A - V.B)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(17, 107)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(172, 13)
        Me.Label93.TabIndex = 53
        Me.Label93.Text = "A. PPN yang wajib dibayar kembali"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(17, 187)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(267, 13)
        Me.Label101.TabIndex = 53
        Me.Label101.Text = "B. PPnBM disetor dimuka dalam Masa Pajak yang sama"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(17, 167)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(189, 13)
        Me.Label94.TabIndex = 53
        Me.Label94.Text = "A. PPnBM yang harus dipungut sendiri"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(17, 47)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(86, 13)
        Me.Label88.TabIndex = 53
        Me.Label88.Text = "B. PPN Terutang"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(17, 27)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(171, 13)
        Me.Label87.TabIndex = 53
        Me.Label87.Text = "A. Jumlah Dasar Pengenaan Pajak"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.tglSPT)
        Me.TabPage4.Controls.Add(Me.kota)
        Me.TabPage4.Controls.Add(Me.kuasa)
        Me.TabPage4.Controls.Add(Me.Label117)
        Me.TabPage4.Controls.Add(Me.pkp)
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Controls.Add(Me.dgLamp)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(682, 381)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "                 BAGIAN VI                 "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'tglSPT
        '
        Me.tglSPT.Location = New System.Drawing.Point(542, 212)
        Me.tglSPT.Name = "tglSPT"
        Me.tglSPT.Size = New System.Drawing.Size(125, 21)
        Me.tglSPT.TabIndex = 2
        '
        'kota
        '
        Me.kota.BackColor = System.Drawing.SystemColors.Window
        Me.kota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.kota.Location = New System.Drawing.Point(399, 212)
        Me.kota.MaxLength = 250
        Me.kota.Name = "kota"
        Me.kota.Size = New System.Drawing.Size(131, 21)
        Me.kota.TabIndex = 1
        '
        'kuasa
        '
        Me.kuasa.AutoSize = True
        Me.kuasa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kuasa.Location = New System.Drawing.Point(333, 274)
        Me.kuasa.Name = "kuasa"
        Me.kuasa.Size = New System.Drawing.Size(52, 17)
        Me.kuasa.TabIndex = 4
        Me.kuasa.Text = "Kuasa"
        Me.kuasa.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(531, 220)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(11, 13)
        Me.Label117.TabIndex = 56
        Me.Label117.Text = ","
        '
        'pkp
        '
        Me.pkp.AutoSize = True
        Me.pkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pkp.Location = New System.Drawing.Point(333, 249)
        Me.pkp.Name = "pkp"
        Me.pkp.Size = New System.Drawing.Size(41, 17)
        Me.pkp.TabIndex = 3
        Me.pkp.Text = "PKP"
        Me.pkp.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label116)
        Me.Panel5.Controls.Add(Me.Label115)
        Me.Panel5.Controls.Add(Me.Label114)
        Me.Panel5.Controls.Add(Me.Label113)
        Me.Panel5.Controls.Add(Me.Label112)
        Me.Panel5.Location = New System.Drawing.Point(9, 212)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(317, 79)
        Me.Panel5.TabIndex = 57
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(3, 58)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(310, 13)
        Me.Label116.TabIndex = 56
        Me.Label116.Text = "ADALAH  BENAR,  LENGKAP,  JELAS  DAN  TIDAK  BERSYARAT."
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(3, 45)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(314, 13)
        Me.Label115.TabIndex = 56
        Me.Label115.Text = "BERITAHUKAN   DI  ATAS  BESERTA   LAMPIRAN-LAMPIRANNYA"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(3, 32)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(313, 13)
        Me.Label114.TabIndex = 56
        Me.Label114.Text = "SAYA    MENYATAKAN    BAHWA    APA    YANG    TELAH    SAYA"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(3, 19)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(312, 13)
        Me.Label113.TabIndex = 56
        Me.Label113.Text = "DENGAN MENYADARI SEPENUHNYA AKAN SEGALA AKIBATNYA,"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(3, 5)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(86, 13)
        Me.Label112.TabIndex = 55
        Me.Label112.Text = "PERNYATAAN :"
        '
        'dgLamp
        '
        Me.dgLamp.AllowUserToAddRows = False
        Me.dgLamp.AllowUserToDeleteRows = False
        Me.dgLamp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLamp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLamp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.no, Me.lampiran, Me.jmlLembar, Me.id})
        Me.dgLamp.Location = New System.Drawing.Point(17, 28)
        Me.dgLamp.Name = "dgLamp"
        Me.dgLamp.RowHeadersVisible = False
        Me.dgLamp.Size = New System.Drawing.Size(650, 166)
        Me.dgLamp.TabIndex = 0
        '
        'no
        '
        Me.no.HeaderText = ""
        Me.no.Name = "no"
        Me.no.Width = 50
        '
        'lampiran
        '
        Me.lampiran.HeaderText = "Nama Lampiran"
        Me.lampiran.Name = "lampiran"
        Me.lampiran.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.lampiran.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.lampiran.Width = 450
        '
        'jmlLembar
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.jmlLembar.DefaultCellStyle = DataGridViewCellStyle1
        Me.jmlLembar.HeaderText = "Jumlah Lembar"
        Me.jmlLembar.Name = "jmlLembar"
        Me.jmlLembar.Width = 130
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.Visible = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(6, 12)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(126, 13)
        Me.Label111.TabIndex = 55
        Me.Label111.Text = "VI. KELENGKAPAN SPT"
        '
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRefresh.Image = My.Resources.Resources.Refresh_16x16
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(2, 567)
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
        Me.btHelp.Location = New System.Drawing.Point(617, 567)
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
        Me.Button2.Location = New System.Drawing.Point(541, 567)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Keluar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btSimpan
        '
        Me.btSimpan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btSimpan.Enabled = False
        Me.btSimpan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSimpan.Image = My.Resources.Resources.Save_16x16
        Me.btSimpan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSimpan.Location = New System.Drawing.Point(389, 567)
        Me.btSimpan.Name = "btSimpan"
        Me.btSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btSimpan.TabIndex = 1
        Me.btSimpan.Text = "      Simpan"
        Me.btSimpan.UseVisualStyleBackColor = True
        '
        'btCetak
        '
        Me.btCetak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCetak.Enabled = False
        Me.btCetak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCetak.Image = My.Resources.Resources.Print_24x24
        Me.btCetak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCetak.Location = New System.Drawing.Point(465, 567)
        Me.btCetak.Name = "btCetak"
        Me.btCetak.Size = New System.Drawing.Size(75, 23)
        Me.btCetak.TabIndex = 2
        Me.btCetak.Text = "Cetak"
        Me.btCetak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCetak.UseVisualStyleBackColor = True
        '
        'frmInduk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(694, 595)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.btHelp)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btSimpan)
        Me.Controls.Add(Me.btCetak)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInduk"
        Me.Text = "Formulir 1111 Induk SPT Pajak Pertambahan Nilai"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgLamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

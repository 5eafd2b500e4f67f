<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostingNull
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPostingNull))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTh = New System.Windows.Forms.TextBox()
        Me.txtRev = New System.Windows.Forms.TextBox()
        Me.cbMasa2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbMasa1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btCreate = New System.Windows.Forms.Button()
        Me.btExit = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtTh)
        Me.Panel1.Controls.Add(Me.txtRev)
        Me.Panel1.Controls.Add(Me.cbMasa2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbMasa1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 99)
        Me.Panel1.TabIndex = 0
        '
        'txtTh
        '
        Me.txtTh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTh.Location = New System.Drawing.Point(109, 37)
        Me.txtTh.MaxLength = 4
        Me.txtTh.Name = "txtTh"
        Me.txtTh.Size = New System.Drawing.Size(62, 21)
        Me.txtTh.TabIndex = 2
        Me.txtTh.Text = "0"
        Me.txtTh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRev
        '
        Me.txtRev.BackColor = System.Drawing.Color.LightYellow
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRev.Location = New System.Drawing.Point(109, 62)
        Me.txtRev.MaxLength = 2
        Me.txtRev.Name = "txtRev"
        Me.txtRev.ReadOnly = True
        Me.txtRev.Size = New System.Drawing.Size(28, 21)
        Me.txtRev.TabIndex = 5
        Me.txtRev.Text = "0"
        Me.txtRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbMasa2
        '
        Me.cbMasa2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasa2.FormattingEnabled = True
        Me.cbMasa2.Location = New System.Drawing.Point(196, 12)
        Me.cbMasa2.Name = "cbMasa2"
        Me.cbMasa2.Size = New System.Drawing.Size(55, 21)
        Me.cbMasa2.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Pembetulan Ke"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tahun Pajak"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(167, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "s.d."
        '
        'cbMasa1
        '
        Me.cbMasa1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMasa1.FormattingEnabled = True
        Me.cbMasa1.Location = New System.Drawing.Point(109, 11)
        Me.cbMasa1.Name = "cbMasa1"
        Me.cbMasa1.Size = New System.Drawing.Size(55, 21)
        Me.cbMasa1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Masa Pajak"
        '
        'btCreate
        '
        Me.btCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCreate.Image = My.Resources.Resources.Copy_16x16
        Me.btCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCreate.Location = New System.Drawing.Point(116, 122)
        Me.btCreate.Name = "btCreate"
        Me.btCreate.Size = New System.Drawing.Size(75, 23)
        Me.btCreate.TabIndex = 1
        Me.btCreate.Text = "Buat SPT"
        Me.btCreate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCreate.UseVisualStyleBackColor = True
        '
        'btExit
        '
        Me.btExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btExit.Location = New System.Drawing.Point(197, 122)
        Me.btExit.Name = "btExit"
        Me.btExit.Size = New System.Drawing.Size(75, 23)
        Me.btExit.TabIndex = 2
        Me.btExit.Text = "Keluar"
        Me.btExit.UseVisualStyleBackColor = True
        '
        'frmPostingNull
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btExit
        Me.ClientSize = New System.Drawing.Size(282, 156)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btCreate)
        Me.Controls.Add(Me.btExit)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPostingNull"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buat SPT Non Transaksi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTh As System.Windows.Forms.TextBox
    Friend WithEvents txtRev As System.Windows.Forms.TextBox
    Friend WithEvents cbMasa2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbMasa1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btCreate As System.Windows.Forms.Button
    Friend WithEvents btExit As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTambahUserDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTambahUserDetail))
        Me.Cancel = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.pwdKonf = New System.Windows.Forms.TextBox
        Me.pwdBaru = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.usrName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cAdmin = New System.Windows.Forms.CheckBox
        Me.cUser = New System.Windows.Forms.CheckBox
        Me.cU1 = New System.Windows.Forms.CheckBox
        Me.cU2 = New System.Windows.Forms.CheckBox
        Me.cU3 = New System.Windows.Forms.CheckBox
        Me.cU4 = New System.Windows.Forms.CheckBox
        Me.cU5 = New System.Windows.Forms.CheckBox
        Me.cU6 = New System.Windows.Forms.CheckBox
        Me.cU7 = New System.Windows.Forms.CheckBox
        Me.cU8 = New System.Windows.Forms.CheckBox
        Me.cU9 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel.Location = New System.Drawing.Point(162, 185)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.TabIndex = 19
        Me.Cancel.Text = "&Batal"
        '
        'OK
        '
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Location = New System.Drawing.Point(59, 185)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 18
        Me.OK.Text = "&OK"
        '
        'pwdKonf
        '
        Me.pwdKonf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pwdKonf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwdKonf.Location = New System.Drawing.Point(36, 133)
        Me.pwdKonf.Name = "pwdKonf"
        Me.pwdKonf.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.pwdKonf.Size = New System.Drawing.Size(220, 21)
        Me.pwdKonf.TabIndex = 5
        '
        'pwdBaru
        '
        Me.pwdBaru.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pwdBaru.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pwdBaru.Location = New System.Drawing.Point(36, 89)
        Me.pwdBaru.Name = "pwdBaru"
        Me.pwdBaru.PasswordChar = Global.Microsoft.VisualBasic.ChrW(8226)
        Me.pwdBaru.Size = New System.Drawing.Size(220, 21)
        Me.pwdBaru.TabIndex = 3
        '
        'PasswordLabel
        '
        Me.PasswordLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.Location = New System.Drawing.Point(34, 113)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(220, 23)
        Me.PasswordLabel.TabIndex = 4
        Me.PasswordLabel.Text = "Konfirmasi"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(34, 69)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(220, 23)
        Me.UsernameLabel.TabIndex = 2
        Me.UsernameLabel.Text = "Password"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Username"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'usrName
        '
        Me.usrName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.usrName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrName.Location = New System.Drawing.Point(36, 29)
        Me.usrName.Name = "usrName"
        Me.usrName.Size = New System.Drawing.Size(220, 21)
        Me.usrName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(276, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Pengaturan Role :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cAdmin
        '
        Me.cAdmin.AutoSize = True
        Me.cAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cAdmin.Location = New System.Drawing.Point(279, 33)
        Me.cAdmin.Name = "cAdmin"
        Me.cAdmin.Size = New System.Drawing.Size(87, 17)
        Me.cAdmin.TabIndex = 7
        Me.cAdmin.Text = "Administrator"
        Me.cAdmin.UseVisualStyleBackColor = True
        '
        'cUser
        '
        Me.cUser.AutoSize = True
        Me.cUser.Checked = True
        Me.cUser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cUser.Location = New System.Drawing.Point(279, 57)
        Me.cUser.Name = "cUser"
        Me.cUser.Size = New System.Drawing.Size(45, 17)
        Me.cUser.TabIndex = 8
        Me.cUser.Text = "User"
        Me.cUser.UseVisualStyleBackColor = True
        '
        'cU1
        '
        Me.cU1.AutoSize = True
        Me.cU1.Checked = True
        Me.cU1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU1.Location = New System.Drawing.Point(300, 80)
        Me.cU1.Name = "cU1"
        Me.cU1.Size = New System.Drawing.Size(138, 17)
        Me.cU1.TabIndex = 9
        Me.cU1.Text = "Input Data Faktur Pajak"
        Me.cU1.UseVisualStyleBackColor = True
        '
        'cU2
        '
        Me.cU2.AutoSize = True
        Me.cU2.Checked = True
        Me.cU2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU2.Location = New System.Drawing.Point(300, 103)
        Me.cU2.Name = "cU2"
        Me.cU2.Size = New System.Drawing.Size(58, 17)
        Me.cU2.TabIndex = 10
        Me.cU2.Text = "Posting"
        Me.cU2.UseVisualStyleBackColor = True
        '
        'cU3
        '
        Me.cU3.AutoSize = True
        Me.cU3.Checked = True
        Me.cU3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU3.Location = New System.Drawing.Point(300, 126)
        Me.cU3.Name = "cU3"
        Me.cU3.Size = New System.Drawing.Size(78, 17)
        Me.cU3.TabIndex = 11
        Me.cU3.Text = "Setting SPT"
        Me.cU3.UseVisualStyleBackColor = True
        '
        'cU4
        '
        Me.cU4.AutoSize = True
        Me.cU4.Checked = True
        Me.cU4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU4.Location = New System.Drawing.Point(300, 149)
        Me.cU4.Name = "cU4"
        Me.cU4.Size = New System.Drawing.Size(110, 17)
        Me.cU4.TabIndex = 12
        Me.cU4.Text = "Edit Data SPT/SSP"
        Me.cU4.UseVisualStyleBackColor = True
        '
        'cU5
        '
        Me.cU5.AutoSize = True
        Me.cU5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU5.Location = New System.Drawing.Point(472, 80)
        Me.cU5.Name = "cU5"
        Me.cU5.Size = New System.Drawing.Size(74, 17)
        Me.cU5.TabIndex = 13
        Me.cU5.Text = "Hapus SPT"
        Me.cU5.UseVisualStyleBackColor = True
        '
        'cU6
        '
        Me.cU6.AutoSize = True
        Me.cU6.Checked = True
        Me.cU6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU6.Location = New System.Drawing.Point(472, 103)
        Me.cU6.Name = "cU6"
        Me.cU6.Size = New System.Drawing.Size(72, 17)
        Me.cU6.TabIndex = 14
        Me.cU6.Text = "Cetak SPT"
        Me.cU6.UseVisualStyleBackColor = True
        '
        'cU7
        '
        Me.cU7.AutoSize = True
        Me.cU7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU7.Location = New System.Drawing.Point(472, 126)
        Me.cU7.Name = "cU7"
        Me.cU7.Size = New System.Drawing.Size(67, 17)
        Me.cU7.TabIndex = 15
        Me.cU7.Text = "Buat CSV"
        Me.cU7.UseVisualStyleBackColor = True
        '
        'cU8
        '
        Me.cU8.AutoSize = True
        Me.cU8.Checked = True
        Me.cU8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cU8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU8.Location = New System.Drawing.Point(472, 149)
        Me.cU8.Name = "cU8"
        Me.cU8.Size = New System.Drawing.Size(77, 17)
        Me.cU8.TabIndex = 16
        Me.cU8.Text = "Impor Data"
        Me.cU8.UseVisualStyleBackColor = True
        '
        'cU9
        '
        Me.cU9.AutoSize = True
        Me.cU9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cU9.Location = New System.Drawing.Point(472, 172)
        Me.cU9.Name = "cU9"
        Me.cU9.Size = New System.Drawing.Size(69, 17)
        Me.cU9.TabIndex = 17
        Me.cU9.Text = "Referensi"
        Me.cU9.UseVisualStyleBackColor = True
        '
        'frmTambahUserDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(581, 227)
        Me.Controls.Add(Me.cU9)
        Me.Controls.Add(Me.cU8)
        Me.Controls.Add(Me.cU7)
        Me.Controls.Add(Me.cU6)
        Me.Controls.Add(Me.cU5)
        Me.Controls.Add(Me.cU4)
        Me.Controls.Add(Me.cU3)
        Me.Controls.Add(Me.cU2)
        Me.Controls.Add(Me.cU1)
        Me.Controls.Add(Me.cUser)
        Me.Controls.Add(Me.cAdmin)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.pwdKonf)
        Me.Controls.Add(Me.usrName)
        Me.Controls.Add(Me.pwdBaru)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTambahUserDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tambah User"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents pwdKonf As System.Windows.Forms.TextBox
    Friend WithEvents pwdBaru As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usrName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents cUser As System.Windows.Forms.CheckBox
    Friend WithEvents cU1 As System.Windows.Forms.CheckBox
    Friend WithEvents cU2 As System.Windows.Forms.CheckBox
    Friend WithEvents cU3 As System.Windows.Forms.CheckBox
    Friend WithEvents cU4 As System.Windows.Forms.CheckBox
    Friend WithEvents cU5 As System.Windows.Forms.CheckBox
    Friend WithEvents cU6 As System.Windows.Forms.CheckBox
    Friend WithEvents cU7 As System.Windows.Forms.CheckBox
    Friend WithEvents cU8 As System.Windows.Forms.CheckBox
    Friend WithEvents cU9 As System.Windows.Forms.CheckBox

End Class

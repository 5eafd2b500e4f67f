<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmOpen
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
        Me.btBatal = New System.Windows.Forms.Button
        Me.btKonfirmBuka = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'btBatal
        '
        Me.btBatal.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btBatal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBatal.Location = New System.Drawing.Point(205, 91)
        Me.btBatal.Name = "btBatal"
        Me.btBatal.Size = New System.Drawing.Size(75, 23)
        Me.btBatal.TabIndex = 3
        Me.btBatal.Text = "&Batal"
        Me.btBatal.UseVisualStyleBackColor = True
        '
        'btKonfirmBuka
        '
        Me.btKonfirmBuka.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btKonfirmBuka.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btKonfirmBuka.Location = New System.Drawing.Point(124, 91)
        Me.btKonfirmBuka.Name = "btKonfirmBuka"
        Me.btKonfirmBuka.Size = New System.Drawing.Size(75, 23)
        Me.btKonfirmBuka.TabIndex = 2
        Me.btKonfirmBuka.Text = "B&uka"
        Me.btKonfirmBuka.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "BUKA SPT : "
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(21, 53)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(177, 17)
        Me.rb2.TabIndex = 1
        Me.rb2.Text = "BUAT SPT PEMBETULAN (N + 1)"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Checked = True
        Me.rb1.Location = New System.Drawing.Point(21, 30)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(145, 17)
        Me.rb1.TabIndex = 0
        Me.rb1.TabStop = True
        Me.rb1.Text = "UNTUK DILIHAT / DIEDIT"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'frmConfirmOpen
        '
        Me.AcceptButton = Me.btKonfirmBuka
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btBatal
        Me.ClientSize = New System.Drawing.Size(292, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.btBatal)
        Me.Controls.Add(Me.btKonfirmBuka)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.rb1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfirmOpen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfirmasi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btBatal As System.Windows.Forms.Button
    Friend WithEvents btKonfirmBuka As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
End Class

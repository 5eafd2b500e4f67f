<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKdKPP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKdKPP))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtKdKPP = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btCreate = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtKdKPP)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(151, 45)
        Me.Panel1.TabIndex = 0
        '
        'txtKdKPP
        '
        Me.txtKdKPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdKPP.Location = New System.Drawing.Point(70, 11)
        Me.txtKdKPP.Mask = "000,000"
        Me.txtKdKPP.Name = "txtKdKPP"
        Me.txtKdKPP.Size = New System.Drawing.Size(76, 21)
        Me.txtKdKPP.TabIndex = 1
        Me.txtKdKPP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Kode KPP"
        '
        'btCreate
        '
        Me.btCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCreate.Image = Global.eSPT._1111.My.Resources.Resources.Edit_16x16
        Me.btCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCreate.Location = New System.Drawing.Point(88, 64)
        Me.btCreate.Name = "btCreate"
        Me.btCreate.Size = New System.Drawing.Size(75, 23)
        Me.btCreate.TabIndex = 1
        Me.btCreate.Text = "   Ubah"
        Me.btCreate.UseVisualStyleBackColor = True
        '
        'frmKdKPP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(173, 94)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btCreate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKdKPP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ubah Kode KPP"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btCreate As System.Windows.Forms.Button
    Friend WithEvents txtKdKPP As System.Windows.Forms.MaskedTextBox
End Class

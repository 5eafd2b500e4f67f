Partial Class frmInputPk
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtJnsTrans As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbJnsTrans As ComboBox
    Friend WithEvents pnTrans2 As Panel
    Friend WithEvents cbDtlTrans As ComboBox
    Friend WithEvents txtDtlTrans As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cbDokC As ComboBox
    Friend WithEvents cbDok As ComboBox
    Friend WithEvents txtDokC As TextBox
    Friend WithEvents txtDok As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents lbNoTrx As Label
    Friend WithEvents txtNamaWP As TextBox
    Friend WithEvents txtDok1 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lbDok As Label
    Friend WithEvents dtDok As DateTimePicker
    Friend WithEvents Label17 As Label
    Friend WithEvents txtDok3 As TextBox
    Friend WithEvents txtDok2 As TextBox
    Friend WithEvents txtNPWP As MaskedTextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txtPPnBM As TextBox
    Friend WithEvents txtPPN As TextBox
    Friend WithEvents txtDPP As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents btHelp As Button
    Friend WithEvents btKeluar As Button
    Friend WithEvents btnSimpan As Button
    Friend WithEvents pnTrans1 As Panel
    Friend WithEvents dtPEB As DateTimePicker
    Friend WithEvents txtNmWPEks As TextBox
    Friend WithEvents txtNoPEB As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label

End Class

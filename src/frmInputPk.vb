' Windows Forms designer partial for an input form: it declares the form's text boxes, labels,
' combo box, check box and panel, and releases its component container on disposal. It also holds
' plain state fields for identifiers, an edit mode flag, an initialization flag, a success flag
' and three Double amounts. The constructor clears the success flag, then calls
' InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal still runs if disposing the
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not from
            ' finalization, and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents txtDtlTransEks As System.Windows.Forms.TextBox
    Friend WithEvents txtDokEks As System.Windows.Forms.TextBox
    Friend WithEvents txtDokLain As System.Windows.Forms.TextBox
    Friend WithEvents txtTin As System.Windows.Forms.TextBox
    Friend WithEvents chkTin As System.Windows.Forms.CheckBox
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
    Friend WithEvents cbKetEks As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtGantiDok As System.Windows.Forms.TextBox
    Friend WithEvents txtDok0 As System.Windows.Forms.TextBox
    Friend WithEvents dokC3 As System.Windows.Forms.TextBox
    Friend WithEvents dokC0 As System.Windows.Forms.TextBox
    Friend WithEvents dokC2 As System.Windows.Forms.TextBox
    Friend WithEvents dokC1 As System.Windows.Forms.TextBox
    Friend WithEvents dokEks1 As System.Windows.Forms.TextBox
    Friend WithEvents dokEks2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private; the strings start as Nothing, the Booleans as
    ''' False and the Doubles as 0.
    ''' </summary>
    Dim idFK, idPengganti, dokEditAwal, noDokAwal As String
    Dim editMode, hasInit, successInputEdit As Boolean
    Dim dppEdit, ppnEdit, ppnbmEdit As Double

    Sub New()
        ' A Boolean already defaults to False, so this assignment only restates the starting value
        ' before the controls are built.
        successInputEdit = False
        InitializeComponent()

        ' Tambahkan kode konstruktor Anda di bawah panggilan InitializeComponent().
    End Sub
End Class

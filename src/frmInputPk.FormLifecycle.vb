' Runs a modal dialog for entering or editing a record. The ShowDialog overload stores the header
' labels, edit mode and id before showing the form. Load then resets the fields and, in edit mode,
' refills them. On close, the successInputEdit flag becomes the Yes or No result.
Partial Public Class frmInputPk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shadows, so only callers typed as frmInputPk reach it. The values must be stored before
    ''' MyBase.ShowDialog because Load reads them. On an exception it returns DialogResult's
    ''' default, None.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String,
                             ByVal msTh As String, ByVal rev As String, ByVal isEdit As Boolean,
                             Optional ByVal idEdit As String = "-1") As DialogResult
        Try
            lbBln1.Text = ms1
            lbBln2.Text = ms2
            lbThMasa.Text = msTh
            lbRev.Text = rev
            editMode = isEdit
            idFK = idEdit

            Return MyBase.ShowDialog()
        Catch ex As Exception
            onError("Failed to show form.")
            INSERT_LOG_TRACE("Failed to show form.")
        End Try
    End Function

    Private Sub frmInputPk_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Replaces any result set elsewhere, so callers only ever see Yes or No.
        If Me.successInputEdit Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub frmInputPk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hasInit = False
        getJnsTrans()


        emptyForm()
        ' emptyForm runs first so edit values overwrite the defaults.
        If editMode = True Then
            initEditForm()
            txtDPP.Focus()
            txtDPP.SelectAll()
        End If

        hasInit = True
    End Sub

    Private Sub btKeluar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKeluar.Click
        Me.Close()
    End Sub

    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        Me.btnSimpan.Enabled = False
        ' Only "info" and "warn" re-enable the save button; any other kind leaves it disabled.
        Select Case kind
            Case "info" : SHOW_INFO(errMsg) : Me.btnSimpan.Enabled = True
            Case "warn" : SHOW_WARNING(errMsg) : Me.btnSimpan.Enabled = True
            Case Else : SHOW_ERROR(errMsg)
        End Select
    End Sub

    Private Sub emptyForm(Optional ByVal insertLagi As Boolean = False)
        Dim fakturClass As New faktur
        txtDPP.Text = "0"
        txtPPN.Text = "0"
        txtPPnBM.Text = "0"
        txtPPnBM.ReadOnly = Not V_FG_PPNBB
        txtPPnBM.BackColor = IIf(txtPPnBM.ReadOnly, Color.LightYellow, Color.White)

        txtDok3.Text = ""
        txtDokLain.Text = ""
        txtGantiDok.Text = ""

        dokC0.Text = ""
        dokC1.Text = ""
        dokC2.Text = ""
        dokC3.Text = ""
        dokEks2.Text = ""
        txtNoPEB.Text = ""

        ' With insertLagi True, the party fields and dates keep their values for the next entry.
        If insertLagi = False Then
            cbKetEks.SelectedIndex = 0
            txtDok1.Text = "000"
            ' Takes characters 3 and 4 of the year label, the last two digits of a four-digit
            ' year.
            txtDok2.Text = Mid(lbThMasa.Text, 3, 2)
            txtNPWP.Text = ""
            txtNamaWP.Text = ""
            txtNmWPEks.Text = ""
            ' Builds a day-first date on the 1st of the month, with the month padded (3 becomes
            ' "03").
            dtPEB.Text = "01/" & MONTH_TO_INT(lbBln1.Text).ToString.PadLeft(2, "0") & "/" & lbThMasa.Text
            dtDok.Text = "01/" & MONTH_TO_INT(lbBln1.Text).ToString.PadLeft(2, "0") & "/" & lbThMasa.Text
        End If

        If V_AUTO_NUM = True Then
            txtDok1.ReadOnly = True
            txtDok1.BackColor = Color.LightYellow
            txtDok2.ReadOnly = True
            txtDok2.BackColor = Color.LightYellow

            txtDok3.ReadOnly = True
            txtDok3.BackColor = Color.LightYellow
            ' Uses code "6" when chkTin is checked, else "1", and left-pads the number with zeros
            ' to 8 characters.
            txtDok3.Text = fakturClass.getFakturNo(IIf(chkTin.Checked = True, "6", "1")).PadLeft(8, "0")

        End If

        If editMode = False Then
            txtJnsTrans.Focus()
            txtJnsTrans.SelectAll()
        End If


    End Sub

End Class

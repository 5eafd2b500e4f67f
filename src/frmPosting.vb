''' <summary>
''' A dialog for choosing a start and end month, a year and a revision, showing the PK and PM counts
''' that spt.cekFaktur returns for them, and running spt.postingFaktur when the posting button is
''' pressed. The overloaded ShowDialog stores preset inputs and sets shortCut before the form loads,
''' so Load fills the controls from those presets rather than from defaults. Changing a month,
''' leaving the year or revision box, or editing the revision calls getPkPm, which refreshes the
''' counts and decides whether posting is allowed. Only a successful post sets successPosting, which
''' FormClosed turns into DialogResult Yes; any other close gives No.
''' </summary>
Public Class frmPosting

    Private inpMS1 As String
    Private inpMS2 As String
    Private inpTH As String
    Private inpREV As String
    ''' <summary>
    ''' Only the ShowDialog overload sets this. The plain ShowDialog leaves it False, so Load uses
    ''' the current year, revision 0 and the first month.
    ''' </summary>
    Private shortCut As Boolean = False
    Private successPosting As Boolean = False

    ''' <summary>
    ''' ms1 and ms2 are applied as SelectedIndex values, not month numbers, so 0 selects the first
    ''' item, which is INT_TO_MONTH(1). A value that is not numeric throws in Load, where the error
    ''' is caught and reported.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ms1 As String, ByVal ms2 As String, ByVal msTh As String, ByVal rev As String) As DialogResult
        inpMS1 = ms1
        inpMS2 = ms2
        inpTH = msTh
        inpREV = rev
        shortCut = True
        Return MyBase.ShowDialog()
    End Function

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs after every close, including btExit, so the dialog's result is Yes only once a
    ''' post has succeeded.
    ''' </summary>
    Private Sub frmPosting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If successPosting Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub frmPosting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbMasa1.Items.Clear()
            For i As Integer = 1 To 12
                cbMasa1.Items.Add(INT_TO_MONTH(i, "short"))
            Next
            cbMasa2.Items.Clear()
            For i As Integer = 1 To 12
                cbMasa2.Items.Add(INT_TO_MONTH(i, "short"))
            Next
            ' Setting SelectedIndex fires SelectedIndexChanged, and setting txtRev.Text fires
            ' TextChanged. Each of these calls getPkPm, so the counts and the button state are
            ' computed during Load.
            If Not shortCut Then
                txtTh.Text = DateTime.Today.ToString("yyyy")
                txtRev.Text = 0
                cbMasa1.SelectedIndex = 0
                cbMasa2.SelectedIndex = 0
            Else
                txtTh.Text = inpTH
                txtRev.Text = inpREV
                cbMasa1.SelectedIndex = inpMS1
                cbMasa2.SelectedIndex = inpMS2
            End If
        Catch ex As Exception
            onError("Failed (load_form). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (load_form). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' This disables btPosting for every kind, including "info". That is why btPosting_Click
    ''' enables the button again after a successful post.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btPosting.Enabled = False
        Select Case kind
            Case "info"
                SHOW_INFO(errMsg)
            Case "warn"
                SHOW_WARNING(errMsg)
            Case Else
                SHOW_ERROR(errMsg)
        End Select
    End Sub

    ''' <summary>
    ''' The PK and PM counts go into the labels. Posting is then enabled when the year is above 2010
    ''' and the counts are non-zero, or when the revision is above 0 and sptExist finds the previous
    ''' revision. For example, year 2012 with 3 PK passes, while year 2010 with revision 0 fails. An
    ''' empty year makes Double.Parse throw, and the catch then disables the button.
    ''' </summary>
    Private Sub getPkPm(ByVal ms1 As String, ByVal ms2 As String, ByVal th As String, ByVal rev As String)
        Try
            Dim objSpt As New spt
            Dim msg1 As String = ""
            Dim prevId As String = ""
            Dim prevKb As String = ""
            btPosting.Enabled = True

            lbJumPK.Text = objSpt.cekFaktur(msg1, ms1, ms2, th, rev, "PK", "-1", "-1", "-1")
            lbJumPM.Text = objSpt.cekFaktur(msg1, ms1, ms2, th, rev, "PM", "-1", "-1", "-1")

            ' VB's And and Or evaluate both sides, so sptExist is queried even when the first
            ' condition already holds.
            If (Double.Parse(th) > 2010 And lbJumPK.Text + lbJumPM.Text > 0) Or (Double.Parse(txtRev.Text) > 0 And objSpt.sptExist(msg1, ms1, ms2, th, Double.Parse(rev) - 1, prevId, prevKb)) Then
                btPosting.Enabled = True
            Else
                btPosting.Enabled = False
            End If
        Catch ex As Exception
            onError("Failed (get_pkpm). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (get_pkpm). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub cbMasa1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa1.SelectedIndexChanged
        ' The two month boxes mirror each other. Setting cbMasa2 fires its handler, which writes
        ' back the same index, so the loop stops.
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
        If Not cbMasa1.SelectedIndex = -1 Then
            cbMasa2.SelectedIndex = cbMasa1.SelectedIndex
        End If
    End Sub

    Private Sub cbMasa2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMasa2.SelectedIndexChanged
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
        If Not cbMasa2.SelectedIndex = -1 Then
            cbMasa1.SelectedIndex = cbMasa2.SelectedIndex
        End If
    End Sub

    Private Sub txtTh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTh.Leave, txtRev.Leave
        getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
    End Sub

    Private Sub btPosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPosting.Click
        Try
            ' The button stays disabled while posting runs. If the post fails, onError keeps it
            ' disabled until getPkPm re-evaluates.
            btPosting.Enabled = False
            Dim objSpt As New spt
            Dim msg1 As String = ""
            If objSpt.postingFaktur(msg1, MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), _
                                 txtTh.Text, txtRev.Text) Then
                onError(msg1, "info")
                btPosting.Enabled = True
                successPosting = True
            Else
                onError(msg1, "err")
            End If
        Catch ex As Exception
            onError("Failed (posting_click). Message : " & ex.Message, "err")
            INSERT_LOG_TRACE("Failed (posting_click). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub txtTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTh.KeyPress
        NUMBER_ONLY(e, False)
        ' Enter moves on to the revision only once the year has four characters.
        If e.KeyChar = ChrW(13) And txtTh.Text.Length = 4 Then
            txtRev.Focus()
            txtRev.SelectAll()
        End If
    End Sub

    Private Sub txtRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRev.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = ChrW(13) And Not txtRev.Text.Trim = "" Then
            btPosting.Focus()
        End If
    End Sub

    Private Sub cbMasa1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa1.KeyPress
        If e.KeyChar = ChrW(13) And cbMasa1.SelectedIndex <> -1 Then
            cbMasa2.Focus()
            cbMasa2.SelectAll()
        End If
    End Sub

    Private Sub cbMasa2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMasa2.KeyPress
        If e.KeyChar = ChrW(13) And cbMasa2.SelectedIndex <> -1 Then
            txtTh.Focus()
            txtTh.SelectAll()
        End If
    End Sub

    Private Sub txtRev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRev.TextChanged
        ' An empty revision is skipped here. Leaving the box still calls getPkPm.
        If Not txtRev.Text.Trim = "" Then
            getPkPm(MONTH_TO_INT(cbMasa1.Text, "short"), MONTH_TO_INT(cbMasa2.Text, "short"), txtTh.Text, txtRev.Text)
        End If
    End Sub
End Class

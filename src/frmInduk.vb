Imports eSPT._1111.myCrypto
Imports System.Data.OleDb
Imports eSPT._1111.mdlCommon
Imports Microsoft.Office.Interop

Partial Public Class frmInduk
    Inherits System.Windows.Forms.Form

    Friend WithEvents ivbtgl As System.Windows.Forms.TextBox
    Friend WithEvents ivbntpn As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents iva As System.Windows.Forms.TextBox
    Friend WithEvents va As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents vftgl As System.Windows.Forms.TextBox
    Friend WithEvents vfntpn As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents ve As System.Windows.Forms.TextBox
    Friend WithEvents vd As System.Windows.Forms.TextBox
    Friend WithEvents vc As System.Windows.Forms.TextBox
    Friend WithEvents vb As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents dgLamp As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents tglSPT As System.Windows.Forms.DateTimePicker
    Friend WithEvents kota As System.Windows.Forms.TextBox
    Friend WithEvents kuasa As System.Windows.Forms.CheckBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents pkp As System.Windows.Forms.CheckBox
    Friend WithEvents iihMsKom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents no As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lampiran As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents jmlLembar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbLKBNPrev As System.Windows.Forms.Label
    Friend WithEvents btSSPLKBN As System.Windows.Forms.Button
    Friend WithEvents btSSPPPnBM As System.Windows.Forms.Button
    Friend WithEvents btSSPGagal As System.Windows.Forms.Button
    Friend WithEvents btSSPKMS As System.Windows.Forms.Button

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and print are switched off before the message appears. Any kind other than "info" or
    ''' "warn", including a misspelt one, is shown as an error.
    ''' </summary>
    Private Sub onError(ByVal errMsg As String, Optional ByVal kind As String = "err")
        btCetak.Enabled = False
        btSimpan.Enabled = False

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
    ''' Each step stops the load at its first failure, so getData runs only when both the taxpayer
    ''' info and the header have loaded.
    ''' </summary>
    Private Sub frmInduk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim errMsg As String = ""

        If Not getInfo(errMsg) Then
            onError(errMsg)
            Exit Sub
        End If

        If Not getHeader(errMsg, V_ID_SPT_OPEN) Then
            onError(errMsg)
            Exit Sub
        End If

        getData()

        ' Selecting tab 1 and then tab 0 makes SelectedIndexChanged fire for tab 0. Setting the
        ' index to its current value raises no event, so without this step ib would not get focus
        ' on opening.
        TabControl1.SelectedIndex = 1
        TabControl1.SelectedIndex = 0

    End Sub

    Private Sub btRefresh_Click(sender As Object, e As EventArgs) Handles btRefresh.Click
        getData()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 0
                ib.Focus()
                ib.SelectAll()
            Case 1
                iib.Focus()
                iib.SelectAll()
            Case 2
                vb.Focus()
                vb.SelectAll()
            Case 3
                kota.Focus()
                kota.SelectAll()
                ' Save and print are enabled only when this last tab is shown. Once the form is
                ' open, reaching this tab turns them back on even if onError had switched them
                ' off.
                btSimpan.Enabled = True
                btCetak.Enabled = True
        End Select
    End Sub

    Private Function getInfo(ByRef errMsg As String) As Boolean
        Try
            Dim o As New common
            ' Only one slot is allocated here, yet indexes up to 5 are read below. The call has to
            ' supply at least six values, or the read throws and the Catch returns False.
            Dim val(0) As String
            If o.getInfo(errMsg, val) Then
                ' The slots are not in display order: 1 is the address and 2 is the name.
                lbNPWP.Text = FORMAT_NPWP(val(0))
                lbNmPKP.Text = val(2)
                lbAlamat.Text = val(1)
                lbTelp.Text = val(3)
                lbHP.Text = val(5)
                lbKLU.Text = val(4)

                Return True
            Else
                ' On failure the labels show "N/A", and errMsg keeps whatever o.getInfo set.
                lbNPWP.Text = "N/A"
                lbNmPKP.Text = "N/A"
                lbAlamat.Text = "N/A"
                lbTelp.Text = "N/A"
                lbHP.Text = "N/A"
                lbKLU.Text = "N/A"

                Return False
            End If
        Catch ex As Exception
            ' Exceptions are logged and returned as False, so the caller shows them through
            ' onError.
            errMsg = "Failed (get_info). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function

    Private Function getHeader(ByRef errMsg As String, ByVal id As String) As Boolean
        Try
            Dim o As New common
            ' Slots 0, 1, 2 and 5 are read and 3 and 4 are skipped, so at least six values must
            ' come back.
            Dim val(0) As String
            If o.getHeader(errMsg, val, id) Then
                ms1 = val(0)
                ms2 = val(1)
                msTh = val(2)
                rev = val(5)

                lbMasa.Text = ms1 & " s.d " & ms2 & " - " & msTh & "  Thn Buku : " & V_BK1 & " s.d " & V_BK2

                lbRev.Text = rev
                Return True
            Else

                lbMasa.Text = "N/A"
                lbRev.Text = "N/A"
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (get_header). Message : " & ex.Message
            INSERT_LOG_TRACE(errMsg, "")
            Return False
        End Try
    End Function
End Class

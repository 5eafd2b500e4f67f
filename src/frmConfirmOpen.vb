' Asks the user, in a modal dialog, whether to open a given SPT as it stands or to create it at
' the next revision number. ShowDialog stores the caller's values in fields. confirmThis runs from
' the confirm button or from Enter on either radio button. It either sets V_ID_SPT_OPEN to the
' stored id or chains spt and ssp calls that copy data into a new SPT record. On success it
' enables the main form's menus and rewrites its status label, and FormClosed then reports Yes.
Imports System.Windows.Forms
Imports eSPT._1111.mdlCommon

Public Class frmConfirmOpen

    ''' <summary>
    ''' Id of the SPT chosen by the caller; it is opened directly when rb1 is checked, and is
    ''' otherwise the source of every copy.
    ''' </summary>
    Dim temp_id As String

    ''' <summary>
    ''' These values come from ShowDialog and are reused by confirmThis for the existence check and
    ''' the status text.
    ''' </summary>
    Dim ms1 As String
    Dim ms2 As String
    Dim msTh As String

    Dim rev As String
    Dim bk1 As String
    Dim bk2 As String

    ''' <summary>
    ''' ShowDialog sets this to True and only a successful open clears it, so each showing starts
    ''' out failed.
    ''' </summary>
    Private is_failed As Boolean = False

#Region "View"

    ''' <summary>
    ''' The fields are set only here before the dialog opens, so callers need this overload rather
    ''' than the base ShowDialog.
    ''' </summary>
    Overloads Function ShowDialog(ByVal idSPT As String, _
                                  ByVal vms1 As String, _
                                  ByVal vms2 As String, _
                                  ByVal vmsTh As String, _
                                  ByVal vrev As String, _
                                  ByVal vbk1 As String, _
                                  ByVal vbk2 As String) As DialogResult

        temp_id = idSPT
        ms1 = vms1
        ms2 = vms2
        msTh = vmsTh
        rev = vrev
        bk1 = vbk1
        bk2 = vbk2
        is_failed = True

        Return MyBase.ShowDialog()

    End Function

#End Region

#Region "Event"

    ''' <summary>
    ''' Cancel keeps is_failed True, so FormClosed leaves the result unchanged.
    ''' </summary>
    Private Sub btBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBatal.Click

        is_failed = True
        Me.Close()

    End Sub

    Private Sub btKonfirmBuka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btKonfirmBuka.Click

        confirmThis()

    End Sub

    ''' <summary>
    ''' Most paths end in Me.Close; the two Exit Sub paths after a failed check or copy leave the
    ''' dialog open.
    ''' </summary>
    Private Sub confirmThis()

        If rb1.Checked = True Then

            V_ID_SPT_OPEN = temp_id
            is_failed = False
            frmMain.ToolStripStatusLabel2.Text = _
                " | " & "Anda sedang membuka SPT masa " & _
                ms1 & "-" & msTh & " Pbtl: " & rev

            frmMain.LampiranToolStripMenuItem.Enabled = True
            frmMain.IndukToolStripMenuItem.Enabled = True
            frmMain.SuratSetoranPajakToolStripMenuItem.Enabled = True

        Else

            Try

                Dim sspT As New ssp
                Dim sptT As New spt

                Dim msg As String = ""
                Dim kblb As String = ""
                Dim new_id As String = ""
                Dim hasil As Boolean

                ' rev is a string that + converts to a number, so rev "2" checks revision 3; if
                ' that revision already exists, nothing is copied.
                hasil = sptT.sptExist(msg, ms1, ms2, msTh, _
                                    rev + 1, new_id, kblb)

                If hasil = True Then

                    MdlCommon.SHOW_WARNING("SPT Pembetulan sudah pernah ada.")

                Else

                    hasil = sptT.duplicateFaktur(msg, temp_id)

                    If hasil = True Then

                        ' msg from duplicateFaktur is split on commas. Fields 0, 1, 2 and 5 take
                        ' the positions of ms1, ms2, msTh and the revision in the calls below, so
                        ' fewer than six fields throws and lands in the Catch.
                        Dim temp() As String = Split(msg, ",")

                        hasil = sptT.postingFaktur(msg, temp(0), temp(1), temp(2), temp(5) + 1)

                        If hasil = True Then

                            ' Checks again for the new revision after posting; new_id as left
                            ' after this call is the target of the copies and becomes the opened
                            ' id.
                            If sptT.sptExist(msg, temp(0), temp(1), temp(2), temp(5) + 1, new_id, kblb) = False Then

                                MdlCommon.SHOW_ERROR(msg)
                                Exit Sub

                            End If

                            If sptT.copyManualInput(msg, temp_id, new_id, temp(5) + 1) = False Then

                                MdlCommon.SHOW_ERROR(msg)
                                Exit Sub

                            End If

                            ' AndAlso skips updateSSPInduk when duplicateSSP returns False.
                            If sspT.duplicateSSP(msg, temp_id, new_id) = True AndAlso _
                               sspT.updateSSPInduk(msg, new_id) = True Then

                                V_ID_SPT_OPEN = new_id
                                is_failed = False

                                frmMain.LampiranToolStripMenuItem.Enabled = True
                                frmMain.IndukToolStripMenuItem.Enabled = True
                                frmMain.SuratSetoranPajakToolStripMenuItem.Enabled = True

                                ' + binds tighter than &, so rev + 1 is summed before joining: rev
                                ' "0" shows Pbtl: 1.
                                frmMain.ToolStripStatusLabel2.Text = _
                                    " | " & "Anda sedang membuka SPT masa " & _
                                    ms1 & "-" & msTh & " Pbtl: " & rev + 1


                            Else

                                MdlCommon.SHOW_ERROR(msg)

                            End If

                        Else

                            MdlCommon.SHOW_ERROR(msg)

                        End If

                    Else

                        MdlCommon.SHOW_ERROR(msg)

                    End If

                End If

            Catch ex As Exception

                ' Exceptions from any step, including the split, are shown and logged with the
                ' same text, and is_failed stays True.
                MdlCommon.SHOW_ERROR("Failed (button_click). Message : " & ex.Message)
                MdlCommon.INSERT_LOG_TRACE("Failed (button_click). Message : " & ex.Message, "")


            End Try


        End If

        ' Mono closes the dialog for btKonfirmBuka's DialogResult before this Click runs, so the
        ' result of an opened SPT is set here as well.
        If is_failed = False Then Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub

    Private Sub frmConfirmOpen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' is_failed is cleared only when an SPT is opened, so only then is Yes reported to the
        ' caller, and this overrides the OK set by Buka.
        If is_failed = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If

    End Sub

    Private Sub rb1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rb1.KeyPress
        ' Enter on either radio button confirms with whichever choice is checked, just as the
        ' button does.
        If e.KeyChar = Chr(Keys.Enter) Then
            confirmThis()
        End If
    End Sub

    Private Sub rb2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rb2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            confirmThis()
        End If
    End Sub

#End Region


End Class

Imports eSPT._1111.mdlCommon
Imports Microsoft.Win32
Imports System.IO
Imports System.Globalization

Public Class frmMain

    Private idWindow As Integer = 0

    ''' <summary>
    ''' Startup only arms Timer1 and hides the form, so the visible start-up work runs later in
    ''' Timer1_Tick, once the load has finished. Any exception here is both shown to the user and
    ''' written to the trace log.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Timer1.Enabled = True

            StatusStrip1.Items(0).Text = String.Format("Version {0}", My.Application.Info.Version.ToString) & " Update : " & V_TGL_COMPILE & " | " & My.Application.Info.Copyright

            Me.Hide()
        Catch ex As Exception
            MessageBox.Show("Error on Application Load. Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("Error on Application Load. Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Acts as a one-shot start-up step: the timer is disabled on its first tick, so the form is
    ''' shown and validated only once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        Me.Show()
        Me.Focus()

        'VALIDASI SETTING COMPUTER
        If CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern <> "dd/MM/yyyy" Then
            SHOW_WARNING("Format tanggal pada sistem tidak sesuai." & vbCrLf & "Silahkan ubah ke Regional Indonesia atau format dd/MM/yyyy'.")
            Me.Close()
        End If
    End Sub

    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoutToolStripMenuItem.Click
        ' IsMdiContainer is turned off only after a successful logout, which logout allows only
        ' when no MDI child is open.
        If logout() Then
            Me.IsMdiContainer = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when no MDI child is open and F_CLOSE_DB succeeds. On success the menus
    ''' are disabled and V_IS_LOGIN is cleared through enableMenu(False). On either failure a
    ''' message is shown and the menu state is left unchanged.
    ''' </summary>
    Private Function logout() As Boolean
        If Me.MdiChildren.Length > 0 Then
            MessageBox.Show("Masih ada window yang terbuka.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Dim msg As String = ""
        If F_CLOSE_DB(msg) Then
            enableMenu(False)
            Return True
        Else
            MessageBox.Show("Gagal menutup koneksi DB. Message : " & msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        Return False
    End Function

    Private Sub KeluarAplikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeluarAplikasiToolStripMenuItem.Click
        keluarAplikasi()
    End Sub

    ''' <summary>
    ''' Closing the main window by any means goes through the same database-closing exit path as the
    ''' Keluar menu item.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        keluarAplikasi()
    End Sub

    ''' <summary>
    ''' Closes the database before exiting. If closing fails, the user is asked to confirm, with
    ''' Cancel as the default button; OK exits anyway and Cancel returns without calling
    ''' Application.Exit. Exceptions are only shown and not logged.
    ''' </summary>
    Sub keluarAplikasi()
        Dim msg As String = ""
        Try
            If F_CLOSE_DB(msg) Then
                Application.Exit()
            Else
                If MessageBox.Show("Gagal menutup koneksi DB. " & msg & ". Apakah anda ingin tetap keluar ?", "Konfirmasi", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error on Menu Keluar. Message : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub SettingSPTPPN1111ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingSPTPPN1111ToolStripMenuItem.Click
        ' V_ROLE(3) gates the SPT settings dialog. Each permission entry grants access only when
        ' it is exactly "1".
        If V_ROLE(3) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmSettingSPT
        ' frmSettingSPT is opened here with True, and the delete-SPT menu opens the same form with
        ' False.
        frm.ShowDialog(True)
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub ProfilWajibPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfilWajibPajakToolStripMenuItem.Click
        ' Administrator-only items check V_ROLE(0) for the value "00" instead of a "1" flag.
        If V_ROLE(0) <> "00" Then
            SHOW_WARNING("Hanya ADMINISTRATOR yang dapat mengakses menu ini.")
            Return
        End If

        tampilkanFormProfile()
    End Sub

    ''' <summary>
    ''' The profile dialog counts as completed only when it returns DialogResult.Yes. Only then are
    ''' all menus enabled, so cancelling leaves the partial menu state that setMenu set up.
    ''' </summary>
    Private Sub tampilkanFormProfile()
        Dim frm As New frmProfile
        Dim out = frm.ShowDialog()
        frm.Dispose()
        frm = Nothing

        If out = Windows.Forms.DialogResult.Yes Then
            enableMenu(True)
        End If
    End Sub

    Private Sub KoneksiDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KoneksiDatabaseToolStripMenuItem.Click
        bukaPilihanKoneksi()
    End Sub

    ''' <summary>
    ''' With an active session, switching databases requires the user to accept a logout, and that
    ''' logout must succeed before frmDbChoose opens. Without a session, the dialog opens directly.
    ''' In both cases an OK result moves on to the login step in setMenu.
    ''' </summary>
    Private Sub bukaPilihanKoneksi()
        If V_IS_LOGIN = True Then
            If MessageBox.Show("Dengan memilih database lain, session saat ini akan otomatis logout." & vbCrLf & "Apakah ingin logout ?", "Perhatian", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                If logout() Then
                    Dim frm As New frmDbChoose
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        setMenu()
                    End If
                    frm.Dispose()
                    frm = Nothing
                End If
            End If
        Else
            ' This branch uses the default form instance of frmDbChoose, whereas the logged-in
            ' branch creates and disposes its own instance.
            If frmDbChoose.ShowDialog = Windows.Forms.DialogResult.OK Then
                setMenu()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the login result to the menu state. OK enables everything. Yes enables only Setting and
    ''' Logout (and the SPT group, when an SPT is open) and then opens the profile form, which
    ''' enables the rest if it returns Yes. Any other result disables the menus and clears
    ''' V_IS_LOGIN.
    ''' </summary>
    Private Sub setMenu()
        Dim frm As New frmLogin
        Dim out = frm.ShowDialog
        frm.Dispose()
        frm = Nothing
        If out = Windows.Forms.DialogResult.OK Then
            enableMenu(True)
        ElseIf out = Windows.Forms.DialogResult.Yes Then
            enableMenu(True, True)
            tampilkanFormProfile()
        Else
            enableMenu(False)
        End If
    End Sub

    ''' <summary>
    ''' inp switches the session on or off, and V_IS_LOGIN is set to it at the end. When noProfile
    ''' is True, only Setting and Logout change, and the window title and the other top menus keep
    ''' their current state.
    ''' </summary>
    Private Sub enableMenu(ByVal inp As Boolean, Optional ByVal noProfile As Boolean = False)
        If noProfile = False Then

            ' The title is rebuilt from V_NMWP on every call without noProfile, including
            ' enableMenu(False) at logout, so it shows whatever name V_NMWP holds at that moment.
            Me.Text = "e-SPT Pajak Pertambahan Nilai [Wajib Pajak : " & V_NMWP & "]"

            SettingToolStripMenuItem.Enabled = inp
            SettingSPTPPN1111ToolStripMenuItem.Enabled = inp
            InputDataToolStripMenuItem.Enabled = inp
            ToolsToolStripMenuItem.Enabled = inp
            ToolsToolStripMenuItem1.Enabled = inp
            LogoutToolStripMenuItem.Enabled = inp
        Else
            SettingToolStripMenuItem.Enabled = inp
            LogoutToolStripMenuItem.Enabled = inp
        End If

        ' The Lampiran, Induk and SSP menus are enabled only when an SPT is open (V_ID_SPT_OPEN
        ' set), but they are always disabled on logout. Logging in with no SPT open therefore
        ' leaves them as they were. Because Or evaluates both operands, the V_ID_SPT_OPEN
        ' comparison runs even when inp is False.
        If V_ID_SPT_OPEN <> Nothing Or inp = False Then
            LampiranToolStripMenuItem.Enabled = inp
            IndukToolStripMenuItem.Enabled = inp
            SuratSetoranPajakToolStripMenuItem.Enabled = inp
        End If

        V_IS_LOGIN = inp
    End Sub

    Private Sub PostingDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostingDataToolStripMenuItem.Click
        ' V_ROLE(2) gates both posting dialogs, frmPosting and frmPostingNull.
        If V_ROLE(2) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmPosting
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub SPTNonTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SPTNonTransaksiToolStripMenuItem.Click
        If V_ROLE(2) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmPostingNull
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub InformasiAplikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformasiAplikasiToolStripMenuItem.Click
        Dim frm As New frmInfo
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub BuatCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuatCSVToolStripMenuItem.Click
        If V_ROLE(7) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmCreateCSV
        ' The same frmCreateCSV dialog serves two menus, selected by a mode string: "createCSV"
        ' here, gated by V_ROLE(7), and "eksporFaktur" for the administrator-only export.
        frm.ShowDialog("createCSV")
        frm.Dispose()
        frm = Nothing
    End Sub
    Private Sub NomorFakturToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomorFakturToolStripMenuItem.Click
        ' V_ROLE(9) gates the reference dialogs (faktur numbers, VAT refund limit, masa PM) and
        ' the partner list.
        If V_ROLE(9) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmRefFaktur
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub
    Private Sub EksportDataFakturToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EksportDataFakturToolStripMenuItem.Click
        If V_ROLE(0) <> "00" Then
            SHOW_WARNING("Hanya ADMINISTRATOR yang dapat mengakses menu ini.")
            Return
        End If

        Dim frm As New frmCreateCSV
        frm.ShowDialog("eksporFaktur")
        frm.Dispose()
        frm = Nothing
    End Sub
    Private Sub BatasanVATRefundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatasanVATRefundToolStripMenuItem.Click
        If V_ROLE(9) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmRefVAT
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub
    ''' <summary>
    ''' Changing the password has no role check, so any logged-in user can reach it while the menu
    ''' is enabled.
    ''' </summary>
    Private Sub GantiPasswordToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GantiPasswordToolStripMenuItem1.Click
        Dim frm As New frmPassword
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub
    ''' <summary>
    ''' Returns True after focusing the first MDI child whose Name equals frmName; otherwise the
    ''' function-name assignment leaves it False. The loop is 1-based and indexes with idxMDI - 1.
    ''' For example, with three children where the second is "frmInduk", it focuses MdiChildren(1)
    ''' and returns True.
    ''' </summary>
    Private Function focusChild(ByVal frmName As String) As Boolean
        focusChild = False
        Dim idxMDI As Integer = 1
        For idxMDI = 1 To Me.MdiChildren.Length
            If Me.MdiChildren(idxMDI - 1).Name = frmName Then
                Me.MdiChildren(idxMDI - 1).Focus()
                Return True
            End If
        Next
    End Function
    Private Sub TambahUsernameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TambahUsernameToolStripMenuItem.Click
        If V_ROLE(0) <> "00" Then
            SHOW_WARNING("Hanya ADMINISTRATOR yang dapat mengakses menu ini.")
            Return
        End If

        ' Turning on IsMdiContainer is required before assigning MdiParent. Logout turns it off,
        ' so every MDI menu item turns it on again first.
        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        ' No duplicate check is done here, so each click opens another user-list window.
        Dim newMDI As New frmListUser
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub PajakKeluaranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PajakKeluaranToolStripMenuItem.Click
        If V_ROLE(1) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmDaftarFaktur
        newMDI.MdiParent = Me
        ' frmDaftarFaktur is one list form opened with a mode string: "PK" from the Pajak Keluaran
        ' menu and "PM" from the Faktur Pajak menu. Each click adds a new child.
        newMDI.Show("PK")
    End Sub
    Private Sub FakturPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakToolStripMenuItem.Click
        If V_ROLE(1) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmDaftarFaktur
        newMDI.MdiParent = Me
        newMDI.Show("PM")
    End Sub
    Private Sub LampA1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampA1ToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampDaftar
        newMDI.MdiParent = Me
        ' All five frmLampDaftar menus share the V_ROLE(4) check and differ only in the code
        ' passed to Show ("A1", "A2", "B1", "B2", "B3").
        newMDI.Show("A1")
    End Sub
    Private Sub LampA2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampA2ToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampDaftar
        newMDI.MdiParent = Me
        newMDI.Show("A2")
    End Sub
    Private Sub LampB1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampB1ToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampDaftar
        newMDI.MdiParent = Me
        newMDI.Show("B1")
    End Sub
    Private Sub LampB2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampB2ToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampDaftar
        newMDI.MdiParent = Me
        newMDI.Show("B2")
    End Sub
    Private Sub LampB3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampB3ToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampDaftar
        newMDI.MdiParent = Me
        newMDI.Show("B3")
    End Sub
    Private Sub LampABToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LampABToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmLampAB
        ' Single-instance pattern: a fresh form is created only to read its Name. If a child with
        ' that Name is already open, it is focused and the handler returns without showing the new
        ' instance.
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub IndukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndukToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmInduk
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub SSPPPNYangTelahDibayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPPPNYangTelahDibayarToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Try
            ' Only the PPN SSP entry reads the SPT header first. getHeader fills V_INFO for the
            ' currently open SPT, V_ID_SPT_OPEN, and reports failures through msg.
            Dim cmmn As New common()
            Dim V_INFO(0) As String
            Dim msg As String = ""
            If cmmn.getHeader(msg, V_INFO, V_ID_SPT_OPEN) Then
                ' Element 3 of the header must be "1". The message names this as a kurang bayar
                ' SPT, and any other value blocks SSP input.
                If V_INFO(3) <> "1" Then
                    SHOW_INFO("Hanya SPT KURANG BAYAR yang bisa Input SSP.")
                    Return
                End If

                If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
                Dim newMDI As New frmInputSSP
                newMDI.MdiParent = Me
                ' The four SSP menus open frmInputSSP with first arguments "1" to "4" and the same
                ' False and "-1" for the other two arguments. Only type "1" has the header check
                ' above.
                newMDI.Show("1", False, "-1")
            Else
                SHOW_ERROR(msg)
                Return
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (get_header). Message : " & ex.Message)
            ' Failures while reading the header are both shown and written to the trace log,
            ' unlike the other menu handlers.
            INSERT_LOG_TRACE("Failed (get_header). Message : " & ex.Message, "")
        End Try
    End Sub
    Private Sub SSPPPnBMYangTelahDibayarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPPPnBMYangTelahDibayarToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmInputSSP
        newMDI.MdiParent = Me
        newMDI.Show("2", False, "-1")
    End Sub
    Private Sub SSPAtasKegiatanMembangunSendiriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPAtasKegiatanMembangunSendiriToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmInputSSP
        newMDI.MdiParent = Me
        newMDI.Show("3", False, "-1")
    End Sub
    Private Sub SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSPPembayaranKembaliPMPKPGagalProduksiToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmInputSSP
        newMDI.MdiParent = Me
        newMDI.Show("4", False, "-1")
    End Sub
    Private Sub DaftarSuratSetoranPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarSuratSetoranPajakToolStripMenuItem.Click
        If V_ROLE(4) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmDaftarSSP
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub HapusSPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HapusSPTToolStripMenuItem.Click
        If V_ROLE(5) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim frm As New frmSettingSPT
        ' Opens the same frmSettingSPT as the settings menu, but with False and under the
        ' V_ROLE(5) check.
        frm.ShowDialog(False)
        frm.Dispose()
        frm = Nothing
    End Sub
    Private Sub CetakSPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakSPTToolStripMenuItem.Click
        If V_ROLE(6) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmPrintForm
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub DataFakturToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataFakturToolStripMenuItem.Click
        If V_ROLE(8) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmImportFaktur
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        ' frmImportFaktur is opened with False here and with True from the Faktur Pajak Pengganti
        ' menu. Both share the single-instance check, so whichever mode opens first stays focused
        ' until it is closed.
        newMDI.Show(False)
    End Sub
    Private Sub FakturVATRefundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturVATRefundToolStripMenuItem.Click
        If V_ROLE(8) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmImportVAT
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub LawanTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LawanTransaksiToolStripMenuItem.Click
        If V_ROLE(8) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmImportPartner
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
    Private Sub LawanTransaksiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LawanTransaksiToolStripMenuItem1.Click
        If V_ROLE(9) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmListPartner
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim cmmn As New common()
        cmmn.openHelp("")
    End Sub

    Private Sub CekUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CekUpdateToolStripMenuItem.Click
        ' Yes is the default button here, and confirming leads to the application shutting down
        ' after the updater is launched.
        If MessageBox.Show("Saat cek update, aplikasi e-SPT akan ditutup." & vbCrLf & vbCrLf & "Anda ingin melanjutkan ?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' The updater must sit next to the running executable in Application.StartupPath. If
            ' the file is missing, the application keeps running.
            Dim updaterPath As String = Application.StartupPath & "\Updater.exe"
            Dim fInfo As New FileInfo(updaterPath)
            If Not fInfo.Exists Then
                MessageBox.Show("Aplikasi Updater tidak ditemukan !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim Proses As New Process
                Proses.StartInfo.FileName = updaterPath
                Proses.Start()

                ' The updater process is started first, and the application then closes its
                ' database and exits without waiting for the updater.
                keluarAplikasi()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compacting runs outside the normal logout. It switches off MDI and closes the database
    ''' without checking for open children, then ends the session with enableMenu(False), so the
    ''' user must reconnect and log in afterwards. If the close fails, nothing is compacted.
    ''' </summary>
    Private Sub CompactDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompactDatabaseToolStripMenuItem.Click
        Try
            Me.IsMdiContainer = False
            Dim msg As String = ""
            Dim dbFrom As String = V_DB_FILE
            If F_CLOSE_DB(msg) Then
                enableMenu(False)
            Else
                MessageBox.Show("Gagal menutup koneksi DB. Message : " & msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Return
            End If

            Dim srcConnStr As String
            Dim newConnStr As String
            Dim newFile As String
            ' The engine is chosen by the text after the last ".". For "C:\data\spt.accdb" that is
            ' "accdb", which uses DAO. Any other extension uses JRO with Jet OLEDB 4.0 connection
            ' strings.
            Dim mArray() As String = Split(dbFrom, ".")
            If mArray(mArray.Length - 1) = "accdb" Then
                mArray = Split(dbFrom, "\")
                ' Builds the target file in the same folder with the prefix "New_". For
                ' "C:\data\spt.accdb" the last "\" segment is "spt.accdb", so newFile is
                ' "C:\data\New_spt.accdb".
                newFile = Mid(dbFrom, 1, Len(dbFrom) - Len(mArray(mArray.Length - 1))) & "New_" & mArray(mArray.Length - 1)

                Dim oDbEngine As New Microsoft.Office.Interop.Access.Dao.DBEngine()
                oDbEngine.CompactDatabase(dbFrom, newFile, Reflection.Missing.Value, Reflection.Missing.Value, ";pwd=DB_PASSWORD_PLACEHOLDER")
            Else
                Dim oJetEngine As New JRO.JetEngine()
                srcConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & dbFrom & "';Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                ' Both branches re-split mArray on "\", so the file-name arithmetic after the If
                ' works the same way for either engine.
                mArray = Split(dbFrom, "\")
                newFile = Mid(dbFrom, 1, Len(dbFrom) - Len(mArray(mArray.Length - 1))) & "New_" & mArray(mArray.Length - 1)
                newConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & newFile & "';Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                oJetEngine.CompactDatabase(srcConnStr, newConnStr & "Jet OLEDB:Engine Type=5")
            End If

            ' The swap works in three steps: delete any earlier Old_ copy, rename the source to
            ' "Old_<name>", then rename "New_<name>" to the original name. For "C:\data\spt.mdb"
            ' this leaves spt.mdb (compacted) and Old_spt.mdb (the previous file). RenameFile
            ' takes a bare name, so both renames stay in the same folder.
            Dim oldFile As String = Mid(dbFrom, 1, Len(dbFrom) - Len(mArray(mArray.Length - 1))) & "Old_" & mArray(mArray.Length - 1)
            If File.Exists(oldFile) Then File.Delete(oldFile)
            My.Computer.FileSystem.RenameFile(dbFrom, "Old_" & mArray(mArray.Length - 1))
            My.Computer.FileSystem.RenameFile(newFile, mArray(mArray.Length - 1))
            MessageBox.Show("Finished Compacting Database!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' Any failure, including one during the renames, is only shown. The session stays
            ' logged out and the files remain in whatever state the failed step left them.
            MessageBox.Show("Exception Raised : " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub DaftarRincianKendaraanBermotorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarRincianKendaraanBermotorToolStripMenuItem.Click
    End Sub

    Private Sub MasaPajakMasukanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasaPajakMasukanToolStripMenuItem.Click
        If V_ROLE(9) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        Dim frm As New frmRefPM
        frm.ShowDialog()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub FakturPajakPenggantiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FakturPajakPenggantiToolStripMenuItem.Click
        If V_ROLE(8) <> "1" Then
            SHOW_WARNING("Anda tidak berhak mengakses menu ini." & vbCrLf & vbCrLf & "Silahkan menghubungi ADMINISTRATOR.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmImportFaktur
        If Me.MdiChildren.Length > 0 And focusChild(newMDI.Name) Then Return
        newMDI.MdiParent = Me
        newMDI.Show(True)
    End Sub

    ''' <summary>
    ''' Administrator-only like the user list, and likewise opens a new frmListJatahFaktur child on
    ''' every click, without a focusChild check.
    ''' </summary>
    Private Sub JatahFakturPajakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles JatahFakturPajakToolStripMenuItem.Click
        If V_ROLE(0) <> "00" Then
            SHOW_WARNING("Hanya ADMINISTRATOR yang dapat mengakses menu ini.")
            Return
        End If

        If Me.IsMdiContainer = False Then Me.IsMdiContainer = True
        Dim newMDI As New frmListJatahFaktur
        newMDI.MdiParent = Me
        newMDI.Show()
    End Sub
End Class

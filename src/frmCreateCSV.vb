' Builds one CSV file for the period picked in two mirrored combo boxes plus a year and a revision
' text, in one of two modes chosen by the string passed to ShowDialog. In "createCSV" mode it
' checks the SPT record and payment, then writes the file through the csv class. In any other mode
' it exports faktur rows through csvFaktur, limited to a start and end record range. The load,
' selection and leave handlers keep the combo boxes in step and reset that range whenever the
' period changes. Both writers size the progress bar before writing and fill it on success.
Imports System.IO
Imports System.Windows.Forms

Public Class frmCreateCSV

    ''' <summary>
    ''' Read by Load, btnSimpan_Click and txRev_KeyPress. It is set only by the ShowDialog overload.
    ''' If the form is shown any other way it stays Nothing, so every Select Case takes its Case
    ''' Else branch, the faktur export.
    ''' </summary>
    Private opsiForm As String

    Public Overloads Function ShowDialog(ByVal opsi As String) As DialogResult
        ' This must be set before the base ShowDialog call, because that call raises Load, which
        ' reads the mode.
        opsiForm = opsi

        Return MyBase.ShowDialog()
    End Function

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The mode string is compared exactly and case-sensitively, so any value but "createCSV"
        ' selects the faktur export.
        Select Case opsiForm
            Case "createCSV"
                createCSVSPT()
            Case Else
                createCSVFaktur()
        End Select
    End Sub

    Private Sub createCSVFaktur()
        Try
            Dim mFaktur As New faktur
            Dim cFaktur As New csvFaktur
            Dim errMsg As String
            Dim fileDir, filePath As String

            errMsg = ""
            fileDir = ""
            ' The export goes ahead only when cekFaktur reports a count above zero. A zero or
            ' negative result shows the not-found warning, and no folder dialog opens.
            If (mFaktur.cekFaktur(errMsg, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                  txTh.Text, txRev.Text, "-1", "-1", "-1", "-1") > 0) Then

                Dim folderb As New FolderBrowserDialog

                With folderb
                    .RootFolder = Environment.SpecialFolder.Desktop
                    .SelectedPath = "C:\"
                    .Description = "Pilih direktori penyimpanan Ekspor data Faktur"

                    If .ShowDialog = DialogResult.OK Then
                        fileDir = .SelectedPath
                        ' A drive root path already ends in a separator, so any path ending in
                        ' one skips the appended backslash.
                        If Not .SelectedPath.EndsWith("\") Then fileDir &= "\"


                        ' Both combo indices are shifted by one and padded to two digits, and the
                        ' revision is padded too. For example, indices 0 and 2, year text Y and
                        ' revision "1" give DataFaktur_1111_0103Y01.csv.
                        filePath = fileDir & "DataFaktur_1111_" & (cbMs1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMs2.SelectedIndex + 1).ToString.PadLeft(2, "0") & _
                            txTh.Text & txRev.Text.PadLeft(2, "0") & ".csv"

                        pb1.Minimum = 0
                        ' The maximum is the posted-faktur count plus 2, so 40 records give 42. On
                        ' success the value is forced to the maximum, so the bar ends full however
                        ' many steps the writer took.
                        pb1.Maximum = mFaktur.countFakturPosting(errMsg, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                                                 txTh.Text, txRev.Text, False) + 2
                        pb1.Value = 0

                        ' The range boxes hold FORMAT_RUPIAH text from getMaxRecord, and
                        ' PENGHILANG_TITIK is applied before they are passed on as the row range.
                        If cFaktur.createCSVFaktur(errMsg, filePath, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                            txTh.Text, txRev.Text, pb1, mdlString.PENGHILANG_TITIK(txR1.Text), mdlString.PENGHILANG_TITIK(txR2.Text)) Then
                            pb1.Value = pb1.Maximum

                            SHOW_INFO("File berhasil dibuat.")
                        Else
                            SHOW_ERROR(errMsg)
                        End If
                    End If
                End With
            Else
                SHOW_WARNING("Data Faktur Tidak Ditemukan !")
            End If
        Catch ex As Exception
            ' Any exception is both shown to the user and written to the trace log with the same
            ' text.
            SHOW_ERROR("Failed (create_csv_faktur). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (create_csv_faktur). Message : " & ex.Message, "")
        End Try
    End Sub

    Private Sub createCSVSPT()
        Try
            Dim mFaktur As New faktur
            Dim cSPT As New csv
            Dim mSPT As New spt
            Dim errMsg, fileDir, filePath, idSPT As String
            Dim kurangBayar, jmhPembayaran As String
            Dim kbSPT As String
            Dim kbSSP As Boolean = False

            errMsg = ""
            idSPT = ""
            fileDir = ""
            kbSPT = ""
            kurangBayar = ""
            jmhPembayaran = ""

            ' Fills idSPT and kbSPT by reference for the later calls.
            If mSPT.sptExist(errMsg, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                  txTh.Text, txRev.Text, idSPT, kbSPT) Then

                ' This call fills jmhPembayaran, kurangBayar and kbSSP by reference. A False
                ' result means the payment check failed, which leads to the SSP warning below, not
                ' to errMsg.
                If mSPT.sptKbSSP(errMsg, idSPT, jmhPembayaran, kurangBayar, kbSSP) Then

                    Dim jwb As Integer
                    Dim pesan As String

                    ' A confirmation is asked only when kbSSP is True. Otherwise jwb is preset to
                    ' Yes, so the folder dialog follows directly.
                    If kbSSP = True Then
                        pesan = "Jumlah Kurang Bayar : Rp. " & mdlString.FORMAT_RUPIAH(kurangBayar) & _
                                    vbNewLine & "Jumlah Bayar SSP : Rp. " & mdlString.FORMAT_RUPIAH(jmhPembayaran) & _
                                    vbNewLine & vbNewLine & "Apakah sudah benar ?"
                        jwb = MessageBox.Show(pesan, "Konfirmasi", _
                                              MessageBoxButtons.YesNo, _
                                              MessageBoxIcon.Question, _
                                              MessageBoxDefaultButton.Button1)
                    Else
                        jwb = DialogResult.Yes
                    End If

                    If jwb = DialogResult.Yes Then
                        Dim folderb As New FolderBrowserDialog

                        With folderb
                            .RootFolder = Environment.SpecialFolder.Desktop
                            .SelectedPath = "C:\"
                            .Description = "Pilih direktori penyimpanan CSV"

                            If .ShowDialog = DialogResult.OK Then
                                fileDir = .SelectedPath
                                If .SelectedPath.ToUpper <> "C:\" Then fileDir &= "\"

                                ' The name is the V_NPWP value, then the two padded period
                                ' numbers, the year, the padded revision and the fixed
                                ' "F1232040111.csv" suffix.
                                filePath = fileDir & V_NPWP & (cbMs1.SelectedIndex + 1).ToString.PadLeft(2, "0") & (cbMs2.SelectedIndex + 1).ToString.PadLeft(2, "0") & _
                                                    txTh.Text & txRev.Text.PadLeft(2, "0") & "F1232040111.csv"

                                pb1.Minimum = 0
                                ' Here the posting count is taken with True rather than False, and
                                ' 18 extra steps are added to the maximum.
                                pb1.Maximum = mFaktur.countFakturPosting(errMsg, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                                                         txTh.Text, txRev.Text, True) + 18
                                pb1.Value = 0

                                If cSPT.createCSVLapor(errMsg, filePath, idSPT, pb1) Then
                                    pb1.Value = pb1.Maximum

                                    SHOW_INFO("File CSV berhasil dibuat.")
                                Else
                                    ' On failure any file already written is deleted, so no
                                    ' partial CSV is left at the target path.
                                    If File.Exists(filePath) Then File.Delete(filePath)
                                    SHOW_ERROR(errMsg)
                                End If
                            End If
                        End With
                    End If
                Else
                    SHOW_WARNING("Jumlah Kurang Bayar masih lebih besar dari Pembayaran !" & vbNewLine & vbNewLine & "Silahkan Input SSP.")
                End If
            Else
                SHOW_WARNING("Data SPT 1111 Tidak Ditemukan !")
            End If
        Catch ex As Exception
            SHOW_ERROR("Failed (create_csv). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (create_csv). Message : " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The year box: Enter moves on to the revision.
    ''' </summary>
    Private Sub txTh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txTh.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txRev.Focus()
            txRev.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Year and revision are filled before cbMs1 is selected. That selection fires
    ''' cbMs1_SelectedIndexChanged, which runs getMaxRecord, and it needs these values.
    ''' </summary>
    Private Sub frmCreateCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fileIcon As String
        fileIcon = My.Application.Info.DirectoryPath & "\icons\"

        txTh.Text = Now.ToString("yyyy")
        txRev.Text = "0"

        cbMs1.SelectedIndex = 0

        Select Case opsiForm
            Case "createCSV"
                Me.Text = "Lapor Data"

                fileIcon &= "Archive.ico"
                btnSimpan.Image = My.Resources.Save_16x16

                ' The record-range labels and boxes are hidden in this mode, since createCSVSPT
                ' never reads them.
                Label1.Visible = False
                Label2.Visible = False
                Label3.Visible = False
                txR1.Visible = False
                txR2.Visible = False

            Case Else
                Me.Text = "Ekspor Data Faktur"

                fileIcon &= "Upload.ico"
                btnSimpan.Image = My.Resources.Upload_16x16
        End Select

        ' The icon file is loaded from an icons folder beside the executable. The file name
        ' depends on the mode.
        Me.Icon = Icon.ExtractAssociatedIcon(fileIcon)
    End Sub

    ''' <summary>
    ''' Counts posted faktur rows for the current period, year and revision. It resets the range
    ''' boxes to run from 1 to that count, so each period change overwrites any range the user
    ''' typed. A count of 40 gives the range 1 to 40.
    ''' </summary>
    Private Sub getMaxRecord()
        Dim mFaktur As New faktur
        Dim errMsg As String = ""
        Dim maxData As Integer = mFaktur.countFakturPosting(errMsg, cbMs1.SelectedIndex + 1, cbMs2.SelectedIndex + 1, _
                                                txTh.Text, txRev.Text, False)

        Label3.Text = "dari " & mdlString.FORMAT_RUPIAH(maxData) & " record"

        txR1.Text = "1"
        txR2.Text = mdlString.FORMAT_RUPIAH(maxData)
    End Sub

    Private Sub cbMs1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMs1.SelectedIndexChanged
        If cbMs1.SelectedIndex <> -1 Then
            ' Picking a first period copies the same index to cbMs2, and this handler is the one
            ' that refreshes the record range.
            cbMs2.SelectedIndex = cbMs1.SelectedIndex

            getMaxRecord()
        End If
    End Sub

    Private Sub cbMs2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMs2.SelectedIndexChanged
        If cbMs2.SelectedIndex <> -1 Then
            ' This mirrors back to cbMs1, whose handler refreshes the range. When both already
            ' hold the same index, the assignment changes nothing.
            cbMs1.SelectedIndex = cbMs2.SelectedIndex
        End If
    End Sub

    Private Sub cbMs1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMs1.KeyPress
        ' Enter moves on only when an item is selected, continuing the chain cbMs1, cbMs2, txTh,
        ' txRev.
        If e.KeyChar = Chr(13) And cbMs1.SelectedIndex <> -1 Then
            cbMs2.Focus()
            cbMs2.SelectAll()
        End If
    End Sub

    Private Sub cbMs2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbMs2.KeyPress
        If e.KeyChar = Chr(13) And cbMs2.SelectedIndex <> -1 Then
            txTh.Focus()
            txTh.SelectAll()
        End If
    End Sub

    Private Sub txRev_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txRev.KeyPress
        NUMBER_ONLY(e, False)
        ' After the revision, Enter goes straight to the save button in "createCSV" mode, where
        ' the range boxes are hidden. In the other mode it goes to the range start.
        Select Case opsiForm
            Case "createCSV"
                If e.KeyChar = Chr(13) Then btnSimpan.Focus()
            Case Else
                If e.KeyChar = Chr(13) Then
                    txR1.Focus()
                    txR1.SelectAll()
                End If
        End Select
    End Sub

    Private Sub txR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txR1.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then
            txR2.Focus()
            txR2.SelectAll()
        End If
    End Sub

    Private Sub txR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txR2.KeyPress
        NUMBER_ONLY(e, False)
        If e.KeyChar = Chr(13) Then btnSimpan.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the year or revision box recounts the records, so the range matches the values just
    ''' typed.
    ''' </summary>
    Private Sub txTh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTh.Leave
        getMaxRecord()
    End Sub

    Private Sub txRev_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txRev.Leave
        getMaxRecord()
    End Sub

End Class

' Lists the Access database files (.mdb or .accdb) in a folder and lets the user pick one as the
' program's database. The list starts from the "db" folder under the application directory, and
' the Browse button can load a different folder. The Choose button, a double-click and the Enter
' key all go through pilihDb. pilihDb sets V_DB_FILE and tries F_CONNECT_DB, recording the outcome
' in isOk. FormClosed turns isOk into the dialog's final DialogResult.
Imports System.IO

Public Class frmDbChoose
    ''' <summary>
    ''' The last selection attempt decides this, so a failed attempt after a success still ends the
    ''' dialog as Cancel.
    ''' </summary>
    Dim isOk As Boolean = False
    Private Sub frmDbChoose_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirPath = My.Application.Info.DirectoryPath & "\db"
        loadAccessFolder(dirPath)
    End Sub
    ''' <summary>
    ''' Kept without a trailing separator, because pilihDb adds "\" before the file name.
    ''' </summary>
    Dim dirPath As String
    Private Sub loadAccessFolder(ByVal dir As String)
        Try
            ' Rows are cleared first, so browsing replaces the list rather than adding to it. If
            ' listing fails, the grid stays empty.
            dg.Rows.Clear()
            Dim d As New IO.DirectoryInfo(dir)
            Dim files() As IO.FileInfo = Array.FindAll(d.GetFiles, AddressOf Allowed_Doc)
            Dim fi As IO.FileInfo
            For Each fi In files
                dg.Rows.Add(fi.Name)
            Next
            dg.Focus()
        Catch ex As Exception
            MessageBox.Show("Failed get Access files. Message : " & ex.Message, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1)
            INSERT_LOG_TRACE("Failed get Access files. Message : " & ex.Message, "")
        End Try
    End Sub
    Private Function Allowed_Doc(ByVal file As FileInfo) As Boolean
        ' The extension is lower-cased first, so ".MDB" files are listed too.
        Select Case file.Extension.ToLower()
            Case ".mdb", ".accdb"
                Return True
            Case Else
                Return False
        End Select
    End Function
    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        pilihDb(True)
    End Sub
    Private Sub pilihDb(ByVal byButton As Boolean)
        ' With no files listed, choosing does nothing and the dialog stays open.
        If dg.Rows.Count = 0 Then Exit Sub
        Dim sErr As String = ""
        ' V_DB_FILE is assigned before the connection is tried and keeps this path even if
        ' connecting fails.
        V_DB_FILE = dirPath & "\" & dg.CurrentRow.Cells(0).Value
        If F_CONNECT_DB(sErr) Then
            isOk = True
            ' Mono closes the dialog for btnChoose's DialogResult before this Click runs, so the
            ' result is set again here. Double-click and Enter must close it here.
            Me.DialogResult = DialogResult.OK
            If byButton = False Then Me.Close()
        Else
            MessageBox.Show(sErr, "Error", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Error, _
                        MessageBoxDefaultButton.Button1)
            isOk = False
        End If
    End Sub
    Private Sub frmDbChoose_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including the window's close box, so the result reflects only
        ' whether a connection succeeded.
        If isOk Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub dg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.DoubleClick
        pilihDb(False)
    End Sub

    ''' <summary>
    ''' A value of -1 means Enter has not been seen yet; KeyPress then falls back to the current
    ''' row.
    ''' </summary>
    Dim enterRowIndex As Integer = -1
    Private Sub dg_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dg.PreviewKeyDown
        If e.KeyCode = Keys.Enter AndAlso dg.CurrentRow IsNot Nothing Then enterRowIndex = dg.CurrentRow.Index
    End Sub

    Private Sub dg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dg.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If dg.Rows.Count > 0 Then
                Dim i As Integer = dg.CurrentRow.Index
                ' By the time KeyPress fires, Enter may already have moved the current row, so
                ' the row recorded before Enter was processed is reselected.
                If enterRowIndex >= 0 AndAlso enterRowIndex < dg.Rows.Count Then i = enterRowIndex
                ' Moving CurrentCell matters because pilihDb reads the file name from
                ' dg.CurrentRow.
                dg.CurrentCell = dg(0, i)
                dg.Rows(i).Selected = True
                pilihDb(False)
            End If
        End If
    End Sub

    Private Sub btBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBrowse.Click
        Try
            Dim dlg As New FolderBrowserDialog()
            With dlg
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\"
                .Description = "Pilih direktori penyimpanan Database Access"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' For example, "D:\Data" gets "\" appended and Mid then strips it back to
                    ' "D:\Data". "C:\" gets nothing appended and is trimmed to "C:". The folder is
                    ' listed as "C:\", and pilihDb later builds "C:\file.mdb".
                    dirPath = .SelectedPath
                    If .SelectedPath.ToUpper <> "C:\" Then dirPath &= "\"
                    dirPath = Mid(dirPath, 1, dirPath.Length - 1)
                    loadAccessFolder(dirPath & "\")
                End If
            End With
        Catch ex As Exception
            SHOW_ERROR("Failed (browse_access). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (browse_access). Message : " & ex.Message, "")
        End Try
    End Sub

End Class

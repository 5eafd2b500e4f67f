''' <summary>
''' Dialog for adding or editing a record made of a number and a start/end serial-number range,
''' stored through faktur. The custom ShowDialog must run first: it sets editMode and idNomor, which
''' Load then uses to prefill the fields from getListJatah. OK validates the fields, calls editJatah
''' or simpanJatah, and closes with DialogResult.OK. Any other close, including Cancel, leaves the
''' modal result as Cancel, so the caller can tell whether a save happened.
''' </summary>
Public Class frmInputJatah
    Private editMode As Boolean
    Private idNomor As String

    ''' <summary>
    ''' Shadows only takes effect when called through a frmInputJatah reference. The fields are set
    ''' before MyBase.ShowDialog because Load reads them while the dialog opens.
    ''' </summary>
    Public Shadows Function ShowDialog(Optional ByVal isEdit As Boolean = False, Optional ByVal idEdit As String = "-1") As DialogResult
        Try
            editMode = isEdit
            idNomor = idEdit
            Return MyBase.ShowDialog()
        Catch ex As Exception
            SHOW_ERROR("Failed to show form.")
        End Try
    End Function

    ''' <summary>
    ''' Checks run in order and only the first matching branch applies. A blank number stops the
    ''' save.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Try
            If nomor.Text.Trim = "" Then
                SHOW_INFO("Nomor tidak boleh kosong.")
                nomor.Focus()
                Return
            ElseIf noSeri1.Text.Trim = "-  ." Or noSeri2.Text.Trim = "-  ." Then
                noSeri1.Text = "000-00.00000000"
                noSeri2.Text = "000-00.00000000"
            ElseIf CType(Replace(Replace(Replace(noSeri1.Text, "-", ""), ".", ""), ",", ""), Decimal) >= CType(Replace(Replace(Replace(noSeri2.Text, "-", ""), ".", ""), ",", ""), Decimal) Then
                SHOW_INFO("Nomor Seri Awal Harus lebih rendah dari Nomor Seri Akhir")
                noSeri1.Focus()
                noSeri1.SelectAll()
                Return
            End If

            Dim f As faktur = New faktur
            ' Edit keys on idNomor, since nomor is read-only in edit mode.
            If editMode Then Call f.editJatah(idNomor, noSeri1.Text, noSeri2.Text) Else Call f.simpanJatah(nomor.Text, noSeri1.Text, noSeri2.Text)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            SHOW_WARNING("Error on update db.")
        End Try
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only edit mode reads the database. If no row matches, the fields stay as they are but the
    ''' form remains open.
    ''' </summary>
    Private Sub frmInputJatah_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If editMode Then
            nomor.ReadOnly = True
            Try
                Dim main As faktur = New faktur
                Dim dt As New DataTable
                Dim strSQL As String = Nothing

                ' Single quotes are doubled to keep idNomor inside the SQL string literal.
                dt = main.getListJatah(" WHERE nomor = '" & Replace(idNomor, "'", "''") & "'")

                If dt.Rows.Count > 0 Then
                    ' Columns 0, 1 and 2 of the first row are taken as the number, start serial
                    ' and end serial.
                    nomor.Text = dt.Rows(0).Item(0)
                    noSeri1.Text = dt.Rows(0).Item(1)
                    noSeri2.Text = dt.Rows(0).Item(2)

                    nomor.ReadOnly = True
                Else
                    SHOW_WARNING("Jatah faktur tidak ditemukan.")
                End If
            Catch ex As Exception
                SHOW_WARNING("Error. " & ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus from number to start serial to end serial to OK. It never saves by itself.
    ''' </summary>
    Private Sub nomor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nomor.KeyPress
        If e.KeyChar() = Chr(13) Then
            noSeri1.SelectAll()
            noSeri1.Focus()
        End If
    End Sub

    Private Sub noSeri1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles noSeri1.KeyPress
        If e.KeyChar() = Chr(13) Then
            noSeri2.SelectAll()
            noSeri2.Focus()
        End If
    End Sub


    Private Sub noSeri2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles noSeri2.KeyPress
        If e.KeyChar() = Chr(13) Then
            OK.Focus()
        End If
    End Sub

End Class

Imports System.Data.OleDb

Public Class ssp

    ''' <summary>
    ''' Copies every trx_ssp row of the SPT oldId into new rows under newId, keeping each row's
    ''' other six columns. If oldId has no rows, nothing is inserted and True is returned. On any
    ''' exception, errMsg gets the message and False is returned.
    ''' </summary>
    Public Function duplicateSSP(ByRef errMsg As String, ByVal oldId As String, ByVal newId As String) As Boolean
        Try
            Dim daSSP As New OleDbDataAdapter("SELECT * FROM trx_ssp WHERE id_spt=" & oldId, V_CONN)
            Dim dtSSP As New DataTable
            daSSP.Fill(dtSSP)
            Dim cmd As New OleDbCommand
            cmd.Connection = V_CONN
            Dim sql As String
            For i As Integer = 0 To dtSSP.Rows.Count - 1
                Dim rowSSP = dtSSP.Rows(i)
                ' newId is joined into the SQL text. The other values are bound to the ? markers,
                ' which OleDb fills by position, so the AddWithValue calls below must stay in the
                ' same order as the column list.
                sql = "INSERT INTO trx_ssp (id_spt,jns_ssp,kdmap,kd_jns_byr,ntpn,jumbayar,tglsetor) VALUES (" & newId & ","
                sql &= "?,?,?,?,?,?)"
                ' The one command is reused for every row, so the previous row's parameters are
                ' cleared first. Otherwise the new values would follow the old ones and the
                ' markers would pick up stale data.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@jns_ssp", rowSSP("jns_ssp"))
                cmd.Parameters.AddWithValue("@kdmap", rowSSP("kdmap"))
                cmd.Parameters.AddWithValue("@kd_jns_byr", rowSSP("kd_jns_byr"))
                cmd.Parameters.AddWithValue("@ntpn", rowSSP("ntpn"))
                cmd.Parameters.AddWithValue("@jumbayar", rowSSP("jumbayar"))
                cmd.Parameters.AddWithValue("@tglsetor", rowSSP("tglsetor"))
                rowSSP = Nothing
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            Next
            Return True
        Catch ex As Exception
            errMsg = "Failed (duplicating_ssp). Message : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts a trx_ssp row when isEdit is False, using params1 as a ready-made value list. When
    ''' isEdit is True, it updates row idEdit, using params1 as a ready-made SET clause. It then
    ''' rebuilds the totals in trx_induk for the open SPT.
    ''' </summary>
    Public Function inputSSP(ByRef errMsg As String, ByVal isEdit As Boolean, ByVal params1 As String, _
                              ByVal params2 As String, Optional ByVal idEdit As String = "-1") As Boolean
        ' "0" is the result when no failure happens, including when the write touches zero rows
        ' and the function returns False.
        errMsg = "0"
        Try
            Dim cmdIns As New OleDbCommand
            cmdIns.Connection = V_CONN
            Dim sql As String
            If Not isEdit Then
                sql = "INSERT INTO trx_ssp (id_spt, jns_ssp, kdmap, kd_jns_byr, ntpn, jumbayar, tglsetor) VALUES (" & params1 & ")"
            Else
                sql = "UPDATE trx_ssp SET " & params1 & " WHERE id=" & idEdit
            End If
            cmdIns.CommandText = sql
            If (cmdIns.ExecuteNonQuery() > 0) Then
                ' Recomputes the summary for V_ID_SPT_OPEN, not an id taken from params1. If that
                ' fails, errMsg keeps the message from updateSSPInduk unless the delete below also
                ' fails.
                If updateSSPInduk(errMsg, V_ID_SPT_OPEN) Then
                    Return True
                Else
                    ' On a failed summary update, deletes the rows matched by the condition in
                    ' params2 and reports False. This happens after an update as well as after an
                    ' insert.
                    sql = "DELETE FROM trx_ssp WHERE " & params2
                    Try
                        cmdIns.CommandText = sql
                        cmdIns.ExecuteNonQuery()
                        Return False
                    Catch ex As Exception
                        errMsg = "Failed (redo). Message : " & ex.Message
                        Return False
                    End Try
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            errMsg = "Failed (input_ssp). Message : " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the trx_induk payment fields for one SPT from its trx_ssp rows. It then writes the
    ''' per-group counts to trx_induk_lamp. Returns True when both statements run.
    ''' </summary>
    Public Function updateSSPInduk(ByRef errMsg As String, ByVal idSPT As String) As Boolean
        Dim cmdUpd As OleDbCommand
        Dim dtrSSP As OleDbDataReader = Nothing
        Dim sql As String
        Try
            errMsg = "0"
            cmdUpd = New OleDbCommand
            cmdUpd.Connection = V_CONN
            cmdUpd.CommandText = "SELECT jns_ssp, tglsetor, ntpn, jumbayar FROM trx_ssp " & _
                                 "WHERE id_spt=" & idSPT & " ORDER BY jns_ssp, tglsetor DESC"
            dtrSSP = cmdUpd.ExecuteReader()
            sql = "UPDATE trx_induk SET "
            Dim hasImb As Boolean = False
            Dim hasTelat As Boolean = False
            Dim hasDenda As Boolean = False
            Dim hasBunga As Boolean = False
            Dim jmlTelat As Double = 0.0
            Dim jmlDenda As Double = 0.0
            Dim totTelat As Double = 0.0
            Dim totDenda As Double = 0.0
            ' With no SSP rows, every field is reset to a fixed date literal, an empty ntpn and
            ' zero amounts. The last piece has no trailing comma, so the trim at the end of the
            ' other branch is skipped.
            If Not dtrSSP.HasRows() Then
                ' The reader is closed before the update runs on the same connection.
                dtrSSP.Close()
                sql &= "iitglg='01/01/1990', iintpng='', "
                sql &= "iiijmla=0, iiijmlb=0, iiictgl='01/01/1990', iiicntpn='', "
                sql &= "ivjmla=0, ivbtgl='01/01/1990', ivbntpn='', "
                sql &= "vftgl='01/01/1990', vfntpn='' "
            Else
                Do While dtrSSP.Read
                    If dtrSSP.Item("jns_ssp") = "1" Then
                        If Not hasImb Then
                            sql &= "iitglg=?, iintpng=?, "
                            cmdUpd.Parameters.AddWithValue("@iitglg", dtrSSP.Item("tglsetor"))
                            cmdUpd.Parameters.AddWithValue("@iintpng", dtrSSP.Item("ntpn"))
                            hasImb = True
                        End If
                        ' totTelat counts rows with codes 1, 3 and 4. totDenda counts only code 2.
                        ' These counts feed opsi7 and opsi8 below.
                        totTelat += 1
                    ElseIf dtrSSP.Item("jns_ssp") = "3" Then
                        If Not hasTelat Then
                            sql &= "iiictgl=?, iiicntpn=?, "
                            cmdUpd.Parameters.AddWithValue("@iiictgl", dtrSSP.Item("tglsetor"))
                            cmdUpd.Parameters.AddWithValue("@iiicntpn", dtrSSP.Item("ntpn"))
                            hasTelat = True
                        End If
                        ' Only codes 3 and 4 add to an amount. jumbayar is parsed as text with
                        ' Double.Parse, so it must be in a numeric format the current culture
                        ' accepts.
                        jmlTelat += Double.Parse(dtrSSP.Item("jumbayar"))
                        totTelat += 1
                    ElseIf dtrSSP.Item("jns_ssp") = "4" Then
                        If Not hasBunga Then
                            sql &= "ivbtgl=?, ivbntpn=?, "
                            cmdUpd.Parameters.AddWithValue("@ivbtgl", dtrSSP.Item("tglsetor"))
                            cmdUpd.Parameters.AddWithValue("@ivbntpn", dtrSSP.Item("ntpn"))
                            hasBunga = True
                        End If
                        jmlDenda += Double.Parse(dtrSSP.Item("jumbayar"))
                        totTelat += 1
                    ElseIf dtrSSP.Item("jns_ssp") = "2" Then
                        If Not hasDenda Then
                            sql &= "vftgl=?, vfntpn=?, "
                            cmdUpd.Parameters.AddWithValue("@vftgl", dtrSSP.Item("tglsetor"))
                            cmdUpd.Parameters.AddWithValue("@vfntpn", dtrSSP.Item("ntpn"))
                            hasDenda = True
                        End If
                        totDenda += 1
                    End If
                Loop
                If Not hasImb Then
                    sql &= "iitglg='01/01/1990', iintpng='', "
                End If
                If Not hasTelat Then
                    sql &= "iiijmla=0, iiijmlb=0, iiictgl='01/01/1990', iiicntpn='', "
                Else
                    ' iiijmla is derived from the summed code-3 amounts. For example, jmlTelat =
                    ' 1100 and V_TARIF_PPN = 10 give 1100 * 100 / 10 = 11000. InvariantCulture
                    ' keeps the decimal point as a dot in the SQL text.
                    Dim jmlPengenaan As Double = (jmlTelat * 100 / V_TARIF_PPN)
                    sql &= "iiijmla=" & jmlPengenaan.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                           ", iiijmlb=" & jmlTelat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
                End If
                If Not hasBunga Then
                    sql &= "ivjmla=0, ivbtgl='01/01/1990', ivbntpn='', "
                Else
                    sql &= "ivjmla=" & jmlDenda.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
                End If
                If Not hasDenda Then
                    sql &= "vftgl='01/01/1990', vfntpn='', "
                End If
                dtrSSP.Close()
                ' Every piece appended in this branch ends with ", ". The last two characters are
                ' cut so that WHERE follows a valid SET list.
                sql = Mid(sql, 1, Len(sql) - 2) & " "
            End If
            sql &= "WHERE id_spt = " & idSPT
            cmdUpd.CommandText = sql
            cmdUpd.ExecuteNonQuery()
            ' The parameters bound for the trx_induk update are cleared so that the trx_induk_lamp
            ' statement, which has no markers, runs on a clean command.
            cmdUpd.Parameters.Clear()

            sql = "UPDATE trx_induk_lamp SET "
            ' Each option stores a flag and a count. For example, three rows with codes 1, 3 or 4
            ' give opsi7 = '1,3', and none gives '0,0'.
            sql &= "opsi7='" & IIf(totTelat > 0, "1," & totTelat, "0,0") & "', "
            sql &= "opsi8='" & IIf(totDenda > 0, "1," & totDenda, "0,0") & "' "
            sql &= "WHERE id_spt = " & idSPT
            cmdUpd.CommandText = sql
            cmdUpd.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            ' The reader may still be open if an error happened while reading. It is closed here
            ' so the shared connection can run later commands.
            If dtrSSP IsNot Nothing AndAlso Not dtrSSP.IsClosed Then
                dtrSSP.Close()
            End If
            errMsg = "Message : " & ex.Message
            Return False
        End Try
    End Function

End Class

Imports System.IO

Module mdlCommon
	''' <summary>
	''' Shared connection that every query in this module runs on. F_CONNECT_DB creates and opens
	''' it, and F_CLOSE_DB closes and disposes it and sets it to Nothing, so F_CONNECT_DB must run
	''' before DoesTableExist, F_LOGIN or any update routine.
	''' </summary>
	Public V_CONN As OleDb.OleDbConnection

	Public V_IS_DEV As Boolean = False
	Public V_IS_LOGIN As Boolean = False
	Public V_TGL_COMPILE As String = "R010613"
	
	''' <summary>
	''' Target schema version. F_CONNECT_DB compares the ref_versi row against it, and update13,
	''' update13_2, update13_3 and update13_4 write it back into ref_versi.
	''' </summary>
	Public V_VERSI_DB As String = "R310113"
	Public V_U_NAME_LOGIN As String
	''' <summary>
	''' Only the text after the last dot matters, because it picks the OLE DB provider in
	''' F_CONNECT_DB. F_CLOSE_DB sets it to Nothing, so it must be assigned again before
	''' reconnecting.
	''' </summary>
	Public V_DB_FILE As String
	Public V_NPWP_LOOKUP As String
	Public V_TARIF_PPN As Integer

	Public V_VAT_REFUND As Double

	Public V_NPWP As String
	Public V_NMWP As String
	Public V_ID_SPT_OPEN As String
	Public V_FG_PPNBB As Boolean
	Public V_BK1 As String
	Public V_BK2 As String

	Public V_AUTO_NUM As Boolean
	''' <summary>
	''' Reloaded on every successful connect from the counter column of the trx_fp_counter row whose
	''' jns_fk is 3.
	''' </summary>
	Public V_MS_PM As Integer

	''' <summary>
	''' Has eleven slots, 0 to 10, but F_LOGIN fills only slots 0 through 9.
	''' </summary>
	Public V_ROLE(10) As String
	Public C_TGL_PK_MUNDUR As String = "TGL_MUNDUR"
	''' <summary>
	''' Folder under the application directory. INSERT_LOG_TRACE creates it on first use.
	''' </summary>
	Dim logPath As String = My.Application.Info.DirectoryPath & "\LogsError"

	''' <summary>
	''' Opens V_CONN for V_DB_FILE and brings the schema up to V_VERSI_DB by running the upgrade
	''' steps that follow the stored version. It then loads V_MS_PM. It returns False with errMsg
	''' set for an unknown stored version, and also for any exception, which is logged.
	''' </summary>
	Public Function F_CONNECT_DB(ByRef errMsg As String) As Boolean
		Const C_PROVIDER_V3 As String = "Microsoft.Jet.OLEDB.4.0"
		Const C_PROVIDER_V2007 As String = "Microsoft.ACE.OLEDB.12.0"
		Dim sConnString As String
		Dim appStatus As Boolean = True
		Try
			'cek file extention

			Dim dbExtStr() As String = Split(V_DB_FILE, ".")
			' Example: "data.accdb" selects the ACE provider, while "data.mdb" selects Jet. A path
			' with no dot splits into one element, the whole path, so it also selects Jet.
			If dbExtStr(dbExtStr.Length - 1) = "accdb" Then
				sConnString = "Provider=" & C_PROVIDER_V2007 & ";Data Source=""" & V_DB_FILE & """;Persist Security Info=True;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
			Else
				sConnString = "Provider=" & C_PROVIDER_V3 & ";Data Source=""" & V_DB_FILE & """;Persist Security Info=True;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
			End If

			' The connection object is created once and reused on later calls.
			If V_CONN Is Nothing Then
				V_CONN = New OleDb.OleDbConnection
				V_CONN.ConnectionString = sConnString
			End If
			'cek if connection is open
			If V_CONN.State <> ConnectionState.Open Then
				' ConnectionString can only be changed while the connection is closed. The open
				' branch therefore closes first, so a changed V_DB_FILE takes effect on reconnect.
				V_CONN.ConnectionString = sConnString
				V_CONN.Open()
			ElseIf V_CONN.State = ConnectionState.Open Then
				V_CONN.Close()
				V_CONN.ConnectionString = sConnString
				V_CONN.Open()
			End If


			' Only the first column of the first row of ref_versi is used as the stored version.
			Dim oCmd As New System.Data.OleDb.OleDbCommand("SELECT * FROM ref_versi", V_CONN)

			Dim oVersi As OleDb.OleDbDataReader

			oVersi = oCmd.ExecuteReader()

			oVersi.Read()
			' Each known older version runs the remaining steps in order. For example, a stored
			' "R140911" runs update13_3, update13_4 and then update14. An unrecognised version
			' sets appStatus to False, yet the counter below is still read.
			If oVersi(0) <> V_VERSI_DB Then
				If oVersi(0) = "R261110" Then
					'update db
					update13()
					update13_2()
					update13_3()
					update13_4()
					update14()

				ElseIf oVersi(0) = "R240811" Then
					'update db
					update13_2()
					update13_3()
					update13_4()
					update14()
				ElseIf oVersi(0) = "R140911" Then
					'update db 
					update13_3()
					update13_4()
					update14()
				ElseIf oVersi(0) = "R131011" Then
					update13_4()
					update14()
				ElseIf oVersi(0) = "R251011" Then
					update14()
				Else
					errMsg = "Versi Database yang digunakan tidak sesuai."
					appStatus = False
				End If
			End If
			oVersi.Close()

			' The same command is reused, and only after the previous reader is closed. If there
			' is no jns_fk 3 row, Read returns False, the indexer throws, and the Catch returns
			' False.
			oCmd.CommandText = "SELECT counter FROM trx_fp_counter WHERE jns_fk = 3"
			oVersi = oCmd.ExecuteReader()
			oVersi.Read()
			V_MS_PM = oVersi(0)
			oVersi.Close()

			Return appStatus

		Catch ex As Exception
			' Every failure lands here, whether it comes from opening, the version check, the
			' upgrades or the counter read. It is logged and reported as False.
			errMsg = "Couldn't connect to DB. Message : " & ex.Message
			INSERT_LOG_TRACE(errMsg)

			Return False
		End Try
	End Function
	''' <summary>
	''' When V_CONN is Nothing, an unopened connection is created, so the state check below skips
	''' it. Session globals are cleared only when the connection was open. Either way the method
	''' returns True. V_FG_PPNBB, V_VAT_REFUND, V_MS_PM and V_ROLE are left as they were.
	''' </summary>
	Public Function F_CLOSE_DB(ByRef errMsg As String) As Boolean

		Try
			If V_CONN Is Nothing Then
				V_CONN = New OleDb.OleDbConnection
			End If
			If V_CONN.State = ConnectionState.Open Then

				V_CONN.Close()
				V_CONN.Dispose()
				V_IS_LOGIN = False
				V_CONN = Nothing
				V_U_NAME_LOGIN = Nothing
				V_DB_FILE = Nothing
				V_NPWP_LOOKUP = Nothing

				' Assigning Nothing to an Integer or Boolean stores 0 or False.
				V_TARIF_PPN = Nothing
				V_NPWP = Nothing
				V_NMWP = Nothing
				V_BK1 = Nothing
				V_BK2 = Nothing
				V_ID_SPT_OPEN = Nothing
				V_AUTO_NUM = Nothing

			End If
			Return True
		Catch ex As Exception
			errMsg = "Couldn't close DB connection. Message : " & ex.Message
			INSERT_LOG_TRACE(errMsg)
			Return False
		End Try
	End Function

	''' <summary>
	''' Checks the user against ref_user, fills V_ROLE, loads the first ref_profile row into the
	''' globals and takes the rates from common. errMsg is "0" unless an exception occurs, and
	''' retMsg carries the reason shown for a refusal. True is returned only when the user exists,
	''' the password matches or loginFromProfile skips the check, and ref_profile has a row.
	''' </summary>
	Public Function F_LOGIN(ByVal uName As String, ByVal passWd As String, ByRef retMsg As String, ByRef errMsg As String, Optional ByVal loginFromProfile As Boolean = False) As Boolean
		Dim appStatus As Boolean
		Dim oAuth As OleDb.OleDbDataReader = Nothing
		Try
			Dim common As New common
			errMsg = "0"
			Dim oCmd As New System.Data.OleDb.OleDbCommand
			oCmd.Connection = V_CONN
			oCmd.CommandText = "SELECT upwd, uaktif, nm_user, nip_user, kdgroup FROM ref_user WHERE uname = '" & ADD_QUOTE_ON_SQL(uName) & "'"
			oAuth = oCmd.ExecuteReader()
			If oAuth.HasRows() Then
				oAuth.Read()
				' The typed password is passed through ADD_QUOTE_ON_SQL before it is compared with
				' the stored upwd. When loginFromProfile is True the comparison is skipped, but
				' the user row must still exist.
				If oAuth(0).ToString = ADD_QUOTE_ON_SQL(passWd) Or loginFromProfile = True Then
					' Holds the escaped form of uName, not the raw input.
					V_U_NAME_LOGIN = ADD_QUOTE_ON_SQL(uName)
					' A nip_user of "000000000" derives the roles from kdgroup. Slot 0 gets
					' kdgroup, and slots 1 to 9 get "0" when kdgroup is "01" and "1" otherwise.
					' Any other nip_user must be a semicolon list of at least ten entries. Fewer
					' entries make rol(i) throw, and the Catch returns False.
					If oAuth("nip_user") = "000000000" Then
						V_ROLE(0) = oAuth("kdgroup")
						For i As Integer = 1 To 9
							V_ROLE(i) = IIf(oAuth("kdgroup") = "01", "0", "1")
						Next
					Else
						Dim rol() As String = Split(oAuth("nip_user"), ";")
						For i As Integer = 0 To 9
							V_ROLE(i) = rol(i)

						Next
					End If
					' The user reader must be closed before oCmd can run the profile query.
					oAuth.Close()
					oCmd.CommandText = "SELECT * FROM ref_profile"
					oAuth = oCmd.ExecuteReader()
					If oAuth.HasRows Then
						oAuth.Read()
						V_NPWP = oAuth("npwp")
						V_NMWP = oAuth("nama_wp_profile")
						V_BK1 = oAuth("th1")
						V_BK2 = oAuth("th2")
						' A flagppnbm of "0" gives False, and any other value gives True.
						V_FG_PPNBB = IIf(oAuth("flagppnbm") = "0", False, True)
						V_AUTO_NUM = False
						appStatus = True

					Else
						retMsg = "ProfileNull"

						V_NPWP = ""
						V_NMWP = ""
						V_BK1 = ""
						V_BK2 = ""

						' The string "-1" converts to True when stored in the Boolean.
						V_FG_PPNBB = "-1"
						appStatus = False
					End If
					' The rates load whether or not a profile row exists.
					V_TARIF_PPN = common.getTarifPPN

					V_VAT_REFUND = common.getTarifVAT()

				Else
					retMsg = "Password tidak sesuai."
					appStatus = False
				End If
			Else
				retMsg = "Username tidak ditemukan di database."
				appStatus = False
			End If
			' Closes whichever reader is current: the profile reader after a password match, the
			' user reader otherwise.
			oAuth.Close()
			Return appStatus
		Catch ex As Exception
			errMsg = "DB command failed. Message : " & ex.Message
			INSERT_LOG_TRACE(errMsg)
			' oAuth is still Nothing if the first ExecuteReader threw.
			If oAuth IsNot Nothing AndAlso Not oAuth.IsClosed Then oAuth.Close()
			Return False
		End Try
	End Function

	''' <summary>
	''' Loads at most one row, but the column schema is filled even when the table is empty, so
	''' IndexOf finds the field by name. An IndexOf of -1 means the field is absent. A missing table
	''' throws to the caller, since nothing here catches it.
	''' </summary>
	Public Function DoesFieldExist(ByVal tblName As String, ByVal fldName As String) As Boolean
		Dim dTable As New DataTable
		Dim strQuery As String = "Select TOP 1 * from " & tblName
		Dim dAdapter = New OleDb.OleDbDataAdapter(strQuery, V_CONN)
		dAdapter.Fill(dTable)
		Dim numIndex As Integer = dTable.Columns.IndexOf(fldName)
		If numIndex = -1 Then
			DoesFieldExist = False
		Else
			DoesFieldExist = True
		End If
		dTable.Dispose()
	End Function
	''' <summary>
	''' OLE DB "Tables" restrictions are catalog, schema, table name and table type, so index 2
	''' filters by name. An empty result means no such table.
	''' </summary>
	Public Function DoesTableExist(ByVal tblName As String) As Boolean
		Dim dTable As DataTable
		Const TABLE_TYPE As Integer = 2
		Dim array1(3) As String
		array1(TABLE_TYPE) = tblName
		dTable = V_CONN.GetSchema("Tables", array1)
		If dTable.Rows.Count = 0 Then
			DoesTableExist = False
		Else
			DoesTableExist = True
		End If
		dTable.Dispose()
	End Function


	'revisi 1.3 change to 1.3 v4
	Public Sub update13_4()
		' Each statement has its own Try, so a failure, such as a column or index that is already
		' there, shows a message and the next statement still runs.
		Try
			Dim oCommand As New OleDb.OleDbCommand
			oCommand.Connection = V_CONN
			Try


				oCommand.CommandText = "ALTER TABLE TMP_IMPORT_FAKTUR ADD COLUMN IDPENGGANTI varchar(255)"
				oCommand.ExecuteNonQuery()
			Catch ex As Exception

				SHOW_INFO(ex.Message)
			End Try
			Try

				' This still runs when ADD COLUMN above failed. It succeeds only if the column
				' exists by then.
				oCommand.CommandText = "CREATE INDEX IDPENGGANTI ON TMP_IMPORT_FAKTUR(IDPENGGANTI)"
				oCommand.ExecuteNonQuery()
			Catch ex As Exception
				SHOW_INFO(ex.Message)
			End Try
			Try

				oCommand.CommandText = "CREATE INDEX JNS_DOK2 ON trx_bukti_potong(JNS_DOK2)"
				oCommand.ExecuteNonQuery()
			Catch ex As Exception
				SHOW_INFO(ex.Message)
			End Try


			Try

				'update version
				oCommand.CommandText = "UPDATE ref_versi SET versi = '" & V_VERSI_DB & "'"
				' Writes V_VERSI_DB itself, not a version tied to this step. After this, the
				' stored version equals the target, even though F_CONNECT_DB goes on to run the
				' later steps in the same call.
				oCommand.ExecuteNonQuery()
			Catch ex As Exception
				SHOW_INFO(ex.Message)
			End Try


		Catch ex As Exception
			' Reached only by failures outside the inner Try blocks, such as building the command.
			SHOW_ERROR("Failed to check version 1.3 v4: " & ex.Message)
		End Try
	End Sub

  'revisi 1.3 change to 1.3 v3
  Public Sub update13_3()
    Try
      Dim oCommand As New OleDb.OleDbCommand
      oCommand.Connection = V_CONN
      Try


        ' Adds an index named [0] on the first numbered text column that update13 creates.
        oCommand.CommandText = "CREATE INDEX [0] ON TMP_IMPORT_FAKTUR([0])"
        oCommand.ExecuteNonQuery()
      Catch ex As Exception

        SHOW_INFO(ex.Message)
      End Try

      Try

        'update version
        oCommand.CommandText = "UPDATE ref_versi SET versi = '" & V_VERSI_DB & "'"
        oCommand.ExecuteNonQuery()
      Catch ex As Exception
        SHOW_INFO(ex.Message)
      End Try


    Catch ex As Exception
      SHOW_ERROR("Failed to check version 1.3 v3: " & ex.Message)
    End Try
  End Sub
  'revisi 1.3 change to 1.3 v2, update versi agar sesuai
  Public Sub update13_2()
    Try
      Dim oCommand As New OleDb.OleDbCommand
      oCommand.Connection = V_CONN
      Try


        'create counter untuk invoice
        oCommand.CommandText = "INSERT INTO trx_fp_counter VALUES (3, 3)"
        oCommand.ExecuteNonQuery()
      Catch ex As Exception

        SHOW_INFO(ex.Message)
      End Try

      Try

        'update version
        oCommand.CommandText = "UPDATE ref_versi SET versi = '" & V_VERSI_DB & "'"
        oCommand.ExecuteNonQuery()
      Catch ex As Exception
        SHOW_INFO(ex.Message)
      End Try


    Catch ex As Exception
      SHOW_ERROR("Failed to check version 1.3 v2: " & ex.Message)
    End Try
  End Sub

  'revisi 1.3, tambah table import faktur, index pd trx_bukti_potong & ref_partner
  Public Sub update13()
    Try
      ' Everything below, including every index and the version stamp, runs only when
      ' tmp_import_faktur is absent. If the table exists, this step does nothing.
      If (DoesTableExist("tmp_import_faktur") = False) Then

        Dim oCommand As New OleDb.OleDbCommand
        Try

          oCommand.Connection = V_CONN
          ' Creates twenty-five text columns named [0] to [24], plus FPS, PK_NON_FPS and the
          ' integer B2B3. This statement has no Catch of its own, so a failure skips all the
          ' indexes, passes through Finally and reaches the outer Catch.
          oCommand.CommandText = "CREATE TABLE TMP_IMPORT_FAKTUR ([0] varchar(255), [1] varchar(255), [2] varchar(255), [3] varchar(255), [4] varchar(255), [5] varchar(255), [6] varchar(255), [7] varchar(255), [8] varchar(255), [9] varchar(255), [10] varchar(255), [11] varchar(255), [12] varchar(255), [13] varchar(255), [14] varchar(255), [15] varchar(255), [16] varchar(255), [17] varchar(255), [18] varchar(255), [19] varchar(255), [20] varchar(255), [21] varchar(255), [22] varchar(255), [23] varchar(255), [24] varchar(255), FPS varchar(255), PK_NON_FPS varchar(255), B2B3 INTEGER)"
          oCommand.ExecuteNonQuery()


          Try

            oCommand.CommandText = "CREATE INDEX [1] ON TMP_IMPORT_FAKTUR([1])"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try

          Try

            oCommand.CommandText = "CREATE INDEX FPS ON TMP_IMPORT_FAKTUR(FPS)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try

          Try

            oCommand.CommandText = "CREATE INDEX PK_NON_FPS ON TMP_IMPORT_FAKTUR(PK_NON_FPS)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try

          Try

            oCommand.CommandText = "CREATE INDEX B2B3 ON TMP_IMPORT_FAKTUR(B2B3)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try

          Try

            ' This step also indexes the existing trx_bukti_potong and ref_partner tables. Each
            ' index is tried separately, so one failure does not stop the others.
            oCommand.CommandText = "CREATE INDEX MASA_BLN1 ON trx_bukti_potong(MASA_BLN1)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX MASA_BLN2 ON trx_bukti_potong(MASA_BLN2)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX MASA_THN ON trx_bukti_potong(MASA_THN)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX REV ON trx_bukti_potong(REV)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX JNS_TRANS ON trx_bukti_potong(JNS_TRANS)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX JNS_DOK ON trx_bukti_potong(JNS_DOK)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX ID_TRANS ON trx_bukti_potong(ID_TRANS)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX NO_DOK ON trx_bukti_potong(NO_DOK)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX ID_EDIT ON trx_bukti_potong(ID_EDIT)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX FG_LOCKED ON trx_bukti_potong(FG_LOCKED)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX FG_AKTIF ON trx_bukti_potong(FG_AKTIF)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX NPWP_PARTNER ON ref_partner(NPWP_PARTNER)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
          Try

            oCommand.CommandText = "CREATE INDEX NPWP_OR_TIN ON ref_partner(NPWP_OR_TIN)"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try

          Try

            'update version
            oCommand.CommandText = "UPDATE ref_versi SET versi = '" & V_VERSI_DB & "'"
            oCommand.ExecuteNonQuery()
          Catch ex As Exception
            SHOW_INFO(ex.Message)
          End Try
        Finally
          ' Disposes the command whether or not CREATE TABLE succeeded.
          oCommand.Dispose()
        End Try
      End If

    Catch ex As Exception
      SHOW_ERROR("Failed to check version 1.3 : " & ex.Message)
    End Try
  End Sub

  'revisi 1.4, tambah table data jatah faktur
  Private Sub update14()
    ' Creates REF_JATAH_FAKTUR only when it is absent, and never stamps ref_versi. So for a stored
    ' "R251011" only this step runs, ref_versi keeps that value, and the step runs again on every
    ' connect, where DoesTableExist skips the creation.
    Try
      If (DoesTableExist("ref_jatah_faktur") = False) Then

        Dim oCommand As New OleDb.OleDbCommand
        Try

          oCommand.Connection = V_CONN
          ' A failed CREATE TABLE is dropped by the empty Catch below, with no message and no log
          ' entry.
          oCommand.CommandText = "CREATE TABLE REF_JATAH_FAKTUR (nomor varchar(255), awal varchar(255), akhir varchar(255))"
          oCommand.ExecuteNonQuery()

        Catch ex As Exception

        Finally
          oCommand.Dispose()
        End Try
      End If

    Catch ex As Exception
      SHOW_ERROR("Failed to check version 1.4 : " & ex.Message)
    End Try
  End Sub

	Public Sub SHOW_ERROR(ByVal msg As String)
		' All three helpers show a modal box with a single OK button and differ only in caption
		' and icon. Each failing upgrade statement therefore pauses the connect until the box is
		' dismissed.
		MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
	End Sub
	Public Sub SHOW_INFO(ByVal msg As String)
		MessageBox.Show(msg, "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
	End Sub
	Public Sub SHOW_WARNING(ByVal msg As String)
		MessageBox.Show(msg, "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
	End Sub

	''' <summary>
	''' True when a grid's Click landed on a cell or a row header, not on a column header or the
	''' empty area. A Click that carries no mouse position counts as one on a cell.
	''' </summary>
	Public Function IS_ROW_CLICK(ByVal grid As DataGridView, ByVal e As EventArgs) As Boolean
		Dim m As MouseEventArgs = TryCast(e, MouseEventArgs)
		If m Is Nothing Then Return True
		' HitTest takes the click position in the grid's client coordinates. A click on a column
		' header returns ColumnHeader, so the result is False.
		Dim hit As DataGridViewHitTestType = grid.HitTest(m.X, m.Y).Type
		Return hit = DataGridViewHitTestType.Cell OrElse hit = DataGridViewHitTestType.RowHeader
	End Function


  Public Sub INSERT_LOG_TRACE(ByVal msg As String, Optional ByVal jnsLog As String = "")
    ' Every exception, including a failure to create the folder or open the file, is swallowed.
    ' Logging therefore never raises into callers such as F_CONNECT_DB.
    Try
      If (My.Computer.FileSystem.DirectoryExists(logPath) = False) Then
        My.Computer.FileSystem.CreateDirectory(logPath)
      End If

      ' The file name is today's date as yyyy-MM-dd followed by jnsLog and ".log". A non-empty
      ' jnsLog therefore writes to a separate file for the same day, and True appends to an
      ' existing file.
      Dim logSW As New StreamWriter(logPath & "\" & Today.ToString("yyyy-MM-dd") & jnsLog & ".log", True)
      ' Each entry is one timestamped line followed by a blank line, and the file is flushed and
      ' closed after every call.
      logSW.WriteLine("[" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "] :" & msg)
      logSW.WriteLine()
      logSW.Flush()
      logSW.Close()
      logSW.Dispose()
    Catch ex As Exception
    End Try
  End Sub

End Module

Imports MySql.Data.MySqlClient
Imports System.IO
Imports MySql.Data

Partial Module Module1
	''' <summary>
	''' Shared connection; on a MySqlException, each full-privilege helper passes it to CN_Close
	''' before logging.
	''' </summary>
	Friend CoN As MySqlConnection
	''' <summary>
	''' Command object shared by VerificarALGO_en_SUC and ObtenerDatos_en_SUC, which replace its
	''' connection, text and parameters on each call; it must already exist, and calls must not
	''' overlap.
	''' </summary>
	Friend MyCommandsUS As MySqlCommand
	''' <summary>
	''' Seconds for local connection timeouts and for the command timeout in VerificarALGO_en_SUC.
	''' </summary>
	Friend Const TimeOutMainSql As Integer = 240
	''' <summary>
	''' Seconds for remote connection and command timeouts; CrearVariosSuc also passes it to
	''' Thread.Sleep, where it means 100 milliseconds.
	''' </summary>
	Friend Const TimeOutMainSqlRemote As Integer = 100

	''' <summary>
	''' Root password for the full-privilege helpers and for the mysqlcheck and mysqldump runs,
	''' which receive it through the MYSQL_PWD environment variable.
	''' </summary>
	Private Const Password_Global As String = "<ROOT_PASSWORD>"

	''' <summary>
	''' Returns hdireccion from the first row of FIJOS on the given server, an empty string if the
	''' table has no rows, or Nothing on a MySqlException.
	''' </summary>
	Friend Function VerificarSucursal(ByVal cServer As String, ByVal cuser As String, ByVal cpassword As String, ByVal cDataBase As String) As String
		' Creando la conexion
		Dim MyConnection As MySqlConnection = New MySqlConnection
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSqlRemote
		' Abre la conexion
		MyConnection = New MySqlConnection(str.ToString)
		Try
			MyConnection.Open()
			Dim da As New MySqlDataAdapter
			Dim mydt As New DataTable
			Dim MyCommands As New MySqlCommand
			' Creando select
			MyCommands = MyConnection.CreateCommand()
			MyCommands.CommandText = "select hdireccion FROM FIJOS"
			da.SelectCommand = MyCommands
			da.Fill(mydt)
			Dim RegisT As String = ""
			' Actualizar datos
			If mydt.Rows.Count > 0 Then
				RegisT = mydt.Rows(0).Item("hdireccion").ToString
			End If

			MyConnection.Close()
			MyConnection.Dispose()

			Return RegisT
		Catch ex As MySqlException
			MyConnection.Close()
			MyConnection.Dispose()
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Returns 1 when at least one row has EL_pROD in EN_CAMPO and 2 when none does; the Return
	''' Nothing in the handler yields 0 for a Short, so 0 means a database error.
	''' </summary>
	Friend Function VerificarALGO_en_SUC(ByVal cServer As String, ByVal cuser As String, ByVal cpassword As String, ByVal cDataBase As String, ByVal EN_TABLA As String,
										ByVal EN_CAMPO As String, ByVal EL_pROD As String) As Short
		' Creando la conexion
		Dim MyConnection As MySqlConnection = New MySqlConnection
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSqlRemote
		' Abre la conexion
		MyConnection = New MySqlConnection(str.ToString)
		Try
			MyConnection.Open()

			Dim da As New MySqlDataAdapter
			Dim mydt As New DataTable
			MyCommandsUS.Connection = MyConnection
			' Only the trimmed value is bound as @valor; the table and column names are spliced
			' into the text as given, so they must be identifiers from the program.
			MyCommandsUS.CommandText = "select " & Trim(EN_CAMPO) & " FROM " & EN_TABLA & " WHERE " & Trim(EN_CAMPO) & "=@valor"
			MyCommandsUS.Parameters.Clear()
			MyCommandsUS.Parameters.AddWithValue("@valor", Trim(EL_pROD))
			MyCommandsUS.CommandTimeout = TimeOutMainSql
			da.SelectCommand = MyCommandsUS
			da.Fill(mydt)
			Dim RegisT As Integer = 2
			' Actualizar datos
			If mydt.Rows.Count > 0 Then
				RegisT = 1
			End If
			CN_Close(MyConnection)
			Return RegisT
		Catch ex As MySqlException
			CN_Close(MyConnection)
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Returns the requested columns of the first matching row, joined with a trailing "|" after
	''' each, or an empty string when no row matches or on a MySqlException.
	''' </summary>
	Friend Function ObtenerDatos_en_SUC(ByVal cServer As String, ByVal cuser As String, ByVal cpassword As String, ByVal cDataBase As String, ByVal EN_TABLA As String,
										ByVal TRAER_CAMPOS As String, ByVal EN_CAMPO As String, ByVal Aconsultar As String) As String
		' Creando la conexion
		Dim MyConnection As MySqlConnection = New MySqlConnection
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSqlRemote
		' Abre la conexion
		MyConnection = New MySqlConnection(str.ToString)
		Try
			MyConnection.Open()

			Dim da As New MySqlDataAdapter
			Dim mydt As New DataTable
			MyCommandsUS.Connection = MyConnection
			MyCommandsUS.CommandText = "select " & Trim(TRAER_CAMPOS) & " FROM " & EN_TABLA & " WHERE " & Trim(EN_CAMPO) & "=@valor;"
			MyCommandsUS.Parameters.Clear()
			MyCommandsUS.Parameters.AddWithValue("@valor", Trim(Aconsultar))
			MyCommandsUS.CommandTimeout = TimeOutMainSqlRemote
			da.SelectCommand = MyCommandsUS
			da.Fill(mydt)
			' Split on commas with no per-entry trim, e.g. "nombre,precio" returning Ana and 10
			' gives "Ana|10|"; an entry such as " precio" must match a returned column name
			' exactly or the lookup throws outside the MySqlException handler.
			Dim Campos() As String = Split(Trim(TRAER_CAMPOS), ",")
			Dim RegisT As String = ""
			' Actualizar datos
			If mydt.Rows.Count > 0 Then
				For X As Integer = 0 To UBound(Campos)
					' Skips empty entries, so a trailing comma in TRAER_CAMPOS adds nothing.
					If Campos(X) <> "" Then
						RegisT = RegisT & mydt.Rows(0).Item(Campos(X)).ToString & "|"
					End If
				Next
			End If
			CN_Close(MyConnection)
			Return RegisT
		Catch ex As MySqlException
			CN_Close(MyConnection)
			Return ""
		End Try
	End Function

	''' <summary>
	''' Runs one statement on the local database as the main application account; the loop runs at
	''' most twice because the first failure retries and every path then reaches Return.
	''' </summary>
	Friend Function CrearVarios(ByVal Sqlsen As String, Optional ByVal Silencioso As Short = 0) As Boolean
		Dim XINTENTOS As Byte = 0
		While True
			'creando la conexion
			Dim str As New MySqlConnectionStringBuilder
			str.Server = Ser_localHost
			str.Database = DBGlobal
			str.UserID = UserDordaBexRoot
			str.Password = PassDordaBexRoot
			str.ConnectionTimeout = TimeOutMainSql
			Dim resultado As Boolean = False
			' reemplaso cualquier protector mal intencionado
			Sqlsen = Sqlsen.Replace("\", "")
			Try
				' conectandonos a la BD
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					' ejecutando sentencia
					Dim command As New MySqlCommand(Sqlsen, connection)
					command.ExecuteNonQuery()
					'cerramos la conexion
					connection.Close()
					'se inserto con exito
					resultado = True
				End Using
			Catch ex As Exception
				' The first failure of any kind waits 1.2 seconds and retries; the second logs the
				' error, records it through MarcarAbusoFalla and shows a dialog unless Silencioso
				' is non-zero.
				If XINTENTOS = 0 Then
					XINTENTOS += 1
					System.Threading.Thread.Sleep(1200)
					Continue While
				Else
					Errores_locales("", ex.Message, "Error en Proceso de escritura en servidor")
					MarcarAbusoFalla("Error en Base de Datos", FechaFormatedYMD(Main.LblFecaja.Text), PrepararFormatoTimeFree(Main.LblHora.Text), UsuarioEnMemoriaTemporal, 1, ex.Message)
					If Silencioso = 0 Then
						MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical, "Error general")
					End If
				End If
			End Try
			' resultado is reset to False on each pass, so this returns True only when
			' ExecuteNonQuery finished on the current pass.
			Return resultado
		End While
	End Function

	''' <summary>
	''' Remote counterpart of CrearVarios with optional positional values; unlike CrearVarios, it
	''' does not call MarcarAbusoFalla on the second failure.
	''' </summary>
	Friend Function CrearVariosSuc(ByVal cServer As String, ByVal cuser As String, ByVal Cpassword As String, ByVal CDataBase As String, ByVal Sqlsen As String, Optional ByVal Silencioso As Short = 0, Optional ByVal Valores() As Object = Nothing) As Boolean
		Dim XINTENTOS As Byte = 0
		While True
			'creando la conexion
			Dim str As New MySqlConnectionStringBuilder
			str.Server = cServer
			str.Database = CDataBase
			str.UserID = cuser
			str.Password = Cpassword
			str.ConnectionTimeout = TimeOutMainSqlRemote
			Dim resultado As Boolean = False
			' reemplaso cualquier protector mal intencionado
			Sqlsen = Sqlsen.Replace("\", "")
			Try
				' conectandonos a la BD
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					' ejecutando sentencia
					Dim command As New MySqlCommand(Sqlsen, connection)
					' Values are bound by position as @p0, @p1 and so on, e.g. Valores {5, "x"}
					' binds @p0=5 and @p1="x", so the statement must use exactly those names.
					If Valores IsNot Nothing Then For i As Integer = 0 To Valores.Length - 1 : command.Parameters.AddWithValue("@p" & i, Valores(i)) : Next
					command.ExecuteNonQuery()
					'cerramos la conexion
					connection.Close()
					'se inserto con exito
					resultado = True
				End Using
			Catch ex As Exception
				If XINTENTOS = 0 Then
					XINTENTOS += 1
					System.Threading.Thread.Sleep(TimeOutMainSqlRemote)
					Continue While
				Else
					Errores_locales("", ex.Message, "Error en Proceso de escritura en servidor")
					If Silencioso = 0 Then
						MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical, "Error general")
					End If
				End If
			End Try
			Return resultado
		End While
	End Function

	''' <summary>
	''' Drops and recreates the delete-audit trigger on ventas in DBGlobal with a single command,
	''' and returns True only if that command succeeds.
	''' </summary>
	Friend Function ImplementTrigers() As Boolean
		Dim Resultado = False
		Dim InventaLooper As Short = 0
		' For each deleted row whose fmensaje is not 'depreciado', the trigger writes an
		' nauditoria row whose text is cut to 150 characters, with the client name cut to 20.
		Dim N_SentenciA As Object = "DROP TRIGGER IF EXISTS trg_delete_ventas_auditoria;
            CREATE TRIGGER trg_delete_ventas_auditoria AFTER DELETE ON ventas FOR EACH ROW BEGIN    IF OLD.fmensaje <> 'depreciado' THEN        INSERT INTO nauditoria (ntabla, nfecha, ntime, nusuarioguardia, nregistros, ntabaudithas)        VALUES ('ventas',CURDATE(),CURTIME(),CURRENT_USER(),1,LEFT(CONCAT('Eliminación - Ped Nro: ',OLD.fpedid,',Doc Nro: ', OLD.fnumero,', Cliente: ', LEFT( OLD.fclienten,20),', Total: ', OLD.ftotal),150));    END IF; END;"
		If CrearConFullPrivilegesWhitDatabase(N_SentenciA, DBGlobal) Then
			InventaLooper += 1
		End If
		If InventaLooper > 0 Then
			Resultado = True
		End If
		Return Resultado
	End Function

	''' <summary>
	''' Runs a statement as root with no default database; only a MySqlException is handled, so
	''' other exceptions reach the caller.
	''' </summary>
	Friend Function CrearConFullPrivileges(ByVal Nsentences As String, Optional ByVal Silencioso As Short = 0) As Boolean
		Dim XINTENTOS As Byte = 0
		While True
			'creando la conexion
			Dim str As New MySqlConnectionStringBuilder
			str.Server = Ser_localHost
			str.UserID = "root"
			str.Password = Password_Global
			str.ConnectionTimeout = TimeOutMainSql
			Dim resultado As Boolean = False
			Try
				' conectandonos a la BD
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					' ejecutando sentencia
					Dim command As New MySqlCommand(Nsentences, connection)
					command.ExecuteNonQuery()
					'cerramos la conexion
					connection.Close()
					'se inserto con exito
					resultado = True
				End Using
			Catch ErrSql As MySqlException
				CN_Close(CoN)
				Dim SentenciaLog As String = Nsentences
				' InStr with CompareMethod.Text matches case-insensitively and masks everything
				' from the clause onward, e.g. "CREATE USER 'u'@'%' IDENTIFIED BY 'k'" is logged
				' as "CREATE USER 'u'@'%' IDENTIFIED BY '***'".
				Dim PosClave As Integer = InStr(SentenciaLog, " IDENTIFIED BY ", CompareMethod.Text)
				If PosClave > 0 Then
					SentenciaLog = Left(SentenciaLog, PosClave - 1) & " IDENTIFIED BY '***'"
				End If
				Errores_locales(ErrSql.Number, ErrSql.Message, SentenciaLog)
				' With Silencioso non-zero, every error returns False after logging, so silent
				' calls never get the 1045 retry.
				If Silencioso = 0 Then
					Select Case ErrSql.Number
						Case 1007
						Case 1045
							' Error 1045 calls CorregirKeysMain once, waits 200 ms and retries; a
							' second 1045, like error 1007, returns False with no dialog.
							If XINTENTOS = 0 Then
								XINTENTOS += 1

								Dim EjecutarKeyloc As Boolean = CorregirKeysMain(Ser_localHost)
								System.Threading.Thread.Sleep(200)
								Continue While
							End If
						Case Else
							MsgBox("Error tipo  " & ErrSql.Number & vbCrLf & ErrSql.Message, MsgBoxStyle.Question + MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, "Error " & Err.Number)
					End Select
				End If
				Return False
			End Try
			Return resultado
		End While
	End Function

	''' <summary>
	''' Same as CrearConFullPrivileges but with a default database selected, no masking of the
	''' logged statement, and no silent mode, so the 1045 retry and the dialogs always apply.
	''' </summary>
	Friend Function CrearConFullPrivilegesWhitDatabase(ByVal Nsentences As String, ByVal CDataBase As String) As Boolean
		Dim XINTENTOS As Byte = 0
		While True
			'creando la conexion
			Dim str As New MySqlConnectionStringBuilder
			str.Server = Ser_localHost
			str.UserID = "root"
			str.Password = Password_Global
			str.Database = CDataBase
			str.ConnectionTimeout = TimeOutMainSql
			Dim resultado As Boolean = False
			Try
				' conectandonos a la BD
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					' ejecutando sentencia
					Dim command As New MySqlCommand(Nsentences, connection)
					command.ExecuteNonQuery()
					'cerramos la conexion
					connection.Close()
					'se inserto con exito
					resultado = True
				End Using
			Catch ErrSql As MySqlException
				CN_Close(CoN)
				Errores_locales(ErrSql.Number, ErrSql.Message, Nsentences)
				Select Case ErrSql.Number
					Case 1007
					Case 1045
						If XINTENTOS = 0 Then
							XINTENTOS += 1

							Dim EjecutarKeyloc As Boolean = CorregirKeysMain(Ser_localHost)
							System.Threading.Thread.Sleep(200)
							Continue While
						End If
					Case Else
						MsgBox("Error tipo  " & ErrSql.Number & vbCrLf & ErrSql.Message, MsgBoxStyle.Question + MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, "Error " & Err.Number)
				End Select
				Return False
			End Try
			Return resultado
		End While
	End Function

	''' <summary>
	''' Drops and then recreates the three database accounts used by the program.
	''' </summary>
	Friend Sub ReiniciarLosUsuarios()
		BorrarlosUsuariosDB()
		CrearlosUsuariosDB()
	End Sub

	Private Sub BorrarlosUsuariosDB()
		Dim borrados As Short
		' Each drop runs silently, so an account that does not exist only produces a log entry and
		' False.
		Dim RESULTADO As Boolean = CrearConFullPrivileges("DROP USER '" & UserDordaBexRoot & "'@'%'", 1)
		If RESULTADO = True Then
			borrados += 1
		End If

		Dim UserAppSt As String = "AppStrokeDordaBex_w"
		Dim RESULTA2 As Boolean = CrearConFullPrivileges("DROP USER '" & UserAppSt & "'@'%'", 1)
		If RESULTA2 = True Then
			borrados += 1
		End If

		Dim UserC2nsultSt As String = "ConsultStrokeDordaBex_w"
		Dim RESULTA3 As Boolean = CrearConFullPrivileges("DROP USER '" & UserC2nsultSt & "'@'%'", 1)
		If RESULTA3 = True Then
			borrados += 1
		End If

	End Sub

	''' <summary>
	''' Creates a full-privilege account with the main credentials, a read-write account limited to
	''' INSERT, SELECT, UPDATE and DELETE, and a SELECT-only account; only the closing FLUSH
	''' PRIVILEGES shows dialogs.
	''' </summary>
	Private Sub CrearlosUsuariosDB()
		Dim RESULTAD As Boolean = CrearConFullPrivileges("CREATE USER '" & UserDordaBexRoot & "'@'%' IDENTIFIED BY '" & PassDordaBexRoot & "'", 1)
		Dim RESULTAD2 As Boolean = CrearConFullPrivileges("GRANT ALL PRIVILEGES ON *.* to '" & UserDordaBexRoot & "'", 1)
		Dim UserAppSt As String = "AppStrokeDordaBex_w"
		Dim RESULTA2 As Boolean = CrearConFullPrivileges("CREATE USER '" & UserAppSt & "'@'%' IDENTIFIED BY '<APP_USER_PASSWORD>'", 1)
		Dim RESULTA22 As Boolean = CrearConFullPrivileges("GRANT INSERT,SELECT,UPDATE, DELETE ON *.* to '" & UserAppSt & "'", 1)
		Dim UserC2nsultSt As String = "ConsultStrokeDordaBex_w"
		Dim RESULTA3 As Boolean = CrearConFullPrivileges("CREATE USER '" & UserC2nsultSt & "'@'%' IDENTIFIED BY '<QUERY_USER_PASSWORD>'", 1)
		Dim RESULTA33 As Boolean = CrearConFullPrivileges("GRANT SELECT ON *.* to '" & UserC2nsultSt & "'", 1)
		Dim RESULTA433 As Boolean = CrearConFullPrivileges("FLUSH PRIVILEGES", 0)
	End Sub

	''' <summary>
	''' Returns False at once for an empty name; otherwise it backs up the database, waits for the
	''' dump, drops the database and, on success, drops the accounts.
	''' </summary>
	Friend Function Dkill_dBase(ByVal dbasetomake As String) As Boolean
		Dim resultado = False
		If dbasetomake = "" Then
			Return False
		End If
		' The file identifier ends with the first three characters of the time-of-day text with
		' colons removed, e.g. a text of 14:35:20 gives "143".
		MakeAccionBackup(RutaBackup.ToString, dbasetomake, RifEmpresa.ToString & "Elimin-at-time-" & Left(Replace(TimeOfDay, ":", "", 1, -1, CompareMethod.Binary), 3))
		' Pumps UI messages while the background dump runs, so the drop never starts before
		' mysqldump returns; when no dump was started, the loop ends at once.
		Do While ProcesoSegundoPlano IsNot Nothing AndAlso ProcesoSegundoPlano.IsBusy
			Application.DoEvents()
			System.Threading.Thread.Sleep(100)
		Loop
		' Backticks inside the name are doubled, e.g. my`db becomes `my``db`, so the name stays
		' one quoted identifier.
		Dim Eliminada = CrearVarios("DROP DATABASE `" & Replace(dbasetomake, "`", "``") & "`", 0)
		If Eliminada = True Then
			BorrarlosUsuariosDB()
			resultado = True
		Else
		End If
		Return resultado
	End Function

	''' <summary>
	''' Runs mysqlcheck on one database and returns True only when ValidateTablas then reports 0; it
	''' returns False when mysqlcheck.exe is absent or anything throws.
	''' </summary>
	Friend Function Optimizar_Base(ByVal dbasetomake As String, ByVal PARAmeters1 As Short) As Boolean
		If My.Computer.FileSystem.FileExists(RutaMysqlS.ToString & "mysqlcheck.exe") = False Then
			Return False
		End If
		Dim Parametros As String
		' Modes: 0 checks, 1 and 4 check with auto-repair, 2 repairs, 3 optimizes, and any other
		' value only checks.
		If PARAmeters1 = 0 Then
			Parametros = " --check "
		ElseIf PARAmeters1 = 1 Then
			Parametros = " --check --auto-repair "
		ElseIf PARAmeters1 = 2 Then
			Parametros = " --repair "
		ElseIf PARAmeters1 = 3 Then
			Parametros = " --optimize "
		ElseIf PARAmeters1 = 4 Then
			Parametros = " --check --auto-repair "
		Else
			Parametros = " --check "
		End If
		Try
			Dim start As New System.Diagnostics.ProcessStartInfo
			start.FileName = RutaMysqlS.ToString & "mysqlcheck.exe"
			start.Arguments = " --user=root" & Parametros & " " & dbasetomake
			start.UseShellExecute = False
			' UseShellExecute must be False for EnvironmentVariables to take effect, and passing
			' the password this way keeps it off the command line.
			start.EnvironmentVariables("MYSQL_PWD") = Password_Global
			Using proceso As Process = Process.Start(start)
				proceso.WaitForExit()
			End Using
			' The exit code of mysqlcheck is not read; ValidateTablas alone decides the result.
			Dim mmg As Short = ValidateTablas()
			If mmg = 0 Then
				Return True
			End If
			Return False
		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Worker that runs mysqldump off the UI thread; Varx1 and Varx2 carry the database name and
	''' folder into DoWork.
	''' </summary>
	Private WithEvents ProcesoSegundoPlano As New System.ComponentModel.BackgroundWorker
	Dim Varx1 As String
	Dim Varx2 As String
	''' <summary>
	''' Full path of the latest dump file, set by MakeAccionBackup and read by the worker and by
	''' RespaldarEnlaNube.
	''' </summary>
	Dim RespaldoA As String

	''' <summary>
	''' Chooses the backup folder, names the day's dump file and starts the worker; it returns True
	''' once the worker starts or when today's file already exists.
	''' </summary>
	Friend Function MakeAccionBackup(ByVal ruta_backup As String, ByVal Dbasetomake As String, ByVal identerprise As String) As Boolean
		Try
			If ruta_backup = "" Then
				ruta_backup = RutaLocal.ToString & "SafeDB\"
				If My.Computer.FileSystem.DirectoryExists(ruta_backup) = False Then
					My.Computer.FileSystem.CreateDirectory(ruta_backup)
				End If
			Else
				' A named route gets a subfolder built from a fixed slice of a literal, "-Backup-"
				' and the first 13 characters of the cleaned company name with apostrophes
				' removed; any failure falls back to SafeDB, which that path does not create.
				ruta_backup = ruta_backup & Mid("Sistemas DordaBex - Gym ", 17, 6) & "-Backup-" & Replace(Left(ReemP(NombreEmpresa.ToString), 13), "'", "", 1, -1, CompareMethod.Binary) & "\"
				If My.Computer.FileSystem.DirectoryExists(ruta_backup) = False Then
					My.Computer.FileSystem.CreateDirectory(ruta_backup)
				End If
			End If

		Catch ex As Exception
			'si falla algo pues, que se salve por la tangente xD
			ruta_backup = RutaLocal.ToString & "SafeDB\"
		End Try
		' Exit Function returns the default False when mysqldump.exe is absent.
		If My.Computer.FileSystem.FileExists(RutaMysqlS.ToString & "mysqldump.exe") = False Then
			Exit Function
		End If
		' Day and month are not zero-padded, so day 5 of month 3 gives "-5-3-"; the same
		' identifier therefore yields at most one dump per day.
		RespaldoA = ruta_backup & "Respaldo " & identerprise & "-" & Today.Day & "-" & Today.Month & "-" & Today.Year & ".sql"

		If (My.Computer.FileSystem.FileExists(RespaldoA)) Then
			Return True
		End If
		Try
			Varx1 = Dbasetomake
			Varx2 = ruta_backup
			' RunWorkerAsync throws while a dump is still running; the handler turns that into
			' False.
			ProcesoSegundoPlano.RunWorkerAsync()
			Return True
		Catch ex As Exception
			Return False
		End Try
	End Function

	''' <summary>
	''' Runs mysqldump for one database into RespaldoA and then writes an instructions file into the
	''' folder; it returns True even when mysqldump itself failed.
	''' </summary>
	Private Function HacerRespaldoSegundoPlano(ByVal Dbasetomake As String, ByVal RutaBackUpLocal As String, ByVal worker As ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs) As Boolean
		' mysqldump receives the path with forward slashes, inside quotes, so spaces in the folder
		' or file name are kept.
		Dim RespaldoNow As String = Replace(RespaldoA, "\", "/", 1, -1, CompareMethod.Binary)
		Try
			Dim start As New System.Diagnostics.ProcessStartInfo
			start.FileName = RutaMysqlS.ToString & "mysqldump.exe"
			' --databases makes the dump include the CREATE DATABASE and USE statements, so a
			' restore recreates the database by name.
			start.Arguments = " --opt --user=root --host=" & Ser_localHost & " --databases " & Dbasetomake & " -r """ & RespaldoNow & """"
			start.UseShellExecute = False
			start.CreateNoWindow = True
			start.EnvironmentVariables("MYSQL_PWD") = Password_Global
			start.WindowStyle = ProcessWindowStyle.Hidden
			Using proceso As Process = Process.Start(start)
				proceso.WaitForExit()
			End Using
			MadeFileInstrucciones(RutaBackUpLocal & "INSTRUCCIONES SOBRE BACKUP " & Mid("Sistemas DordaBex - Gym ", 17, 6) & ".TXT")
			Return True
		Catch ex As Exception
			Return False
		End Try

	End Function

	''' <summary>
	''' Runs on the worker thread and stores the dump result in e.Result, which RunWorkerCompleted
	''' does not read.
	''' </summary>
	Private Sub ProcesoSegundoPlano_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ProcesoSegundoPlano.DoWork
		Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

		worker.WorkerReportsProgress = True
		worker.WorkerSupportsCancellation = True
		' Cancellation is checked only once, before the dump starts; a dump in progress cannot be
		' cancelled.
		If (worker.CancellationPending = True) Then
			e.Cancel = True
		Else
			' Realizar la tarea en segundo plano
			e.Result = HacerRespaldoSegundoPlano(Varx1, Varx2, worker, e)
		End If

	End Sub

	Private Sub ProcesoSegundoPlano_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ProcesoSegundoPlano.ProgressChanged
	End Sub

	Private MakeNubeNow As Boolean

	''' <summary>
	''' Any completion without an error or a cancellation starts the cloud copy, whatever the dump
	''' returned.
	''' </summary>
	Private Sub ProcesoSegundoPlano_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ProcesoSegundoPlano.RunWorkerCompleted
		If (e.Error IsNot Nothing) Then
			' Manejar el error si es necesario
		ElseIf e.Cancelled Then
			' Manejar la cancelación si es necesario
		Else
			' Tarea completada satisfactoriamente
			RespaldarEnlaNube()
		End If
	End Sub

	''' <summary>
	''' Makes one extra dump of DBGlobal into RoutInCloud; it does nothing when no dump path is set
	''' (Nothing also compares equal to ""), when RoutInCloud is empty, or after a cloud dump has
	''' already started.
	''' </summary>
	Public Sub RespaldarEnlaNube()
		If RespaldoA = "" Then
			Exit Sub
		End If
		If RoutInCloud.ToString = "" Then
			Exit Sub
		End If
		If MakeNubeNow = True Then
			Exit Sub
		End If

		' MakeAccionBackup returns right after starting the worker, so the flag is set before the
		' cloud dump completes; its completion calls back here and stops at the flag check, and
		' since the flag is set only here, at most one cloud dump is started per run.
		MakeAccionBackup(RoutInCloud.ToString, DBGlobal, RifEmpresa.ToString)
		MakeNubeNow = True
	End Sub

End Module

Imports MySql.Data.MySqlClient

Partial Module Module1
	Friend CoNsus As MySqlConnection

	' Abre la conexion compartida CoN y deja listos MyCommand, MyAdapter, MyData y MyCommandsUS
	Friend Function ConectaLe(ByVal cServer As String, ByVal cuser As String, ByVal cpassword As String, ByVal cDataBase As String) As Boolean
		CN_Close(CoN)
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSql
		Try
			CoN = New MySqlConnection(str.ToString)
			CoN.Open()
			If MyCommand Is Nothing Then MyCommand = New MySqlCommand
			If MyAdapter Is Nothing Then MyAdapter = New MySqlDataAdapter
			If MyData Is Nothing Then MyData = New DataTable
			If MyCommandsUS Is Nothing Then MyCommandsUS = New MySqlCommand
			MyCommand.Parameters.Clear()
			MyCommand.Connection = CoN
			MyCommand.CommandTimeout = TimeOutMainSql
			Return True
		Catch ex As Exception
			CN_Close(CoN)
			Return False
		End Try
	End Function

	Friend Sub CN_Close(ByVal cConexion As MySqlConnection)
		If cConexion Is Nothing Then Exit Sub
		Try
			If cConexion.State <> ConnectionState.Closed Then cConexion.Close()
			cConexion.Dispose()
		Catch ex As Exception
		End Try
	End Sub

	' 0 si el campo no existe en la tabla de DBGlobal
	Friend Function CheckNcampo(ByVal campo As String, ByVal tabla As String) As Integer
		Dim str As New MySqlConnectionStringBuilder
		str.Server = Ser_localHost
		str.Database = DBGlobal
		str.UserID = UserDordaBexRoot
		str.Password = PassDordaBexRoot
		str.ConnectionTimeout = TimeOutMainSql
		Try
			Using connection As New MySqlConnection(str.ToString)
				connection.Open()
				Dim command As New MySqlCommand("select count(*) from information_schema.COLUMNS where TABLE_SCHEMA=@db and TABLE_NAME=@tabla and COLUMN_NAME=@campo", connection)
				command.Parameters.AddWithValue("@db", DBGlobal)
				command.Parameters.AddWithValue("@tabla", tabla)
				command.Parameters.AddWithValue("@campo", campo)
				Return CInt(command.ExecuteScalar())
			End Using
		Catch ex As Exception
			Return 0
		End Try
	End Function

	' Crea las tablas que agrega la actualizacion de la base de datos; >0 creada o ya existente
	Friend Function MakeTableDataBaseAll(ByVal ntabla As String) As Integer
		Dim Campos As String
		Select Case LCase(Trim(ntabla))
			Case "deudasupplierlist" : Campos = "lyo INT AUTO_INCREMENT PRIMARY KEY,lidtipodeuda TINYINT,lidcliente INT,lpedidodoc INT,ltipodoc TINYINT,ldocnumber VARCHAR(50),lfecha DATE,lfechavence DATE,lmonedeuda TINYINT,ltotaldeuda DOUBLE,ltotalpagado DOUBLE,ltasacambio DOUBLE,lstatus TINYINT,lidreferencia INT,lfechapagoultima DATE,lidcaja INT,loperador VARCHAR(50),lobservaciones VARCHAR(30),lvinculo INT"
			Case "preten" : Campos = "pid INT AUTO_INCREMENT PRIMARY KEY,iivaestadodia TINYINT,iivafecha1 DATE,iivafecha2 DATE,isrlestadodia TINYINT,isrlfecha1 DATE,isrlfecha2 DATE"
			Case "pivva" : Campos = "pid INT AUTO_INCREMENT PRIMARY KEY,pidate DATE,pinumero VARCHAR(20),piidprov INT,pirif VARCHAR(22),pinombre VARCHAR(140),pidoc VARCHAR(20),pictrl VARCHAR(20),pidatedoc DATE,pitotal DOUBLE,pibase DOUBLE,piiva DOUBLE,piporcent DOUBLE,piretenido DOUBLE,piempty VARCHAR(20)"
			Case "peislr" : Campos = "peid INT AUTO_INCREMENT PRIMARY KEY,pedate DATE,penumero VARCHAR(20),peidprov INT,perif VARCHAR(22),penombre VARCHAR(140),pedoc VARCHAR(20),pectrl VARCHAR(20),pedatedoc DATE,peconcepto VARCHAR(100),petotope DOUBLE,peporcent DOUBLE,peretenido DOUBLE,peempty VARCHAR(20)"
			Case "nauditoria" : Campos = "nid INT AUTO_INCREMENT PRIMARY KEY,ntabla VARCHAR(30),nfecha DATE,nregistros INT,ntabaudithas VARCHAR(100)"
			Case "costosfijos" : Campos = "cfid INT AUTO_INCREMENT PRIMARY KEY,cfdescribe VARCHAR(100),cfmonto DOUBLE,cfmoneda TINYINT,cffrecuencia TINYINT,cffecha DATE,cfestado TINYINT"
			Case "retmcpal" : Campos = "pmid INT AUTO_INCREMENT PRIMARY KEY,pmdate DATE,pmnumero VARCHAR(20),pmidprov INT,pmrif VARCHAR(22),pmnombre VARCHAR(140),pmdoc VARCHAR(20),pmdatedoc DATE,pmbase DOUBLE,pmporcent DOUBLE,pmretenido DOUBLE,pecode VARCHAR(100),peempty DATE"
			Case "retpermcpal" : Campos = "rpid INT AUTO_INCREMENT PRIMARY KEY,rpcodigo VARCHAR(20),rpactividad VARCHAR(150),rpporcent DOUBLE,rpminimo DOUBLE"
			Case "paysmain" : Campos = "pyid INT AUTO_INCREMENT PRIMARY KEY,pyfecha DATE,pyidprov INT,pytotal DOUBLE,pymoneda TINYINT,pytasacambio DOUBLE,pyreferencia VARCHAR(50),pyoperador VARCHAR(50),pyobserva VARCHAR(150)"
			Case "paysinvoice" : Campos = "piid INT AUTO_INCREMENT PRIMARY KEY,pipay INT,pidoc INT,pinumero VARCHAR(20),pimonto DOUBLE,pimoneda TINYINT"
			Case "inproducts" : Campos = "iid INT AUTO_INCREMENT PRIMARY KEY,icode VARCHAR(20),idate DATE,idescribe VARCHAR(200),iqty DOUBLE,idoc_pedido INT"
			Case Else : Return 0
		End Select
		If CrearVarios("CREATE TABLE IF NOT EXISTS " & LCase(Trim(ntabla)) & "(" & Campos & ")", 1) Then Return 1
		Return 0
	End Function

	Friend Function ConectaLeVirtualStore(ByVal cServer As String, ByVal cuser As String, ByVal cport As String, ByVal cpassword As String, ByVal cDataBase As String) As Boolean
		CN_Close(CoNsus)
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		If Val(cport) > 0 Then str.Port = CUInt(Val(cport))
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSqlRemote
		Try
			CoNsus = New MySqlConnection(str.ToString)
			CoNsus.Open()
			Return True
		Catch ex As Exception
			CN_Close(CoNsus)
			Return False
		End Try
	End Function

	Friend Function CrearVariosVirtualStore(ByVal cServer As String, ByVal cuser As String, ByVal cport As String, ByVal Cpassword As String, ByVal CDataBase As String, ByVal Sqlsen As String, Optional ByVal Silencioso As Short = 0) As Boolean
		Dim XINTENTOS As Byte = 0
		While True
			'creando la conexion
			Dim str As New MySqlConnectionStringBuilder
			str.Server = cServer
			If Val(cport) > 0 Then str.Port = CUInt(Val(cport))
			str.Database = CDataBase
			str.UserID = cuser
			str.Password = Cpassword
			str.ConnectionTimeout = TimeOutMainSqlRemote
			Dim resultado As Boolean = False
			' reemplaso cualquier protector mal intencionado
			Sqlsen = Sqlsen.Replace("\", "")
			Try
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					Dim command As New MySqlCommand(Sqlsen, connection)
					command.ExecuteNonQuery()
					connection.Close()
					resultado = True
				End Using
			Catch ex As Exception
				If XINTENTOS = 0 Then
					XINTENTOS += 1
					System.Threading.Thread.Sleep(TimeOutMainSqlRemote)
					Continue While
				Else
					Errores_locales("", ex.Message, "Error en Proceso de escritura en tienda virtual")
					If Silencioso = 0 Then
						MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical, "Error general")
					End If
				End If
			End Try
			Return resultado
		End While
	End Function

	' 1 existe, 2 no existe
	Friend Function VerificarALGO_en_VirtualStore(ByVal cServer As String, ByVal cuser As String, ByVal cport As String, ByVal cpassword As String, ByVal cDataBase As String, ByVal EN_TABLA As String,
										ByVal EN_CAMPO As String, ByVal EL_pROD As String) As Integer
		Dim str As New MySqlConnectionStringBuilder
		str.Server = cServer
		If Val(cport) > 0 Then str.Port = CUInt(Val(cport))
		str.Database = cDataBase
		str.UserID = cuser
		str.Password = cpassword
		str.ConnectionTimeout = TimeOutMainSqlRemote
		Dim MyConnection As New MySqlConnection(str.ToString)
		Try
			MyConnection.Open()
			Dim da As New MySqlDataAdapter
			Dim mydt As New DataTable
			Dim MyCommands As New MySqlCommand("select " & Trim(EN_CAMPO) & " FROM " & EN_TABLA & " WHERE " & Trim(EN_CAMPO) & "=@valor", MyConnection)
			MyCommands.Parameters.AddWithValue("@valor", Trim(EL_pROD))
			MyCommands.CommandTimeout = TimeOutMainSqlRemote
			da.SelectCommand = MyCommands
			da.Fill(mydt)
			Dim RegisT As Integer = 2
			If mydt.Rows.Count > 0 Then RegisT = 1
			CN_Close(MyConnection)
			Return RegisT
		Catch ex As Exception
			CN_Close(MyConnection)
			Return Nothing
		End Try
	End Function

	' Diagnostico tras una primera falla de conexion: si el usuario del programa es rechazado se corrigen las claves
	Friend Sub TestConecctions()
		Dim str As New MySqlConnectionStringBuilder
		str.Server = Ser_localHost
		str.UserID = UserDordaBexRoot
		str.Password = PassDordaBexRoot
		str.ConnectionTimeout = TimeOutMainSqlRemote
		Try
			Using connection As New MySqlConnection(str.ToString)
				connection.Open()
				connection.Close()
			End Using
		Catch ErrSql As MySqlException
			Errores_locales(ErrSql.Number, ErrSql.Message, "Prueba de conexion con " & Ser_localHost)
			If ErrSql.Number = 1045 Or ErrSql.Number = 1044 Then CorregirKeysMain(Ser_localHost)
		Catch ex As Exception
			Errores_locales("", ex.Message, "Prueba de conexion con " & Ser_localHost)
		End Try
	End Sub

	' Entra como root (clave global o vacia en un servidor recien instalado), fija la clave de root y rehace el usuario del programa
	Friend Function CorregirKeysMain(ByVal cServer As String) As Boolean
		For Each ClaveRoot As String In {Password_Global, ""}
			Dim str As New MySqlConnectionStringBuilder
			str.Server = cServer
			str.UserID = "root"
			str.Password = ClaveRoot
			str.ConnectionTimeout = TimeOutMainSqlRemote
			Try
				Using connection As New MySqlConnection(str.ToString)
					connection.Open()
					Dim command As New MySqlCommand("", connection)
					command.Parameters.AddWithValue("@pass", PassDordaBexRoot)
					command.Parameters.AddWithValue("@root", Password_Global)
					If ClaveRoot = "" Then
						command.CommandText = "ALTER USER 'root'@'localhost' IDENTIFIED BY @root"
						command.ExecuteNonQuery()
					End If
					command.CommandText = "CREATE USER IF NOT EXISTS '" & UserDordaBexRoot & "'@'%' IDENTIFIED BY @pass"
					command.ExecuteNonQuery()
					command.CommandText = "ALTER USER '" & UserDordaBexRoot & "'@'%' IDENTIFIED BY @pass"
					command.ExecuteNonQuery()
					command.CommandText = "GRANT ALL PRIVILEGES ON *.* TO '" & UserDordaBexRoot & "'@'%'"
					command.ExecuteNonQuery()
					command.CommandText = "FLUSH PRIVILEGES"
					command.ExecuteNonQuery()
					connection.Close()
					Return True
				End Using
			Catch ex As Exception
				Errores_locales("", ex.Message, "Correccion de claves en " & cServer)
			End Try
		Next
		Return False
	End Function

	' Revisa todas las tablas de DBGlobal con CHECK TABLE; devuelve las que dan error (0 = todo bien, -1 sin conexion)
	Friend Function ValidateTablas() As Short
		Dim str As New MySqlConnectionStringBuilder
		str.Server = Ser_localHost
		str.Database = DBGlobal
		str.UserID = UserDordaBexRoot
		str.Password = PassDordaBexRoot
		str.ConnectionTimeout = TimeOutMainSql
		Dim Fallas As Short = 0
		Try
			Using connection As New MySqlConnection(str.ToString)
				connection.Open()
				Dim Tablas As New DataTable
				Dim command As New MySqlCommand("select TABLE_NAME from information_schema.TABLES where TABLE_SCHEMA=@db and TABLE_TYPE='BASE TABLE'", connection)
				command.Parameters.AddWithValue("@db", DBGlobal)
				command.CommandTimeout = TimeOutMainSql
				Dim da As New MySqlDataAdapter(command)
				da.Fill(Tablas)
				For Each fila As DataRow In Tablas.Rows
					Dim Chequeo As New DataTable
					Dim chk As New MySqlDataAdapter(New MySqlCommand("CHECK TABLE `" & Replace(fila(0).ToString, "`", "``") & "`", connection))
					chk.SelectCommand.CommandTimeout = TimeOutMainSql
					chk.Fill(Chequeo)
					If Chequeo.Select("Msg_type='error'").Length > 0 Then Fallas += 1
				Next
				connection.Close()
			End Using
			Return Fallas
		Catch ex As Exception
			Errores_locales("", ex.Message, "Validacion de tablas")
			Return -1
		End Try
	End Function

	' Antes de pasar los codigos de compras y gastos a INT: sin espacios, vacios o nulos en codigos ni montos nulos
	Friend Sub EvaluarErroresEnComprasTable()
		For Each Par As String() In {New String() {"lista_compras", "buy_codigo", "buy_pagado", "buy_otrsaldoajustado"},
									New String() {"lista_gastos", "gref", "gpagado", "gotrsaldoajustado"}, New String() {"lbcompras", "lbref", "lbtotal", "lbreten"}}
			CrearVarios("UPDATE " & Par(0) & " SET " & Par(1) & "=TRIM(" & Par(1) & ")", 1)
			CrearVarios("UPDATE " & Par(0) & " SET " & Par(1) & "='0' where " & Par(1) & " is NULL or " & Par(1) & "=''", 1)
			CrearVarios("UPDATE " & Par(0) & " SET " & Par(2) & "=0 where " & Par(2) & " is NULL", 1)
			CrearVarios("UPDATE " & Par(0) & " SET " & Par(3) & "=0 where " & Par(3) & " is NULL", 1)
		Next
	End Sub

	' Pasa los documentos de credito aun no cobrados de ventas a la nueva tabla de cuentas por cobrar
	Function MigrarCuentasporCobrarAnteriores() As Boolean
		Return CrearVarios("INSERT INTO deudacustomerlist(lidtipodeuda,lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio,lstatus,lidvendedor,lfechapagoultima,lidcaja,loperador,lobservaciones,lvinculo) " &
			"SELECT 0,fclienteid,fpedid,IF(ftipo='NDB',2,0),LEFT(fnumero,20),fdate,COALESCE(fdatepago,fdate),0,ftotal,fcobros,fameri,0,IF(fidvende REGEXP '^[0-9]+$',fidvende,0),fdate,0,LEFT(fuser,50),'',0 " &
			"FROM ventas WHERE fcondicion='CREDITO' AND ftipo IN ('FCT','NDB') AND ROUND(fcobros,2) < ROUND(ftotal,2)", 1)
	End Function

	' Pasa las compras y gastos con saldo pendiente a la nueva tabla de cuentas por pagar
	Function MigrarCuentasxPagarAnteriores() As Boolean
		Dim Campos As String = "INSERT INTO deudasupplierlist(lidtipodeuda,lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio,lstatus,lidreferencia,lfechapagoultima,lidcaja,loperador,lobservaciones,lvinculo) "
		Dim Compras As Boolean = CrearVarios(Campos & "SELECT 0,buy_idprov,0,0,LEFT(buy_numerof,50),buy_fecha,buy_fechavence,IF(buy_define=2,1,0),buy_otrsaldoajustado,buy_pagado,buy_tasacambio,0,buy_codigo,buy_fecha,0,'','',0 " &
			"FROM lista_compras WHERE buy_conforma=1 AND buy_doc<>1 AND ROUND(buy_pagado,2) < ROUND(buy_otrsaldoajustado,2)", 1)
		Dim Gastos As Boolean = CrearVarios(Campos & "SELECT 1,gidprov,0,0,LEFT(gnumerof,50),gfecha,gfechavence,IF(gdefine=2,1,0),gotrsaldoajustado,gpagado,gtasacambio,0,gref,gfecha,0,'','',0 " &
			"FROM lista_gastos WHERE ROUND(gpagado,2) < ROUND(gotrsaldoajustado,2)", 1)
		Return Compras Or Gastos
	End Function
End Module

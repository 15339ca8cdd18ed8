' Startup and lookup helpers shared across the program's module. Date strings are reformatted to a
' day/month or month/day layout, and the local folder is probed for write access. Startup also
' checks the database schema version, runs the upgrade when it is older, and copies the settings
' row of `fijos` (`hdecov=10`) into module-wide variables, then runs any pending one-time
' migrations listed in that row. The lookup functions for lines and suppliers share the module's
' `CoN`, `MyCommand`, `MyAdapter` and `MyData`, so each one refills `MyData` and resets the
' command before querying. `CargarSetupValues` loads `DecTot` and `NombreEmpresa`, which
' `CalcularComisionTodas` and `Working_StNetworks` read later.
Imports InternosInst
Imports MySql.Data.MySqlClient
Imports TfhkaNet.IF
Imports TfhkaNet.IF.HKA

Partial Module ModMain
    ''' <summary>
    ''' Parses with CDate and rebuilds the date with a two-digit day and month and a four-digit
    ''' year. The order depends on what EF_fechas returns for the probe "28/01/2013": when it
    ''' returns true, 2013-01-28 gives "01/28/2013", otherwise "28/01/2013". Empty or unparsable
    ''' input gives "", and a failure after parsing returns the input unchanged.
    ''' </summary>
    Friend Function FechaFormatedCustomFromYMD(nfecha As String) As String
        If String.IsNullOrEmpty(nfecha) Then Return ""
        If Not IsDate(nfecha) Then Return ""
        Try
            Dim dFecha As Date = CDate(nfecha)
            Dim nmonth As String = Format(dFecha.Month, "00")
            Dim nday As String = Format(dFecha.Day, "00")
            Dim nyear As String = Format(dFecha.Year, "0000")
            Dim separador As String = "/"
            Dim retorno As String
            ' The rebuilt string is already exactly 10 characters, so Left only guards the length.
            If EF_fechas("28/01/2013") Then retorno = nmonth & separador & nday & separador & nyear Else retorno = nday & separador & nmonth & separador & nyear
            Return Left(retorno, 10)
        Catch ex As Exception
            Return nfecha
        End Try
    End Function

    ''' <summary>
    ''' A value IsDate already accepts is returned as given. Otherwise dashes become slashes and the
    ''' parts are read as day/month/year. If anything throws, the caja date shown on the main form
    ''' is returned instead.
    ''' </summary>
    Friend Function FechaFormatedFixStrToDate(nfecha As String) As String
        Dim retorno As String = nfecha
        If String.IsNullOrEmpty(nfecha) Then Return ""
        If Not IsDate(nfecha) Then
            Try
                ' The trailing "/" guarantees a second part. A value with a single separator, such
                ' as "12-05", still yields a third (empty) year part. A value with no separator
                ' fails on the third index and falls to the catch.
                nfecha = Replace(nfecha & "/", "-", "/")
                Dim strArr() As String = Split(nfecha, "/")
                If UBound(strArr) > 0 Then
                    Dim nmonth As String = Format(strArr(1), "00")
                    Dim nday As String = Format(strArr(0), "00")
                    Dim nyear As String = Format(strArr(2), "0000")
                    Dim separador As String = "/"
                    retorno = nday & separador & nmonth & separador & nyear
                End If
            Catch ex As Exception
                retorno = Main.LblFecaja.Text
            End Try
        End If
        Return retorno
    End Function

    ''' <summary>
    ''' True only when VlocinfNK reports the route writable and a probe file can also be written and
    ''' deleted in RutaLocal.
    ''' </summary>
    Friend Function Working_Local() As Boolean
        Dim EnumRuta As New VlocinfNK
        If EnumRuta.CheckRutaWrite() Then
            If Working_StNetworks(RutaLocal.ToString) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' mdruta is concatenated directly with the file name, so it must end with a path separator to
    ''' place the probe inside the folder. It writes, checks and deletes the probe through VB file
    ''' number 1, so another channel open on number 1 would clash. If the file is not found after
    ''' writing, no Return runs and the function yields the Boolean default False.
    ''' </summary>
    Friend Function Working_StNetworks(mdruta As String) As Boolean
        Try
            Dim deramau_1 As String = mdruta & "1.0.10.txt"
            FileOpen(1, deramau_1, OpenMode.Output)
            PrintLine(1, NombreEmpresa.ToString & " " & Today.Date & "  " & mdruta & " 1.0.10")
            FileClose(1)
            If My.Computer.FileSystem.FileExists(deramau_1) Then
                Try
                    My.Computer.FileSystem.DeleteFile(deramau_1)
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End If
        Catch ex As Exception
            ' Closes channel 1 so a failed write does not leave the file number open for the next
            ' call.
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the schema version from the settings row; when several rows match, the last one read
    ''' wins. Version 0 or below, or above 37, shows a message and End terminates the program, so
    ''' the Return after End never runs. Version 37 passes as is, and versions 1 to 36 return
    ''' whatever ActualizarBasedeDatos reports after upgrading, e.g. version 35 calls
    ''' ActualizarBasedeDatos(35).
    ''' </summary>
    Friend Function VerificarVerDB() As Boolean
        Dim VersionDb As Integer = 0
        Dim MdConexionLocal1 As New MySqlConnectionStringBuilder
        With MdConexionLocal1
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With
        Dim SQLConexion1 As MySqlConnectionStringBuilder = MdConexionLocal1

        Dim Validnull As Boolean = False

        Dim intentos As Short = 0
1111:
        Try
            Using MysqlCnx1 As MySqlConnection = New MySqlConnection(SQLConexion1.ToString)
                MysqlCnx1.Open()
                Dim query As String = "select hdbmysqlversion from fijos where hdecov=10"
                Dim mysqlCmx1 As New MySqlCommand(query, MysqlCnx1)
                Using reader As MySqlDataReader = mysqlCmx1.ExecuteReader
                    While reader.Read()
                        VersionDb = reader.GetInt32("hdbmysqlversion")
                    End While
                    MysqlCnx1.Close()
                    MysqlCnx1.Dispose()
                End Using
            End Using
        Catch EX As Exception
            ' Retries only once: the first failure runs TestConecctions and jumps back to the
            ' label, and a second failure returns False.
            If intentos = 0 Then
                TestConecctions()
                intentos += 1
                GoTo 1111
            Else
                Return False
            End If
        End Try

        If VersionDb <= 0 Then
            MsgBox("No se encuentra la Base de Datos", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "No existe Base de datos")
            End
            Return False
        ElseIf VersionDb > 37 Then
            MsgBox("¡Debe tener una Versión Superior del Programa a 1.0.10!", MsgBoxStyle.Exclamation, "Incompatibilidad de Base de Datos")
            End
            Return False
        Else
            Validnull = True
            If VersionDb < 37 Then
                If VersionDb < 0 Then
                    MsgBox("Para Actualizar a esta Versión 1.0 es necesario haber actualizado previamente a la versión 1.1.29 o superior", MsgBoxStyle.Exclamation, "Versión incompatible para actualizar a 1.1")
                    Validnull = False
                    End
                    Return False
                Else
                    If ActualizarBasedeDatos(VersionDb) Then
                        Validnull = True
                    Else
                        Validnull = False
                    End If
                End If
            End If

        End If
        Return Validnull
    End Function

    ''' <summary>
    ''' Copies every column of the settings row into module-level variables. StringBuilder globals
    ''' are emptied with Length = 0 before appending so a reload replaces rather than extends them.
    ''' Returns True only if at least one row was read. The three follow-up routines still run when
    ''' no row is found, and any exception in them is also shown and returns False.
    ''' </summary>
    Public Function CargarSetupValues() As Boolean
        Dim ReturnBol As Boolean = False
        Dim MdConexionLocal1 As New MySqlConnectionStringBuilder

        With MdConexionLocal1
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With
        Dim SQLConexion1 As MySqlConnectionStringBuilder = MdConexionLocal1


        Dim DbTp As String = ""
        Try

            Using MysqlCnx1 As MySqlConnection = New MySqlConnection(SQLConexion1.ToString)
                MysqlCnx1.Open()
                Dim query As String = "select * from fijos where hdecov=10"
                Dim mysqlCmx1 As New MySqlCommand(query, MysqlCnx1)

                Using reader As MySqlDataReader = mysqlCmx1.ExecuteReader
                    While reader.Read()
                        DecTot = reader.GetInt16("hndect")
                        ' CoContribuy receives the taxpayer type code and is called before the
                        ' other rows' values are assigned.
                        CoContribuy(reader.GetInt32("htipocontribuye"))
                        Iva1 = reader.GetDouble("hiva1")
                        iva2 = reader.GetDouble("hiva2")
                        Iva3 = reader.GetDouble("hiva3")
                        Unidadtributaria = reader.GetDouble("hiva4")
                        Mone.Length = 0
                        Mone.Append(reader.GetString("hfmone1"))
                        MeRetienenIVA = reader.GetDouble("hivareten")
                        VMaxsaldo1 = reader.GetDouble("hvmone2")
                        VMaxsaldo2 = reader.GetDouble("hvmone3")
                        VxConsigna = Val(reader.GetBoolean("hinv18"))
                        PvpEnOtraMOneda = Val(reader.GetBoolean("hinv19"))
                        ParkCrlMdl = Val(reader.GetBoolean("hse5"))
                        Max_ReC = reader.GetBoolean("hvacio1")
                        yessavepedid = Val(reader.GetBoolean("hse4"))
                        PermiteSMS = reader.GetBoolean("hse7")
                        MdescU = Val(reader.GetBoolean("hse2"))
                        LovenDen = Val(reader.GetBoolean("hvende"))
                        yesIva = Val(reader.GetBoolean("hinv1"))
                        impfindia = Val(reader.GetBoolean("himprire"))
                        OtraMonedaFac = Val(reader.GetBoolean("hinv2"))
                        SinImp = Val(reader.GetBoolean("hinv4"))
                        NoCodeRepite = Val(reader.GetBoolean("hinv5"))
                        DesactivarCTRS = Val(reader.GetBoolean("hinv6"))
                        SiControlarHorarios = Val(reader.GetBoolean("hinv7"))
                        EnvMail = Val(reader.GetBoolean("hinter"))
                        EnvMail1 = Val(reader.GetBoolean("hinter2"))
                        EnvMail2 = Val(reader.GetBoolean("hinter3"))
                        VenderSinExiste = Val(reader.GetBoolean("hinv9"))
                        PredBs2 = Val(reader.GetBoolean("hinv10"))
                        ventasEnPerdida = Val(reader.GetBoolean("hinv13"))
                        claveendday = Val(reader.GetBoolean("hinv15"))
                        AplicarCompraalFinalizar = Val(reader.GetBoolean("hinv21"))
                        lockerrorinventa = Val(reader.GetBoolean("hse6"))
                        ClaveAplicarCompra = Val(reader.GetBoolean("hinv22"))
                        KeyToFactaCredit = Val(reader.GetBoolean("hinv24"))
                        SiTasaCambioxprod = Val(reader.GetBoolean("hinv25"))
                        SiDctoGlobalSobreDcTOUni = Val(reader.GetBoolean("hinv28"))
                        PermitirMenuTactil = Val(reader.GetBoolean("hinv29"))
                        KeyVueltoCambio = reader.GetBoolean("hback1")
                        ModBpaid = Val(reader.GetInt32("hinv20"))
                        ModVpos = Val(reader.GetInt32("hsilotes"))
                        ParamEmailSends.Length = 0
                        ParamEmailSends.Append(reader.GetInt32("hmil"))
                        Max_des = Val(reader.GetDouble("hmasdesc"))
                        nMaxdocsaCrdit = Val(reader.GetInt32("hse9"))
                        DevItemsYes = Val(reader.GetInt32("hse1"))
                        MetodoValidacion = Val(reader.GetInt32("hinv11"))
                        IlimiteCredit = Val(reader.GetInt32("hinv8"))
                        SucurYes = Val(reader.GetInt32("hinv14"))
                        SobreGiroMax = Val(reader.GetInt32("hinv17"))
                        CuentasEnDivisasShort = Val(reader.GetInt32("hinv30"))
                        ExigeQtyPiezas = reader.GetInt32("hinv32") <> 0
                        FilialEYes = Val(reader.GetInt32("hinv34"))
                        UsarBiometricFingerKey = Val(reader.GetInt32("hinv35"))

                        NombreEmpresa.Length = 0
                        ' Question marks are stripped from the company name before it is stored.
                        NombreEmpresa.Append(Replace(reader.GetString("hempresaf"), "?", ""))
                        RifEmpresa.Length = 0
                        ' A leading "%" marks an encrypted registry number: the marker is removed
                        ' and the rest is decrypted through Correo before storing.
                        If Left(reader.GetString("hregistro"), 1) = "%" Then
                            Dim iNewCorreo As New Correo
                            RifEmpresa.Append(iNewCorreo.DesEncriptarCadena(reader.GetString("hregistro").Remove(0, 1)))
                        Else
                            RifEmpresa.Append(reader.GetString("hregistro"))
                        End If
                        DirEmpresa.Length = 0
                        DirEmpresa.Append(reader.GetString("hdireccion"))
                        TelEmpresa.Length = 0
                        TelEmpresa.Append(reader.GetString("htelefono"))
                        mensajeOtro.Length = 0
                        mensajeOtro.Append(reader.GetString("hotros"))
                        MensajeEnFacturayNotas.Length = 0
                        MensajeEnFacturayNotas.Append(reader.GetString("hmensaje1"))
                        MensajePre.Length = 0
                        MensajePre.Append(reader.GetString("hmensaje2"))
                        MensajeOrden.Length = 0
                        MensajeOrden.Append(reader.GetString("hamensaje3"))
                        MensajeInAlldocsFiscales.Length = 0
                        MensajeInAlldocsFiscales.Append(reader.GetString("hmenfiscal1"))
                        MensajeINAlldocs.Length = 0
                        MensajeINAlldocs.Append(reader.GetString("hmenfiscal2"))

                        If Not NombreEmpresa.ToString = reader.GetString("hempresaf") Then
                            NombreEmpresa.Length = 0
                            NombreEmpresa.Append(Replace(reader.GetString("hempresaf"), "?", ""))
                        End If
                        CodigoCountryMain = reader.GetInt32("hback2")
                        ExigirRefrenciaINDocs = reader.GetInt32("hback3")
                        CodigoEmpresaX = reader.GetInt32("hback4")

                        Dim nCountr As String = reader.GetString("hcountry")
                        ' A country code of 1 or less is derived from the hcountry text through
                        ' Prod_listados instead of being used as stored.
                        If CodigoCountryMain <= 1 Then
                            Dim iProdLibr As New Prod_listados
                            CodigoCountryMain = iProdLibr.Dev_Code_Countries_IntegratedINT(nCountr)
                        End If
                        Definecolor(reader.GetInt32("hcolormain"))
                        yessavepedid = Val(reader.GetBoolean("hse4"))
                        ' Values above 1 are forced to 0, so TiendaVirtualYes is true for 1 or a
                        ' negative value and false for 0 or 2.
                        Dim RestPedio As Integer = Val(reader.GetInt32("hndecr"))
                        If RestPedio > 1 Then RestPedio = 0
                        TiendaVirtualYes = RestPedio <> 0
                        SorteoPromo = Val(reader.GetInt32("hinv26"))
                        MaximoMontSorteo = reader.GetInt32("hinv27")
                        ' holddbname carries the list of pending migrations handed to
                        ' RePararCositas once the reader is closed.
                        DbTp = reader.GetString("holddbname")
                        GarantiaCampo.Length = 0
                        GarantiaCampo.Append(reader.GetString("hmonsim"))

                        ReturnBol = True
                    End While
                    MysqlCnx1.Close()
                End Using
            End Using
            ' These run only after the connection is closed, so they see the freshly loaded
            ' settings.
            PrepararFormatosdePaises()
            ReCargarTasasdeCambio()
            RePararCositas(DbTp)
            Return ReturnBol
        Catch ex As Exception
            MessageBox.Show(Err.Description, "Error " & Err.Number, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' noptp is an "x"-separated list of migration codes, e.g. "01x02" runs
    ''' MigrarCuentasxPagarAnteriores and then MigrarPassswordSettings. Empty entries and unknown
    ''' codes are skipped.
    ''' </summary>
    Public Sub RePararCositas(noptp As String)
        If noptp = "" Then Exit Sub
        Dim mTpList() As String = Split(noptp, "x")
        Dim nitem As Integer
        For nitem = 0 To UBound(mTpList)
            Dim ncodes As String = mTpList(nitem)
            If ncodes = "" Then Continue For
            Select Case ncodes
                Case "01"
                    MigrarCuentasxPagarAnteriores()
                Case "02"
                    MigrarPassswordSettings()
            End Select
        Next
        ' Clearing holddbname makes the listed migrations run only once, whether or not they
        ' succeeded; the three-second pause follows only a successful update.
        If CrearVarios("UPDATE fijos SET holddbname='' where hdecov=10", 0) Then
            Threading.Thread.Sleep(3000)
            nitem += 1
        End If
    End Sub

    ''' <summary>
    ''' Returns the line name in upper case for a given line type and numeric code. It returns ""
    ''' when the connection fails, nothing matches, or the query throws. CoN is closed on both
    ''' paths.
    ''' </summary>
    Friend Function DevolverDepartayMarcaSTR(itipo As Int16, idcode As Integer) As String
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return ""
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            Dim Idem As String = ""
            ' Both values are numbers concatenated into the SQL; Idem is empty and adds nothing to
            ' the filter.
            Dim SQLexec As String = "select llinea from mlinea where ltipolinea=" & itipo & " and lcodigo=" & idcode & Idem & ";"
            MyCommand.CommandText = SQLexec
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim [rETurn] As String = ""
            If MyData.Rows.Count > 0 Then [rETurn] = MyData.Rows(0).Item("llinea").ToString.ToUpper
            CN_Close(CoN)
            Return [rETurn]
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reverse of the string lookup: finds the code for a line name of the given type, returning 0
    ''' when absent or on error.
    ''' </summary>
    Friend Function DevolverDepartayMarcaINT(itipo As Int16, idcode As String) As Integer
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return 0
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            ' Parameters are cleared before and after because MyCommand is shared, so values from
            ' earlier calls must not leak into this query.
            MyCommand.Parameters.Clear()
            Dim SQLexec As String = "select lcodigo from mlinea where ltipolinea=" & itipo & " and llinea=@llinea;"
            MyCommand.CommandText = SQLexec
            MyCommand.Parameters.AddWithValue("@llinea", If(idcode, ""))
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            Dim [rETurn] As Integer = 0
            If MyData.Rows.Count > 0 Then [rETurn] = Val(MyData.Rows(0).Item("lcodigo").ToString)
            CN_Close(CoN)
            Return [rETurn]
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' idorif selects the key: 1 searches scodeint and 2 searches the tax id. Any other value
    ''' searches sproid. For the numeric keys, bfind goes through Val, so non-numeric text searches
    ''' for 0. Returns the first matching name, or "".
    ''' </summary>
    Friend Function DevolverNombreProveedorSTR(bfind As String, idorif As Int16) As String
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return ""
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            Dim SQLexec As String
            Dim MfindCde As String = " where sproid=" & Val(bfind) & ""
            If idorif = 1 Then
                MfindCde = " where scodeint=" & Val(bfind) & ""
            ElseIf idorif = 2 Then
                ' Dashes are removed only from the stored value, so bfind must be passed without
                ' dashes, e.g. stored "J-1234-5" matches "J12345".
                MfindCde = " where replace(srif,'-','') =@srif"
                MyCommand.Parameters.AddWithValue("@srif", If(bfind, ""))
            End If
            SQLexec = "select snombre from proveedores" & MfindCde & ";"
            MyCommand.CommandText = SQLexec
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            Dim [rETUrn] As String = ""
            If MyData.Rows.Count > 0 Then [rETUrn] = MyData.Rows(0).Item("snombre").ToString
            CN_Close(CoN)
            Return [rETUrn]
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Exact name match on snombre; returns the first supplier id found, or 0 when none matches or
    ''' the query fails.
    ''' </summary>
    Friend Function DevolverIdProveedorINT(bfind As String) As Integer
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return 0
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            Dim SQLexec As String
            Dim MfindCde As String = " where snombre=@snombre"
            SQLexec = "select sproid from proveedores" & MfindCde & ";"
            MyCommand.CommandText = SQLexec
            MyCommand.Parameters.AddWithValue("@snombre", If(bfind, ""))
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            Dim [rETUrn] As Integer = 0
            If MyData.Rows.Count > 0 Then [rETUrn] = Val(MyData.Rows(0).Item("sproid").ToString)
            CN_Close(CoN)
            Return [rETUrn]
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds a sale's pieces, total and annulled amount to the seller's accumulators, stamps the
    ''' caja date and recomputes the commission. It then logs the movement through ExactlyVende; a
    ''' seller id of 0 is rejected before any update.
    ''' </summary>
    Friend Function ComisionVende(id1 As Integer, totalC As Double, totalA As Double, piezasC As Double, TotalComision As Double) As Boolean
        If id1 = 0 Then Return False
        ' MySQL applies single-table UPDATE assignments left to right, so this expression uses
        ' vtotalventa already increased by totalC.
        Dim sqlComm As String = "(vtotalventa * vporcnt / 100)"
        ' Doubles are converted with the current culture, so decimal commas are replaced with dots
        ' to keep the SQL numeric.
        If CrearVarios("UPDATE vendedores SET vvendidopiezas = vvendidopiezas + " & Replace(piezasC, ",", ".") & ", vtotalventa = vtotalventa + " & Replace(totalC, ",", ".") & ", vfecha1 ='" & Trim(Main.LblFecaja.Text) & "', vcomision = " & sqlComm & ", vtotalanulado = vtotalanulado + " & Replace(totalA, ",", ".") & " where vidvende='" & id1 & "';", 0) Then
            ' When something was annulled, the logged total and pieces are negated, e.g. totalC
            ' 100 and piezasC 3 log "id<TAB>-100<TAB>-3". The caja date is passed without slashes.
            If totalA > 0 Then
                ExactlyVende(Replace(Main.LblFecaja.Text, "/", ""), id1 & vbTab & -totalC & vbTab & -piezasC)
            Else
                ExactlyVende(Replace(Main.LblFecaja.Text, "/", ""), id1 & vbTab & totalC & vbTab & piezasC)
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Applies the per-product discount, then the global discount to what remains, then the
    ''' commission rate. The result is formatted with DecTot decimals, e.g. base 1000, 10% then 5%
    ''' gives 855, and 2% of that is 17.1.
    ''' </summary>
    Friend Function CalcularComisionTodas(tbase As Double, tprdesxprod As Double, dctogloal As Double, tprcom As Double) As Double
        Dim DecWithXProd As Double = tbase * tprdesxprod / 100

        Dim Netogloab As Double = (tbase - DecWithXProd)
        ' DecWithXProd is reused here for the global discount, which is taken from the net after
        ' the per-product discount rather than from the original base.
        DecWithXProd = Netogloab * dctogloal / 100


        Dim Nbase As Double = Netogloab - DecWithXProd


        Dim TComision As Double = My_Formati(Nbase * tprcom / 100, DecTot, 0)
        Return TComision
    End Function

End Module

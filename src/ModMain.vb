' Holds the program's shared configuration as module-level fields, and the routines that fill and
' use them at startup. LeerInicio reads a local INI-style settings file into a key/value
' dictionary and sets the server name, database name, folder paths and database credentials.
' ReinicioEmpresa then runs the launcher sequence on those values: version and setup checks, path
' and permission checks, fiscal printer setup, then menu and title updates. Hist_MoveSaves copies
' every Moveproducts row into per-item history files through AfectaHistoricList. Path and
' connection fields keep their defaults or stay empty until LeerInicio has run.
Imports MySql.Data.MySqlClient

Imports System.IO
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

Partial Module ModMain
    Friend Const SoftName As String = "Sistemas DordaBex - Gym "
    Friend Const MyOwnCode As String = "9"
    Friend Const MyDBersion As Short = 37
    Friend Const SeniatAuhtDone As String = "Autorización SENIAT 1216246 - 00000028 DEL 19-03-2025"
    Friend Const Publicity As String = " Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.softvendor.example"
    Friend Const NUnlookey As String = "UNLOCK_KEY_PLACEHOLDER"
    Friend Const Lomasnuevo As String = "http://www.softvendor.example/ve/productos/gym_/last_modified11.html"
    Friend Const DateDefault As String = "1999-01-01"
    Friend Const Tidentifica As String = "Empresa"
    ''' <summary>
    ''' Prefixed to the PATH5 value by LeerInicio to build EmpFolder.
    ''' </summary>
    Friend Const TnFold As String = "Sede"
    Friend Const TnDaBas As String = "D3GYM_DBASE"
    Friend Const TnExplico As String = "\Sistemas DordaBex\DordaBex Gym\"
    ''' <summary>
    ''' Relative path: LeerInicio combines it with RutaLocal, so RutaLocal must be filled before
    ''' LeerInicio runs.
    ''' </summary>
    Friend Const Tnfileinfo As String = "Center\eLoad.ini"
    Friend Const MyDBersionLastUpdate As Short = 0
    Friend Const dataBback As String = "9.sql"
    Friend Const Nmayor As String = "1"
    Friend Const Nminor As String = "0"
    Friend Const Nmrev As String = "10"
    Friend Const Nmdate As String = "18NV25"
    Friend Const localVert As String = "1.0.10"
    Friend UsarBiometricFingerKey As Integer
    Friend Const UpdateControlCheck As Short = 2620
    Friend Const Tasaiva1Const As Double = 16
    Friend Const Tasaiva2Const As Double = 8
    Friend Const Tasaiva3Const As Double = 31
    Friend Pfiscal As Boolean
    Friend PFNerror As Boolean
    Friend Soy_Sucursal As Boolean
    Friend Fis1 As Boolean
    Friend Fis2 As Boolean
    Friend Fis3 As Boolean
    Friend Fis4 As Boolean
    Friend Fis5 As Boolean
    Friend Fis6 As Boolean
    Friend Fis7 As Boolean
    Friend Fis8 As Boolean
    Friend SIcodigobarra As Boolean
    Friend SItipCodBar As Integer
    Friend CodPartfis As Short
    Friend lremotaBool As Boolean
    Friend NcopiasFacturasAlterna As Integer
    Friend Ncopias1 As Integer
    Friend Ncopias2 As Integer
    Friend NcopiasRemote As Integer
    Friend NroCopiasTraslado As Integer
    Friend SiPlainTextVP As Integer
    Friend TipMone1 As Short
    Friend TipMone2 As Short
    Friend TipMone3 As Short
    Friend TipMone4 As Short
    Friend TipMone5 As Short
    Friend IlimiteCredit As Short
    Friend Vmonexa1 As Double
    Friend Vmonexa2 As Double
    Friend Vmonexa3 As Double
    Friend Vmonexa4 As Double
    Friend Vmonexa5 As Double
    Friend Vmonexb1 As Double
    Friend Vmonexb2 As Double
    Friend Vmonexb3 As Double
    Friend Vmonexb4 As Double
    Friend Vmonexb5 As Double
    Friend VMaxsaldo1 As Double
    Friend VMaxsaldo2 As Double
    Friend MyCodeCountry As Short
    Friend MyContribuyentE As Short
    Friend IsContribuyente As Boolean
    Friend IsAgenteRetIva As Boolean
    Friend Iva1 As Double
    Friend Iva2 As Double
    Friend Iva3 As Double
    Friend Unidadtributaria As Double
    Friend Max_des As Double
    Friend MeRetienenIVA As Double
    Friend MaximoMontSorteo As Double
    Friend MdescU As Boolean
    Friend yesIva As Boolean
    Friend yesF7 As Boolean
    Friend PredBs2 As Boolean
    Friend EnvMail As Boolean
    Friend EnvMail1 As Boolean
    Friend EnvMail2 As Boolean
    Friend Max_ReC As Boolean
    Friend OtraMonedaFac As Boolean
    Friend Serfact As Boolean
    Friend prohibirfact As Boolean
    Friend guiaObli As Boolean
    Friend exigecontrolN As Boolean
    Friend StarCheckAfiliated As Boolean
    Friend impfindia As Boolean
    Friend VporPlanes As Boolean
    Friend StartEmpresa As Boolean
    Friend SinImp As Boolean
    Friend ventasEnPerdida As Boolean
    Friend DesactivarCTRS As Boolean
    Friend claveendday As Boolean
    Friend claveBeginDay As Boolean
    Friend WhitoutSafe As Boolean
    Friend yessavepedid As Boolean
    Friend SiNoF4ventas As Boolean
    Friend SiNoF2Ventas As Boolean
    Friend VxConsigna As Boolean
    Friend UsingDigInvoice As Boolean
    Friend lockerrorinventa As Boolean
    Friend ParkCrlMdl As Boolean
    Friend KeepPortFPOpen As Boolean
    Friend NotAliniciar As Boolean
    Friend TiendaVirtualYes As Boolean
    Friend ClaveAplicarCompra As Boolean
    Friend AplicarCompraalFinalizar As Boolean
    Friend SiTasaCambioxprod As Boolean
    Friend KeyToFactaCredit As Boolean
    Friend VenderSinExiste As Boolean
    Friend PermiteSMS As Boolean
    Friend SiDctoGlobalSobreDcTOUni As Boolean
    Friend PermitirMenuTactil As Boolean
    Friend NoBiometricHere As Boolean
    Friend SiControlarHorarios As Boolean
    Friend KeyVueltoCambio As Boolean
    Friend ExigeQtyPiezas As Boolean
    Friend ExigirRefrenciaINDocs As Boolean
    Friend NoCodeRepite As Boolean
    Friend PvpEnOtraMOneda As Boolean
    Friend ModVpos As Integer
    Friend YesVpos As Integer
    Friend ModBpaid As Integer
    Friend SorteoPromo As Integer
    Friend DecTot As Short
    Friend maximodia_afact As Short
    Friend SobreGiroMax As Short
    Friend nMaxdocsaCrdit As Short
    Friend DevItemsYes As Short
    Friend SucurYes As Short
    Friend FilialEYes As Short
    Friend CuentasEnDivisasShort As Short
    Friend HrespA As Boolean
    Friend LovenDen As Boolean
    Friend NFacturaGeneral As String
    Friend NCreditoGeneral As String
    Friend NHojaSeriales As String
    Friend NGuiaDespacho As String
    Friend NNotadeEntrega As String
    Friend NDebitogeneral As String
    Friend NControlft As String
    Friend NreciboX As String
    Friend SerieNroUniqueA As String
    Friend SerieNroUniqueB As String
    Friend EDec As Boolean
    Friend visorisopen As Integer

    Friend SopDeclneNot As Boolean = False

    ''
    Friend lAZz As String
    Friend ModoDeveloper As Boolean = False
    ''' <summary>
    ''' Default only; LeerInicio replaces it with the SERVER key, or with "LOCALHOST" when that key
    ''' is absent.
    ''' </summary>
    Friend Ser_localHost As String = "localhost" 'MySqlerver instalado local
    ''' <summary>
    ''' LeerInicio overwrites this pair only when both decrypted values from the settings file are
    ''' non-empty; otherwise these defaults stay.
    ''' </summary>
    Friend UserDordaBexRoot As String = "gymdbuser"
    Friend PassDordaBexRoot As String = "CHANGE_ME"
    Friend SoyFacturadorPOSCaja As Byte = 1

    ''' <summary>
    ''' These paths are StringBuilders shared across the program. LeerInicio clears and appends to
    ''' them rather than replacing them, so any code holding a reference sees the new content.
    ''' </summary>
    Friend RutaMain As New Text.StringBuilder
    Friend RoutInCloud As New Text.StringBuilder
    Friend RutaLocal As New Text.StringBuilder
    Friend RutaBackup As New Text.StringBuilder
    Friend RutaMysqlS As New Text.StringBuilder
    Friend Suc_localHost As New Text.StringBuilder
    Friend Suc_Global As New Text.StringBuilder 'ID Global
    Friend Suc_RGlobaL As New Text.StringBuilder 'Nombre de la Base de Datos

    ''' <summary>
    ''' LeerInicio rebuilds this as TnFold plus PATH5 with a trailing backslash. For example, PATH5
    ''' "01" gives "Sede01\". Every history file path is RutaMain &amp; EmpFolder &amp; "Data\inh\".
    ''' </summary>
    Friend EmpFolder As String = "Sede\"
    ''' <summary>
    ''' LeerInicio replaces this with DBASE concatenated with PATH4, e.g. "ABC" and "2" give "ABC2".
    ''' If both keys are missing it becomes an empty string, not this default.
    ''' </summary>
    Friend DBGlobal As String = "D3GYM_DBASE"
    ''

    Friend NroInstancias As Boolean = False
    Friend YoSoy As String = ""
    Friend UsuarioWin As String = ""

    Friend UsuarioEnMemoriaTemporal As String = ""
    Friend Quien_es As String = ""

    Friend OperadorDiariodeTurno As String = ""
    Friend EstacionDiarioTurno As String = ""
    Friend Quien_esDiarioOper As String = ""

    Friend LoclAllSystesms As Boolean = False
    'ENVIO FACTURAS A SOCIO COMERCIAL
    Friend FctATercerosSi As Boolean = False
    'incia otra local y remota en linea
    Friend TipTon As Boolean = False
    ''' <summary>
    ''' Declared with upper bound 10, so each array holds 11 slots, indices 0 to 10.
    ''' </summary>
    Friend TasaCambiosID(10) As Integer
    Friend TasaCambiosValor(10) As Double
    'PRINTER SPECIAL FOR FISCAL TO METHOD TELECOM FOR SIMILAR USE
    Friend Impr_thfka As New TfhkaNet.IF.VE.Tfhka
    Friend PuertoFiscalPrinter As IO.Ports.SerialPort = Nothing
    Friend Dfiscal As New DFiscalCOM.DFiscalCOMClass
    Friend DTPDfiscal As New DTPDFiscalCOM.DTPDFiscalCOMClass

    'fiscales
    Friend NdataPrintIPFollow As New Text.StringBuilder
    Friend SerialMaquinaN As New Text.StringBuilder
    Friend Pfdate As New Text.StringBuilder
    Friend pftime As New Text.StringBuilder
    Friend Hoyes As New Text.StringBuilder
    Friend AhoraEs As New Text.StringBuilder
    Friend CodigoCountryMain As Integer = 862
    Friend CodigoEmpresaX As Integer = 0
    Friend PFpuerto As New Text.StringBuilder
    'dispositivos
    Friend GavPuerto As New Text.StringBuilder
    Friend GavTipo As New Text.StringBuilder
    Friend DisPuerto As New Text.StringBuilder
    Friend DisTipo As New Text.StringBuilder
    Friend HuellasTipo As New Text.StringBuilder
    Friend GarantiaCampo As New Text.StringBuilder
    Friend TorniqueteTipo As New Text.StringBuilder
    Friend TorniquetePuerto As New Text.StringBuilder
    Friend Torniquetecodes As New Text.StringBuilder
    '

    Friend ImpFact As New Text.StringBuilder
    Friend ImpOrde As New Text.StringBuilder
    Friend ImpGuiaTr As New Text.StringBuilder
    Friend ImpPedi As New Text.StringBuilder
    Friend ImpPres As New Text.StringBuilder
    Friend ImpNpre As New Text.StringBuilder
    Friend ImpReci As New Text.StringBuilder
    Friend ImpOrdenServicio As New Text.StringBuilder
    Friend LTipoFactuRemoto As New Text.StringBuilder
    Friend Limpreremota As New Text.StringBuilder
    Friend EstacionLocalPredefinida As New Text.StringBuilder

    Friend ImpFactAlternative As New Text.StringBuilder
    Friend tipoFactAlternative As New Text.StringBuilder
    'Puerto Fiscalizadot 
    Friend PFpuertoAlterno As New Text.StringBuilder
    Friend NdataPrintIPFollowAlterna As New Text.StringBuilder


    Friend ParamEmailSends As New Text.StringBuilder

    Friend DocSTR As New Text.StringBuilder
    Friend ClienteSTR As New Text.StringBuilder

    Friend PalabraBase As New Text.StringBuilder
    ''

    Friend mensajeOtro As New Text.StringBuilder
    Friend MensajeEnFacturayNotas As New Text.StringBuilder
    Friend MensajePre As New Text.StringBuilder
    Friend MensajeOrden As New Text.StringBuilder
    Friend tipoFact As New Text.StringBuilder
    Friend tipoOrde As New Text.StringBuilder
    Friend tipoguiaTr As New Text.StringBuilder
    Friend tipoPedi As New Text.StringBuilder
    Friend tipoRemo As New Text.StringBuilder
    Friend tipoRecibo As New Text.StringBuilder
    Friend TipoOrdenServicio As New Text.StringBuilder
    Friend TipoOrdenCompra As New Text.StringBuilder
    Friend Fantasia As New Text.StringBuilder
    Friend NombreEmpresa As New Text.StringBuilder
    Friend RifEmpresa As New Text.StringBuilder
    Friend DirEmpresa As New Text.StringBuilder
    Friend TelEmpresa As New Text.StringBuilder
    Friend MensajeInAlldocsFiscales As New Text.StringBuilder
    Friend MensajeINAlldocs As New Text.StringBuilder
    Friend FisMsgDynamic As New Text.StringBuilder
    Friend FraudeRif As New Text.StringBuilder

    Friend IDpais As New Text.StringBuilder
    Friend IVApais As New Text.StringBuilder
    Friend NombrePais As New Text.StringBuilder
    Friend MoneSimb As New Text.StringBuilder
    Friend Mone As New Text.StringBuilder
    Friend Monex1 As New Text.StringBuilder
    Friend Monex2 As New Text.StringBuilder
    Friend Monex3 As New Text.StringBuilder
    Friend Monex4 As New Text.StringBuilder
    Friend Monex5 As New Text.StringBuilder

    Friend NBackTimeComp As Byte = 17
    Friend NBackYesHere1 As Boolean = True
    Friend NBackFullYesHere1 As Boolean = True

    Friend NMerchantParam As New Text.StringBuilder 'Nombre del Merchant para solicitar Autorizacion
    Friend Ndatamerchant As New Text.StringBuilder 'Cadena de LLaves de Autorizacion
    Friend MetodoValidacion As Short = 0
    Friend Continuar As Boolean = False
    Friend MyColorDordaBex As Color = Color.SteelBlue

    Friend ModoRobot As Byte = 0

    Friend NombreEquipoDEfaultLocal As String = ""

    Private AquiCopiasParam As New Text.StringBuilder
    Friend DFactureAnswerSTR As New Text.StringBuilder
    ''Nuevas Variables para multi instancias

    Friend Ltrue As Boolean
    ''' <summary>
    ''' ReinicioEmpresa compares this with 2 to choose between the touch-menu branch and the
    ''' Cobremos branch.
    ''' </summary>
    Friend LdemoX As Byte
    ''' <summary>
    ''' Set by LeerInicio to True only when the TYPE key parses to 2; ReinicioEmpresa then shows the
    ''' remote-server connection message.
    ''' </summary>
    Friend WhereIam As Boolean


    ''' <summary>
    ''' Returns the stored value whenever the key exists, even if that value is empty; defaultVal is
    ''' used only for absent keys. The dictionary built in LeerInicio ignores case, so "server" and
    ''' "SERVER" find the same entry.
    ''' </summary>
    Private Function GetVal(dic As Dictionary(Of String, String), key As String, Optional defaultVal As String = "") As String
        If dic.ContainsKey(key) Then Return dic(key)
        Return defaultVal
    End Function

    ''' <summary>
    ''' Null or whitespace input gives "", so an unset path stays empty instead of becoming "\".
    ''' Otherwise a backslash is added only if missing: "C:\App" gives "C:\App\", and "C:\App\" is
    ''' unchanged.
    ''' </summary>
    Private Function AsegurarSlash(ruta As String) As String
        If String.IsNullOrWhiteSpace(ruta) Then Return ""
        Return If(ruta.EndsWith("\"), ruta, ruta & "\")
    End Function

    ''' <summary>
    ''' Returns True only when a section was found and parsed into at least one key. The shared
    ''' fields are assigned only after parsing succeeds. An exception raised partway through the
    ''' assignments leaves the earlier fields already changed.
    ''' </summary>
    Friend Function LeerInicio() As Boolean
        ' Both parts are trimmed before combining, so stray spaces around RutaLocal do not break
        ' the path.
        Dim LocalRutaFileInfo As String = Path.Combine(RutaLocal.ToString.Trim, Tnfileinfo.Trim)

        ' A missing file returns False with no message; the caller must handle that case.
        If Not File.Exists(LocalRutaFileInfo) Then Return False

        Try

            ' Reads the whole file with Encoding.Default, the system's default text encoding.
            Dim contenido As String = File.ReadAllText(LocalRutaFileInfo, Encoding.Default)

            ' The file may hold several company sections, each ended by [/EMP] or [/emp]. Only
            ' these two casings are separators. RemoveEmptyEntries drops the empty piece after the
            ' final marker.
            Dim separadores() As String = {"[/EMP]", "[/emp]"}
            Dim bloques() As String = contenido.Split(separadores, StringSplitOptions.RemoveEmptyEntries)

            If bloques.Length = 0 Then Return False

            Dim seccionObjetivo As String = ""
            ' Picks the first section whose text contains "PREF=1". This is a plain substring test
            ' on the whole block, not a parsed key comparison.
            For Each bloque In bloques
                If bloque.Contains("PREF=1") Then
                    seccionObjetivo = bloque
                    Exit For
                End If
            Next

            ' If no section is marked preferred, the first section is used. A single-section file
            ' therefore needs no PREF key.
            If String.IsNullOrEmpty(seccionObjetivo) Then
                seccionObjetivo = bloques(0)
            End If

            Dim dic As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            ' Splitting on CR and LF separately, with empty entries removed, handles CRLF, LF or
            ' CR line endings without producing blank lines.
            Dim lineas() As String = seccionObjetivo.Split(New String() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)


            For Each lin In lineas
                ' Leading '#' characters are stripped, so a line such as "#SERVER=x" is still read
                ' as an active setting.
                Dim linea As Object = lin.Trim.TrimStart("#"c)
                Dim indexIgual As Integer = linea.IndexOf("="c)

                ' A line needs an '=' after at least one character; lines with no key or no '='
                ' are skipped. Only the first '=' splits, so "PSDBM=ab==" gives key PSDBM and
                ' value "ab==".
                If indexIgual > 0 Then
                    Dim clave As String = linea.Substring(0, indexIgual).Trim().ToUpper
                    Dim valor As String = linea.Substring(indexIgual + 1).Trim()

                    ' On duplicate keys the first occurrence wins and later ones are ignored.
                    If Not dic.ContainsKey(clave) Then
                        dic.Add(clave, valor)
                    End If

                End If
            Next

            ' Reached only when a section exists but no line yielded a key, which is why the
            ' message speaks of an empty or malformed section.
            If dic.Count = 0 Then
                MsgBox("La sección fue encontrada pero está vacía o mal formateada.", MsgBoxStyle.Exclamation)
                Return False
            End If

            ' 4. PROCESAMIENTO Y LÓGICA DE NEGOCIO

            Dim objCorreo As New Correo

            ' Variables procesadas
            Fantasia.Clear() : Fantasia.Append(GetVal(dic, "NAME", ""))
            Ser_localHost = GetVal(dic, "SERVER", "LOCALHOST")
            DBGlobal = GetVal(dic, "DBASE", "") & GetVal(dic, "PATH4", "")

            ' PATH1, PATH2, PATH3 and PATH6 map to the main, backup, MySQL and cloud paths, each
            ' normalised by AsegurarSlash.
            RutaMain.Clear() : RutaMain.Append(AsegurarSlash(GetVal(dic, "PATH1", "")))
            RutaBackup.Clear() : RutaBackup.Append(AsegurarSlash(GetVal(dic, "PATH2", "")))
            RutaMysqlS.Clear() : RutaMysqlS.Append(AsegurarSlash(GetVal(dic, "PATH3", "")))
            RoutInCloud.Clear() : RoutInCloud.Append(AsegurarSlash(GetVal(dic, "PATH6", "")))

            EmpFolder = AsegurarSlash(TnFold & GetVal(dic, "PATH5", ""))

            ' The credentials are stored encrypted in the file and are decrypted through Correo
            ' before use.
            Dim PassMysqlRoot As String = objCorreo.DesEncriptarCadena(GetVal(dic, "PSDBM", ""))
            Dim UserMysqlRoot As String = objCorreo.DesEncriptarCadena(GetVal(dic, "UDBMN", ""))

            ' Both decrypted values must be non-empty to replace the built-in user and password; a
            ' half-filled pair is ignored as a whole.
            If Not String.IsNullOrEmpty(PassMysqlRoot) And Not String.IsNullOrEmpty(UserMysqlRoot) Then PassDordaBexRoot = PassMysqlRoot : UserDordaBexRoot = UserMysqlRoot

            ' Val reads the leading number, so a missing or non-numeric TASK gives 0 and False.
            ' TASK "3" gives True, which later makes ReinicioEmpresa record the Windows user name.
            NroInstancias = (Val(GetVal(dic, "TASK", "")) > 0)
            WhereIam = (Val(GetVal(dic, "TYPE", "")) = 2)

            Return True

        Catch ex As Exception
            ' Any parsing or decryption error is reported as a critical message and turned into a
            ' False result rather than being propagated.
            MsgBox("Error crítico al procesar el INI: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

#Region "Method for LAUNCHER"

    ''' <summary>
    ''' Launcher sequence for the selected company. If either the database version check or the
    ''' setup load fails, End stops the whole process at once, so later steps run only after both
    ''' have succeeded.
    ''' </summary>
    Friend Sub ReinicioEmpresa()
        If VerificarVerDB() = True Then
            If CargarSetupValues() = True Then
                Conf_Local_OPEN()
            Else
                End
            End If
        Else
            End
        End If

        Main.UpdateHeres()

        '
        Main.ToolStrip1.BackColor = MyColorDordaBex
        Main.MainMenu1.BackColor = MyColorDordaBex
        '

        MyFondoImagen()

        DisplayLCD(" Ver. " & localVert, SoftName)

        ' Only a path ending exactly in "\MySQL\" (its last seven characters) is extended. For
        ' example, "C:\Program Files\MySQL\" gets the result of ApropiateMysqlVersions appended;
        ' any other path is left as it is.
        If Right(RutaMysqlS.ToString, 7) = "\MySQL\" Then
            RutaMysqlS.Append(ApropiateMysqlVersions(RutaMysqlS.ToString))
        End If

        HideLMenus(False)

        ' Passing the path and permission checks unlocks the program and runs VerificarModulos. A
        ' failure calls DeteneryBloquear(True) and skips the module check, but the rest of the
        ' launcher sequence still runs.
        If VerificarPermisosdeRutasyRed() Then
            DeteneryBloquear(False)
            VerificarModulos()
        Else
            DeteneryBloquear(True)

        End If
        '
        If Left(ImpFact.ToString, 16) = "Impresora Fiscal" Then
            Dim ConfigFis As New Fiscales
            ConfigFis.Set_IniciaPF(ImpFact.ToString)
            Pfiscal = True
            '
        Else
            Pfiscal = False
        End If

        ' The remote-connection message can show in both branches below. When LdemoX is 2 it is
        ' shown here; otherwise it is shown inside the else branch. A remote setup therefore sees
        ' it exactly once either way.
        If WhereIam = True And LdemoX = 2 Then
            MsgBox("¡Conectado Satisfactoriamente con Servidor Remoto!", MsgBoxStyle.Information, "Servidor: " & Ser_localHost)
        End If

        If LdemoX = 2 Then
            PermitirMenuTactil = True

            LimitedLMenus(False)

        Else

            If WhereIam = True Then
                MsgBox("¡Conectado Satisfactoriamente con Servidor Remoto!", MsgBoxStyle.Information, "Servidor: " & Ser_localHost)


            End If

            Cobremos()

        End If


        ' Operator, station and temporary user are reset before the title is built. The title
        ' shows OperadorDiariodeTurno as it stands after ElprotoMilaloncito has run.
        OperadorDiariodeTurno = ""
        EstacionDiarioTurno = ""
        UsuarioEnMemoriaTemporal = ""

        ' The Windows user name is kept only when the settings enabled TASK; otherwise it is
        ' cleared.
        If NroInstancias = True Then
            UsuarioWin = System.Environment.UserName.ToString
        Else
            UsuarioWin = ""
        End If

        TipTon = False
        Dim NParam As New ParamOnlyDordaBex

        ' The activation menu caption reflects the result of the parameter check for the company's
        ' RIF: "Acerca de.." on success, "Activar Programa" otherwise.
        If NParam.YesIniciarParamDataD3All(RifEmpresa.ToString, True) = True Then
            Main.mnuactivarSofware.Text = "Acerca de.."
        Else
            Main.mnuactivarSofware.Text = "Activar Programa"
        End If


        ElprotoMilaloncito()
        Main.Text = "Sistemas DordaBex - Gym " & " Ver.  " & localVert & "  " & Left(NombreEmpresa.ToString, 70) & ".. Usuario: (" & OperadorDiariodeTurno & ")" & ".."

        Main.IniciaFlagData()

        ' Developer mode replaces the title just built, dropping the company name and operator
        ' from it.
        If ModoDeveloper = True Then
            MsgBox("¡Modo Desarrollador Activado!", vbExclamation, "Programa en Modo de Pruebas")
            Main.Text = "Sistemas DordaBex - Gym " & " Ver.  " & localVert & "  Modo Desarrollador Activado  "
        End If


    End Sub

    ''' <summary>
    ''' Runs three checks in order and stops at the first failure, showing its message: main folder
    ''' exists, administrative privileges, read/write access to the main folder. A failed privilege
    ''' check ends the process instead of returning.
    ''' </summary>
    Friend Function VerificarPermisosdeRutasyRed() As Boolean

        If My.Computer.FileSystem.DirectoryExists(RutaMain.ToString) = False Then

            MsgBox("¡La Ruta principal del programa es incorrecta o No Existe!" & vbNewLine & RutaMain.ToString, vbCritical + vbSystemModal, "Ruta del programa Incorrecta")

            Return False

        ElseIf Working_Local() = False Then
            MsgBox("¡No hay Privilegios administrativos en este Equipo!" & vbNewLine & "¡Debe ejecutar este programa como Administrador!", vbOKOnly)

            End
            Return False

        ElseIf Working_StNetworks(RutaMain.ToString) = False Then

            MsgBox("¡No tiene permisos de Lectura y Escritura en la Ruta Principal Especificada!" & vbNewLine & "¡Verifique los permisos de Archivos Compartidos en el Servidor¡", vbExclamation, "Permiso denegado de Escritura")

            Return False
        Else
            Return True
        End If

    End Function

#End Region

#Region "Method for Move  to D or Exp Productos To Hist"

    ''' <summary>
    ''' Returns False, through the Boolean default, when the connection fails. Otherwise it returns
    ''' True once all rows were read, even if some single file append failed. The connection is
    ''' closed on both the success and the error path.
    ''' </summary>
    Friend Function Hist_MoveSaves() As Boolean

        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Exit Function

        End If

        ' Creates the Data\inh folder under the company folder so that AfectaHistoricList can
        ' append to files there.
        If Not My.Computer.FileSystem.DirectoryExists(RutaMain.ToString & EmpFolder & "Data\inh\") Then
            My.Computer.FileSystem.CreateDirectory(RutaMain.ToString & EmpFolder & "Data\inh\")
        End If

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * FROM Moveproducts"
        MyAdapter.SelectCommand = MyCommand

        Try

            ' Reads every Moveproducts row at once into MyData; an empty table simply writes
            ' nothing.
            MyAdapter.Fill(MyData)

            Dim htotalizer As Integer = 0

            If MyData.Rows.Count > 0 Then

                Dim L As Integer

                For L = 0 To MyData.Rows.Count - 1

                    '/**(mdate)(mdoc)(mdescribe)(mcantidad)(mcosto)(mmoney)(mlink)(mprser)(mexistefinal)(Marca pos, Md,Md) 
                    Dim NDateA As String = FechaFormatedCustomFromYMD(MyData.Rows(L).Item("mdate").ToString)

                    ' Each row becomes one tab-separated line in this order: date, document,
                    ' description, quantity, cost, currency, link, product/service type, final
                    ' stock, a "*" marker and the internal document number. The cost is formatted
                    ' to DecTot decimals, and Val turns a blank internal number into 0.
                    Dim lout01 = NDateA & vbTab & MyData.Rows(L).Item("mdoc").ToString & vbTab & MyData.Rows(L).Item("mdescribe").ToString & vbTab &
                                             Reemplazardecimales(MyData.Rows(L).Item("mcantidad").ToString) & vbTab & My_Formati(CDbl(Reemplazardecimales(MyData.Rows(L).Item("mcosto").ToString)), DecTot, 1) & vbTab &
                                             MyData.Rows(L).Item("mmoney").ToString & vbTab & MyData.Rows(L).Item("mlink").ToString & vbTab &
                                             MyData.Rows(L).Item("mprser").ToString & vbTab & Reemplazardecimales(MyData.Rows(L).Item("mexistefinal").ToString) & vbTab & "*" & vbTab & Val(MyData.Rows(L).Item("mdocinternal").ToString)

                    ' The mprser value is passed as the type, so rows with type 1 are written to
                    ' the service file variant.
                    If AfectaHistoricList(MyData.Rows(L).Item("mcode").ToString, lout01,
                                          Val(MyData.Rows(L).Item("mprser").ToString)) = True Then

                        htotalizer = htotalizer + 1

                    End If

                Next

            End If

            CN_Close(CoN)

            Return True

        Catch ex As Exception

            CN_Close(CoN)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Appends one line to the item's history file, creating it if needed. The name is: optional
    ''' "s" for services (itipo 1), the code in upper case, the last four characters of
    ''' Main.LblFecaja.Text, then ".d3x". For example, code "ab12", itipo 1 and a label ending in
    ''' "0001" give "sAB120001.d3x".
    ''' </summary>
    Private Function AfectaHistoricList(ByVal elcode As String, ByVal ladat6a As String, ByVal itipo As Short) As Boolean

        Try
            'obtiene la informacion
            Dim POnlyProduct As String = ""

            'PRODUCTO
            If itipo = 1 Then
                POnlyProduct = "s" 'SERVICIO
            End If

            ' Shared append access lets the same file be extended repeatedly while the loop in
            ' Hist_MoveSaves runs.
            FileOpen(1, RutaMain.ToString & EmpFolder & "Data\inh\" & POnlyProduct & elcode.ToUpper & Right(Main.LblFecaja.Text, 4) & ".d3x", OpenMode.Append, OpenAccess.ReadWrite, OpenShare.Shared)

            PrintLine(1, ladat6a)

            FileClose(1)

            Return True

        Catch ex As Exception

            ' Any error closes file number 1 and returns False, so the caller's count of
            ' successful appends excludes that row.
            FileClose(1)

            Return False

        Finally

            FileClose(1)

        End Try
    End Function

#End Region

    ''' <summary>
    ''' Parses the text with CDate under the current culture and rebuilds it as year-month-day.
    ''' Month and day are padded to two digits, so month 3 and day 5 give "-03-05"; the year is
    ''' written as it is. Text that does not parse is returned unchanged, so callers must accept
    ''' either form.
    ''' </summary>
    Friend Function FechaFormatedYMD(ByVal nfecha As String) As String

        Try

            Dim newFecha As Date = CDate(nfecha)

            FechaFormatedYMD = newFecha.Year & "-" & Format(newFecha.Month, "00") & "-" & Format(newFecha.Day, "00")

        Catch ex As Exception

            FechaFormatedYMD = nfecha

            Exit Function

        End Try

    End Function

End Module

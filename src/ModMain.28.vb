Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Text
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Module ModMain

    ' Tipo de negocio que MakeFoldersVersion usa para crear carpetas: 1 = GYM
    Friend Const Entfic As Byte = 1
    ' Servidor de correo (SMTP) por el que enviarcorreo envia; claves ServidorCorreo y PuertoCorreo de Local.ini
    Friend ServidorCorreo As New StringBuilder("localhost")
    ''' <summary>
    ''' Kept as a Double because Conf_Local_OPEN fills it through LocB_N, which returns Double. It
    ''' keeps its current value, 25 at start, when Local.ini has no non-empty PuertoCorreo entry.
    ''' </summary>
    Friend PuertoCorreo As Double = 25

#Region "Acceso a datos con parametros"
    ''' <summary>
    ''' Builds a new, unopened connection on every call, so each caller owns it and disposes it with
    ''' Using. Every query in this module goes through here, against DBGlobal on Ser_localHost with
    ''' the root credentials and TimeOutMainSql as the connect timeout.
    ''' </summary>
    Private Function LocB_Cnx() As MySqlConnection
        Dim str As New MySqlConnectionStringBuilder
        str.Server = Ser_localHost
        str.Database = DBGlobal
        str.UserID = UserDordaBexRoot
        str.Password = PassDordaBexRoot
        str.ConnectionTimeout = TimeOutMainSql
        Return New MySqlConnection(str.ToString)
    End Function

    ' Runs a statement with parameters @p0..@pN; returns the rows affected, or -1 when it fails.
    Friend Function EjecutaSQL(ByVal Sql As String, ByVal ParamArray Valores() As Object) As Integer
        ' Any exception, whether from opening, binding or executing, is logged through
        ' Errores_locales with the SQL text and turned into -1. Callers that test "> 0" therefore
        ' treat failures and zero-row results alike.
        Try
            Using Cn As MySqlConnection = LocB_Cnx(), Cmd As New MySqlCommand(Sql, Cn)
                Cn.Open()
                ' Values bind by position: the first extra argument becomes @p0, the second @p1,
                ' and so on. A statement that names @p3 needs at least four values. Passing an
                ' existing Object() array binds its elements directly, as
                ' Inst_CrearEditarAjusteAuto does.
                For i As Integer = 0 To Valores.Length - 1 : Cmd.Parameters.AddWithValue("@p" & i, Valores(i)) : Next
                ' For an UPDATE that matches no row this returns 0. StarDayInit and
                ' Inst_CrearEditarAjusteAuto rely on that 0 to fall back to an INSERT.
                Return Cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, Sql)
            Return -1
        End Try
    End Function

    Friend Function LeerTabla(ByVal Sql As String, ByVal ParamArray Valores() As Object) As DataTable
        Try
            ' No explicit Open is needed: the data adapter opens the closed connection for Fill
            ' and closes it again.
            Using Cn As MySqlConnection = LocB_Cnx(), Cmd As New MySqlCommand(Sql, Cn), Da As New MySqlDataAdapter(Cmd)
                For i As Integer = 0 To Valores.Length - 1 : Cmd.Parameters.AddWithValue("@p" & i, Valores(i)) : Next
                Dim Tb As New DataTable
                Da.Fill(Tb)
                Return Tb
            End Using
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, Sql)
            ' Returning Nothing, rather than an empty table, lets callers tell a failed query from
            ' one with no rows. Every caller here checks for Nothing before touching Rows.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Normalises any cell value to a number. DBNull, Nothing and non-numeric text all become 0, so
    ''' sums and comparisons below never throw on missing data.
    ''' </summary>
    Private Function LocB_Dbl(ByVal Valor As Object) As Double
        If IsDBNull(Valor) OrElse Valor Is Nothing OrElse Not IsNumeric(Valor) Then Return 0
        Return CDbl(Valor)
    End Function
#End Region

#Region "Archivos y bitacoras"
    ''' <summary>
    ''' Appends one CRLF-terminated line, creating the folder first if needed. A bare file name
    ''' gives an empty folder and skips the check. Failures only return False and are not sent to
    ''' Errores_locales, because that routine writes through this function itself.
    ''' </summary>
    Friend Function GuardarCualquierDato_Append(ByVal Ruta As String, ByVal Linea As String) As Boolean
        Try
            Dim Carpeta As String = Path.GetDirectoryName(Ruta)
            If Carpeta <> "" AndAlso Not Directory.Exists(Carpeta) Then Directory.CreateDirectory(Carpeta)
            File.AppendAllText(Ruta, Linea & vbCrLf, Encoding.Default)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a tab-separated line (timestamp, code, message, context, station, user) to a file
    ''' under Errores. The file is named with the company RIF and the "MMyyyy" month, so each
    ''' company gets one error file per month.
    ''' </summary>
    Friend Sub Errores_locales(ByVal Codigo As Object, ByVal Mensaje As String, ByVal Contexto As String)
        GuardarCualquierDato_Append(RutaLocal.ToString & EmpFolder & "Errores\LOCAL_Cath" & RifEmpresa.ToString & Format(Now, "MMyyyy") & ".txt",
                                    Format(Now, "dd/MM/yyyy HH:mm:ss") & vbTab & Convert.ToString(Codigo) & vbTab & Mensaje & vbTab & Contexto & vbTab & YoSoy & vbTab & UsuarioEnMemoriaTemporal)
    End Sub

    ''' <summary>
    ''' Pipe-separated trace line (date, time, user, station, text) appended to a monthly .log under
    ''' Cuentas in RutaMain rather than RutaLocal.
    ''' </summary>
    Friend Sub TrazasLogs(ByVal Texto As String)
        GuardarCualquierDato_Append(RutaMain.ToString & EmpFolder & "Cuentas\Trazas" & Format(Now, "MMyyyy") & ".log",
                                    Format(Now, "dd/MM/yyyy") & "|" & Format(Now, "HH:mm:ss") & "|" & UsuarioEnMemoriaTemporal & "|" & YoSoy & "|" & Texto)
    End Sub

    ' Deja constancia de una falla o abuso en la tabla de auditoria
    Friend Function MarcarAbusoFalla(ByVal Motivo As String, ByVal FechaYMD As String, ByVal Hora As String, ByVal Usuario As String, ByVal NRegistros As Integer, ByVal Detalle As String) As Boolean
        ' Each text is cut with Left to its stated maximum (30, 10, 30 and 150 characters) before
        ' insertion. Appending "" turns a Nothing argument into an empty string, so Left never
        ' receives Nothing. True only when the insert reports at least one row.
        Return EjecutaSQL("INSERT INTO nauditoria(ntabla,nfecha,ntime,nusuarioguardia,nregistros,ntabaudithas) VALUES(@p0,@p1,@p2,@p3,@p4,@p5)",
                         Left(Motivo & "", 30), FechaYMD, Left(Hora & "", 10), Left(Usuario & "", 30), NRegistros, Left(Detalle & "", 150)) > 0
    End Function

    ' Al finalizar el dia avisa de las marcas de auditoria registradas en el periodo
    Friend Function ChcekMark_Abuse(ByVal Fecha1 As String, ByVal Fecha2 As String) As Integer
        ' Both bounds go through FechaFormatedYMD so they match the stored nfecha format. BETWEEN
        ' includes both end days.
        Dim Tb As DataTable = LeerTabla("select ntabla,ntime,nusuarioguardia,ntabaudithas from nauditoria where nfecha between @p0 and @p1 order by nfecha,ntime", FechaFormatedYMD(Fecha1), FechaFormatedYMD(Fecha2))
        ' A failed query and an empty period both return 0 and show no message.
        If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return 0
        Dim Txt As New StringBuilder
        ' At most the first 10 incidents are listed, in date and time order, to keep the message
        ' box readable. The title and the return value still use the full count.
        For i As Integer = 0 To Math.Min(Tb.Rows.Count, 10) - 1
            Txt.AppendLine(Tb.Rows(i)("ntime").ToString & " " & Tb.Rows(i)("ntabla").ToString & " " & Tb.Rows(i)("nusuarioguardia").ToString & ": " & Tb.Rows(i)("ntabaudithas").ToString)
        Next
        MsgBox("¡Se registraron (" & Tb.Rows.Count & ") incidencias de auditoría en el día!" & vbNewLine & Txt.ToString, MsgBoxStyle.Exclamation, "Auditoría del día " & Fecha1)
        Return Tb.Rows.Count
    End Function

    Friend Sub ReportarMovimientoEstationOperador(ByVal Usuario As String, ByVal Caja As String, ByVal Simbolo As String, ByVal Monto As Double, ByVal Moneda As String, ByVal Detalle As String)
        ' The implicit conversion from the label text to Date runs outside any Try. The label must
        ' hold text that parses as a date, or the exception reaches the caller.
        Dim F As Date = Main.LblFecaja.Text
        ' One file per cash-register day, named dd-MM-yyyy.hab. Each record starts with "Ü" plus
        ' the symbol and ends with a trailing "|". Monto is written with the current culture's
        ' number format.
        GuardarCualquierDato_Append(RutaMain.ToString & EmpFolder & "Servicios\Altrxs_" & Format(F.Day, "00") & "-" & Format(F.Month, "00") & "-" & F.Year & ".hab",
                                    "Ü" & Simbolo & "|" & Main.LblFecaja.Text & "|" & Caja & "|" & Usuario & "|" & Detalle & "|" & Moneda & "|" & Monto.ToString & "|")
    End Sub

    Friend Function MadeFileInstrucciones(ByVal Ruta As String) As Boolean
        Try
            ' Overwrites any existing file. It describes the backup file naming and the mysql
            ' restore command, using the current SoftName and DBGlobal values.
            File.WriteAllText(Ruta, "INSTRUCCIONES SOBRE LOS RESPALDOS DE " & SoftName & vbCrLf & vbCrLf &
                "Cada archivo 'Respaldo <RIF>-<dia>-<mes>-<año>.sql' de esta carpeta es una copia completa de la base de datos " & DBGlobal & "." & vbCrLf &
                "Para restaurarlo en el servidor MySQL ejecute desde la carpeta de MySQL:" & vbCrLf &
                "   mysql --user=root --password < ""Respaldo <RIF>-<dia>-<mes>-<año>.sql""" & vbCrLf &
                "El archivo crea la base de datos si no existe. Cierre el programa en todos los equipos antes de restaurar." & vbCrLf &
                "Guarde copias de estos archivos fuera de este equipo." & vbCrLf, Encoding.Default)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Exporta las columnas visibles de un listado a un archivo de texto delimitado, o a un PDF con tabla si el archivo es .pdf
    Friend Function ExportarReporteS(ByVal Grid As DataGridView, ByVal Titulo As String, ByVal Archivo As String, ByVal Pie As String, ByVal Delim As String, ByVal Avisar As Boolean) As Boolean
        Try
            Dim Sb As New StringBuilder
            ' Only visible columns are exported, in the order the user sees them (DisplayIndex),
            ' not in their definition order. The text and PDF outputs both use this same list.
            Dim Cols As List(Of DataGridViewColumn) = Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
            Sb.AppendLine(Titulo)
            Sb.AppendLine(NombreEmpresa.ToString & Delim & Format(Now, "dd/MM/yyyy HH:mm"))
            Sb.AppendLine(String.Join(Delim, Cols.Select(Function(c) c.HeaderText)))
            For Each Fila As DataGridViewRow In Grid.Rows
                ' The delimiter, CR and LF inside a cell are each replaced by a space. That keeps
                ' each grid row on one line with exactly one field per column, so a delimited
                ' reader sees the same column count as the header. The grid's placeholder new row
                ' is skipped.
                If Not Fila.IsNewRow Then Sb.AppendLine(String.Join(Delim, Cols.Select(Function(c) Convert.ToString(Fila.Cells(c.Index).FormattedValue).Replace(Delim, " ").Replace(vbCr, " ").Replace(vbLf, " "))))
            Next
            If Pie <> "" Then Sb.AppendLine(Pie)
            ' The extension check ignores case, so ".PDF" also produces a PDF. Any other
            ' extension, or none, gets the delimited text.
            If Path.GetExtension(Archivo).ToLower <> ".pdf" Then
                File.WriteAllText(Archivo, Sb.ToString, Encoding.Default)
            Else
                ' Letter page turned to landscape with 20-point margins. Body cells use 7-point
                ' Helvetica.
                Dim Doc As New Document(PageSize.LETTER.Rotate, 20, 20, 20, 20), Letra As Font = FontFactory.GetFont(FontFactory.HELVETICA, 7)
                ' The table has one column per exported column. Cells are added row after row, so
                ' the column count decides where each row wraps. HeaderRows = 1 repeats the first
                ' row at the top of every page.
                Dim Tabla As New PdfPTable(Cols.Count) With {.WidthPercentage = 100, .HeaderRows = 1, .SpacingBefore = 6, .SpacingAfter = 6}
                For Each C As DataGridViewColumn In Cols : Tabla.AddCell(New Phrase(C.HeaderText, FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 7))) : Next
                For Each Fila As DataGridViewRow In Grid.Rows
                    ' PDF cells keep the raw FormattedValue. The delimiter and line-break clean-up
                    ' applies only to the text format.
                    If Not Fila.IsNewRow Then Cols.ForEach(Sub(C) Tabla.AddCell(New Phrase(Convert.ToString(Fila.Cells(C.Index).FormattedValue), Letra)))
                Next
                Using Fs As New FileStream(Archivo, FileMode.Create)
                    ' The writer must be attached before Doc.Open. Doc.Close inside the Using
                    ' writes the final PDF structure before the stream is disposed.
                    PdfWriter.GetInstance(Doc, Fs)
                    Doc.Open()
                    Doc.Add(New Paragraph(Titulo & vbLf & NombreEmpresa.ToString & "   " & Format(Now, "dd/MM/yyyy HH:mm"), FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 10)))
                    Doc.Add(Tabla)
                    ' Tabs in the footer are widened to three spaces, since a PDF paragraph has no
                    ' tab stops.
                    If Pie <> "" Then Doc.Add(New Paragraph(Pie.Replace(vbTab, "   "), Letra))
                    Doc.Close()
                End Using
            End If
            ' The result goes through the function name so the Avisar message below can read it
            ' after the Try, on both success and failure.
            ExportarReporteS = True
        Catch ex As Exception
            ExportarReporteS = False
        End Try
        If Avisar Then
            If ExportarReporteS Then MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar") Else MsgBox("¡Imposible exportar información!", MsgBoxStyle.Exclamation, "Exportar")
        End If
    End Function

    ' Correlativos de la tabla correlos: la letra indica la columna (a=corre1 ... ñ=corre15 ... z=corre27)
    Friend Function AumentarNumbers(ByVal Letra As Char) As Integer
        ' Returns the new value after adding 1. It returns 0 if the letter is not in the list or
        ' the update fails.
        Return LocB_Correlativo(Letra, 1)
    End Function

    Friend Function DisminuirNumbers(ByVal Letra As Char) As Integer
        Return LocB_Correlativo(Letra, -1)
    End Function

    Private Function LocB_Correlativo(ByVal Letra As Char, ByVal Paso As Integer) As Integer
        ' Position in a 27-letter alphabet that includes ñ, plus 1. For example, "a" gives 1
        ' (corre1), "ñ" gives 15, "o" gives 16 and "z" gives 27. Upper case is lowered first, and
        ' any other character gives 0.
        Dim N As Integer = "abcdefghijklmnñopqrstuvwxyz".IndexOf(Char.ToLower(Letra)) + 1
        If N = 0 Then Return 0
        Dim Campo As String = "corre" & N
        Try
            ' LAST_INSERT_ID(expr) stores the new value in this connection's session inside the
            ' same UPDATE. A NULL column counts as 0, so the first increment yields 1.
            Using Cn As MySqlConnection = LocB_Cnx(), Cmd As New MySqlCommand("UPDATE correlos SET " & Campo & "=LAST_INSERT_ID(IFNULL(" & Campo & ",0)+@p0)", Cn)
                Cn.Open()
                Cmd.Parameters.AddWithValue("@p0", Paso)
                If Cmd.ExecuteNonQuery() = 0 Then Return 0
                ' Must reuse the same open connection. LAST_INSERT_ID is per session, so a fresh
                ' connection would not see the value set above.
                Cmd.CommandText = "SELECT LAST_INSERT_ID()"
                Return CInt(Cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, "Correlativo " & Campo)
            Return 0
        End Try
    End Function
#End Region

#Region "Configuracion local del equipo"
    ' Lee RutaLocal\Center\Local.ini (clave=valor, una por linea; la clave es el nombre de la variable)
    Friend Sub Conf_Local_OPEN()
        Dim Ruta As String = Path.Combine(RutaLocal.ToString.Trim, "Center\Local.ini")
        Dim D As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Try
            If File.Exists(Ruta) Then
                For Each Lin As String In File.ReadAllLines(Ruta, Encoding.Default)
                    ' A leading "#" is stripped before parsing, so "#Clave=valor" is read the same
                    ' as "Clave=valor".
                    Dim L As String = Lin.Trim.TrimStart("#"c)
                    Dim I As Integer = L.IndexOf("="c)
                    ' A line counts only if it has a non-empty key before "=" and a non-empty
                    ' value after it. If a key repeats, the first occurrence wins. Keys match
                    ' without regard to case.
                    If I > 0 AndAlso L.Substring(I + 1).Trim <> "" AndAlso Not D.ContainsKey(L.Substring(0, I).Trim) Then D.Add(L.Substring(0, I).Trim, L.Substring(I + 1).Trim)
                Next
            End If
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, "Leyendo configuración local " & Ruta)
        End Try

        ' Maps key names to the module's shared StringBuilder settings, so one loop can load them
        ' all.
        Dim Textos As New Dictionary(Of String, StringBuilder) From {
            {"ImpFact", ImpFact}, {"ImpOrde", ImpOrde}, {"ImpGuiaTr", ImpGuiaTr}, {"ImpPedi", ImpPedi}, {"ImpPres", ImpPres}, {"ImpNpre", ImpNpre},
            {"ImpReci", ImpReci}, {"ImpOrdenServicio", ImpOrdenServicio}, {"tipoFact", tipoFact}, {"tipoOrde", tipoOrde}, {"tipoguiaTr", tipoguiaTr},
            {"tipoPedi", tipoPedi}, {"tipoRemo", tipoRemo}, {"tipoRecibo", tipoRecibo}, {"TipoOrdenServicio", TipoOrdenServicio}, {"TipoOrdenCompra", TipoOrdenCompra},
            {"PFpuerto", PFpuerto}, {"PFpuertoAlterno", PFpuertoAlterno}, {"NdataPrintIPFollow", NdataPrintIPFollow}, {"NdataPrintIPFollowAlterna", NdataPrintIPFollowAlterna},
            {"ImpFactAlternative", ImpFactAlternative}, {"tipoFactAlternative", tipoFactAlternative}, {"GavPuerto", GavPuerto}, {"GavTipo", GavTipo},
            {"DisPuerto", DisPuerto}, {"DisTipo", DisTipo}, {"HuellasTipo", HuellasTipo}, {"TorniqueteTipo", TorniqueteTipo}, {"TorniquetePuerto", TorniquetePuerto},
            {"Torniquetecodes", Torniquetecodes}, {"ServidorCorreo", ServidorCorreo}, {"LTipoFactuRemoto", LTipoFactuRemoto}, {"Limpreremota", Limpreremota}, {"EstacionLocalPredefinida", EstacionLocalPredefinida}}
        For Each K As String In Textos.Keys
            ' Clear().Append changes the existing StringBuilder in place, so every holder of that
            ' same object sees the new text. Keys absent from the file leave the current text
            ' untouched.
            If D.ContainsKey(K) Then Textos(K).Clear().Append(D(K))
        Next

        ' Each flag keeps its current value when its key is missing. A present key is True only
        ' for "1" or "true" in any case, so "yes" or "0" sets it False.
        claveBeginDay = LocB_B(D, "claveBeginDay", claveBeginDay)
        KeepPortFPOpen = LocB_B(D, "KeepPortFPOpen", KeepPortFPOpen)
        UsingDigInvoice = LocB_B(D, "UsingDigInvoice", UsingDigInvoice)
        Serfact = LocB_B(D, "Serfact", Serfact)
        prohibirfact = LocB_B(D, "prohibirfact", prohibirfact)
        guiaObli = LocB_B(D, "guiaObli", guiaObli)
        exigecontrolN = LocB_B(D, "exigecontrolN", exigecontrolN)
        VporPlanes = LocB_B(D, "VporPlanes", VporPlanes)
        lremotaBool = LocB_B(D, "lremotaBool", lremotaBool)
        SIcodigobarra = LocB_B(D, "SIcodigobarra", SIcodigobarra)
        SiNoF4ventas = LocB_B(D, "SiNoF4ventas", SiNoF4ventas)
        SiNoF2Ventas = LocB_B(D, "SiNoF2Ventas", SiNoF2Ventas)
        yesF7 = LocB_B(D, "yesF7", yesF7)
        WhitoutSafe = LocB_B(D, "WhitoutSafe", WhitoutSafe)
        NoBiometricHere = LocB_B(D, "NoBiometricHere", NoBiometricHere)
        NotAliniciar = LocB_B(D, "NotAliniciar", NotAliniciar)
        StarCheckAfiliated = LocB_B(D, "StarCheckAfiliated", StarCheckAfiliated)
        StartEmpresa = LocB_B(D, "StartEmpresa", StartEmpresa)
        NBackYesHere1 = LocB_B(D, "NBackYesHere1", NBackYesHere1)
        NBackFullYesHere1 = LocB_B(D, "NBackFullYesHere1", NBackFullYesHere1)

        ' Numbers are parsed with Val, which reads leading digits and stops at the first invalid
        ' character. For example, "3" gives 3, "9100x" gives 9100 and "abc" gives 0.
        Ncopias1 = LocB_N(D, "Ncopias1", Ncopias1)
        Ncopias2 = LocB_N(D, "Ncopias2", Ncopias2)
        NcopiasRemote = LocB_N(D, "NcopiasRemote", NcopiasRemote)
        NcopiasFacturasAlterna = LocB_N(D, "NcopiasFacturasAlterna", NcopiasFacturasAlterna)
        NroCopiasTraslado = LocB_N(D, "NroCopiasTraslado", NroCopiasTraslado)
        SItipCodBar = LocB_N(D, "SItipCodBar", SItipCodBar)
        SiPlainTextVP = LocB_N(D, "SiPlainTextVP", SiPlainTextVP)
        YesVpos = LocB_N(D, "YesVpos", YesVpos)
        maximodia_afact = LocB_N(D, "maximodia_afact", maximodia_afact)
        NBackTimeComp = LocB_N(D, "NBackTimeComp", NBackTimeComp)
        PuertoCorreo = LocB_N(D, "PuertoCorreo", PuertoCorreo)

        ' Plain string settings, assigned only when the key exists.
        If D.ContainsKey("SerieNroUniqueA") Then SerieNroUniqueA = D("SerieNroUniqueA")
        If D.ContainsKey("SerieNroUniqueB") Then SerieNroUniqueB = D("SerieNroUniqueB")
        If D.ContainsKey("NombreEquipoDEfaultLocal") Then NombreEquipoDEfaultLocal = D("NombreEquipoDEfaultLocal")

        ' Runs only after all local values above are loaded, so it sees the updated settings.
        OpenFiscalIconf()
    End Sub

    Private Function LocB_B(ByVal D As Dictionary(Of String, String), ByVal K As String, ByVal Actual As Boolean) As Boolean
        If Not D.ContainsKey(K) Then Return Actual
        ' Any value other than "1" or a case-insensitive "TRUE" yields False.
        Return D(K) = "1" OrElse D(K).ToUpper = "TRUE"
    End Function

    Private Function LocB_N(ByVal D As Dictionary(Of String, String), ByVal K As String, ByVal Actual As Double) As Double
        If Not D.ContainsKey(K) Then Return Actual
        ' Val ignores trailing text and returns 0 for non-numeric input, so a bad value never
        ' throws here.
        Return Val(D(K))
    End Function
#End Region

#Region "Dispositivos"
    Private Function LocB_SinEquipo(ByVal Tipo As String, ByVal Puerto As String) As Boolean
        ' A device counts as absent when its type is blank or "No Definido", or when its port is
        ' blank. Callers then skip the hardware without error.
        Return Tipo = "" OrElse Tipo = "No Definido" OrElse Puerto = ""
    End Function

    ' Visor de cliente (2 lineas de 20 caracteres) en el puerto PrtDisplay
    Friend Sub DisplayLCD(ByVal Linea1 As String, ByVal Linea2 As String)
        If LocB_SinEquipo(DisTipo.ToString, DisPuerto.ToString) Then Exit Sub
        Try
            If Not Main.PrtDisplay.IsOpen Then
                Main.PrtDisplay.PortName = DisPuerto.ToString
                Main.PrtDisplay.Open()
            End If
            ' Each line is padded with spaces and then cut to exactly 20 characters. For example,
            ' "TOTAL" becomes "TOTAL" plus 15 spaces, and a 25-character text loses its last 5. A
            ' Chr(12) control character precedes the 40 characters.
            Main.PrtDisplay.Write(Chr(12) & Left(Linea1 & Space(20), 20) & Left(Linea2 & Space(20), 20))
            ' The port is closed after every write, and also in the Catch, so it is never left
            ' open for the next call or another program.
            Main.PrtDisplay.Close()
        Catch ex As Exception
            If Main.PrtDisplay.IsOpen Then Main.PrtDisplay.Close()
        End Try
    End Sub

    ' Pulso de apertura de la gaveta de dinero (ESC p m t1 t2); la gaveta 2 usa el pin 5
    Friend Sub GavetaOpenIt(ByVal NGaveta As Integer)
        If LocB_SinEquipo(GavTipo.ToString, GavPuerto.ToString) Then Exit Sub
        Try
            If Not Main.PrGaveta.IsOpen Then
                Main.PrGaveta.PortName = GavPuerto.ToString
                Main.PrGaveta.Open()
                ' Any NGaveta of 1 or less, including 0 and negatives, selects the first drawer.
                ' Only values above 1 choose the second.
                Dim Pulso() As Byte = {27, 112, CByte(If(NGaveta > 1, 1, 0)), 25, 250}
                Main.PrGaveta.Write(Pulso, 0, Pulso.Length)
                Main.PrGaveta.Close()
            End If
        Catch ex As Exception
            If Main.PrGaveta.IsOpen Then Main.PrGaveta.Close()
        End Try
    End Sub

    ' Abre el torniquete de acceso y devuelve el texto para el afiliado
    Friend Function OpenDorsTorn() As String
        ' Without a configured turnstile, access is still granted, but TorniqueOpenAcces is not
        ' called and a shorter message is returned.
        If LocB_SinEquipo(TorniqueteTipo.ToString, TorniquetePuerto.ToString) Then Return "Acceso permitido"
        TorniqueOpenAcces(TorniqueteTipo.ToString, TorniquetePuerto.ToString, Torniquetecodes.ToString)
        Return "Acceso permitido, pase adelante"
    End Function
#End Region

#Region "Dia, inventario y ventas"
    Friend Function StarDayInit(ByVal Fecha As Date) As Boolean
        ' Day status lives in the dailydat row with ddecovi = 10. It is reset to state 0, the
        ' given date with its time dropped, and empty dotros.
        Dim Filas As Integer = EjecutaSQL("UPDATE dailydat SET destadodia=0, dfecha1=@p0, dotros='' WHERE ddecovi=10", Fecha.Date)
        ' The row is inserted only when the update touched none. On -1 (failure) no insert is
        ' attempted and the result is False.
        If Filas = 0 Then Filas = EjecutaSQL("INSERT INTO dailydat(ddecovi,destadodia,dfecha1,dstranscc,dotros) VALUES(10,0,@p0,'','')", Fecha.Date)
        Return Filas > 0
    End Function

    ' Ordenes de entrega (pedidos tipo NTE) que aun esperan su factura
    Friend Function ListarOrdenesEntregaPorFacturar() As Integer
        ' Counts listadopedidos rows whose jtipo equals the numeric code of "NTE". Query failure
        ' gives 0.
        Dim Tb As DataTable = LeerTabla("select count(*) from listadopedidos where jtipo=@p0", DevTipoPedidoINT("NTE"))
        If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return 0
        Return CInt(LocB_Dbl(Tb.Rows(0)(0)))
    End Function

    Private Function LocB_Tasa(ByVal MonedaId As Object, ByVal TasaPropia As Object) As Double
        ' A currency id of 0, including a NULL read as "", means the local currency and returns
        ' rate 0.
        If Val(MonedaId.ToString) = 0 Then Return 0
        ' When SiTasaCambioxprod is set and the item has its own positive rate, that rate wins
        ' over the currency's stored one.
        If SiTasaCambioxprod And LocB_Dbl(TasaPropia) > 0 Then Return LocB_Dbl(TasaPropia)
        Return DevMonedaValorcambioInternaDBL(DevMonedaSTR(Val(MonedaId.ToString)))
    End Function

    ' Resumen gerencial del inventario del mes antes de reiniciar los acumulados mensuales
    Friend Function ReporteGerencialInventarioAll(ByVal nfile As String) As Boolean
        Dim Tb As DataTable = LeerTabla("select pcode,pdescribe,pdepartamento,pmedida,pcosto,pventa1,pmoneydif,ptasac,pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pentradasx,psalidasx,pajustadox from productos order by pdescribe ASC")
        If Tb Is Nothing Then Return False
        Dim TotCosto, TotVenta As Double
        Try
            ' The file is overwritten (append = False). Its name is built from nfile under the
            ' Data folder.
            Using Sw As New StreamWriter(RutaMain.ToString & EmpFolder & "Data\fGR-IN" & nfile & ".Res", False, Encoding.Default)
                For Each R As DataRow In Tb.Rows
                    Dim Existe As Double = LocB_Dbl(R("pexiste"))
                    ' Stock is pexiste plus pdeposito1 through pdeposito10, with NULLs counted as
                    ' 0. For example, pexiste 5 and pdeposito1 3 give 8; with a cost of 2, the
                    ' line adds 16 to TotCosto.
                    For d As Integer = 1 To 10 : Existe += LocB_Dbl(R("pdeposito" & d)) : Next
                    Dim Tasa As Double = LocB_Tasa(R("pmoneydif"), R("ptasac"))
                    Dim Costo As Double = PriceInDifMoneyUPS(LocB_Dbl(R("pcosto")), Tasa)
                    Dim Venta As Double = PriceInDifMoneyUPS(LocB_Dbl(R("pventa1")), Tasa)
                    TotCosto += Existe * Costo : TotVenta += Existe * Venta
                    Sw.WriteLine(R("pcode").ToString & vbTab & R("pdescribe").ToString & vbTab & R("pdepartamento").ToString & vbTab &
                                 My_Formati(Existe, DevFormatoUnidadINT(R("pmedida").ToString), 0) & vbTab & My_Formati(Costo, DecTot, 0) & vbTab & My_Formati(Existe * Costo, DecTot, 0) & vbTab &
                                 My_Formati(Venta, DecTot, 0) & vbTab & My_Formati(Existe * Venta, DecTot, 0) & vbTab & LocB_Dbl(R("pentradasx")) & vbTab & LocB_Dbl(R("psalidasx")) & vbTab & LocB_Dbl(R("pajustadox")))
                Next
                ' The tabs line the totals up with the per-product columns. The cost total falls
                ' in column 6 (stock times cost) and the sale total in column 8 (stock times
                ' price). The leading "*" marks the totals line.
                Sw.WriteLine("*" & vbTab & "TOTALES " & Mone.ToString & vbTab & vbTab & vbTab & vbTab & My_Formati(TotCosto, DecTot, 0) & vbTab & vbTab & My_Formati(TotVenta, DecTot, 0))
            End Using
            Return True
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, "Generando reporte gerencial de inventario")
            Return False
        End Try
    End Function

    ' Avisa cuando lo cobrado hoy en este equipo alcanza el saldo maximo definido para la caja
    Friend Function SaldomaximoenCaja() As Boolean
        ' With no positive limit, no query runs and False is returned.
        If VMaxsaldo1 <= 0 And VMaxsaldo2 <= 0 Then Return False
        ' Sums today's FCT, NTE and COB totals and subtracts NCD, for this station only (compared
        ' in upper case). The day comes from the cash-register date label, not the system clock.
        Dim Tb As DataTable = LeerTabla("select sum(case when ftipo='NCD' then -ftotal else ftotal end) from ventas where fdate=@p0 and upper(fequipo)=@p1 and ftipo in ('FCT','NTE','COB','NCD')",
                                         FechaFormatedYMD(Main.LblFecaja.Text), YoSoy.ToUpper)
        If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return False
        Dim Saldo As Double = LocB_Dbl(Tb.Rows(0)(0))
        Dim Tasa As Double = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)
        ' Limit 1 is compared with the sum directly. Limit 2 is compared after dividing by the
        ' Monex1 rate, and only when that rate is positive, which avoids dividing by zero. For
        ' example, with a sum of 1000, a rate of 40 and VMaxsaldo2 = 20, 1000 / 40 = 25 reaches
        ' the limit.
        If (VMaxsaldo1 > 0 And Saldo >= VMaxsaldo1) Or (VMaxsaldo2 > 0 And Tasa > 0 AndAlso Saldo / Tasa >= VMaxsaldo2) Then
            MsgBox("¡Se alcanzó el saldo máximo permitido en caja!" & vbNewLine & "Cobrado hoy: " & Mone.ToString & " " & My_Formati(Saldo, DecTot, 1) & vbNewLine & "Realice un retiro de efectivo.", MsgBoxStyle.Exclamation, "Saldo máximo en caja")
            Return True
        End If
        Return False
    End Function

    ' Registra un movimiento de inventario en moveproducts (historico por producto)
    Friend Function InformaAlModificarInventario(ByVal Fecha As String, ByVal TipoMov As Integer, ByVal Codigo As String, ByVal Describe As String, ByVal Cantidad As Double,
                                                 ByVal ExisteFinal As Double, ByVal Costo As Double, ByVal FechaDoc As String, ByVal Hora As String, ByVal Documento As String,
                                                 ByVal Usuario As String, ByVal Equipo As String, ByVal EsServicio As Boolean, ByVal Moneda As Integer) As Boolean
        ' mdocinternal is the number after the last space in Documento. For example, "FCT 125"
        ' gives 125. With no space the whole text goes through Val, so "ABC" gives 0. TipoMov is
        ' stored in mlink, and services set mprser to 1.
        Return EjecutaSQL("INSERT INTO moveproducts(mcode,mdate,mdescribe,mcantidad,mcosto,mdoc,mdocinternal,mexistefinal,mlink,mmoney,mprser) VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)",
                         Codigo, FechaFormatedYMD(Fecha), Describe, Cantidad, Costo, Documento, CInt(Val(Mid(Documento, InStrRev(Documento, " ") + 1))), ExisteFinal, TipoMov, Moneda, If(EsServicio, 1, 0)) > 0
    End Function

    ' Crea o modifica el registro de un ajuste de inventario (trajustes)
    Friend Function Inst_CrearEditarAjusteAuto(ByVal Nref As Integer, ByVal Fecha As String, ByVal Motivo As String, ByVal Destino As String, ByVal Autoriza As String, ByVal Elabora As String,
                                               ByVal Precio As String, ByVal Observa As String, ByVal Revisa As String, ByVal Monto As Double, ByVal Cantidad As Double, ByVal Valor1 As Double,
                                               ByVal Valor2 As Double, ByVal Texto1 As String, ByVal Equipo As String, ByVal Usuario As String, ByVal Texto2 As String, ByVal Estado As Integer) As Boolean
        ' One array serves both statements, so @p0 is always trasref and @p1 to @p17 keep the same
        ' meaning in the UPDATE and the INSERT.
        Dim V() As Object = {Nref, FechaFormatedYMD(Fecha), Motivo, Destino, Autoriza, Elabora, Precio, Observa, Revisa, Monto, Cantidad, Valor1, Valor2, Texto1, Equipo, Usuario, Texto2, Estado}
        Dim Filas As Integer = EjecutaSQL("UPDATE trajustes SET tras_fecha=@p1,tras_motivo=@p2,tras_destino=@p3,tras_autoriza=@p4,tras_elabora=@p5,tras_precio=@p6,tras_observa=@p7,tras_revisa=@p8," &
                                         "tras_monto=@p9,tras_cantidad=@p10,tras_valor1=@p11,tras_valor2=@p12,tras_texto1=@p13,tras_equipo=@p14,tras_usuario=@p15,tras_texto2=@p16,tras_status=@p17 WHERE trasref=@p0", V)
        ' The insert runs only when no row with that trasref exists. A failed update (-1) skips it
        ' and returns False.
        If Filas = 0 Then Filas = EjecutaSQL("INSERT INTO trajustes(trasref,tras_fecha,tras_motivo,tras_destino,tras_autoriza,tras_elabora,tras_precio,tras_observa,tras_revisa,tras_monto,tras_cantidad," &
                                            "tras_valor1,tras_valor2,tras_texto1,tras_equipo,tras_usuario,tras_texto2,tras_status) VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17)", V)
        Return Filas > 0
    End Function

    ' Libera (para reuso) todos los pagos del pedido con ese tipo de documento, como Inst_Borrar_Pago
    Friend Function Inst_Borrar_TodoslosPagosVinculadosPedido(ByVal sIDped As Integer, ByVal stipoDocumento As Byte) As Boolean
        ' Order id 0 is rejected without a query.
        If sIDped = 0 Then Return False
        Dim Tb As DataTable = LeerTabla("select sidpayme from ispagos where sidped=@p0 and stipodoc=@p1", sIDped, stipoDocumento)
        If Tb Is Nothing Then Return False
        Dim Todo As Boolean = True
        ' Keeps going after a failed payment so every payment is attempted. The result is False if
        ' any one failed. With no linked payments the loop is empty and the result is True.
        For Each R As DataRow In Tb.Rows
            If Not Inst_Borrar_Pago(CInt(R("sidpayme")), stipoDocumento) Then Todo = False
        Next
        Return Todo
    End Function

    Friend Function VerificarSiexisteMediodePagoPrevio(ByVal sIDped As Integer, ByVal stipoDocumento As Byte) As Boolean
        If sIDped = 0 Then Return False
        Dim Tb As DataTable = LeerTabla("select count(*) from ispagos where sidped=@p0 and stipodoc=@p1", sIDped, stipoDocumento)
        ' True only when the count query succeeds and finds at least one payment for that order
        ' and document type.
        Return Tb IsNot Nothing AndAlso Tb.Rows.Count > 0 AndAlso LocB_Dbl(Tb.Rows(0)(0)) > 0
    End Function

    ' Precios vigentes: 1|tipo|costo|precio1|precio2|precio3|precio4|precio5|moneda|tasa|cant.precio2|cant.precio3 ("0" si no existe)
    Friend Function ObtenerPricesUpdated(ByVal Codigo As String, ByVal Tipo As Integer) As String
        ' Types 1, 4 and 5 read from servicios, every other type from productos.
        Dim EsServicio As Boolean = (Tipo = 1 Or Tipo = 4 Or Tipo = 5)
        Dim Tb As DataTable
        If EsServicio Then
            ' Services have no quantity thresholds, so max2 and max3 come back as 0. That lets
            ' both queries share one column layout and one formatting path below.
            Tb = LeerTabla("select scosto as costo,sventa1 as v1,sventa2 as v2,sventa3 as v3,sventa4 as v4,sventa5 as v5,smoneydif as mon,stasac as tasa,0 as max2,0 as max3 from servicios where scode=@p0", Codigo)
        Else
            Tb = LeerTabla("select pcosto as costo,pventa1 as v1,pventa2 as v2,pventa3 as v3,pventa4 as v4,pventa5 as v5,pmoneydif as mon,ptasac as tasa,pmaxp2 as max2,pmaxp3 as max3 from productos where pcode=@p0", Codigo)
        End If
        ' "0" stands for "not found" or a failed query. A found item always starts with "1|".
        If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Return "0"
        Dim R As DataRow = Tb.Rows(0)
        Dim Tasa As Double = LocB_Tasa(R("mon"), R("tasa"))
        Dim Res As New StringBuilder("1|" & Tipo)
        For Each C As String In {"costo", "v1", "v2", "v3", "v4", "v5"}
            ' Cost and the five prices each go through PriceInDifMoneyUPS with the rate from
            ' LocB_Tasa, then are formatted with DecTot decimals.
            Res.Append("|" & My_Formati(PriceInDifMoneyUPS(LocB_Dbl(R(C)), Tasa), DecTot, 0))
        Next
        Res.Append("|" & Val(R("mon").ToString) & "|" & My_Formati(Tasa, DecTot, 0) & "|" & CInt(LocB_Dbl(R("max2"))) & "|" & CInt(LocB_Dbl(R("max3"))))
        Return Res.ToString
    End Function

    ' Firma unica de cada renglon del pedido (pedidos.jiditem, 20 caracteres)
    Friend Function ItemCodeSignatureUnique() As String
        ' Takes the first 20 of the 32 uppercase hex digits of a new GUID to fit the 20-character
        ' column.
        Return Left(Guid.NewGuid.ToString("N").ToUpper, 20)
    End Function

    Friend Function EditHuellaCliente(ByVal IdCliente As String, ByVal Huella() As Byte) As Boolean
        ' A non-numeric IdCliente becomes 0 through Val. The byte array is bound as a parameter
        ' value. True only when a row was affected.
        Return EjecutaSQL("UPDATE clientes SET chuella=@p0 WHERE cid=@p1", Huella, CInt(Val(IdCliente))) > 0
    End Function

    Friend Function EditHuellaUsuario(ByVal Usuario As String, ByVal Huella() As Byte) As Boolean
        ' Matches the usuarios row by its user column. True only when a row was affected.
        Return EjecutaSQL("UPDATE usuarios SET lhuella=@p0 WHERE user=@p1", Huella, Usuario) > 0
    End Function
#End Region

End Module

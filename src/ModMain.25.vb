' Gathers helpers for the gym system around the local MySQL database: price lookups for services,
' a product price list exported to a file, and the add, edit, reuse and delete path for payment
' rows in ispagos. The database readers share the module-level CoN, MyCommand, MyAdapter and
' MyData, so each one opens the connection with ConectaLe, refills MyData and calls CN_Close on
' both the success and the exception path before returning. Payment writes build SQL text and pass
' it to CrearVarios, and deleting a payment blanks the row so that a later insert can take it back
' through ObtenerPagoLibreInReuso. The rest are small string and code converters for customer IDs,
' stock locations and document types, plus an audit log line and the customer-facing Publicidad
' display.
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports Telerik.WinControls.UI
Imports Org.BouncyCastle.Crypto

Imports AR.Drivers
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports Gym.ClsEnue
Imports Gym.FrmValidarTicketFisical
Imports System.Text
Partial Module ModMain
    ''' <summary>
    ''' Returns the service cost rounded to DecTot decimals, converted through the exchange rate of
    ''' the currency numbered in smoneydif when that is nonzero. It returns 0 when the connection
    ''' fails, no row matches, or the query throws.
    ''' </summary>
    Friend Function DevPcostoServicio(ByVal laidenti As String) As Double
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 0 : Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scosto,smoneydif FROM servicios where scode=@scode"
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@scode", laidenti)
        MyAdapter.SelectCommand = MyCommand
        Dim tot As Double
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Dim pcost As Double = MyData.Rows(0).Item("scosto").ToString
                Dim NumDifr As Byte = Val(MyData.Rows(0).Item("smoneydif").ToString)
                tot = My_Formati(pcost, DecTot, 0)
                If NumDifr > 0 Then tot = PriceInDifMoneyUPS(tot, DevMonedaValorcambioInternaDBL(DevMonedaSTR(NumDifr)))
            End If
            CN_Close(CoN)
            Return tot
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as DevPcostoServicio, but it reads one of the four sale-price columns sventa1 to
    ''' sventa4 instead of the cost.
    ''' </summary>
    Friend Function DevPrecioPVP_Servicio(ByVal laidenti As String, ByVal NprecioCual As Short) As Double
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return 0
            Exit Function
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Clamps the price level so that 0 reads sventa1 and anything above 4 reads sventa4.
        ' Negative values are left as they are and build a name outside sventa1 to sventa4; the
        ' resulting query error is caught below and returns 0.
        If NprecioCual = 0 Then NprecioCual = 1
        If NprecioCual > 4 Then NprecioCual = 4
        Dim nColum As String = "sventa" & NprecioCual
        MyCommand.CommandText = "select " & nColum & ",smoneydif FROM servicios where scode=@scode"
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@scode", laidenti)
        MyAdapter.SelectCommand = MyCommand
        Dim tot As Double
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Dim pcost As Double = MyData.Rows(0).Item(nColum).ToString
                Dim NumDifr As Byte = Val(MyData.Rows(0).Item("smoneydif").ToString)
                tot = My_Formati(pcost, DecTot, 0)
                If NumDifr > 0 Then tot = PriceInDifMoneyUPS(tot, DevMonedaValorcambioInternaDBL(DevMonedaSTR(NumDifr)))
            End If
            CN_Close(CoN)
            Return tot
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Nrut is expected to end with a path separator, since the subfolder is appended directly. The
    ''' 8.0 bin folder is preferred over 5.6, and an empty string means neither exists.
    ''' </summary>
    Friend Function ApropiateMysqlVersions(ByVal Nrut As String) As String
        Dim aDirCount As String = "MySql Server 8.0\bin\"
        Dim aDirLocation As String = Nrut & aDirCount
        If My.Computer.FileSystem.DirectoryExists(aDirLocation) Then
            Return aDirLocation
        Else
            aDirCount = "MySql Server 5.6\bin\"
            aDirLocation = Nrut & aDirCount
            If My.Computer.FileSystem.DirectoryExists(aDirLocation) Then
                Return aDirLocation
            Else
                Return ""
            End If
        End If
    End Function
    ''' <summary>
    ''' Appends one pipe-separated audit line: cashier date, time, Epor, document type, order number
    ''' and the Nresultado Boolean.
    ''' </summary>
    Private Sub AuditoriadeFacturacionredactar(ByVal Epor As String, ByVal Ntipodoc As String, ByVal Npedido As Integer, ByVal Nresultado As Boolean)
        Dim FechaAudit As Date = CDate(Main.LblFecaja.Text)
        Dim NrutAuditoria As String
        ' The file name joins "iprocs", the year, the month and YoSoy with no separators or
        ' padding, so each month of a year gets its own file per YoSoy value.
        NrutAuditoria = RutaMain.ToString & EmpFolder & "Servicios" & "\" & "iprocs" & FechaAudit.Year & FechaAudit.Month & YoSoy & ".jpg"
        Dim eResult As String = "Ok"
        If Nresultado = False Then eResult = "Error"
        GuardarCualquierDato_Append(NrutAuditoria, Main.LblFecaja.Text & "|" & PrepararFormatoTimeFree(Main.LblHora.Text) & "|" & Epor & "|" & Ntipodoc & "|" & Npedido & "|" & Nresultado)
    End Sub
    ''' <summary>
    ''' Strips LF, CR, the control character code 2 and single quotes, so a value scanned or pasted
    ''' with line endings fits in a single line or quoted field.
    ''' </summary>
    Friend Function LimpiarCaracterStrangeSTR(ByVal Nclear As String) As String
        Nclear = Replace(Nclear, vbLf, "")
        Nclear = Replace(Nclear, vbCr, "")
        Nclear = Replace(Nclear, ChrW(2), "")
        Nclear = Replace(Nclear, "'", "")
        LimpiarCaracterStrangeSTR = Nclear
    End Function
    ''' <summary>
    ''' Reads the number from the last two characters of a "Deposito n" label, so "Deposito 10"
    ''' gives 10 and "Deposito 3" gives 3 after trimming. Any other text gives 0, the local stock.
    ''' </summary>
    Friend Function DevGlobalUbicationINT(ByVal Nubica As String) As Integer
        Dim n As Integer = 0
        If Left(Nubica, 8) = "Deposito" Then
            Dim dep As String = Trim(Right(Nubica, 2))
            n = Val(dep)
        End If
        DevGlobalUbicationINT = n
    End Function
    ''' <summary>
    ''' The inverse of DevGlobalUbicationINT, but only for 1 to 10; 0, negatives and values above 10
    ''' map to "Existencia Local".
    ''' </summary>
    Friend Function DevGlobalUbicationSTR(ByVal Nubica As Integer) As String
        Dim n As String = "Existencia Local"
        If Nubica > 0 And Nubica < 11 Then n = "Deposito " & Nubica
        DevGlobalUbicationSTR = n
    End Function
    ''' <summary>
    ''' Numeric codes longer than 11 characters lose their last character, so a 13-digit barcode
    ''' comes back with 12 digits. Shorter or non-numeric input, and the exception path, return the
    ''' input unchanged.
    ''' </summary>
    Friend Function RemoverCbarLast(ByVal Nlen As String) As String
        Try
            If Nlen.Length > 11 Then
                If IsNumeric(Nlen) Then Nlen = Left(Nlen, Nlen.Length - 1)
            End If
            Return Nlen
        Catch ex As Exception
            Return Nlen
        End Try
    End Function
    ''' <summary>
    ''' 1 selects the 30-day demo text, 2 the limited edition text, and any other value the
    ''' evaluation text.
    ''' </summary>
    Friend Function DemMensajeTipo(ByVal Nlen As Byte) As String
        Dim nMje As String = "Usted está usando Sistemas DordaBex - Gym  en versión Evaluación"
        If Nlen = 1 Then
            nMje = "Usted está disfrutando de Sistemas DordaBex - Gym  en versión DEMOSTRATIVA de 30 días."
        ElseIf Nlen = 2 Then
            nMje = "Usted está disfrutando de Sistemas DordaBex - Gym  en su versión LIMITADA para Emprendedores"
        End If
        DemMensajeTipo = nMje
    End Function
    ''' <summary>
    ''' Normalises a customer identity number by removing dashes, dots and spaces, and prefixes
    ''' purely numeric IDs with a letter. For example, "12.345.678" becomes "12345678", which has 8
    ''' digits and leading pair 12, not above 60, so it returns "V12345678". "82345678" returns
    ''' "E82345678", and "1234567" returns "V1234567".
    ''' </summary>
    Friend Function ToFixRiCustomer(ByVal nduin As String) As String
        ToFixRiCustomer = nduin
        ' An empty input becomes "0", which takes the numeric branch with length 1 and comes back
        ' as "0".
        If nduin = "" Then nduin = "0"
        nduin = Replace(nduin.Trim, "-", "")
        nduin = Replace(nduin, ".", "")
        nduin = Trim(nduin)
        nduin = Replace(nduin, " ", "")
        Dim duaux As String = nduin
        If nduin <> "" Then
            Dim pref As String = Left(nduin, 1)
            ' In the letter-prefixed cases the dashes placed here are removed again by the final
            ' Replace, so "J-12345678-9" comes back as "J123456789".
            If IsNumeric(pref) = False Then
                If nduin.Length > 9 Then
                    Dim cont As String = Mid(nduin, 2, nduin.Length - 2)
                    duaux = pref & "-" & cont & "-" & Right(nduin, 1)
                ElseIf nduin.Length > 8 Then
                    Dim cont As String = Mid(nduin, 2, nduin.Length - 1)
                    duaux = pref & "-" & cont
                ElseIf nduin.Length > 7 Then
                    Dim cont As String = Mid(nduin, 2, nduin.Length - 1)
                    duaux = pref & "-" & cont
                End If
            Else
                pref = "V"
                If nduin.Length = 7 Or nduin.Length = 0 Then
                    duaux = pref & nduin
                ElseIf nduin.Length = 8 Then
                    If Val(Left(nduin, 2)) > 60 Then pref = "E"
                    duaux = pref & nduin
                Else
                    duaux = nduin
                End If
            End If
        End If
        ToFixRiCustomer = Replace(duaux, "-", "")
    End Function
    ''' <summary>
    ''' Rnd is in [0,1), so the raw value runs from maximo down to just above minimo, and CInt
    ''' rounds it. With 1 and 4, Rnd 0 gives 4 and Rnd 0.9 gives 1.3, which rounds to 1.
    ''' </summary>
    Function GenerarNumeroAleatorioEntre(ByVal minimo As Integer, ByVal maximo As Integer) As Integer
        Randomize()
        Return CInt(((minimo - maximo) * Rnd()) + maximo)
    End Function
    ''' <summary>
    ''' Maps the seven document codes to 0 to 6; any other code returns 9.
    ''' </summary>
    Friend Function DevTipoDocsOficialByte(ByVal nlp As String) As Byte
        Select Case nlp
            Case "FCT" : Return 0
            Case "NCD" : Return 1
            Case "NDB" : Return 2
            Case "COB" : Return 3
            Case "ADM" : Return 4
            Case "PAG" : Return 5
            Case "NTE" : Return 6
        End Select
        Return 9
    End Function
    ''' <summary>
    ''' Reverse of DevTipoDocsOficialByte, except that 9 and any other unmapped byte come back as
    ''' "FCT".
    ''' </summary>
    Friend Function DevTipoDocsOficialSTR(ByVal srcr As Byte) As String
        Dim lp As String = "FCT"
        Select Case srcr
            Case 0 : lp = "FCT"
            Case 1 : lp = "NCD"
            Case 2 : lp = "NDB"
            Case 3 : lp = "COB"
            Case 4 : lp = "ADM"
            Case 5 : lp = "PAG"
            Case 6 : lp = "NTE"
        End Select
        DevTipoDocsOficialSTR = lp
    End Function
    ''' <summary>
    ''' Payment-side code map: FCT and NTE share 0, ADP takes 5, and unknown codes fall back to 0.
    ''' It differs from DevTipoDocsOficialByte, so the two maps can't be used in place of each
    ''' other.
    ''' </summary>
    Friend Function DevTipoDocumentoSoloPagosByte(ByVal srcr As String) As Byte
        Dim lp As Byte = 0
        Select Case srcr
            Case "FCT" : lp = 0
            Case "NTE" : lp = 0
            Case "NCD" : lp = 1
            Case "NDB" : lp = 2
            Case "COB" : lp = 3
            Case "ADM" : lp = 4
            Case "ADP" : lp = 5
        End Select
        DevTipoDocumentoSoloPagosByte = lp
    End Function
    ''' <summary>
    ''' Does nothing unless the Publicidad form is open.
    ''' </summary>
    Friend Sub EscribeInVisorPublicity(ByVal ClonarItems As Boolean, ByVal cliente As String, ByVal TotalSaldo As String, ByVal TotalItems As String)
        If FormIsOpenYet("Publicidad") = False Then Exit Sub
        Publicidad.Label7.Text = cliente.ToUpper
        If ClonarItems = True Then
            ' Restores the hidden item column to half the layout width before mirroring the sale.
            If Publicidad.tl2.ColumnStyles.Item(0).Width = 0 Then Publicidad.tl2.ColumnStyles.Item(0).Width = Publicidad.tl2.Width / 2
            Publicidad.DbCuenta.Rows.Clear()
            Dim ni As Integer = 0
            For ni = 0 To ventas.db1.Rows.Count - 1
                ' Copies columns 0, 2 and 3 of each ventas.db1 row into the display grid.
                Publicidad.DbCuenta.Rows.Add(ventas.db1.Item(0, ni).Value, ventas.db1.Item(2, ni).Value, ventas.db1.Item(3, ni).Value)
            Next
            Publicidad.LblDesign.Text = "Total " & Mone.ToString & " " & TotalSaldo & vbNewLine & "Total Articulos " & TotalItems
        Else
            ' Collapsing column 0 hides the item list and leaves only the banner text.
            Publicidad.tl2.ColumnStyles.Item(0).Width = 0
            Publicidad.LblDesign.Text = "Sistemas DordaBex - Gym " & vbNewLine & "www.dordabex.com"
        End If
        Publicidad.ReOrdenarColumnas()
    End Sub
    ''' <summary>
    ''' Ntipel 0 returns False without touching the database. 2 gives the file an "xml" extension
    ''' and any other value "txt", but both write the same pipe-separated text lines.
    ''' </summary>
    Friend Function MakeListProdTXTorXML(ByVal Ntipel As Integer) As Boolean
        If Ntipel = 0 Then Exit Function
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return False : Exit Function
        Dim itm As String = "txt"
        If Ntipel = 2 Then itm = "xml"
        Dim nRuta As String = RutaLocal.ToString & "PRD" & RifEmpresa.ToString & "." & itm
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select pcode,pdescribe,pventa1,pmoneydif FROM productos where pventa1>0 order by pdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            ' Uses the fixed file number 1, which the success and catch paths both close.
            FileOpen(1, nRuta, OpenMode.Output)
            If MyData.Rows.Count > 0 Then
                Dim n As Integer
                For n = 0 To MyData.Rows.Count - 1
                    Dim Ppvp As Double = My_Formati(Reemplazardecimales(MyData.Rows(n).Item("pventa1").ToString), DecTot, 0)
                    Dim nmondif As Integer = Val(MyData.Rows(n).Item("pmoneydif").ToString)
                    Dim dolares As Double
                    ' pmoneydif 0 means pventa1 is in local currency, so the second amount is
                    ' derived downward through Monex1's rate. Otherwise pventa1 already holds the
                    ' foreign amount and the local price is derived upward.
                    If nmondif = 0 Then
                        dolares = PriceInDifMoneyDownS(Ppvp, DevMonedaValorcambioInternaDBL(Monex1.ToString))
                    Else
                        dolares = Ppvp
                        Ppvp = PriceInDifMoneyUPS(Ppvp, DevMonedaValorcambioInternaDBL(DevMonedaSTR(nmondif)))
                    End If
                    Dim ppvp_str As String = PrepararMontosDBLparaDB(My_Formati(Ppvp, DecTot, 0))
                    Dim ddolares_str As String = PrepararMontosDBLparaDB(My_Formati(dolares, DecTot, 0))
                    ' Line layout: sequence from 1, code, description, local price, then the
                    ' other-currency amount.
                    Dim aliniedetxt As String = n + 1 & "|" & MyData.Rows(n).Item("pcode").ToString & "|" & ReemP(MyData.Rows(n).Item("pdescribe").ToString) & "|" & ppvp_str & "|" & ddolares_str
                    PrintLine(1, aliniedetxt)
                Next
            End If
            CN_Close(CoN)
            FileClose(1)
            Return True
        Catch ex As Exception
            CN_Close(CoN)
            FileClose(1)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the sidpayme of a blanked payment row (sfree 0 and sidped 0) that can be overwritten
    ''' instead of inserting, or 0 if there is none or on error.
    ''' </summary>
    Private Function ObtenerPagoLibreInReuso() As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return 0
            Exit Function
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select sidpayme from ispagos WHERE sfree=0 and sidped=0"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim nidpayme As Integer = 0
            Dim nfilas As Integer = MyData.Rows.Count
            If nfilas > 0 Then
                Dim nralea As Integer = 0
                ' With more than one candidate, the row index is drawn from 1 to nfilas-1, so with
                ' 3 free rows index 1 or 2 is taken. Index 0 is used only when a single row
                ' exists.
                If nfilas > 1 Then nralea = GenerarNumeroAleatorioEntre(1, nfilas - 1)
                nidpayme = Val(MyData.Rows(nralea).Item("sidpayme").ToString)
            End If
            CN_Close(CoN)
            Return nidpayme
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Parameter names differ from their columns: siIgtf writes scontar, socupado writes sfree and
    ''' sPagoCertificado writes sinborrable. Booleans are concatenated as True or False text.
    ''' </summary>
    Public Function Inst_AddEdit_PagosNew(ntrans As Boolean, ByVal sidpayme As Integer, ByVal sidped As Integer, ByVal stipoDocumento As Byte, ByVal sidvinccpay As Byte, stipopago As Byte, smoneda As Byte, smontoa As Double,
                      smontob As Double, stcambio As Double, sambito As Boolean, sdatepayme As String, ByVal sdatepay As String, ByVal sstatuspayme As Boolean, ByVal sdebehaber As Boolean, ByVal siIgtf As Byte, sref As String, stime_reg As String,
                      sidbank As Byte, ByVal sidbankget As Byte, sdeta As String, ByVal sdetb As String, sphone As String, ByVal socupado As Byte, ByVal sPagoCertificado As Boolean, sidcomplent As Integer, ByVal sidrelation As Integer, ByVal susurio As String, ByVal sidequipo As Integer) As Boolean
        If IsDate(sdatepayme) = False Then sdatepayme = Main.LblFecaja.Text
        If IsDate(sdatepay) = False Then sdatepay = DateDefault
        Dim strSQL As String
        ' A new payment (ntrans False, id 0) first tries to reuse a free row. If one is found, the
        ' call is switched to the UPDATE path on that id.
        If ntrans = False And sidpayme = 0 Then
            Dim reusolibre As Object = ObtenerPagoLibreInReuso()
            If reusolibre > 0 Then
                sidpayme = reusolibre
                ntrans = True
            End If
        End If
        strSQL = "INSERT INTO ispagos(sidped,sidvinccpay,stipopago,smoneda,smontoa,smontob,stcambio,sambito,sdatepayme,sdatepay,sstatuspayme,sdebehaber,scontar,sref,stime_reg,sidbank,sidbankget,sdeta,sdetb,sphone,sfree,sinborrable,stipodoc,sidcomplent,sidrelation,suser,sidequipo) VALUES(" & sidped & "," & sidvinccpay & "," & stipopago & "," & smoneda & "," & PrepararMontosDBLparaDB(smontoa) & "," & PrepararMontosDBLparaDB(smontob) & "," & PrepararMontosDBLparaDB(stcambio) & "," & sambito & ",'" & FechaFormatedYMD(sdatepayme) & "','" & FechaFormatedYMD(sdatepay) & "'," & sstatuspayme & "," & sdebehaber & "," & siIgtf & ",'" & PrepararTextoParaDB(sref, 20) & "','" & PrepararTextoParaDB(stime_reg.Trim, 8) & "'," & sidbank & "," & sidbankget & ",'" & PrepararTextoParaDB(sdeta, 20) & "','" & PrepararTextoParaDB(sdetb, 20) & "','" & PrepararTextoParaDB(sphone, 12) & "'," & socupado & "," & sPagoCertificado & "," & stipoDocumento & "," & sidcomplent & "," & sidrelation & ",'" & PrepararTextoParaDB(susurio, 0) & "'" & "," & sidequipo & ")"
        ' ntrans True replaces the INSERT text with an UPDATE of every column keyed on sidpayme.
        ' The result is whatever CrearVarios reports.
        If ntrans = True Then strSQL = "UPDATE ispagos SET sidped=" & sidped & ",sidvinccpay=" & sidvinccpay & ",stipopago=" & stipopago & ",smoneda=" & smoneda & ",smontoa=" & PrepararMontosDBLparaDB(smontoa) & ",smontob=" & PrepararMontosDBLparaDB(smontob) & ",stcambio=" & PrepararMontosDBLparaDB(stcambio) & ",sambito=" & sambito & ",sdatepayme='" & FechaFormatedYMD(sdatepayme) & "',sdatepay='" & FechaFormatedYMD(sdatepay) & "',sstatuspayme=" & sstatuspayme & ",sdebehaber=" & sdebehaber & ",scontar=" & siIgtf & ",sref='" & PrepararTextoParaDB(sref, 20) & "',stime_reg='" & PrepararTextoParaDB(stime_reg.Trim, 8) & "',sidbank=" & sidbank & ",sidbankget=" & sidbankget & ",sdeta='" & PrepararTextoParaDB(sdeta, 20) & "',sdetb='" & PrepararTextoParaDB(sdetb, 20) & "',sphone='" & PrepararTextoParaDB(sphone, 12) & "',sfree=" & socupado & ",sinborrable=" & sPagoCertificado & ",stipodoc=" & stipoDocumento & ",sidcomplent=" & sidcomplent & ",sidrelation=" & sidrelation & ",suser='" & PrepararTextoParaDB(susurio, 0) & "',sidequipo=" & sidequipo & " WHERE sidpayme=" & sidpayme
        If CrearVarios(strSQL, 0) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Removes single quotes, truncates to largo characters when largo is positive (0 keeps the
    ''' full length), and then applies MySqlHelper.EscapeString.
    ''' </summary>
    Private Function PrepararTextoParaDB(ByVal valor As String, ByVal largo As Integer) As String
        Dim texto As String = Replace(valor, "'", "")
        If texto Is Nothing Then Return ""
        If largo > 0 Then texto = Left(texto, largo)
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(texto)
    End Function
    ''' <summary>
    ''' Sets the status and payment date on every payment of one order and document type at once. An
    ''' empty date falls back to DateDefault.
    ''' </summary>
    Public Function Inst_Marcar_PagosPorPedidos(ByVal sIDped As Integer, ByVal sdatepayme As String, ByVal sStatusPayMe As Boolean, ByVal stipoDocumento As Byte) As Boolean
        If sdatepayme = "" Then sdatepayme = DateDefault
        Dim strSQL As String
        strSQL = "UPDATE ispagos SET sstatuspayme=" & sStatusPayMe & ",sdatepayme='" & FechaFormatedYMD(sdatepayme) & "' WHERE sidped=" & sIDped & " and stipodoc=" & stipoDocumento
        If CrearVarios(strSQL, 0) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Moves one payment to another order and restamps its payment date.
    ''' </summary>
    Public Function Inst_Revincular_PagosNew(ByVal sidpayme As Integer, ByVal sidped As Integer, ByVal sdatepayme As String) As Boolean
        Dim strSQL As String
        strSQL = "UPDATE ispagos SET sidped=" & sidped & ",sdatepayme='" & FechaFormatedYMD(sdatepayme) & "' WHERE sidpayme=" & sidpayme
        If CrearVarios(strSQL, 0) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Overwrites the row with zeros and blanks instead of deleting it. sfree 0 and sidped 0 make
    ''' it a candidate for ObtenerPagoLibreInReuso, so a later insert reuses it.
    ''' </summary>
    Public Function Inst_Borrar_Pago(sIDpayMe As Integer, stipoDocumento As Byte) As Boolean
        Return Inst_AddEdit_PagosNew(True, sIDpayMe, 0, 0, 0, 0, 0, 0, 0, 0, False, "", "", False, False, 0, "", "", 0, 0, "", "", "", 0, False, 0, 0, "", 0)
    End Function
End Module

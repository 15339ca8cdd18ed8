' Helpers for a point-of-sale module: fill a currency combo box from the integrated country list,
' pass parameters to the branch dialog, convert prices by an exchange rate, read customer and plan
' records as pipe-delimited strings, count overdue customer debts, and apply supplier credit notes
' to purchase or expense invoices. Every database method shares the module-level CoN, MyCommand,
' MyAdapter and MyData, opening them through ConectaLe and closing with CN_Close on each exit
' path. Credit notes are first matched against purchases; BuscarFacturaCompraOriginal falls back
' to BuscarEnGastosTambien only when no purchase row matches.
Imports MySql.Data.MySqlClient
Imports TfhkaNet.IF.VE.FiscalPrinter
Imports TfhkaNet.IF.VE
Imports TfhkaNet.IF

Partial Module ModMain


    ''' <summary>
    ''' Fills the combo box passed as oblo with one currency entry per country, in the order
    ''' Country_list_integred lists them, so entry i belongs to country i. Jmone = 0 adds only the
    ''' short symbol; any positive Jmone adds the long symbol, a space, then the short symbol.
    ''' </summary>
    Friend Sub ListarMonedas(oblo As Object, Jmone As Integer)
        Dim paises As New ComboBox
        Dim l1 As New Prod_listados
        ' The temporary combo box only carries the country names to loop over; it is never shown.
        l1.Country_list_integred(paises)
        Dim pais2 As New ComboBox
        pais2 = oblo
        ' Clearing first keeps repeated calls from stacking duplicate entries.
        pais2.Items.Clear()
        Dim N As Integer
        For N = 0 To paises.Items.Count - 1
            Dim m1 As New Prod_listados
            ' Each country name is turned into its numeric code, and that code fetches the
            ' country's currency data.
            Dim incremental1 As Integer = m1.Dev_Code_Countries_IntegratedINT(paises.Items.Item(N).ToString())
            Dim paisdata As DataCountryIntegred = l1.Dev_Data_Integrated_Countries(incremental1)

            Dim LaMone As String = paisdata.monedaSimboloCortoPaisSTR
            If Jmone > 0 Then LaMone = paisdata.monedaSimboloLargoPaisSTR + " " + paisdata.monedaSimboloCortoPaisSTR
            pais2.Items.Add(LaMone)
        Next
    End Sub


    ''' <summary>
    ''' Hands values to the TrabajaSucursal form by writing them into its labels before showing it;
    ''' the form must read them from those labels.
    ''' </summary>
    Friend Sub EntornoSucursalPrepara(keylo As Integer, Parametras As String, sentencia As String, IdSucursal As Int32, Nomostrar As Boolean)

        TrabajaSucursal.lblaqui.Text = keylo
        TrabajaSucursal.lblparametros.Text = Parametras
        TrabajaSucursal.lblsentencias.Text = sentencia
        TrabajaSucursal.lblall.Text = IdSucursal
        ' ShowDialog is modal, so this call returns only when the branch form closes.
        TrabajaSucursal.ShowDialog()
    End Sub

    ''' <summary>
    ''' Multiplies a price by the rate, e.g. 10 × 36.5 = 365, then passes it through My_Formati with
    ''' DecTot decimals. The price comes back unchanged when PvpEnOtraMOneda is off or the rate is
    ''' zero or negative.
    ''' </summary>
    Friend Function PriceInDifMoneyUPS(elprecio As Double, VTASA As Double) As Double

        If PvpEnOtraMOneda = False Then Return elprecio

        If VTASA > 0 Then
            Dim yaup As Double = elprecio * VTASA
            Return My_Formati(yaup, DecTot, 0)
        End If
        Return elprecio
    End Function

    ''' <summary>
    ''' Inverse of PriceInDifMoneyUPS: 365 / 36.5 = 10. The rate &gt; 0 test also keeps a zero rate
    ''' from dividing.
    ''' </summary>
    Friend Function PriceInDifMoneyDownS(elprecio As Double, VTASA As Double) As Double

        If PvpEnOtraMOneda = False Then Return elprecio
        If VTASA > 0 Then
            Dim yaup As Double = elprecio / VTASA
            Return My_Formati(yaup, DecTot, 0)
        End If
        Return elprecio
    End Function

    ''' <summary>
    ''' Looks up one customer and returns its fields joined by "|". op 0 matches cid, op 2 matches
    ''' cafiliado, and any other op matches the RIF. Missing input, a failed connection, no matching
    ''' row and an exception all return "", so callers cannot tell these apart.
    ''' </summary>
    Friend Function ObtenerDatosdeClientes(Bfind As String, op As Integer) As String

        If Bfind = "" Then Return ""
        ' Dashes and dots are stripped here and in the SQL, so "J-12.345" and "J12345" find the
        ' same RIF.
        Bfind = Replace(Bfind, "-", "")
        Bfind = Replace(Trim(Bfind), ".", "")
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim buscas As String = " where replace(replace(crif,'-',''),'.','')='" & MySqlHelper.EscapeString(If(Bfind, "")) & "'"
        If op = 0 Then buscas = " where cid=" & Val(Bfind)
        If op = 2 Then buscas = " where cafiliado=" & Val(Bfind)
        MyCommand.CommandText = "select cid, crif, cnombre, cdireccion, ccorreo, ctelefono, cdeuda, ciafavor,ciafavor1,ciafavor2,cestado,cpagado,ccontribuy,cidentifica,cjuridic,cfechaulcompra,caplicaiva,cafiliado from clientes" + buscas + ";"

        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim regresa As String = ""
            If MyData.Rows.Count > 0 Then


                ' Field positions: 0 cid, 1 name, 2 RIF, 3 address, 4 phone, 5 email, 6 debt, 7
                ' ciafavor, 8 paid, 9 cjuridic, 10 cidentifica, 11 ccontribuy, 12 cestado, 17 last
                ' purchase date, 24 ciafavor1, 25 ciafavor2, 26 cafiliado. The fixed 0 and empty
                ' slots keep these indexes stable for callers that split on "|".
                regresa = MyData.Rows(0).Item("cid").ToString & "|" & MyData.Rows(0).Item("cnombre").ToString.ToUpper & "|" & Trim(MyData.Rows(0).Item("crif").ToString.ToUpper) &
                "|" & MyData.Rows(0).Item("cdireccion").ToString & "|" & MyData.Rows(0).Item("ctelefono").ToString & "|" & MyData.Rows(0).Item("ccorreo").ToString & "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("cdeuda").ToString), DecTot, 0) & "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor").ToString), DecTot, 0) &
                "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("cpagado").ToString), DecTot, 0) & "|" & Val(MyData.Rows(0).Item("cjuridic").ToString) & "|" & Val(MyData.Rows(0).Item("cidentifica").ToString) & "|" & Val(MyData.Rows(0).Item("ccontribuy").ToString) & "|" & MyData.Rows(0).Item("cestado").ToString & "|" & 0.ToString & "|" & "|" &
                "|" & 0 & "|" & FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cfechaulcompra").ToString) & "|" & 0 & "|" & 0 & "|" &
                "|" & 0 & "|" & 0 & "|" &
                "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor1").ToString), DecTot, 0) &
                "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor2").ToString), DecTot, 0) & "|" & Val(MyData.Rows(0).Item("cafiliado").ToString)

            End If
            CN_Close(CoN)
            Return regresa
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns a plan as seven "|" fields: id, upper-cased name, currency text from DevMonedaSTR,
    ''' days, grace days, enrolment fee and price. A zero id, no row or any failure gives "".
    ''' </summary>
    Friend Function ObtenerPlanID(Bfind As Integer) As String

        If Bfind = 0 Then Return ""

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""
        MyData = New DataTable
        MyCommand.Connection = CoN

        MyCommand.CommandText = "select * FROM planes where plidplan=" & Bfind
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim regresa As String = ""
            If MyData.Rows.Count > 0 Then


                regresa = Val(MyData.Rows(0).Item("plidplan").ToString) & "|" & MyData.Rows(0).Item("plnombre").ToString.ToUpper & "|" &
   DevMonedaSTR(Val(MyData.Rows(0).Item("plmoneda").ToString)) & "|" & Val(MyData.Rows(0).Item("pldias").ToString) &
   "|" & Val(MyData.Rows(0).Item("pldiasgracia").ToString) & "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("plinscribe").ToString), DecTot, 1) & "|" & My_Formati(Reemplazardecimales(MyData.Rows(0).Item("plprecio").ToString), DecTot, 1)

            End If
            CN_Close(CoN)
            Return regresa
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Counts the customer's debt rows. With normal True every row counts; otherwise only rows
    ''' whose due date falls strictly before the date shown in Main.LblFecaja count.
    ''' </summary>
    Friend Function BuscarDocumentosVencidosClientesNew(IdCliente As Integer, Optional normal As Boolean = False) As Integer
        If IdCliente = 0 Then Return 0
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return 0
        MyData = New DataTable


        MyCommand.Connection = CoN
        MyCommand.CommandText = "select lfechavence from deudacustomerlist where lid=" & IdCliente
        MyAdapter.SelectCommand = MyCommand

        Dim nrdocs As Integer = 0
        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then

                Dim INC As Integer
                For INC = 0 To MyData.Rows.Count - 1
                    Dim else1 = True
                    If normal = False Then
                        else1 = False
                        ' Both dates go through CDate under the current culture. For example, a
                        ' cash date of 10/05 counts a row due 09/05 but not one due 10/05. A date
                        ' that fails to parse jumps to the Catch, which returns 0 rather than a
                        ' partial count.
                        If CDate(Main.LblFecaja.Text) > CDate(MyData.Rows(INC).Item("lfechavence").ToString) Then
                            else1 = True
                        End If
                    End If

                    If else1 = True Then nrdocs = nrdocs + 1
                Next
            End If
            CN_Close(CoN)
            Return nrdocs
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Applies a supplier credit note to the confirmed purchase with number bfind from supplier
    ''' idpr, skipping buy_doc 1. Returns 200 whenever a purchase row is found, even if an update
    ''' fails. With no purchase row it returns whatever BuscarEnGastosTambien returns: 200, 1 or 0.
    ''' </summary>
    Friend Function BuscarFacturaCompraOriginal(bfind As String, idpr As Integer, totalnota As Double, NroFactura As String) As Int16

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return 0


        MyData = New DataTable
        MyCommand.Connection = CoN

        MyCommand.CommandText = "select buy_codigo,buy_fecha,buy_fechaa,Buy_pagado,buy_otrsaldoajustado,buy_define,buy_tasacambio from lista_compras where buy_numerof ='" & MySqlHelper.EscapeString(If(bfind, "")) & "' and Buy_conforma=1" _
         & " and buy_idprov ='" & idpr & "' and buy_doc<>1"

        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then



                Dim esx As String = MyData.Rows(0).Item("buy_codigo").ToString
                Dim efec As String = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("buy_fecha").ToString)

                Dim edefine As Int16 = Val(MyData.Rows(0).Item("buy_define").ToString)
                Dim etasacambio As Double = Reemplazardecimales(MyData.Rows(0).Item("buy_tasacambio").ToString)
                Dim otraMontoARestar As Double = Reemplazardecimales(MyData.Rows(0).Item("buy_otrsaldoajustado").ToString)
                Dim Montopagado As Double = Reemplazardecimales(MyData.Rows(0).Item("Buy_pagado").ToString)

                ' The connection is closed as soon as the row is read, before CrearVarios runs its
                ' updates.
                CN_Close(CoN)


                Dim faltante As Double
                ' Outstanding balance is the adjusted total minus what was paid, never below zero.
                ' Adjusted 100 and paid 60 give 40.
                If Montopagado >= otraMontoARestar Then
                    faltante = 0
                Else
                    faltante = otraMontoARestar - Montopagado
                End If

                'verificamos el monto a aplicar
                Dim newfaltante As Double = totalnota
                Dim saldoamostrar As Double = faltante
                ' When buy_define is 2 and a rate exists, the invoice is kept in the other
                ' currency. The note is divided by the rate to compare it with the balance, and
                ' the balance is multiplied by the rate to compare it in the note's units. With
                ' rate 10 and balance 40, a note of 500 becomes 50, and the balance shown becomes
                ' 400.
                If edefine = 2 And etasacambio > 0 Then
                    newfaltante = totalnota / etasacambio
                    saldoamostrar = faltante * etasacambio
                End If

                ' If the note fits in the balance, only paid rises; a note of 30 against 40
                ' outstanding adds 30. Otherwise the balance is paid off and the surplus goes to
                ' the supplier's ssaldoa.
                If newfaltante <= faltante Then
                    'entonces descontamos
                    If CrearVarios("UPDATE lista_compras SET Buy_pagado=Buy_pagado+" & PrepararMontosDBLparaDB(newfaltante) & " where buy_codigo='" & MySqlHelper.EscapeString(esx) & "'", 0) Then
                        MsgBox("¡Nota de Credito Descontada de la Deuda Actual!", MsgBoxStyle.Information, "Documento Ajustado")
                    End If
                Else

                    ' With nothing owed, the whole note, in its own units, becomes supplier
                    ' credit.
                    If faltante = 0 Then
                        'estaba pagado todo. creamos un saldo a favor
                        If CrearVarios("UPDATE proveedores SET ssaldoa=ssaldoa+" & Replace(totalnota, ",", ".") & " where sproid=" & idpr & "", 0) Then
                            MsgBox("¡Se ha creado un saldo a Favor sobre el Proveedor actual!", MsgBoxStyle.Information, "Documento Ajustado")
                        End If

                    Else
                        'estaba pagado parcial. pagamos completo el restante del documento
                        If CrearVarios("UPDATE lista_compras SET Buy_pagado=Buy_pagado + " & PrepararMontosDBLparaDB(faltante) & " where buy_codigo='" & MySqlHelper.EscapeString(esx) & "'", 0) Then
                            'pagamos el resto
                            'creamos el saldo a favor
                            If CrearVarios("UPDATE proveedores SET ssaldoa=ssaldoa+" & Replace(totalnota - saldoamostrar, ",", ".") & " where sproid=" & idpr & "", 0) Then


                                MsgBox("¡Nota de Credito Rebajada de la Deuda Actual!", MsgBoxStyle.Information, "Documento Ajustado")
                            End If
                        End If
                    End If

                End If

                Return 200
            End If
            CN_Close(CoN)
            ' No purchase matched, so the same note is tried against expense records.
            Return BuscarEnGastosTambien(bfind, idpr, totalnota, NroFactura)
        Catch ex As Exception

            CN_Close(CoN)
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Same credit-note rules as BuscarFacturaCompraOriginal, applied to lista_gastos by gnumerof
    ''' and gidprov. Returns 200 on a match, 1 when no expense matches, and 0 on a failed connection
    ''' or exception.
    ''' </summary>
    Friend Function BuscarEnGastosTambien(bfind As String, idpr As Integer, totalnota As Double, NroFactura As String) As Int16
        'verificamos que este pagado todo.. o una parte. 
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return 0


        MyData = New DataTable
        MyCommand.Connection = CoN

        MyCommand.CommandText = "select gref, gfecha, gfechavence, gotrsaldoajustado, gpagado,gtasacambio,gdefine from lista_gastos where gnumerof='" & MySqlHelper.EscapeString(If(bfind, "")) & "' and gidprov='" & idpr & "'"

        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then


                Dim esx As String = MyData.Rows(0).Item("gref").ToString
                Dim efec As String = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("gfecha").ToString)

                Dim edefine As Int16 = Val(MyData.Rows(0).Item("gdefine").ToString)
                Dim etasacambio As Double = Reemplazardecimales(MyData.Rows(0).Item("gtasacambio").ToString)
                Dim otraMontoARestar As Double = Reemplazardecimales(MyData.Rows(0).Item("gotrsaldoajustado").ToString)
                Dim Montopagado As Double = Reemplazardecimales(MyData.Rows(0).Item("gpagado").ToString)

                CN_Close(CoN)


                Dim faltante As Double
                If Montopagado >= otraMontoARestar Then
                    faltante = 0
                Else
                    faltante = otraMontoARestar - Montopagado
                End If

                'verificamos el monto a aplicar
                Dim newfaltante As Double = totalnota
                Dim saldoamostrar As Double = faltante
                If edefine = 2 And etasacambio > 0 Then
                    newfaltante = totalnota / etasacambio
                    saldoamostrar = faltante * etasacambio
                End If

                If newfaltante <= faltante Then
                    'entonces descontamos
                    If CrearVarios("UPDATE lista_gastos SET gpagado= gpagado+ " & PrepararMontosDBLparaDB(newfaltante) & " where gref='" & MySqlHelper.EscapeString(esx) & "'", 0) Then
                        MsgBox("¡Nota de Credito Descontada de la Deuda Actual!", MsgBoxStyle.Information, "Documento Ajustado")
                    End If
                Else

                    If faltante = 0 Then
                        'estaba pagado todo. creamos un saldo a favor
                        If CrearVarios("UPDATE proveedores SET ssaldoa=ssaldoa+" & Replace(totalnota, ",", ".") & " where sproid=" & idpr & "", 0) Then
                            MsgBox("¡Se ha creado un saldo a Favor sobre el Proveedor actual!", MsgBoxStyle.Information, "Documento Ajustado")
                        End If

                    Else
                        'estaba pagado parcial. pagamos completo el restante del documento
                        If CrearVarios("UPDATE lista_gastos SET gpagado= gpagado+ " & PrepararMontosDBLparaDB(faltante) & " where gref='" & MySqlHelper.EscapeString(esx) & "'", 0) Then
                            'pagamos el resto
                            'creamos el saldo a favor
                            If CrearVarios("UPDATE proveedores SET ssaldoa=ssaldoa+" & Replace(totalnota - saldoamostrar, ",", ".") & " where sproid=" & idpr & "", 0) Then


                                MsgBox("¡Nota de Credito Rebajada de la Deuda Actual!", MsgBoxStyle.Information, "Documento Ajustado")
                            End If
                        End If
                    End If

                End If

                Return 200
            End If
            CN_Close(CoN)
            Return 1
        Catch ex As Exception

            CN_Close(CoN)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Counts how often the single character ncaract appears in etext; Mid is 1-based, hence N + 1.
    ''' An empty text gives 0, a longer ncaract never matches, and a Nothing etext throws on
    ''' .Length.
    ''' </summary>
    Friend Function ChrInStrQty(etext As String, ncaract As String) As Integer
        Dim N As Integer
        Dim nqt As Integer
        For N = 0 To etext.Length - 1
            If Mid(etext, N + 1, 1) = ncaract Then nqt = nqt + 1
        Next

        Return nqt

    End Function


End Module

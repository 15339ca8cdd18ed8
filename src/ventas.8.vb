' Handles the sales form's order-level menu actions: per-product discounts, exporting the order,
' refreshing prices from the catalogue, choosing the invoice currency, and turning the whole order
' into an own-consumption inventory adjustment. Most actions read the current order from the db1
' grid, where column 0 is quantity, 1 is code, 11 is price, 13 is item type, 15 is depot and 23 is
' a unit multiplier. Changes are written back through SQL on the pedidos table, keyed by the
' number in lblpedido. Guarded actions clear the shared HrespA flag, call Seguro, and continue
' only if HrespA is True afterwards. ProcesarUnAutoconsumoPorLaTotalidad, a Friend entry point,
' walks the rows, calls EjercePrecion to remove stock for each row, and then calls
' AutOreporte1Ajuste to write the adjustment file and record.
Partial Class ventas
    Inherits System.Windows.Forms.Form

    '@@@@@@@@@@@@@@@@@@@@ SECCION MODIFICACION DE OPCIONES AL PRODUCTO @@@@@@@@@@@@@@@@@@@@
    '@@@@@@@@@@@@@@@@@@@@ SECCION MODIFICACION DE OPCIONES AL PRODUCTO @@@@@@@@@@@@@@@@@@@@

    Private Sub AplicarDescuentoAProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarDescuentoAProductoToolStripMenuItem.Click

        If txtsearch.Text = "" Then Exit Sub
        ' Entries searched as SERVICIO, in any letter case, never get a product discount.
        If UCase(txtsearch.Text) = "SERVICIO" Then Exit Sub

        If txtsearch.Text = "" And lblfind.Text = "" Then Exit Sub
        ' When mdescU is set, an authorization step is required first. HrespA is cleared
        ' beforehand, so closing the prompt without approval leaves it False and the discount is
        ' abandoned.
        If mdescU = True Then
            HrespA = False
            Seguro(41, "Descuento en Producto " & LBLCODE.Text & " - " & lblfind.Text)
            Me.SendToBack()
            If HrespA = False Then Exit Sub

        End If
        ' Max_des is the discount ceiling, and zero or less disables product discounts entirely.
        ' The dialog is prepared in mode 2 with the ceiling, the current discount shown in
        ' lbldcto_prod and the entered price, and that price also becomes its calculation base.
        If Max_des > 0 Then
            FrmDesc.Text = "Descuento en Producto"
            FrmDesc.PrepareDescRecarg(2, Max_des, lbldcto_prod.Text, MonedaAlgoritmo, txtprecio.Text, 0)
            FrmDesc.lblbasecalculo.Text = CDbl(txtprecio.Text)
            FrmDesc.ShowDialog()
        Else
            MsgBox("¡Los descuentos han sido deshabilitados!", MsgBoxStyle.Exclamation, "Porcentaje de descuento= 0")
        End If
    End Sub

    ''' <summary>
    ''' Clicking the discount label reuses the menu handler through PerformClick, so the same
    ''' search, service and authorization checks apply.
    ''' </summary>
    Private Sub lbldcto_prod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbldcto_prod.Click
        AplicarDescuentoAProductoToolStripMenuItem.PerformClick()
    End Sub


    Private Sub lbldcto_prod_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbldcto_prod.MouseHover
        lbldcto_prod.BackColor = Color.LightGreen
    End Sub

    Private Sub lbldcto_prod_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbldcto_prod.MouseLeave
        lbldcto_prod.BackColor = Color.White
    End Sub
    Private Sub ExportarDatosDelPedidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarDatosDelPedidoToolStripMenuItem.Click
        ' An empty order has nothing to export, so no save dialog is opened.
        If db1.Rows.Count = 0 Then Exit Sub
        Dim basededato As New SaveFileDialog
        basededato.Title = "Exportar Pedido " & lblpedido.Text
        basededato.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt| Archivo de Adobe (*.pdf) |*.pdf"
        ' Export errors are shown to the user.
        Try
            If basededato.ShowDialog = DialogResult.OK Then
                ' The header carries the order number and the customer's identifier and name. The
                ' footer carries the total with the base currency name, and rows are written
                ' tab-separated whichever file type the user picks.
                ExportarReporteS(db1, "Pedido " & lblpedido.Text & vbNewLine & "Cliente:" & TxtRif.Text & " " & LblNcliente.Text, basededato.FileName, "Total Pedido " & Mone.ToString & vbTab & Lbltotalventa.Text, vbTab, False)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Exportar Pedido")
        End Try
    End Sub
    Private Sub ParkingControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParkingControlToolStripMenuItem.Click
        ParkMdlFrm.Text = "Incluir Cobro de Estacionamiento"
        ParkMdlFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Friend, so other code can start invoice processing through the same click handler that the
    ''' menu uses.
    ''' </summary>
    Friend Sub ApplicRemotamente()
        ProcesarVentaFacturarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ActualizarTodosLosPreciosDelPedidoTarjetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarTodosLosPreciosDelPedidoTarjetaToolStripMenuItem.Click
        If db1.RowCount = 0 Then Exit Sub
        ActualizarPricesIn()
    End Sub
    ''' <summary>
    ''' For each grid row, fresh prices are fetched by code and item type as a pipe-delimited
    ''' record. Only rows whose record starts with 1 are rewritten and counted. The grid is reloaded
    ''' once after the loop.
    ''' </summary>
    Private Sub ActualizarPricesIn()
        If db1.RowCount = 0 Then Exit Sub
        Dim I As Integer
        Dim producto() As String
        Dim tipo_prod As Int16
        Dim precio_usd, monto_in_bs, monto_be_bs, monto_ex_bs, AntModimp, CostIni As Double
        Dim laticket As String
        Dim pric_para_update, cosa_pa_update As Double
        Dim precio_de_Be, precio_de_Ex, Revaluar As Double
        Dim CantProc As Integer = 0

        For I = 0 To db1.RowCount - 1
            ' Record fields used here: 1 is type, 2 is the USD price, 3 to 5 are the normal,
            ' wholesale and extra tier amounts, 7 is the price used for multi-unit rows, and 10
            ' and 11 are the quantity thresholds for the two tiers.
            producto = Split(ObtenerPricesUpdated(db1.Item(1, I).Value, Val(db1.Item(13, I).Value)), "|")
            If Val(producto(0)) = 1 Then
                tipo_prod = Val(producto(1))
                precio_usd = producto(2)
                monto_in_bs = producto(3)
                monto_be_bs = producto(4)
                monto_ex_bs = producto(5)
                Revaluar = producto(6)
                AntModimp = producto(7)
                precio_de_Be = 0
                precio_de_Ex = 0
                CantProc += 1
                pric_para_update = monto_in_bs
                ' The cost written back is the USD price from field 2, formatted to DecTot
                ' decimals.
                cosa_pa_update = My_Formati(producto(2), DecTot, 1)
                ' Rows with a unit multiplier above 1 always take field 7 and skip the quantity
                ' tiers.
                If CDbl(db1.Item(23, I).Value) > 1 Then
                    pric_para_update = AntModimp
                Else
                    ' The tiers are checked in order, so the extra tier overrides the wholesale
                    ' one. With thresholds 12 and 24, a quantity of 15 gets the wholesale price
                    ' and 30 gets the extra price. A threshold of 1 or less disables its tier.
                    If monto_be_bs > 0 And Val(producto(10)) > 1 And CDbl(db1.Item(0, I).Value) >= Val(producto(10)) Then pric_para_update = My_Formati(monto_be_bs, DecTot, 0)
                    If monto_ex_bs > 0 And Val(producto(11)) > 1 And CDbl(db1.Item(0, I).Value) >= Val(producto(11)) Then pric_para_update = My_Formati(monto_ex_bs, DecTot, 0)
                    ' With PredBs2 set, the wholesale amount wins over everything chosen above
                    ' whenever it is positive, regardless of quantity.
                    If PredBs2 And monto_be_bs > 0 Then pric_para_update = monto_be_bs

                End If
                Dim cantIva As Double
                cantIva = DevTaxNowValorDbl(db1.Item(5, I).Value)
                If yesIva Then
                    ' With yesIva the stored price is net of tax. The divisor is 1 plus the rate
                    ' over 100, so 16 gives 1.16 (116.00 / 1.16 = 100.00) and 8 gives 1.08.
                    pric_para_update = My_Formati(pric_para_update / (1 + cantIva / 100), DecTot, 0)
                End If
                ' Column 36 identifies the line within the order. Backslashes and single quotes
                ' are doubled so the value stays a single SQL string literal.
                laticket = db1.Item(36, I).Value
                If CrearVarios("update pedidos set jprecio=" & PrepararMontosDBLparaDB(pric_para_update) & ",jcosto=" & PrepararMontosDBLparaDB(cosa_pa_update) & " where jid=" & Val(lblpedido.Text) & " And jiditem ='" & Replace(Replace(laticket, "\", "\\"), "'", "''") & "'", 0) Then
                End If
            End If
        Next
        RecargarItems(Val(lblpedido.Text))
        MsgBox("¡Se actualizaron " & CantProc & " Precios del Pedido actual!", MsgBoxStyle.Information, "Precios actualizados")
    End Sub
    Private Sub EnMonedaActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnMonedaActualToolStripMenuItem.Click
        EnMonedaActualToolStripMenuItem.Checked = True
        EnMonedaAToolStripMenuItem.Checked = False
        EnMonedaBToolStripMenuItem.Checked = False
    End Sub

    Private Sub EnMonedaAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnMonedaAToolStripMenuItem.Click
        EnMonedaActualToolStripMenuItem.Checked = False
        EnMonedaAToolStripMenuItem.Checked = True
        EnMonedaBToolStripMenuItem.Checked = False
    End Sub

    Private Sub EnMonedaBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnMonedaBToolStripMenuItem.Click
        EnMonedaActualToolStripMenuItem.Checked = False
        EnMonedaAToolStripMenuItem.Checked = False
        EnMonedaBToolStripMenuItem.Checked = True
    End Sub

    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem.Click
        ImprimirPedidoOtrMoney()

    End Sub

    ''' <summary>
    ''' The checks run in order: the day must not be finished after Main refreshes its state, the
    ''' total must be positive, rows must exist, the user must confirm, and Seguro code 11 must
    ''' approve. Only then is the UsoPropio dialog opened with the user and total filled in and its
    ''' name and reason fields cleared.
    ''' </summary>
    Private Sub ProcesarUnAutoconsumoPorLaTotalidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcesarUnAutoconsumoPorLaTotalidadToolStripMenuItem.Click
        Main.UpdateHeres()
        If Main.Lblestado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", MsgBoxStyle.Information, "Denegado el Acceso")
            Exit Sub
        End If
        If CDbl(Lbltotalventa.Text) <= 0 Then
            MsgBox("¡No hay nada que procesar!", MsgBoxStyle.Exclamation, "Factura Vacia")
            Exit Sub
        End If
        If db1.RowCount = 0 Then
            MsgBox("¡No hay nada que procesar!", MsgBoxStyle.Exclamation, "Factura Vacia")
            Exit Sub
        End If
        Dim Respli As Int16
        Respli = MsgBox("¿Desea ajustar los productos de esta posible venta por ser un Consumo propio?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Consumo Propio - Ajustar los productos de esta venta")
        If Respli = vbNo Then Exit Sub
        HrespA = False
        Seguro(11, "Consumo Propio Ajustado por " & Mone.ToString & " " & Lbltotalventa.Text)
        If HrespA = False Then Exit Sub

        UsoPropio.Label2.Text = UsuarioEnMemoriaTemporal
        UsoPropio.Label3.Text = Lbltotalventa.Text
        UsoPropio.txtnombrecaja.Text = ""
        UsoPropio.txtmotivoconsumo.Text = ""
        UsoPropio.ShowDialog()

    End Sub
    ''' <summary>
    ''' Always returns True. Per-row failures only reduce the adjusted count, and the order is
    ''' deleted from pedidos whatever the outcome.
    ''' </summary>
    Friend Function ProcesarUnAutoconsumoPorLaTotalidad(ByVal nname As String, ByVal nnexplica As String, ByVal nautoriza As String) As Boolean

        Dim I As Integer
        Dim punt As Integer = 0
        Dim cant_real, cant_stock As Double
        Dim precio_x_producto As Double
        Dim totaldelajuste, montodelajuste As Double
        Dim ajustados As Integer = 0
        Dim total_x_renglon As Double
        Dim tasadeiva, tiposales As String
        Dim chi As Integer

        For I = 0 To db1.RowCount - 1
            cant_real = 1
            ' cant_real multiplies the grid quantity for packaged units. With a quantity of 3 and
            ' a multiplier of 12, 36 units leave stock.
            If CDbl(db1.Item(23, I).Value) > 1 Then cant_real = db1.Item(23, I).Value
            chi = Val(db1.Item(13, I).Value)
            cant_stock = db1.Item(0, I).Value
            precio_x_producto = My_Formati(db1.Item(11, I).Value, DecTot, 0)
            total_x_renglon = My_Formati(precio_x_producto * (cant_stock * cant_real), 3, 0)
            tasadeiva = "EX"
            ' The location becomes EX, or D followed by the depot number from column 15, which is
            ' the form EjercePrecion maps back to depots 1 to 3.
            If Val(db1.Item(15, I).Value) > 0 Then tasadeiva = "D" & Val(db1.Item(15, I).Value)
            ' Types 1 and 5 take no stock movement but are still reported below. Type 2 rows go
            ' through the combo functions, and every other type goes through the product
            ' functions.
            If chi = 1 Or chi = 5 Then
            Else
                If chi = 2 Then
                    Pro.Des_Combos_Compromete(db1.Item(1, I).Value, cant_stock * cant_real, Val(db1.Item(15, I).Value))
                Else
                    Pro.Des_ComprometeProducts(db1.Item(1, I).Value, cant_stock * cant_real, Val(db1.Item(15, I).Value))
                End If
                totaldelajuste += CDbl(db1.Item(0, I).Value)
                montodelajuste += total_x_renglon
                ' The adjustment number is allocated only once, on the first row that moves stock,
                ' so all rows share one document. An order containing only types 1 and 5 never
                ' consumes a number.
                If punt = 0 Then punt = AumentarNumbers("m"c)
                If EjercePrecion(punt, tasadeiva, db1.Item(1, I).Value, db1.Item(2, I).Value, cant_stock * cant_real, total_x_renglon, chi, db1.Item(18, I).Value, db1.Item(19, I).Value, Val(db1.Item(20, I).Value), Val(db1.Item(21, I).Value)) Then
                    ajustados = ajustados + 1
                End If
            End If
            Reportar_ConsumoPropio(db1, I, db1.Item(0, I).Value, nname, nnexplica, 0, "Pedido", Val(lblpedido.Text), nautoriza)
        Next

        ' The pending order is deleted from pedidos after every row has been processed and
        ' reported.
        CrearVarios("delete from pedidos where jid =" & Val(lblpedido.Text) & ";", 0)

        ' The adjustment document is written only if at least one row succeeded and a number was
        ' allocated.
        If ajustados > 0 Then
            If punt > 0 Then
                If AutOreporte1Ajuste(punt, "Consumo Propio " & nnexplica, "En Ventas Pedido - " & lblpedido.Text, nname) Then MsgBox("¡Se ha creado un Ajuste Propio con el # (" & punt & ")!", MsgBoxStyle.Information, "Ajustes propios")
            End If
        End If
        ' The form is reset for a new sale, totals are recomputed and the customer display is
        ' refreshed.
        Local_Clears(True)
        AutosumaFac()
        DisplayLCD("Nueva Venta ", "Bienvenido")
        Return True
    End Function
    ''' <summary>
    ''' Returns False only when the autoconsumo call does not return 1. In that case no lot, size,
    ''' colour or movement record is touched.
    ''' </summary>
    Private Function EjercePrecion(ByVal elndoc As Integer, ByVal nubica As String, ByVal ecodajuste As String, ByVal edescribe As String, ByVal ncantidad As Double, ByVal nprices As Double, ByVal etipoprod As Int16, ByVal nlote As String, ByVal nfechalote As String, ByVal ntalla As Integer, ByVal ncolores As Integer) As Boolean
        Dim resp As Integer

        Dim exist As Double = 0
        Dim canti As Double
        Dim errores As Integer = 0

        canti = ncantidad
        If exist > 0 Then
        Else
            If etipoprod = 2 Then
                resp = Pro.Set_AutoconsumoCombos(ecodajuste, canti, nprices, nubica, elndoc)
            Else
                resp = Pro.Set_AutoconsumoProducts(ecodajuste, canti, nprices, nubica, elndoc)
            End If
            If resp <> 1 Then
                errores = errores + 1
            Else
                Dim deposit As Int16 = 0
                ' The location code becomes a depot number here. EX and any code other than D1 to
                ' D3 map to 0.
                If nubica = "D1" Then
                    deposit = 1
                ElseIf nubica = "D2" Then
                    deposit = 2
                ElseIf nubica = "D3" Then
                    deposit = 3
                End If
                If nlote <> "" Then
                    Pro.SET_Remover_lote(ecodajuste, nlote, canti, deposit)
                End If
                If ntalla > 0 Or ncolores > 0 Then
                    Pro.SET_Remove_TallaColor(ecodajuste, ntalla, ncolores, canti, deposit)
                End If
                ' The unit price logged is the row total divided by the quantity, so a total of
                ' 120 for 12 units is logged at 10.
                InformaAlModificarInventario(Main.LblFecaja.Text, 2, ecodajuste, edescribe, canti, 0, My_Formati(nprices / canti, DecTot, 0), Main.LblFecaja.Text, PrepararFormatoTimeFree(Main.LblHora.Text), "Salida por Consumo Propio " & elndoc, UsuarioEnMemoriaTemporal, YoSoy, False, DevMonedaID(Mone.ToString))
            End If
        End If
        Threading.Thread.Sleep(20)
        If errores > 0 Then Return False

        Return True
    End Function
    Private Function AutOreporte1Ajuste(ByVal elndoc As Integer, ByVal nmotivo As String, ByVal ndondepasa As String, ByVal nautoriza As String) As Boolean
        Dim nombrearch As String
        ' The file is named after the adjustment number, for example Ar57.dat in the company's
        ' Cuentas folder.
        nombrearch = RutaMain.ToString & EmpFolder & "Cuentas\Ar" & elndoc & ".dat"
        Dim I As Integer
        Dim difer, unit, totalboli, monto, totalinventary, totinv, cantidad As Double
        unit = 1
        totinv = 0
        monto = 0
        Dim exiValor As Integer = 0
        Dim Respexc As String = ""

        Try
            FileOpen(1, nombrearch, OpenMode.Output)
            ' Every grid row is written, including types 1 and 5, which EjercePrecion skipped. The
            ' written quantity includes the unit multiplier.
            For I = 0 To db1.Rows.Count - 1
                unit = 1
                If CDbl(db1.Item(23, I).Value) > 1 Then unit = CDbl(db1.Item(23, I).Value)
                cantidad = CDbl(db1.Item(0, I).Value) * unit
                totinv = totinv + cantidad
                Respexc = "Existencia Local"
                If Val(db1.Item(15, I).Value) > 0 Then
                    Respexc = "Deposito " & Val(db1.Item(15, I).Value)
                End If
                monto = CDbl(db1.Item(11, I).Value) * cantidad
                totalinventary = totalinventary + monto
                ' Each row is one tab-separated line: code, description, quantity, a zero unit
                ' cost, the amount in the base currency, the location, the reason, the cash date,
                ' several grid columns, the destination and the current rate of the first
                ' alternate currency.
                PrintLine(1, db1.Item(1, I).Value & vbTab & db1.Item(2, I).Value & vbTab & 0 & vbTab &
                          cantidad & vbTab & My_Formati(0, DecTot, 1) & vbTab & My_Formati(monto, DecTot, 1) & vbTab &
                          Mone.ToString & vbTab & Respexc & vbTab & nmotivo & vbTab & Main.LblFecaja.Text & vbTab &
                          db1.Item(6, I).Value & vbTab & db1.Item(10, I).Value & vbTab & db1.Item(11, I).Value & vbTab & db1.Item(18, I).Value & vbTab & db1.Item(19, I).Value & vbTab & db1.Item(20, I).Value & vbTab & db1.Item(21, I).Value & vbTab & Val(db1.Item(13, I).Value) & vbTab & My_Formati(0, DecTot, 1) & vbTab & My_Formati(0, DecTot, 1) & vbTab & My_Formati(0, DecTot, 1) & vbTab & My_Formati(0, DecTot, 1) & vbTab & ndondepasa & vbTab & DevTaxNowValorDbl(Monex1.ToString))
            Next
            FileClose(1)
            exiValor = exiValor + 1
        Catch ex As Exception
            ' On a write error the file is closed and the success count stays 0, so the function
            ' returns False even if the record below is created.
            FileClose(1)
        End Try
        Dim PrecioDeduccion As String
        PrecioDeduccion = "1"

        If Inst_CrearEditarAjusteAuto(elndoc, Main.LblFecaja.Text, nmotivo, ndondepasa, nautoriza, "admin", PrecioDeduccion, "", "admin", totalinventary, totinv, 0, 0, "", YoSoy, nautoriza, "", 0) Then exiValor = exiValor + 1
        ' Success needs both the file and the adjustment record, which makes exiValor 2.
        If exiValor > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub mnumoneda1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnumoneda1.Click
        ' Switching back to the base currency needs no authorization. Totals are recomputed in
        ' that currency.
        If OtraMonedaFac = False Then Exit Sub

        lblmoneda.Text = Mone.ToString
        MsgBox("Moneda para facturar Cambiada a: " & Mone.ToString, MsgBoxStyle.Information, "Cambio de Moneda")
        AutosumaFac()

        mnumoneda1.Checked = True
        mnumoneda2.Checked = False
        mnumoneda3.Checked = False
    End Sub

    Private Sub mnumoneda2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnumoneda2.Click
        ' Alternate currencies are refused while a fiscal printer is in use. They are also refused
        ' when no alternate currency is configured.
        If Pfiscal = True Then
            MsgBox("¡Función No permitida con Impresora Fiscal!", MsgBoxStyle.Exclamation, "Otra Moneda")
            Exit Sub
        End If
        If OtraMonedaFac = False Then Exit Sub
        HrespA = False
        ' Seguro code 66 guards every switch to an alternate currency.
        Seguro(66, "")
        If HrespA = False Then Exit Sub
        If Monex1.ToString = "" Then Exit Sub
        lblmoneda.Text = Monex1.ToString
        MsgBox("Moneda para facturar Cambiada a: " & Monex1.ToString, MsgBoxStyle.Information, "Cambio de Moneda")
        mnumoneda1.Checked = False
        mnumoneda2.Checked = True
        mnumoneda3.Checked = False

    End Sub

    Private Sub mnumoneda3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnumoneda3.Click
        If Pfiscal = True Then
            MsgBox("¡Función No permitida con Impresora Fiscal!", MsgBoxStyle.Exclamation, "Otra Moneda")
            Exit Sub
        End If
        If OtraMonedaFac = False Then Exit Sub
        HrespA = False
        Seguro(66, "Cambiar moneda de facturación a " & Monex2.ToString)
        If HrespA = False Then Exit Sub
        If Monex2.ToString = "" Then Exit Sub
        lblmoneda.Text = Monex2.ToString
        MsgBox("Moneda para facturar Cambiada a: " & Monex2.ToString, MsgBoxStyle.Information, "Cambio de Moneda")
        mnumoneda1.Checked = False
        mnumoneda2.Checked = False
        mnumoneda3.Checked = True
    End Sub
End Class

' Implements part of a sales form that totals the grid of invoice lines, loads a pending order,
' and handles several line-entry options. AutosumaFac does the totalling. It reads each row of
' db1, groups the net amounts by tax band, applies the form-wide discount and recharge
' percentages, and writes the bases, taxes and totals into labels. The two check functions then
' read those labels (lblrenglon, Lbltotalventa), so AutosumaFac must run before them. On load, the
' form reads setup and exchange rates, labels the currency menus, and may pull this machine's open
' order, which fills the grid and calls AutosumaFac. The dialog helpers return True only when the
' dialog writes a selection back into this form's labels.
Imports System.Drawing.Text
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports System.Web


Partial Public Class ventas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes every total shown on the form from the current grid rows and from the discount
    ''' (lbldpor), recharge (lblprr) and IGTF (lbligtf) labels; call it again after any row or one
    ''' of those labels changes.
    ''' </summary>
    Friend Sub AutosumaFac()
        Dim I As Double
        Dim H As Int16
        Dim CantProductosConDesc As Integer
        ' Running net amounts per tax band: 1 to 5 match DevTaxNameSTR(1..5), and tsubex collects
        ' rows whose band text matches none of them.
        Dim Tsub1, Tsub2, Tsub3, tsub4, Tsub5, tsubex As Double
        Dim Tot_iva1, Tot_iva2, Tot_iva3, Tot_ivaex As Double
        Dim TotalCosto As Double
        Dim totPiezas As Double = 0.0
        Dim totDesProd As Double = 0

        ' Index 3 holds the exempt share and indexes 4 and 5 hold bands 4 and 5; the same layout
        ' is used in Tasaprorv.
        Dim desporv(5) As Double
        Dim Tasaprorv(5) As Double
        Dim totcantprod As Double = 0
        LbllaotraMoneda.Text = ""
        If IsContribuyente Then lbliva.Text = Iva1 & " %"
        ' Reset before the loop so the flag reflects only the rows now in the grid.
        MultiplesVendedores = False
        For H = 0 To db1.Rows.Count - 1
            I = 0.0
            Dim DSC As Double = 0.0
            Dim CANT As Double = 0.0
            ' Non-numeric cells leave price, quantity and discount at zero, so a blank row adds
            ' nothing to the totals.
            If IsNumeric(db1.Item(3, H).Value) Then I = db1.Item(3, H).Value
            If IsNumeric(db1.Item(0, H).Value) Then CANT = db1.Item(0, H).Value
            If IsNumeric(db1.Item(16, H).Value) Then DSC = db1.Item(16, H).Value
            ' Counts rows that carry a per-line discount, not units; it is shown in lbldespro.
            If DSC > 0.0 Then CantProductosConDesc += 1
            If IsNumeric(db1.Item(37, H).Value) Then totPiezas += db1.Item(37, H).Value
            ' Per-line net amount = (price minus price*discount%) * quantity, rounded to DecTot at
            ' each step; e.g. price 50, discount 10, quantity 2 gives des 5, I 45, then I 90.
            Dim des As Double = My_Formati(I * DSC / 100, DecTot, 0)
            I = My_Formati(I - des, DecTot, 0)
            I = My_Formati(I * CANT, DecTot, 0)
            ' Accumulates column 4 minus the net line amount just computed; with the example above
            ' and 100 in column 4 it adds 10.
            totDesProd = totDesProd + My_Formati(CDbl(db1.Item(4, H).Value) - I, DecTot, 0)
            ' Band choice is an exact text comparison of column 5, so a spelling that differs from
            ' DevTaxNameSTR falls into the exempt bucket.
            If db1.Item(5, H).Value = DevTaxNameSTR(1) Then Tsub1 += I _
            Else If db1.Item(5, H).Value = DevTaxNameSTR(2) Then Tsub2 += I _
            Else If db1.Item(5, H).Value = DevTaxNameSTR(3) Then Tsub3 += I _
            Else If db1.Item(5, H).Value = DevTaxNameSTR(4) Then tsub4 += I _
            Else If db1.Item(5, H).Value = DevTaxNameSTR(5) Then Tsub5 += I _
            Else tsubex += I
            '-------------Calcular situacion de compra para unidades y Costo------BEGIN
            Dim qtyprod As Double = 0.0
            ' Quantity is read again here, separately from CANT; cost totals use the unit cost in
            ' column 11 times this quantity.
            If IsNumeric(db1.Item(0, H).Value) Then qtyprod = db1.Item(0, H).Value
            totcantprod += qtyprod
            Dim costeoCapital As Double = 0
            If IsNumeric(db1.Item(11, H).Value) Then costeoCapital = db1.Item(11, H).Value
            TotalCosto += (costeoCapital * qtyprod)
            '--------------------------------------------------END
            If Val(db1.Item(0, H).Value) > 0 And Val(db1.Item(26, H).Value) > 0 Then MultiplesVendedores = True
        Next
        ' Repaints alternating row colours after each recalculation.
        ColorearInterFilas(db1, Color.Gainsboro)

        ' Non-numeric percentages are forced to 0 so the string arithmetic below does not fail.
        If Not IsNumeric(lbldpor.Text) Then lbldpor.Text = 0
        If Not IsNumeric(lblprr.Text) Then lblprr.Text = 0

        ' The global discount is taken per band, so taxes are later charged on the discounted
        ' base. Example: band 1 at 100 with 10% gives desporv(0)=10 and Tsub1=90.
        desporv(0) = Tsub1 * lbldpor.Text / 100
        desporv(1) = Tsub2 * lbldpor.Text / 100
        desporv(2) = Tsub3 * lbldpor.Text / 100
        desporv(3) = tsubex * lbldpor.Text / 100
        desporv(4) = tsub4 * lbldpor.Text / 100
        desporv(5) = Tsub5 * lbldpor.Text / 100
        Tsub1 = My_Formati(Tsub1 - desporv(0), DecTot, 0)
        Tsub2 = My_Formati(Tsub2 - desporv(1), DecTot, 0)
        Tsub3 = My_Formati(Tsub3 - desporv(2), DecTot, 0)
        tsub4 = My_Formati(tsub4 - desporv(4), DecTot, 0)

        Tsub5 = My_Formati(Tsub5 - desporv(5), DecTot, 0)
        tsubex = My_Formati(tsubex - desporv(3), DecTot, 0)

        ' The recharge is applied after the discount, on the reduced base. Continuing the example,
        ' 5% of 90 is 4.5, so Tsub1 becomes 94.5.
        Tasaprorv(0) = Tsub1 * lblprr.Text / 100
        Tasaprorv(1) = Tsub2 * lblprr.Text / 100
        Tasaprorv(2) = Tsub3 * lblprr.Text / 100
        Tasaprorv(3) = tsubex * lblprr.Text / 100
        Tasaprorv(4) = tsub4 * lblprr.Text / 100
        Tasaprorv(5) = Tsub5 * lblprr.Text / 100
        Tsub1 = My_Formati(Tsub1 + Tasaprorv(0), DecTot, 0)
        Tsub2 = My_Formati(Tsub2 + Tasaprorv(1), DecTot, 0)
        Tsub3 = My_Formati(Tsub3 + Tasaprorv(2), DecTot, 0)
        tsub4 = My_Formati(tsub4 + Tasaprorv(4), DecTot, 0)
        tsubex = My_Formati(tsubex + Tasaprorv(3), DecTot, 0)
        Tsub5 = My_Formati(Tsub5 + Tasaprorv(5), DecTot, 0)
        ' The discount and recharge labels show the sums over all six buckets.
        lbldesc.Text = My_Formati(desporv(0) + desporv(1) + desporv(2) + desporv(3) + desporv(4) + desporv(5), DecTot, 1)
        lblrecarga.Text = My_Formati(Tasaprorv(0) + Tasaprorv(1) + Tasaprorv(2) + Tasaprorv(3) + Tasaprorv(4) + Tasaprorv(5), DecTot, 1)
        lbldespro.Text = CantProductosConDesc
        lbldesproTot.Text = My_Formati(totDesProd, DecTot, 1)
        ' Turns a percent into a fraction by dividing by 100, without depending on the decimal
        ' separator. With Iva1 = 16 the factor is 0.16, and with 16.5 it is 0.165.
        Tot_iva1 = My_Formati(Tsub1 * Iva1 / 100, DecTot, 0)
        Tot_iva2 = My_Formati(Tsub2 * Iva2 / 100, DecTot, 0)
        Tot_iva3 = My_Formati(Tsub3 * Iva3 / 100, DecTot, 0)
        Tot_ivaex = My_Formati(tsub4 * Val("0." & Replace(Format(0, "00.00"), ",", "")), DecTot, 0)
        ' Tax bases shown per band are the values after both the discount and the recharge.
        lblb1.Text = My_Formati(Tsub1, DecTot, 1)
        lblb2.Text = My_Formati(Tsub2, DecTot, 1)
        lblb3.Text = My_Formati(Tsub3, DecTot, 1)
        lblb4.Text = My_Formati(tsub4, DecTot, 1)
        lblb5.Text = My_Formati(Tsub5, DecTot, 1)
        lblex.Text = My_Formati(tsubex, DecTot, 1)
        lbli1.Text = My_Formati(Tot_iva1, DecTot, 1)
        lbli2.Text = My_Formati(Tot_iva2, DecTot, 1)
        lbli3.Text = My_Formati(Tot_iva3, DecTot, 1)
        lbli4.Text = My_Formati(Tot_ivaex, DecTot, 1)
        lbliva.Text = ""
        If IsContribuyente Then
            ' Shows a single rate only when exactly one taxed band has a nonzero tax; any mix
            ' shows "Var. %". Band 5 has no tax line, so it never affects this label.
            If Tot_iva1 = 0.00 And Tot_iva2 = 0.00 And Tot_iva3 = 0.00 And Tot_ivaex = 0.00 Then
                lbliva.Text = ""
            Else
                If Tot_iva1 > 0.00 And Tot_iva2 = 0.00 And Tot_iva3 = 0.00 And Tot_ivaex = 0.00 Then lbliva.Text = Format(Iva1, "00") & " %" _
                Else If Tot_iva2 > 0.00 And Tot_iva1 = 0.00 And Tot_iva3 = 0.00 And Tot_ivaex = 0.00 Then lbliva.Text = Format(Iva2, "00") & " %" _
                Else If Tot_iva3 > 0.00 And Tot_iva1 = 0.00 And Tot_iva2 = 0.00 And Tot_ivaex = 0.00 Then lbliva.Text = Format(Iva3, "00") & " %" _
                Else If Tot_ivaex > 0.00 And Tot_iva1 = 0.00 And Tot_iva2 = 0.00 And Tot_iva3 = 0.00 Then lbliva.Text = Format(0, "00") & " %" _
                Else lbliva.Text = "Var. %"
            End If
        End If

        lbltotcosto.Text = My_Formati(TotalCosto, DecTot, 1)
        ' The subtotal adds the discount amounts back, so it is the amount after recharge but
        ' before the global discount: 94.5 + 10 = 104.5 in the example.
        LBLSUBtotal.Text = My_Formati(Tsub1 + Tsub2 + Tsub3 + tsub4 + Tsub5 + tsubex + desporv(0) + desporv(1) + desporv(2) + desporv(3) + desporv(4) + desporv(5), DecTot, 1)
        lblimpuestos.Text = My_Formati(Tot_iva1 + Tot_iva2 + Tot_iva3 + Tot_ivaex, DecTot, 1)


        ' Withholding applies only when lblagente is 1 and a withholding percentage is configured.
        ' It is that percentage of the tax label, and lblislr is zeroed. Otherwise both labels
        ' keep their previous values.
        If Val(lblagente.Text) = 1 And MeRetienenIVA > 0 Then
            Dim QPOR As Double = MeRetienenIVA
            lblivaret.Text = lblimpuestos.Text * QPOR / 100
            lblislr.Text = 0
        End If
        Dim Tasa_GIT_cargo As Double = 0.0
        ' lbligtf is added to the total as an amount already computed, not as a rate; a
        ' non-numeric label adds nothing.
        If IsNumeric(lbligtf.Text) Then Tasa_GIT_cargo = lbligtf.Text
        ' The grand total is the discounted and recharged bases plus taxes plus the IGTF charge;
        ' the discount is not added back here, unlike in the subtotal.
        Lbltotalventa.Text = (My_Formati(Tsub1 + Tsub2 + Tsub3 + tsub4 + Tsub5 + tsubex + CDbl(lblimpuestos.Text) + Tasa_GIT_cargo, DecTot, 1))
        ' Row count, unit total and piece total (column 37) are shown raw, without DecTot
        ' rounding.
        lbltotalarticulos.Text = totcantprod
        lblrenglon.Text = db1.Rows.Count
        lblQtyPiezas.Text = totPiezas

        'sino esta en la tasa principal la coloco
        If lblmoneda.Text <> Mone.ToString Then _
            lblhidemone.Text = lblmoneda.Text & " " & My_Formati(LTmonedaCH(DevMonedaValorcambioDeCobroDBL(lblmoneda.Text), Lbltotalventa.Text, lblmoneda.Text), DecTot, 1)

        ' When prices are also shown in another currency, the total is converted with that
        ' currency's collection exchange rate.
        If PvpEnOtraMOneda Then
            LbllaotraMoneda.Text = Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(Lbltotalventa.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1)
        End If
        ' A copy of the total prefixed with the main currency symbol.
        LbltotalventaClon.Text = Mone.ToString & " " & Lbltotalventa.Text
    End Sub

    ''' <summary>
    ''' Returns True when the non-fiscal invoice format holds fewer items than the grid has rows. It
    ''' uses lblrenglon, so AutosumaFac must have run first.
    ''' </summary>
    Private Function ComprobarItemsMaximosinFact() As Boolean
        Dim EXte As Boolean = False
        ComprobarItemsMaximosinFact = False
        ' With a fiscal printer this check does not apply and the result stays False.
        If Pfiscal Then Exit Function
        Try
            If ImpFact.ToString = Nothing Then
            Else
                ' Formats whose name starts with "Ticke" have no item limit and always pass.
                If Microsoft.VisualBasic.Left(ImpFact.ToString, 5) = "Ticke" Then ComprobarItemsMaximosinFact = False : Exit Function
                Dim Fact As New Facturacion
                Dim Maximoitems As Integer = Fact.ObtenerMaximodeItems(ImpFact.ToString)
                If Maximoitems < Val(lblrenglon.Text) Then EXte = True
            End If
            ComprobarItemsMaximosinFact = EXte
        Catch ex As Exception
            ComprobarItemsMaximosinFact = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any line amount or the invoice total breaks the fiscal printer's money
    ''' restriction. It uses Lbltotalventa, so AutosumaFac must run first.
    ''' </summary>
    Private Function Comprobar_MaxMoneyinFiscal() As Boolean
        '--------------------------🔴
        '1 SE COMPRUEBA SI LA CAJA FISCAL LA ESTAN USANDO EN ESTE MOMENTO 
        'SI NO PUEDEN PASAR SE DEVUELVE FALSO

        '2 SE COMPRUEBA UNO A UNO CADA ITEM PARA VERIFICAR QUE NO HAY UN ITEM QUE EXCEDA
        'EL LIMITE DE VENTA POR EJEMPLO PUEDEN CARGAR POR ITEM UN PRODUCTO CON IMPORTE DE 11 USD PERO EL LINITE SERA 8 USD 
        'Esto para aplicar en ticket imprenta fiskal y o en ticket Bixolon.

        '3 SE COMPRUEBA EL IMPORTE TOTAL DE LA FACTURA DE ACUERDO AL LIMITE DE LA IMPRESORA FISCAL SI LO SOPORTA NORMAL
        'SI NO DEBEN PASAR :(


        Dim mal1 As Integer = 0
        ' Non-fiscal sales skip these limits.
        If Pfiscal = False Then Return (False)
        Dim Lafiscal As New Fiscales
        For i = 0 To db1.Rows.Count - 1
            Dim Can As Double = 0
            ' Column 4 of each row is checked in per-item mode (third argument 0); a nonzero
            ' result from GET_Restricci_Money counts as a violation.
            If IsNumeric(db1.Item(4, i).Value) Then Can = db1.Item(4, i).Value
            If Lafiscal.GET_Restricci_Money(ImpFact.ToString, Can, 0) <> 0.0 Then
                mal1 += 1
            End If
        Next
        ' The total is checked in whole-invoice mode (third argument 1); one failure from an item
        ' or the total is enough to return True.
        If Lafiscal.GET_Restricci_Money(ImpFact.ToString, Lbltotalventa.Text, 1) <> 0.0 Then mal1 += 1
        If mal1 > 0 Then Return (True)
        Return (False)
    End Function
    ''' <summary>
    ''' Load order matters: setup and exchange rates must be read before the currency names are
    ''' written into menus and labels.
    ''' </summary>
    Private Sub ventas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim enPedido As Boolean = False
        ' An affiliate id present at load clears the affiliate fields and marks the form as opened
        ' from an order. That skips ComprobarEnuso so no other pending order is loaded over it.
        If Val(LblIdAfiliadoIN.Text) > 0 Then LblIdAfiliadoIN.Text = 0 : LblClaveAfiliado.Text = "" : lblDateafiliaNext.Text = "" : enPedido = True

        ELocal_inicia(db1)
        CargarSetupValues()
        ReCargarTasasdeCambio()
        Conf_Local_OPEN()

        ' An empty main currency means setup did not load, so it waits half a second and reads
        ' setup and exchange rates once more.
        If Mone.ToString = "" Then
            System.Threading.Thread.Sleep(500)
            CargarSetupValues()
            ReCargarTasasdeCambio()
        End If

        EnMonedaActualToolStripMenuItem.Text = "En Moneda " & Mone.ToString()
        EnMonedaAToolStripMenuItem.Text = "En Moneda " & Monex1.ToString()
        EnMonedaBToolStripMenuItem.Text = "En Moneda " & Monex2.ToString()

        '------------------------ COLOCAR MONEDAS A LAS OPCIONES DE CAMBIO SOBRE COBRO
        mnumoneda1.Text = "En Moneda " & Mone.ToString()
        mnumoneda2.Text = "En Moneda " & Monex1.ToString()
        mnumoneda3.Text = "En Moneda " & Monex2.ToString()
        mnumoneda1.Checked = False
        mnumoneda2.Checked = False
        mnumoneda3.Checked = False
        '--------------------------------------------

        '------------------------ COLOCAR MONEDAS A LAS OPCIONES DE CAMBIO DE CONSULTAS
        mnuConsult1.Text = "En Moneda " & Mone.ToString()
        MnuConsult2.Text = "En Moneda " & Monex1.ToString()
        MnuConsult3.Text = "En Moneda " & Monex2.ToString()
        '--------------------------------------------

        Label19.Text = IDpais.ToString ' simbolo Total Factura
        ' Without multi-currency invoicing, the form is fixed to the main currency and the other
        ' currency options are hidden.
        If OtraMonedaFac = False Then
            lblmoneda.Text = Mone.ToString()
            mnumoneda1.CheckState = CheckState.Checked
            mnumoneda2.CheckState = CheckState.Unchecked
            mnumoneda3.CheckState = CheckState.Unchecked
            mnumoneda2.Visible = False
            mnumoneda3.Visible = False
        End If

        LocalIniciaConf()
        txtprecio.Enabled = False
        txtcant.Enabled = False
        ' The quantity and price boxes start disabled and open only when their menu options are
        ' checked.
        If EscogerCantidadToolStripMenuItem.CheckState = CheckState.Checked Then txtcant.Enabled = True
        If SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Checked Then txtprecio.Enabled = True
        If PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState = CheckState.Checked Then Label32.Text = "Ref..."
        If predefinirPrServicio.CheckState = CheckState.Checked Then lbltipe1.Text = "Servicios"

        If ParkCrlMdl = True Then ParkingControlToolStripMenuItem.Visible = True
        label31.Text = "Precio " & DevMonedaSTR(MonedaAlgoritmo)
        lblrestringir.Text = ""
        If lblmoneda.Text = "" Then lblmoneda.Text = Mone.ToString()
        LinkLabel1.Text = "Sub Total " & Mone.ToString
        Label8.Text = "Total " & IVApais.ToString
        Label5.Text = "Total " & Mone.ToString
        Label19.Text = IDpais.ToString
        Label15.Text = IVApais.ToString
        ' Only a form not opened from an order looks for this machine's pending order.
        If enPedido = False Then ComprobarEnuso()
        Label14.Text = GarantiaCampo.ToString

        ProcesarUnAutoconsumoPorLaTotalidadToolStripMenuItem.Enabled = True

        DisplayLCD("Bienvenido a:", NombreEmpresa.ToString)

        ' Price and amount columns are right-aligned and the description column is left-aligned.
        db1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        db1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        db1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.Location = New Point(3, 5)
        SaldomaximoenCaja()
    End Sub
    ''' <summary>
    ''' Loads the first open order (jtipo 0, jstatus 1) saved for this machine into the header
    ''' labels and grid, then recalculates totals. When the connection fails, nothing happens.
    ''' </summary>
    Sub ComprobarEnuso()

        ' Skipped when UsuarioWin is set or when the form is a new consignment order.
        If UsuarioWin <> "" Then Exit Sub
        If Me.Text = "Nuevo pedido de Consignación" Then Exit Sub
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
        Else
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select * from listadopedidos where jtipo=0 and upper(jequipo)=@equipo and jstatus=1;"
            ' The machine name is matched in upper case and cut to 70 characters, matching the
            ' upper() applied to jequipo in the query.
            MyCommand.Parameters.AddWithValue("@equipo", Microsoft.VisualBasic.Left(YoSoy.ToUpper, 70))
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim CARG As Boolean = False
                If MyData.Rows.Count > 0 Then
                    lblpedido.Text = Val(MyData.Rows(0).Item("jid").ToString)
                    ' The discount and recharge percentages are restored into lbldpor and lblprr,
                    ' which AutosumaFac reads.
                    lbldpor.Text = CDbl(MyData.Rows(0).Item("jdesc").ToString)
                    lblprr.Text = CDbl(MyData.Rows(0).Item("jrec").ToString)
                    lblidcl.Text = MyData.Rows(0).Item("jidcliente").ToString
                    TxtRif.Text = MyData.Rows(0).Item("jrif1").ToString.ToUpper
                    LblNcliente.Text = MyData.Rows(0).Item("jncliente").ToString.ToUpper
                    TxtDirv.Text = MyData.Rows(0).Item("jdireccion").ToString.ToUpper
                    TxtTelV.Text = MyData.Rows(0).Item("jtelefono").ToString.ToUpper
                    LblMensaje.Text = MyData.Rows(0).Item("jmensaje").ToString.ToUpper
                    CARG = True
                End If
                ' The connection is closed before CargarSuPedido loads the lines.
                CN_Close(CoN)
                If CARG = True Then
                    CargarSuPedido(CInt(Val(lblpedido.Text)), db1)
                    AutosumaFac()
                End If
            Catch ex As Exception
                CN_Close(CoN)
            End Try
        End If
    End Sub

    Private Sub RepetirUltimoCódigoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepetirUltimoCódigoToolStripMenuItem.Click
        ' txtsearch.Tag holds the last code searched, which is put back into the search box.
        txtsearch.Text = txtsearch.Tag
        txtsearch.Focus()
    End Sub

    ''' <summary>
    ''' Toggles manual quantity entry, unless SiNoF2Ventas blocks the option.
    ''' </summary>
    Private Sub EscogerCantidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscogerCantidadToolStripMenuItem.Click
        If SiNoF2Ventas = False Then MsgBox("¡Función No Disponible o Bloqueda!", vbExclamation, "Configuración del Programa") : Exit Sub
        If EscogerCantidadToolStripMenuItem.CheckState = CheckState.Checked Then EscogerCantidadToolStripMenuItem.CheckState = CheckState.Unchecked : txtcant.Enabled = False : Exit Sub
        EscogerCantidadToolStripMenuItem.CheckState = CheckState.Checked : txtcant.Enabled = True
    End Sub
    ''' <summary>
    ''' For lot-controlled products (lbllote = 1), opens the lot picker and returns True only when
    ''' it fills both lot number and date.
    ''' </summary>
    Private Function Delote() As Boolean
        If Val(lbllote.Text) <> 1 Then Return False
        ' Cleared first so a cancelled dialog cannot leave a previous product's lot and pass the
        ' check.
        lblnlote.Text = ""
        lblfechalote.Text = ""
        lblnlote.Tag = ""
        If LotesAdd.PrepararEntornosLoad(1, LBLCODE.Text, lblfind.Text, MonedaAlgoritmo, CInt(Val(lblotracambia.Text)), CShort(Val(lblubica.Text))) Then
            LotesAdd.ShowDialog()
            If lblnlote.Text <> "" And lblfechalote.Text <> "" Then Return True Else Return False
        Else
            MsgBox("¡No hay Lotes asignados para este producto!", vbExclamation, "Lotes de Productos")
            Return False
        End If
    End Function
    ''' <summary>
    ''' Chooses the picker mode from the size and colour flags: 1 both, 2 sizes only, 3 colours
    ''' only, 0 none, which returns False.
    ''' </summary>
    Private Function DetallasyColores() As Boolean
        Dim Tip As Integer = 0
        ' The jump skips the remaining checks once both flags are set.
        If Val(lbltallas.Text) > 0 And Val(lblcolores.Text) > 0 Then Tip = 1 : GoTo 30
        If Val(lbltallas.Text) > 0 And Val(lblcolores.Text) = 0 Then Tip = 2
        If Val(lbltallas.Text) = 0 And Val(lblcolores.Text) > 0 Then Tip = 3
        If Val(lbltallas.Text) = 0 And Val(lblcolores.Text) = 0 Then Tip = 0
30:     If Tip = 0 Then Return False
        ' Reset to "0" so the result test below sees only what the dialog writes back.
        lbllatalla.Text = "0"
        lblelcolor.Text = "0"
        If Tallysell.PrepararAmbiente(1, CShort(Tip), LBLCODE.Text, lblfind.Text, CDbl(lblexiste.Text), CInt(Val(lblubica.Text))) Then
            Tallysell.ShowDialog()
            ' A size or a colour above zero counts as a selection.
            If Val(lbllatalla.Text) > 0 Or Val(lblelcolor.Text) > 0 Then Return True Else Return False
        Else
            If Tip = 3 Then
                MsgBox("¡No hay Colores Asignados para este producto!", vbExclamation, "Colores")
            Else
                If Tip = 1 Then
                    MsgBox("¡No hay Tallas y Colores Asignados para este producto!", vbExclamation, "Tallas y Colores")
                Else
                    MsgBox("¡No hay Tallas Asignados para este producto!", vbExclamation, "Tallas")
                End If
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Asks for a seller from list 18 when per-product multi-seller commission applies; the seller
    ''' comes back in lblmultiseller.
    ''' </summary>
    Private Function DevMultiSellers() As Boolean
        If Val(lblmsellerint.Text) = 0 Or lblcom_prod.Text = 0 Then Return False
        lblmultiseller.Text = ""
        If (Listasimple.PrepararListados(18) = True) Then
            Listasimple.ShowDialog()
            If lblmultiseller.Text <> "" Then
                Return True
            Else
                Return False
            End If
        Else
            ' When no list can be prepared, the dialog is disposed, and the function ends without
            ' Return, which yields False.
            Listasimple.Dispose()
            MsgBox("¡No existen Vendedores disponibles!", vbExclamation, "Error de Datos")
        End If
    End Function

    ''' <summary>
    ''' Opening a saved order is allowed only while the grid is empty; the order list opens as an
    ''' MDI child of Main.
    ''' </summary>
    Private Sub AbrirPedidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirPedidoToolStripMenuItem.Click
        Main.UpdateHeres()
        If db1.Rows.Count >= 1 Then MsgBox("¡Existen productos en el pedido actual!" & vbNewLine & "¡No se puede abrir un pedido hasta cerrar el actual!", vbExclamation, "Abrir pedido Guardada ...") : Exit Sub
        Pedidos.MdiParent = Main
        Pedidos.Show()
    End Sub

End Class

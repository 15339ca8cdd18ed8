' Looks up a service by its code in the servicios table and copies its description, tax, cost and
' up to four sale prices into the sale form's labels and price combo. In a separate step, it
' checks the entered quantity and price and adds the line to the sale. Shared state ties the steps
' together: the reused MyCommand, MyAdapter and MyData objects, the connection CoN, the IPrecio
' fields, and labels such as LBLCODE, lblcostos, lbltipounidad, lblden and lbllock, which a lookup
' fills and EmularQuanty later reads. A lookup therefore has to run before EmularQuanty, and
' LimpiarCtrls resets this state between items.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports ZXing.QrCode
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one service by exact scode into the sale form and returns True only when a row was
    ''' found. It returns False when ConectaLe fails, when nothing matches, or when any step throws,
    ''' and a throw shows no message. Unlike BuscaPorinServicios, it honours SinImp, applies no
    ''' MonedaAlgoritmo conversion and reads sale prices with bare CDbl.
    ''' </summary>
    Friend Function QUITARBuscaPorinServicios(ByVal bfind As String) As Boolean
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        ' A fresh DataTable keeps rows from an earlier search out of this result, because the
        ' command, adapter and table are reused by every lookup.
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode, sdescribe, sdepartamento, sgarantia, sextras, scosto, sventa1, sporc1, sventa2, sporc2, sventa3, sporc3, sventa4, sporc4, smedida, siva, sserialchk, semptychk, ssalidasx, stotalsalidas, sfechav, sdescuenta, scomision, smoneydif,stasac FROM servicios where scode =@scode "
        ' Clearing first matters because AddWithValue appends, so without it a repeated call would
        ' carry two @scode parameters on the shared command.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@scode", bfind)

        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim encontrados As Boolean = False

            If MyData.Rows.Count > 0 Then
                ' Wipes the previous product's labels and IPrecio fields before the new values go
                ' in, so nothing from an earlier item survives.
                LimpiarCtrls()
                LBLCODE.Text = MyData.Rows(0)("scode").ToString
                lblfind.Text = MyData.Rows(0)("sdescribe").ToString
                lbldepartament.Text = MyData.Rows(0)("sdepartamento").ToString
                lbltipounidad.Text = MyData.Rows(0)("smedida").ToString
                lblgarantia.Text = MyData.Rows(0)("sgarantia").ToString
                lblextrax.Text = MyData.Rows(0)("sextras").ToString
                ' A non-contributor, or a contributor with SinImp set, gets tax index 0; otherwise
                ' the row's siva index picks the tax name.
                If IsContribuyente = True Then
                    If SinImp = True Then
                        lblivatipo.Text = DevTaxNameSTR(0)
                    Else
                        lblivatipo.Text = DevTaxNameSTR(Val(MyData.Rows(0)("siva").ToString))
                    End If
                Else
                    lblivatipo.Text = DevTaxNameSTR(0)
                End If

                ' Services carry no stock, so the existence label is pinned to 0.
                lblexiste.Text = 0

                lblotracambia.Text = Val(MyData.Rows(0)("smoneydif").ToString)

                ' CDbl throws on a non-numeric scosto, which lands in the Catch and silently
                ' returns False. The cost is stored in the label first and then read back from it
                ' for the rate conversion below.
                lblcostos.Text = CDbl(MyData.Rows(0)("scosto").ToString)
                ' The rate comes from the currency index in smoneydif. When SiTasaCambioxprod is
                ' on and the row's stasac is a positive number, that per-item rate replaces it:
                ' for example, stasac 36.5 with the flag on uses 36.5, while an empty or zero
                ' stasac keeps the currency's rate.
                Dim ltacambio As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(Val(lblotracambia.Text)))
                Dim tsprods As Double = 0
                If IsNumeric(MyData.Rows(0)("stasac").ToString) = True Then
                    tsprods = CDbl(MyData.Rows(0)("stasac").ToString)
                End If
                If SiTasaCambioxprod = True And tsprods > 0 Then ltacambio = tsprods
                lblcostos.Text = PriceInDifMoneyUPS(lblcostos.Text, ltacambio)

                lblfind8.Text = 0

                lblfind9.Text = 0

                lblmsellerint.Text = Val(MyData.Rows(0)("semptychk").ToString)

                ' Zero or negative prices become 0 so they are left out of the price list; a
                ' non-numeric sventa value throws and ends the lookup through the Catch.
                If CDbl(MyData.Rows(0)("sventa1").ToString) > 0 Then
                    IPrecio1 = CDbl(MyData.Rows(0)("sventa1").ToString)
                Else
                    IPrecio1 = 0
                End If
                If CDbl(MyData.Rows(0)("sventa2").ToString) > 0 Then
                    IPrecio2 = CDbl(MyData.Rows(0)("sventa2").ToString)
                Else
                    IPrecio2 = 0
                End If
                If CDbl(MyData.Rows(0)("sventa3").ToString) > 0 Then
                    IPrecio3 = CDbl(MyData.Rows(0)("sventa3").ToString)
                Else
                    IPrecio3 = 0
                End If
                If CDbl(MyData.Rows(0)("sventa4").ToString) > 0 Then
                    IPrecio4 = CDbl(MyData.Rows(0)("sventa4").ToString)
                Else
                    IPrecio4 = 0
                End If

                ' All four prices go through the same rate as the cost, so cost and prices stay on
                ' one scale for the margin check in EmularQuanty.
                IPrecio1 = PriceInDifMoneyUPS(IPrecio1, ltacambio)
                IPrecio2 = PriceInDifMoneyUPS(IPrecio2, ltacambio)
                IPrecio3 = PriceInDifMoneyUPS(IPrecio3, ltacambio)
                IPrecio4 = PriceInDifMoneyUPS(IPrecio4, ltacambio)

                txtprecio.Items.Clear()
                ' Only positive prices are offered, each formatted to DecTot decimals. Since
                ' lblfind8 and lblfind9 were set to 0 just above, prices 2 and 3 are listed
                ' whenever they are positive.
                If IPrecio1 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio1, DecTot, 1)))
                If IPrecio2 > 0 And Val(lblfind8.Text) = 0 Then txtprecio.Items.Add((My_Formati(IPrecio2, DecTot, 1)))
                If IPrecio3 > 0 And Val(lblfind9.Text) = 0 Then txtprecio.Items.Add((My_Formati(IPrecio3, DecTot, 1)))
                If IPrecio4 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio4, DecTot, 1)))
                ' Price 1 is the default even when it is 0. With PredBs2 on and a positive price
                ' 2, price 2 replaces it unformatted and the caption names price 2.
                txtprecio.Text = My_Formati(IPrecio1, DecTot, 1)

                If PredBs2 = True And IPrecio2 > 0 Then
                    txtprecio.Text = IPrecio2
                    Label31.Text = "Precio 2 " & Mone.ToString
                End If

                ' A numeric discount is shown with 2 decimals; a non-numeric one becomes 0 and
                ' also zeroes lblseriales.
                If IsNumeric(MyData.Rows(0)("sdescuenta").ToString) = True Then
                    lbldcto_prod.Text = My_Formati(CDbl(MyData.Rows(0)("sdescuenta").ToString), 2, 0)
                Else
                    lbldcto_prod.Text = 0
                    lblseriales.Text = 0
                End If

                If IsNumeric(MyData.Rows(0)("scomision").ToString) = True Then
                    lblcom_prod.Text = My_Formati(CDbl(MyData.Rows(0)("scomision").ToString), 2, 0)
                Else
                    lblcom_prod.Text = 0
                End If

                ' Keeps the searched text in txtsearch.Tag and starts Timer1; LimpiarCtrls turns
                ' the timer off again at the next reset.
                pbpicture.Image = Nothing
                txtsearch.Tag = txtsearch.Text
                Timer1.Enabled = True
                ' The customer display gets the uppercased description and the currency with the
                ' chosen price, and MensajitoEmergente may then pop up that price in other
                ' currencies.
                DisplayLCD(lblfind.Text.ToUpper, Mone.ToString & " " & txtprecio.Text)
                encontrados = True
                MensajitoEmergente()

            Else
                ' On no match, clears the product, search box and quantity, warns, refocuses the
                ' search and puts the running sale total back on the customer display.
                LimpiarCtrls()
                txtsearch.Text = ""
                txtcant.Text = ""
                MsgBox("¡Codigo No Registrado!", MsgBoxStyle.Exclamation, "Codigo Incorrecto")
                txtsearch.Focus()
                DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
                encontrados = False
            End If

            ' The connection is closed on every path past ConectaLe, found or not, and in the
            ' Catch as well.
            CN_Close(CoN)
            Return encontrados


        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same query and form filling as QUITARBuscaPorinServicios, but non-numeric cost,
    ''' price and rate fields become 0 instead of throwing. Exceptions clear the form and are
    ''' reported in a message box. It returns True only when a row for scode was found.
    ''' </summary>
    Friend Function BuscaPorinServicios(ByVal bfind As String) As Boolean
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode, sdescribe, sdepartamento, sgarantia, sextras, scosto, sventa1, sporc1, sventa2, sporc2, sventa3, sporc3, sventa4, sporc4, smedida, siva, sserialchk, semptychk, ssalidasx, stotalsalidas, sfechav, sdescuenta, scomision, smoneydif,stasac FROM servicios where scode=@scode "
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@scode", bfind)

        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim encontrados As Boolean = False

            If MyData.Rows.Count > 0 Then
                LimpiarCtrls()
                LBLCODE.Text = MyData.Rows(0)("scode").ToString
                lblfind.Text = MyData.Rows(0)("sdescribe").ToString
                lbldepartament.Text = MyData.Rows(0)("sdepartamento").ToString
                lbltipounidad.Text = MyData.Rows(0)("smedida").ToString
                lblgarantia.Text = MyData.Rows(0)("sgarantia").ToString
                lblextrax.Text = MyData.Rows(0)("sextras").ToString
                ' Only IsContribuyente decides the tax name here; SinImp is not consulted.
                If IsContribuyente = True Then
                    lblivatipo.Text = DevTaxNameSTR(Val(MyData.Rows(0)("siva").ToString))
                Else
                    lblivatipo.Text = DevTaxNameSTR(0)
                End If

                lblfind8.Text = 0

                lblfind9.Text = 0
                lblexiste.Text = 0

                lblotracambia.Text = Val(MyData.Rows(0)("smoneydif").ToString)

                lblmsellerint.Text = Val(MyData.Rows(0)("semptychk").ToString)

                ' Cost defaults to 0 when scosto is not numeric. It is then converted with the
                ' same rate rule as the prices, where a positive stasac overrides the currency
                ' rate when SiTasaCambioxprod is on.
                Dim cprice As Double = 0
                If IsNumeric(MyData.Rows(0)("scosto").ToString) = True Then cprice = CDbl(MyData.Rows(0)("scosto").ToString)
                Dim ltacambio As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(Val(lblotracambia.Text)))
                Dim tsprods As Double = 0
                If IsNumeric(MyData.Rows(0)("stasac").ToString) = True Then
                    tsprods = CDbl(MyData.Rows(0)("stasac").ToString)
                End If
                If SiTasaCambioxprod = True And tsprods > 0 Then ltacambio = tsprods
                lblcostos.Text = PriceInDifMoneyUPS(cprice, ltacambio)

                ' IPrecio5 is zeroed here because LimpiarCtrls resets only the first four price
                ' fields.
                IPrecio1 = 0
                IPrecio2 = 0
                IPrecio3 = 0
                IPrecio4 = 0
                IPrecio5 = 0

                If IsNumeric(MyData.Rows(0)("sventa1").ToString) = True Then
                    IPrecio1 = CDbl(MyData.Rows(0)("sventa1").ToString)
                End If
                If IsNumeric(MyData.Rows(0)("sventa2").ToString) = True Then
                    IPrecio2 = CDbl(MyData.Rows(0)("sventa2").ToString)
                End If
                If IsNumeric(MyData.Rows(0)("sventa3").ToString) = True Then
                    IPrecio3 = CDbl(MyData.Rows(0)("sventa3").ToString)
                End If
                If IsNumeric(MyData.Rows(0)("sventa4").ToString) = True Then
                    IPrecio4 = CDbl(MyData.Rows(0)("sventa4").ToString)
                End If

                IPrecio1 = PriceInDifMoneyUPS(IPrecio1, ltacambio)
                IPrecio2 = PriceInDifMoneyUPS(IPrecio2, ltacambio)
                IPrecio3 = PriceInDifMoneyUPS(IPrecio3, ltacambio)
                IPrecio4 = PriceInDifMoneyUPS(IPrecio4, ltacambio)

                ' With MonedaAlgoritmo set, the prices are also passed through
                ' PriceInDifMoneyDownS at that currency's collection rate. EmularQuanty applies
                ' PriceInDifMoneyUPS with the same rate before its checks.
                If MonedaAlgoritmo > 0 Then
                    Dim xvalcam As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(MonedaAlgoritmo))
                    IPrecio1 = PriceInDifMoneyDownS(IPrecio1, xvalcam)
                    IPrecio2 = PriceInDifMoneyDownS(IPrecio2, xvalcam)
                    IPrecio3 = PriceInDifMoneyDownS(IPrecio3, xvalcam)
                    IPrecio4 = PriceInDifMoneyDownS(IPrecio4, xvalcam)
                End If

                ' Every positive price is listed, with no lblfind8/lblfind9 filter, and Label31
                ' keeps the caption LimpiarCtrls gave it.
                txtprecio.Items.Clear()
                If IPrecio1 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio1, DecTot, 1)))
                If IPrecio2 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio2, DecTot, 1)))
                If IPrecio3 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio3, DecTot, 1)))
                If IPrecio4 > 0 Then txtprecio.Items.Add((My_Formati(IPrecio4, DecTot, 1)))
                txtprecio.Text = My_Formati(IPrecio1, DecTot, 1)
                If PredBs2 = True And IPrecio2 > 0 Then
                    txtprecio.Text = IPrecio2
                End If

                If IsNumeric(MyData.Rows(0)("sdescuenta").ToString) = True Then
                    lbldcto_prod.Text = My_Formati(CDbl(MyData.Rows(0)("sdescuenta").ToString), 2, 0)
                Else
                    lbldcto_prod.Text = 0
                    lblseriales.Text = 0
                End If

                If IsNumeric(MyData.Rows(0)("scomision").ToString) = True Then
                    lblcom_prod.Text = My_Formati(CDbl(MyData.Rows(0)("scomision").ToString), 2, 0)
                Else
                    lblcom_prod.Text = 0
                End If

                pbpicture.Image = Nothing
                txtsearch.Tag = txtsearch.Text
                Timer1.Enabled = True
                DisplayLCD(lblfind.Text.ToUpper, Mone.ToString & " " & txtprecio.Text)
                encontrados = True
                MensajitoEmergente()

            Else
                LimpiarCtrls()
                txtsearch.Text = ""
                txtcant.Text = ""
                MsgBox("¡Codigo No Registrado!", MsgBoxStyle.Exclamation, "Codigo Incorrecto")
                txtsearch.Focus()
                DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
                encontrados = False
            End If

            CN_Close(CoN)
            Return encontrados


        Catch ex As Exception
            ' Any failure clears the form and shows the exception text, so the caller only sees
            ' False.
            CN_Close(CoN)
            LimpiarCtrls()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error de Datos")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Resets every product field and the price and packaging controls to their empty state. Both
    ''' lookups call it before filling the form, and EmularQuanty calls it when a product is locked.
    ''' </summary>
    Public Sub LimpiarCtrls()
        lblfind.Text = ""
        LBLCODE.Text = ""
        lblfind.Text = ""
        lbldepartament.Text = ""
        lbltipounidad.Text = ""
        lblgarantia.Text = ""
        lblextrax.Text = ""
        lblsubdep.Text = ""
        lblref.Text = ""
        lblivatipo.Text = ""
        lblexiste.Text = ""
        lblextrax.Text = ""
        ' Numeric labels go back to 0 rather than empty because later code reads them with Val or
        ' CDbl; CDbl on an empty lblcostos in EmularQuanty would throw.
        lblcostos.Text = 0
        lblfind8.Text = 0
        lblfind9.Text = 0
        lblseriales.Text = 0
        lblden.Text = ""
        txtprecio.Items.Clear()
        txtprecio.Text = ""
        ' Packaging falls back to a single disabled N/A entry with quantity 0. EmularQuanty then
        ' applies no packaging, since only pack sizes above 1 divide the price.
        cmbempaque.Items.Clear()
        cmbempaque.Items.Add("N/A")
        cmbempaque.Text = "N/A"
        cmbempaque.Enabled = False
        lblqtyempaque.Text = 0
        Timer1.Enabled = False
        lblfind.ForeColor = Color.Black
        lblotracambia.Text = 0
        ' IPrecio5 is not touched here.
        IPrecio1 = 0
        IPrecio2 = 0
        IPrecio3 = 0
        IPrecio4 = 0
        Label31.Text = "Precio " & Mone.ToString
        lbllock.Text = 0
        lblfind.BackColor = Color.Transparent
        lbldcto_prod.Text = 0
        lblcom_prod.Text = 0
        lbllote.Text = 0
        lbltallas.Text = 0
        lblcolores.Text = 0
        lblnlote.Text = ""
        lblnlote.Tag = ""
        lblfechalote.Text = ""
        lbllatalla.Text = "0"
        lblelcolor.Text = "0"
        LblVendeSinex.Text = 0
        lblutcode.Text = ""
        pbpicture.Image = Nothing
    End Sub

    ''' <summary>
    ''' Shows a short popup with the current price converted into Monex1 and Monex2. It does nothing
    ''' unless PvpEnOtraMOneda is on, mnushowmsgothers is checked and txtprecio holds a nonzero
    ''' number.
    ''' </summary>
    Public Sub MensajitoEmergente()
        If PvpEnOtraMOneda = False Then Exit Sub
        If mnushowmsgothers.CheckState <> CheckState.Checked Then Exit Sub
        Dim xvalor As Double = 0
        If IsNumeric(txtprecio.Text) = True Then xvalor = CDbl(txtprecio.Text)
        If xvalor = 0 Then Exit Sub
        Dim sms As String

        ' Each line passes the price through PriceInDifMoneyDownS at that currency's collection
        ' rate and formats it to DecTot decimals; the popup is anchored to TxtRif.
        sms = "Precio en " & Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(xvalor, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) & vbNewLine
        sms = sms & "Precio en " & Monex2.ToString & " " & My_Formati(PriceInDifMoneyDownS(xvalor, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) & vbNewLine
        MensajeEmergenteTopText(sms, TxtRif, 3000)
    End Sub

    ''' <summary>
    ''' Validates the loaded item and the entered quantity, reserves stock when needed and calls
    ''' AddItem, returning True only when the line was added. It needs a prior lookup to have filled
    ''' lblfind, LBLCODE and the price, and a numeric quantity.
    ''' </summary>
    Private Function EmularQuanty() As Boolean
        If lblfind.Text = "" Then
            Return False
        End If
        If txtsearch.Text = "" Then
            Return False
        End If
        If LBLCODE.Text = "" Then
            Return False
        End If
        If IsNumeric(txtcant.Text) = False Then
            Return False
        End If

        Dim PrecioE As Double = 0
        If IsNumeric(txtprecio.Text) = True Then PrecioE = CDbl(txtprecio.Text)

        ' A zero, negative or non-numeric price is refused and passed to BloqueoSupervisor as a
        ' "code - description x quantity" text.
        If PrecioE <= 0 Then
            MsgBox("¡El Precio de venta es Incorrecto!", MsgBoxStyle.Exclamation, "Precio Igual o menor que Cero (0)")
            BloqueoSupervisor(LBLCODE.Text & " - " & lblfind.Text & " x " & CDbl(txtcant.Text))
            Return False
        End If


        ' This mirrors the PriceInDifMoneyDownS step in BuscaPorinServicios: with MonedaAlgoritmo
        ' set, the price goes through PriceInDifMoneyUPS at the same collection rate before the
        ' margin check.
        If MonedaAlgoritmo > 0 Then
            Dim xvalcam As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(MonedaAlgoritmo))
            PrecioE = PriceInDifMoneyUPS(PrecioE, xvalcam)
        End If
        ' CantPseudo multiplies the entered quantity, with 0 treated as 1: a quantity of 2 with
        ' CantPseudo 3 becomes 6.
        If CantPseudo = 0 Then CantPseudo = 1
        txtcant.Text = CDbl(txtcant.Text) * CantPseudo

        If IsNumeric(txtcant.Text) = False Then
            MsgBox("¡Cantidad Unidades Incorrecta!", MsgBoxStyle.Exclamation, "Cantidad Incorrecto")
            Return False
        End If
        If CDbl(txtcant.Text) <= 0 Then
            MsgBox("¡Precio de venta Incorrecto!", MsgBoxStyle.Exclamation, "Precio Igual a Cero")
            Return False
        End If
        ' When the pack size is above 1 and the chosen packaging differs from the base unit, the
        ' unit price is the price divided by the pack size, and the stock reserved is the quantity
        ' times the pack size. For example, a pack of 12 at price 24 gives 2 per unit, and 3 packs
        ' reserve 36 units.
        Dim Empaque As Double = 1
        Dim PrecioEU As Double = PrecioE
        If Not IsNumeric(lblqtyempaque.Text) Then lblqtyempaque.Text = "1"
        If CDbl(lblqtyempaque.Text) > 1 Then
            If cmbempaque.Text <> lbltipounidad.Text Then
                Empaque = CDbl(lblqtyempaque.Text)
                PrecioEU = PrecioE / Empaque
            End If
        End If


        ' Unless ventasEnPerdida allows it, a unit price below the converted cost in lblcostos is
        ' refused.
        If ventasEnPerdida = False And PrecioEU < CDbl(lblcostos.Text) Then
            MsgBox("¡No hay margen de ganancia con este Precio!", MsgBoxStyle.Exclamation, "Precio Incorrecto")
            Return False
        End If
        ' Quantity is rounded to a whole number for the unit type named by DevUniMedidaStr(0).
        ' Other types keep as many decimals as DevFormatoUnidadINT returns: 3 gives format
        ' "0.000", so 1.23456 becomes 1.235.
        If lbltipounidad.Text = DevUniMedidaStr(0) Then
            txtcant.Text = Format(CDbl(txtcant.Text), "0")
        Else
            Dim formatdec As String = "0." & StrDup(DevFormatoUnidadINT(lbltipounidad.Text), "0")
            txtcant.Text = Format(CDbl(txtcant.Text), formatdec)
        End If
        ' A lbllock value of 1 refuses the sale and clears both the form and the search box.
        If Val(lbllock.Text) = 1 Then
            MsgBox("¡El producto esta Bloqueado para la Venta!", MsgBoxStyle.Exclamation, "Producto Bloqueado")
            LimpiarCtrls()
            txtsearch.Clear()
            txtsearch.Focus()
            Return False
        End If

        ' With NoCodeRepite on, the line is refused when ComprobarCodigo returns False for this
        ' code and lblden value.
        If NoCodeRepite Then
            If ComprobarCodigo(LBLCODE.Text, Val(lblden.Text)) = False Then
                MsgBox("¡Ya existe este Código (" & LBLCODE.Text & ") en el Pedido!", MsgBoxStyle.Exclamation, "No permite productos repetidos")
                Return False
            End If
        End If

        ' Services go straight to AddItem, skipping the raw-material check and any stock
        ' reservation.
        If lbltipe1.Text = "Servicios" Then
            AddItem(CDbl(txtcant.Text))
            Return True
        End If

        ' An lblden of 2 is refused as raw material.
        If Val(lblden.Text) = 2 Then
            MsgBox("¡Este producto no se puede Vender por ser Materia Prima!", MsgBoxStyle.Exclamation, "Materia Prima")
            txtsearch.Focus()
            Return False
        End If
        ' An lblden of 1 reserves through Set_Combos_Compromete and any other value through
        ' Set_ComprometeProducts. Both receive the base-unit quantity, the location from lblubica,
        ' and a flag that is True when LblVendeSinex holds a nonzero number.
        Dim sxubica As Integer = Val(lblubica.Text)
        Dim resultComprometer As Integer
        If Val(lblden.Text) = 1 Then
            resultComprometer = Pro.Set_Combos_Compromete(LBLCODE.Text, CDbl(txtcant.Text) * Empaque, sxubica, Not (Val(LblVendeSinex.Text) = False))
        Else
            resultComprometer = Pro.Set_ComprometeProducts(LBLCODE.Text, CDbl(txtcant.Text) * Empaque, sxubica, Not (Val(LblVendeSinex.Text) = False))
        End If
        ' Result 1 means the reservation went through, and lot and size/colour stock are then
        ' reduced by the same base-unit quantity. The lot is reduced only when lot tracking is on
        ' and both the lot number and date are filled. Results other than 1 to 4 reach the end
        ' without a Return, so the function yields the default False.
        If resultComprometer = 1 Then
            Dim agregaradd As Boolean = True
            If Val(lbllote.Text) = 1 Then
                If lblnlote.Text <> "" And lblfechalote.Text <> "" Then
                    Pro.SET_Remover_lote(LBLCODE.Text, lblnlote.Text, CDbl(txtcant.Text) * Empaque, sxubica)
                End If
            End If
            'agregamos condicion Tallas-Colores: Porque es posible que se estén facturando productos del lote y de la Tallas-Colores.
            If Val(lbllatalla.Text) > 0 Or Val(lblelcolor.Text) > 0 Then
                Pro.SET_Remove_TallaColor(LBLCODE.Text, Val(lbllatalla.Text), Val(lblelcolor.Text), CDbl(txtcant.Text) * Empaque, sxubica)
            End If
            'End Tallas-Colores
            If agregaradd = True Then AddItem(CDbl(txtcant.Text))
            Return True
        ElseIf resultComprometer = 2 Then ' no hay existencia suficiente para cubrir esta cantidad
            MsgBox("¡No hay existencia suficiente para cubrir esta cantidad!", MsgBoxStyle.Exclamation, "Existencia insuficiente")
            Return False
        ElseIf resultComprometer = 3 Then '  imposible realizar esta operacion
            MsgBox("¡Imposible realizar esta operación!", MsgBoxStyle.Exclamation, "Error de Datos")
            Return False
        ElseIf resultComprometer = 4 Then ' Cuando no hay existencia de alguno de los productos del compuesto
            MsgBox("¡No hay suficiente existencia en alguno de los productos del compuesto!", MsgBoxStyle.Exclamation, "Existencia insuficiente en compuesto")
            Return False
        Else

        End If


    End Function

End Class

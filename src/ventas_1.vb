' Adds sale lines to the open order of this sales form and checks grid rows for duplicates. Each
' add routine first calls VerificaoCreaPedidos so that lblpedido.Text holds a usable order number.
' It then reduces the price to a tax-exclusive base and asks EvaluarItemsInlcudeYet whether a
' matching line already exists. A match is consolidated; otherwise a new line is inserted with a
' fresh signature. Finally the grid is reloaded from the order and the customer displays are
' refreshed. Grid db1 is read by fixed column index: 1 for code, 13 for type, 31 and 32 for
' affiliate client and key.
Option Strict Off
Imports MySql.Data.MySqlClient
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when ecod is empty or when no grid row has that code in column 1 and type
    ''' etipol in column 13. It returns False when such a row exists. For example, "A1" with type 5
    ''' against a row holding "A1" and 5 gives False. The loop scans every row without exiting
    ''' early.
    ''' </summary>
    Public Function ComprobarCodigo(ByVal ecod As String, ByVal etipol As Short) As Boolean
        Dim existe As Boolean

        existe = False
        If ecod = "" Then
            Return True 'Si no hay nada  es porque es nuevo
        End If
        For f As Integer = 0 To db1.Rows.Count - 1
            ' Under Option Strict Off the cell value is compared to the string by late binding.
            ' Val turns a blank column 13 into 0.
            If db1.Item(1, f).Value = ecod And Val(db1.Item(13, f).Value) = etipol Then
                existe = True
            End If
        Next

        If existe = True Then
            Return False
        Else
            Return True
        End If
    End Function

    'Paralizar procesos preventivos al detectar error o incidencia en relacion al articulo
    Private Function BloqueoSupervisor(ByVal elu As String) As Boolean
        ' When lockerrorinventa is False the method returns at once without showing anything.
        If lockerrorinventa = False Then Exit Function
        HrespA = False
        ' HrespA is reset just above, so the warning shows at least once. The loop ends only when
        ' HrespA turns True, which can happen only inside the MsgBox or Seguro calls.
        Do Until HrespA = True
            MsgBox("¡Producto con error! - Esperando acciones sobre el caso " + vbNewLine + elu, MsgBoxStyle.Exclamation, "Bloqueo de seguridad - Contacte al supervisor")
            Seguro(42, elu)
        Loop
    End Function

    ''' <summary>
    ''' Makes sure an order number is ready. A nonzero label is accepted as is. Otherwise an idle
    ''' order from BuscarEnPedidosOciosos is reused and its header updated. If there is none, a new
    ''' number comes from AumentarNumbers and its header is created. Returns False when no order
    ''' could be secured.
    ''' </summary>
    Public Function VerificaoCreaPedidos() As Boolean
        Dim Detener As Boolean = False
        If Val(lblpedido.Text) = 0 Then
            'Verificar si existe un pedido vacio q no genera comprobante a eliminar
            lblpedido.Text = BuscarEnPedidosOciosos()
            If Val(lblpedido.Text) > 0 Then
                ' If the update fails, the label is cleared and Detener stays False. The next call
                ' then starts the search again.
                If ActualizarPedidosTodos(Val(lblpedido.Text), 1, Main.LblFecaja.Text, Lbltotalventa.Text, YoSoy.ToUpper, Val(lblidcl.Text), TxtRif.Text, LblNcliente.Text, TxtDirv.Text,
                                             TxtTelV.Text, LblMensaje.Text, 0, lbldpor.Text, lblprr.Text, "", "", lblmoneda.Text, "", "", "", "", "", 0) = True Then Detener = True Else lblpedido.Text = ""
            Else
                lblpedido.Text = AumentarNumbers("i"c)
                ' A zero number means no number could be allocated, so nothing is created.
                If Val(lblpedido.Text) = 0 Then Return False

                Refresh()

                ' A True result from CheckIndicePedido is taken to mean the number is already in
                ' use, so the next number is taken once. If that one is also taken, only a message
                ' appears and creation is still tried with it.
                If CheckIndicePedido(Val(lblpedido.Text)) Then
                    lblpedido.Text = AumentarNumbers("i"c)
                    If CheckIndicePedido(Val(lblpedido.Text)) Then MsgBox("¡Error grave al crear Pedido (" + lblpedido.Text + ")! ", MsgBoxStyle.Exclamation, "Aparecen como ya Creados los pedidos")
                End If

                If CrearelIndicedePedidos(Val(lblpedido.Text), Trim(Main.LblFecaja.Text), Lbltotalventa.Text, YoSoy, 1, Val(lblidcl.Text), LblNcliente.Text.ToUpper,
                                          TxtRif.Text, TxtDirv.Text, TxtTelV.Text, LblMensaje.Text, 0, lbldpor.Text, lblprr.Text, "", "", "", "", "", "", "", "", 0) = True Then
                    Detener = True
                Else
                    MsgBox("¡Error grave al crear Pedido (" + lblpedido.Text + ")! ", MsgBoxStyle.Exclamation, "Error desconocido")
                    Detener = False
                End If
            End If
        Else
            Detener = True
        End If


        ' Detener True here means an order number is in place, not that processing should stop.
        If Detener = False Then Return False

        Return True
    End Function


    'Esta funcion agrega un servicio sea quede la exitencia que sea y verifica la existencia pero el agregado de cantidad lo hace la venta de producto y no este
    Friend Sub Add_EServicio(ByVal describe As String, ByVal cant1 As Double, ByVal lbscpre As Double, ByVal Loiva As String, ByVal TipoMedida As String,
                             ByVal logarantia As String, ByVal ecomis As Double, ByVal edcto As Double)

        ' Without an order number nothing is added.
        If VerificaoCreaPedidos() = False Then Exit Sub

        Dim PorcentajeIva As Double = DevTaxNowValorDbl(Loiva)

        ' Zeroing these keeps AddItem's tiered-price checks, which need values above 0, from using
        ' prices left over from an earlier product.
        IPrecio2 = 0
        IPrecio3 = 0
        IPrecio4 = 0
        Dim mPreciocbase As Double
        Dim mPreciocUnid As Double
        mPreciocbase = lbscpre
        ' Strips tax from a tax-inclusive price. With a 16 rate the divisor is 1.16, so 116
        ' becomes 100.
        If yesIva = True Then mPreciocbase = My_Formati(mPreciocbase / (1 + PorcentajeIva / 100), DecTot, 0)
        mPreciocUnid = My_Formati(CDbl(mPreciocbase) * cant1, DecTot, 0)

        Dim mNoCalculoIvadesc As Double
        Dim mNoCalculoIvacomis As Double
        mNoCalculoIvadesc = 0
        ' The caller's commission passes through unchanged. The discount that ignores tax is
        ' always 0 for services.
        mNoCalculoIvacomis = CDbl(ecomis)

        Dim ecodsql As String
        Dim ecreote As String
        Dim ecervis As Integer
        Dim edesk As Double

        'Consolidar servicio - rescatar igual q sea uno genera el CODIGO UNICO
        ecervis = 5
        edesk = CDbl(edcto)
        ' A non-empty result is the key of a matching line, handed to ConsolidaItemsInPedido. An
        ' empty result means a new line must be inserted. Type 5 is part of the match, so services
        ' only merge with other type-5 lines.
        ecodsql = EvaluarItemsInlcudeYet(db1, LBLCODE.Text.ToUpper, mPreciocbase, ecervis, "", Trim(lblnlote.Text), Val(lblubica.Text), edesk, Val(lbllatalla.Text), Val(lblelcolor.Text), 0)

        ecreote = ""
        If ecodsql = "" Then
            ' A unique signature is generated only for new lines; consolidated lines keep theirs.
            ecreote = ItemCodeSignatureUnique()
            ' The description is cut to 200 characters and the warranty text to 70. Code
            ' "SERVICIO" and department "SERVICIOS" are fixed.
            If AddItemsInPedido(Val(lblpedido.Text), Trim(Main.LblFecaja.Text), cant1, "SERVICIO", Microsoft.VisualBasic.Left(describe, 200), mPreciocbase, Loiva, TipoMedida, Microsoft.VisualBasic.Left(logarantia, 70), "SERVICIOS", "", "", "", "", mNoCalculoIvadesc,
                                edesk, mNoCalculoIvacomis, lblidcl.Text, 0, ecervis, "", "", Val(lblubica.Text), 0, 0, "", 0, lblutcode.Text, lblmultiseller.Text, 0, 0, "", ecreote, 0) = False Then
                Call ReportarInicidencia()
            End If
        Else
            ' Consolidation adds cant1 to the quantity of the existing line identified by ecodsql.
            If ConsolidaItemsInPedido(Val(lblpedido.Text), cant1, "SERVICIO", ecodsql) = False Then Call ReportarInicidencia()
        End If

        ' Reloading from the order refreshes the grid and the total labels read by the display
        ' calls below.
        Call RecargarItems(Val(lblpedido.Text))
        EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
    End Sub

    ''' <summary>
    ''' Returns False for a duplicate affiliate payment or when no order can be secured. Otherwise
    ''' it returns True, even when the insert or consolidation failed, because those failures are
    ''' only reported through ReportarInicidencia.
    ''' </summary>
    Friend Function Add_AfiliateStaff(ByVal Describe As String, ByVal Cant1 As Double, ByVal NivaName As String, ByVal Lbscpre As Double, ByVal EidCliente As Integer, ByVal EidClave As Integer, ByVal ENexdate As String) As Boolean
        'Verificar si ya existe pago registado pra poder no duplicar el pago para la cita
        If VerificarClienteYPlanenPaquete(EidCliente, EidClave) = True Then
            MsgBox("¡Ya existe un pago de afiliación registrado al mismo cliente y con la misma referencia!", MsgBoxStyle.Exclamation, "No puede duplicar un pago de afiliado")
            Return False
        End If

        If VerificaoCreaPedidos() = False Then Return False
        Dim PorcentajeIva As Double
        Dim Nnameiva As String
        Nnameiva = NivaName
        ' For customers who are not taxpayers, the tax name from DevTaxNameSTR(0) replaces the one
        ' passed in.
        If IsContribuyente = False Then Nnameiva = DevTaxNameSTR(0)
        PorcentajeIva = DevTaxNowValorDbl(Nnameiva)

        ' Affiliate id, key and next date are kept in labels and read back with Val when the line
        ' is inserted.
        LblIdAfiliadoIN.Text = EidCliente
        LblClaveAfiliado.Text = EidClave
        lblDateafiliaNext.Text = ENexdate

        IPrecio2 = 0
        IPrecio3 = 0
        IPrecio4 = 0

        Dim mPreciocbase As Double
        Dim mPreciocUnid As Double
        mPreciocbase = Lbscpre
        If yesIva = True Then mPreciocbase = My_Formati(mPreciocbase / (1 + PorcentajeIva / 100), DecTot, 0)
        mPreciocUnid = My_Formati(CDbl(mPreciocbase) * Cant1, DecTot, 0)

        Dim mNoCalculoIvadesc As Double
        Dim mNoCalculoIvacomis As Double
        Dim edesk As Double
        ' Affiliate payments carry no discount and no commission.
        mNoCalculoIvadesc = 0
        mNoCalculoIvacomis = 0
        edesk = 0

        Dim ecodsql As String
        Dim ecreote As String
        Dim ecervis As Integer

        'Consolidar servicio - rescatar igual q sea uno genera el CODIGO UNICO
        ecervis = 5
        ' Matching uses the product code label even though the inserted line's code is "GIMNASIO".
        ecodsql = EvaluarItemsInlcudeYet(db1, LBLCODE.Text.ToUpper, mPreciocbase, ecervis, "", Trim(lblnlote.Text), Val(lblubica.Text), edesk, Val(lbllatalla.Text), Val(lblelcolor.Text), 0)

        ecreote = ""
        If ecodsql = "" Then
            ecreote = ItemCodeSignatureUnique()
            ' The affiliate id, key and next date fill the trailing parameters, which are 0, 0 and
            ' "" on the other add paths.
            If AddItemsInPedido(Val(lblpedido.Text), Trim(Main.LblFecaja.Text), Cant1, "GIMNASIO", Microsoft.VisualBasic.Left(Describe, 200), mPreciocbase, Nnameiva, DevUniMedidaStr(0), "", "GIMNASIO", "", "", "", "", mNoCalculoIvadesc,
                                edesk, mNoCalculoIvacomis, lblidcl.Text, 0, ecervis, "", "", 0, 0, 0, "", 0, lblutcode.Text, "", Val(LblIdAfiliadoIN.Text), Val(LblClaveAfiliado.Text), lblDateafiliaNext.Text, ecreote, 0) = False Then
                Call ReportarInicidencia()
            End If
        Else
            If ConsolidaItemsInPedido(Val(lblpedido.Text), Cant1, "GIMNASIO", ecodsql) = False Then Call ReportarInicidencia()
        End If

        Call RecargarItems(Val(lblpedido.Text))

        ' Shows the order total with the currency in Mone on the customer LCD.
        DisplayLCD("Total a Pagar ", Mone.ToString + " " + Lbltotalventa.Text)
        EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)

        Return True
    End Function

    ''' <summary>
    ''' Returns False at once for client 0. Otherwise it looks for a row whose column 31 equals
    ''' Bfind and column 32 equals Eclave. For example, client 7 with key 3 matches a row holding 7
    ''' and 3 and returns True.
    ''' </summary>
    Public Function VerificarClienteYPlanenPaquete(ByVal Bfind As Integer, ByVal Eclave As Integer) As Boolean
        If Bfind = 0 Then
            Return False
        Else
            Dim eexiste As Boolean = False

            For ctr As Short = 0 To db1.Rows.Count - 1
                If Val(db1.Item(31, ctr).Value) = Bfind And Val(db1.Item(32, ctr).Value) = Eclave Then
                    eexiste = True
                    Exit For
                End If
            Next

            Return eexiste
        End If
    End Function


    ' Add item a DataGrid 
    Private Sub AddItem(ByVal cuantos As Double)
        ' Adds the product or service currently loaded in the form's labels, in the quantity given
        ' by cuantos.
        Dim Mtiva As Double
        Dim mPrecioCompra As Double
        Dim mPreciocUnid As Double
        Dim mPreciocbase As Double
        Dim TipoIvaVar As Short = 0
        Dim NvoProducAcobrear As String

        'Pagos Directos, Afiliados , Servicios (Lockers 3er party) - - ALMACEN - Venta Oficina

        If VerificaoCreaPedidos() = False Then
            MsgBox("¡Error tratando de obtener el numero de pedido!", MsgBoxStyle.Information, "Imposible obtener numero de pedido")
            Exit Sub
        End If

        ' Productos gives type 0, or 2 when lblden is 1; Servicios gives type 1. Any other lblden
        ' value leaves type 0.
        If lbltipe1.Text = "Productos" Then
            If Val(lblden.Text) = 0 Then TipoIvaVar = 0 Else If Val(lblden.Text) = 1 Then TipoIvaVar = 2
        ElseIf lbltipe1.Text = "Servicios" Then
            TipoIvaVar = 1
        End If

        Mtiva = DevTaxNowValorDbl(lblivatipo.Text)

        'Verificar si existe el valor qtyenpack
        Dim hayvariacionx As Boolean = False
        Dim mUnidezporPackIN As Double = 1
        ' A non-numeric pack quantity is forced to "1" so the CDbl calls below do not throw.
        If Not IsNumeric(lblqtyempaque.Text) Then lblqtyempaque.Text = "1"
        If mUnidezporPackIN = 0 Then mUnidezporPackIN = 1

        ' A pack applies only when it holds more than one unit and the chosen packaging differs
        ' from the base unit. For example, 12 per pack with "CAJA" against "UND" gives 12 units
        ' and the suffix " (CAJA x 12 UND)".
        If CDbl(lblqtyempaque.Text) > 1 Then
            If cmbempaque.Text <> lbltipounidad.Text Then
                mUnidezporPackIN = CDbl(lblqtyempaque.Text)
                hayvariacionx = True
            End If
        End If

        ' Under Option Strict Off the price text is converted implicitly, and non-numeric text
        ' throws here.
        Dim PrecioPoseido As Double = txtprecio.Text
        mPreciocbase = My_Formati(PrecioPoseido, DecTot, 0)
        ' Tier prices apply only without a pack. Tier 3 is checked after tier 2, so it wins when
        ' both thresholds are met. With thresholds 6 and 12, a quantity of 12 uses IPrecio3 and a
        ' quantity of 8 uses IPrecio2.
        If hayvariacionx = False Then
            If IPrecio2 > 0 And CDbl(lblfind8.Text) > 1 And cuantos >= CDbl(lblfind8.Text) Then mPreciocbase = My_Formati(IPrecio2, DecTot, 0)
            If IPrecio3 > 0 And CDbl(lblfind9.Text) > 1 And cuantos >= CDbl(lblfind9.Text) Then mPreciocbase = My_Formati(IPrecio3, DecTot, 0)
        End If

        ' A nonzero MonedaAlgoritmo converts the price with that currency's collection rate before
        ' tax is removed.
        If MonedaAlgoritmo > 0 Then
            Dim Valcpra As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(MonedaAlgoritmo))
            mPreciocbase = PriceInDifMoneyUPS(mPreciocbase, Valcpra)
        End If

        If yesIva = True Then mPreciocbase = My_Formati(CDbl(mPreciocbase) / (1 + Mtiva / 100), DecTot, 0)
        mPreciocUnid = My_Formati(CDbl(mPreciocbase) * cuantos, DecTot, 0)
        mPrecioCompra = My_Formati(lblcostos.Text, DecTot, 0)

        ' Non-numeric commission or discount labels are reset to 0 so the Double assignments below
        ' succeed.
        If Not IsNumeric(lblcom_prod.Text) Then lblcom_prod.Text = 0
        If Not IsNumeric(lbldcto_prod.Text) Then lbldcto_prod.Text = 0

        Dim mNoCalculoIvacomis As Double = lblcom_prod.Text
        Dim edesk As Double = lbldcto_prod.Text

        Dim ecodsql As String
        Dim ecreote As String
        Dim csempaque As String
        Dim cspresentacion As String
        csempaque = ""
        If hayvariacionx = True Then
            mUnidezporPackIN = CDbl(lblqtyempaque.Text)
            csempaque = " (" & cmbempaque.Text & " x " & mUnidezporPackIN & " " & lbltipounidad.Text & ")"
        End If

        cspresentacion = ""
        ' Size and color names are appended when set. A failed lookup just drops that suffix, and
        ' the color name is cut to 10 characters.
        If Val(lbllatalla.Text) > 0 Then
            Try
                cspresentacion = " Talla (" & DevTallaName(Val(lbllatalla.Text)) & ")"
            Catch ex2 As Exception
                cspresentacion = ""
            End Try
        End If
        If Val(lblelcolor.Text) > 0 Then
            Try
                cspresentacion = cspresentacion & " Color (" & Microsoft.VisualBasic.Left(DevColorName(Val(lblelcolor.Text)), 10) & ")"
            Catch ex2 As Exception
                cspresentacion = cspresentacion & ""
            End Try
        End If

        NvoProducAcobrear = Microsoft.VisualBasic.Left(lblfind.Text & csempaque & cspresentacion, 200)

        'Consolidate y prepara para aumento de item
        ntqtyPiezas = 0
        ' ntqtyPiezas is reset just above, so a piece count from an earlier item is not carried
        ' over. Services never ask for pieces.
        If ExigeQtyPiezas = True And TipoIvaVar <> 1 Then Call NpiezasGeti(lblfind.Text)

        ' The match includes TipoIvaVar, lot, location, discount, size and color, so any
        ' difference produces a separate line.
        ecodsql = EvaluarItemsInlcudeYet(db1, LBLCODE.Text.ToUpper, mPreciocbase, TipoIvaVar, "", Trim(lblnlote.Text), Val(lblubica.Text), edesk, Val(lbllatalla.Text), Val(lblelcolor.Text), 0)


        ecreote = ""
        If ecodsql = "" Then
            ecreote = ItemCodeSignatureUnique()
            ' Unlike the service paths, this passes the purchase cost, lot data, packaging name
            ' and units per pack.
            If AddItemsInPedido(Val(lblpedido.Text), Trim(Main.LblFecaja.Text), cuantos, LBLCODE.Text.ToUpper, NvoProducAcobrear, mPreciocbase, lblivatipo.Text, lbltipounidad.Text, Microsoft.VisualBasic.Left(lblgarantia.Text, 70), Microsoft.VisualBasic.Left(lbldepartament.Text, 70), Microsoft.VisualBasic.Left(lblsubdep.Text, 70), lblref.Text, lblextrax.Text, "", mPrecioCompra, edesk, mNoCalculoIvacomis, Val(lblidcl.Text), Val(lblseriales.Text), TipoIvaVar, Trim(lblnlote.Text), Trim(lblfechalote.Text), Val(lblubica.Text), Val(lbllatalla.Text), Val(lblelcolor.Text), cmbempaque.Text, mUnidezporPackIN, lblutcode.Text, lblmultiseller.Text, 0, 0, "", ecreote, ntqtyPiezas) = False Then
                MsgBox("Error al registrar producto en Pedido, Informe a su gerente acerca de este error", MsgBoxStyle.Exclamation, "Error al generar Pedido")
                Call ReportarInicidencia()
            End If
        Else
            If ConsolidaItemsInPedido(Val(lblpedido.Text), cuantos, LBLCODE.Text.ToUpper, ecodsql) = False Then
                MsgBox("Error al registrar producto en Pedido, Informe a su gerente acerca de este error", MsgBoxStyle.Exclamation, "Error al generar Pedido")
                Call ReportarInicidencia()
            End If

        End If

        Call RecargarItems(Val(lblpedido.Text))
        ' Records the inclusion with quantity, code, description and formatted base price in the
        ' trace log.
        TrazasLogs("Inclusión de Item Producto|Pedido: " + lblpedido.Text + "|" + cuantos.ToString + " x " + LBLCODE.Text + " " + NvoProducAcobrear + " x " + My_Formati(mPreciocbase, DecTot, 1))

        DisplayLCD("> " + cuantos.ToString + "x" + mPreciocbase.ToString + " C/U", "Total: " + Lbltotalventa.Text)
        EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
        ' With NoClear set, the entry controls keep their values for the next item.
        If NoClear = True Then Exit Sub  'No limpiar los controles

        LimpiarCtrls()

        txtsearch.Text = ""
        txtcant.Text = ""
        If EscogerCantidadToolStripMenuItem.CheckState = CheckState.Checked Then txtcant.Enabled = True
        ' The item type goes back to the default picked in the menu option.
        If predefinirPrServicio.CheckState = CheckState.Checked Then lbltipe1.Text = "Servicios" Else lbltipe1.Text = "Productos"

        Grid_Autoscrolling(db1)
        txtsearch.Focus()
    End Sub

    ''' <summary>
    ''' Starts the piece-count dialog with 0 and the product name, then shows it modally, so AddItem
    ''' waits until it closes.
    ''' </summary>
    Private Sub NpiezasGeti(ByVal nproducto As String)
        'Solicitar Atributo de Tipo Cantificable Numero de Piezas (Yale - Cerrojos) por Numero de Serie
        QtyPiezas.LocalINicia(0, nproducto)
        QtyPiezas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Logs the failure through Errores_locales and shows a critical message. It does not stop the
    ''' caller, which goes on to reload the grid.
    ''' </summary>
    Private Sub ReportarInicidencia()
        Errores_locales("Ventas", "Error al incluir el " + lbltipe1.Text + " )" + LBLCODE.Text + " " + lblfind.Text + " x " + txtcant.Text + ")", "Al incluir producto al pedido " + lblpedido.Text + " sinexiste:" + VenderSinExiste.ToString)
        MsgBox("¡Ha ocurrido un Error al Incluir el " + lbltipe1.Text + " )" + LBLCODE.Text + " " + lblfind.Text + " x " + txtcant.Text + ")", MsgBoxStyle.Critical, "Error al procesar")
    End Sub


End Class

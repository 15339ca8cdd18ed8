' Handles the product-entry part of the sales form. It looks up a scanned code or reference in
' MySQL, fills the form's labels, price list and package selector, and moves focus from search to
' price to package to quantity until an item is ready to add. BuscaPorProductos tries the
' productos table first and, for codes, falls back to the pseudoprod alias table; the alias's
' price level and quantity are kept in PrecioiPseudo and CantPseudo so the following product load
' can pick the price from them. FindProductosCodInVentas leaves its results in labels and in
' IPrecio1 to IPrecio5, which the key and selection handlers and ProMaked read afterwards. Both
' lookups share the form-level connection, command, adapter and MyData table, and open and close
' the connection on each call. Enter in the price box or the package combo goes through ProMaked,
' which hands off to EmularQuanty either directly or after the lot, size/colour or multi-seller
' steps.
Imports MySql.Data.MySqlClient

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters typing in the price combo: when price editing is allowed, only digits, decimal
    ''' separators, Backspace and Enter get through; otherwise only Enter does, so the user can move
    ''' on but cannot change the price.
    ''' </summary>
    Private Sub Txtprecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtprecio.KeyPress
        If EditandoPrecioN = True Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                ' A typed dot or comma is swapped for whatever Cambiadecimales returns, so either
                ' key produces the separator that function chooses.
                e.KeyChar = Chr(Cambiadecimales(e.KeyChar))
            End If
            Select Case e.KeyChar
                Case "0" To "9", Microsoft.VisualBasic.ChrW(Keys.Back).ToString, Microsoft.VisualBasic.ChrW(Keys.Enter).ToString, ",", "."
                Case Else
                    ' Chr of the string "0" converts to character code 0, so a rejected key is
                    ' replaced by a null character instead of the typed one.
                    e.KeyChar = Chr("0")
            End Select
        Else
            Select Case e.KeyChar
                Case Microsoft.VisualBasic.ChrW(Keys.Enter).ToString
                Case Else
                    e.KeyChar = Chr("0")
            End Select
        End If
        ' Enter, which survives both filters, advances the entry flow exactly as pressing Enter in
        ' the package combo does.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter).ToString Then
            ProMaked()
        End If
    End Sub
    ''' <summary>
    ''' The green highlight is applied only while the combo is enabled, so a disabled single-unit
    ''' combo keeps its normal look.
    ''' </summary>
    Private Sub cmbempaque_GotFocus(sender As Object, e As EventArgs) Handles cmbempaque.GotFocus
        If cmbempaque.Enabled = True Then cmbempaque.BackColor = Color.LightGreen
    End Sub
    Private Sub cmbempaque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbempaque.KeyPress
        Select Case e.KeyChar
            Case Microsoft.VisualBasic.ChrW(Keys.Enter).ToString
            Case Else
                ' The package combo accepts no typed text; choosing happens through the list, and
                ' Enter moves on via ProMaked.
                e.KeyChar = Chr("0")
        End Select
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter).ToString Then
            ProMaked()
        End If
    End Sub
    Private Sub cmbempaque_LostFocus(sender As Object, e As EventArgs) Handles cmbempaque.LostFocus
        If cmbempaque.Enabled = True Then cmbempaque.BackColor = SystemColors.Window
    End Sub
    Private Sub cmbempaque_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbempaque.SelectedIndexChanged
        ' Only a change made by the user while the combo has focus reprices;
        ' FindProductosCodInVentas fills and sets this combo in code, and that must not overwrite
        ' the price it just chose.
        If Not cmbempaque.Focused Then Exit Sub
        If cmbempaque.Text = "N/A" Then Exit Sub
        ' Choosing the base unit restores the price saved in txtprecio.Tag after the product load.
        ' Choosing the package measure shows price 5: for example, with Tag "10.00" and IPrecio5 =
        ' 110, picking the package shows 110 formatted to DecTot decimals.
        If cmbempaque.Text = lbltipounidad.Text Then
            txtprecio.Text = My_Formati(txtprecio.Tag, DecTot, 1)
        Else
            txtprecio.Text = My_Formati(IPrecio5, DecTot, 1)
        End If
    End Sub
    ''' <summary>
    ''' Decides what Enter does next. Products with lot, size or colour tracking go to their own
    ''' dialogs. Otherwise focus moves to the next enabled field, or the line is processed when the
    ''' quantity is already known. perseguirActionx forces the quantity path whatever control has
    ''' focus.
    ''' </summary>
    Function ProMaked(Optional ByVal perseguirActionx As Boolean = False) As Boolean
        Dim ProcessQuanty As Boolean = False
        Dim Tq As Short = 0
        ' Each of the three flags counts only when it is exactly 1; these labels are filled from
        ' ploteis, ptallais and pcoloris by FindProductosCodInVentas.
        If Val(lbllote.Text) = 1 Then Tq += 1
        If Val(lbltallas.Text) = 1 Then Tq += 1
        If Val(lblcolores.Text) = 1 Then Tq += 1
        ' With any tracking flag set, both the lot check and the size/colour check run in turn,
        ' and each adds the line only when it reports success; the focus logic below is then
        ' skipped entirely.
        If (Tq > 0) Then
            If Delote() Then
                EmularQuanty()
            End If
            If DetallasyColores() Then
                EmularQuanty()
            End If
            Exit Function
        End If
        ' Appert records which input has focus: 0 for quantity (also the default), 1 for price, 2
        ' for package, 3 for search. The checks run in order, so if two were somehow true, the
        ' later one wins.
        Dim Appert As Integer = 0
        If txtcant.Focused And txtcant.Enabled Then
            Appert = 0
        End If
        If txtprecio.Focused And txtprecio.Enabled Then
            Appert = 1
        End If
        If cmbempaque.Focused And cmbempaque.Enabled Then
            Appert = 2
        End If
        If txtsearch.Focused And txtsearch.Enabled Then
            Appert = 3
        End If
        If perseguirActionx Then Appert = 0
        ' From the price box, focus moves to the package combo, else to quantity. If both are
        ' disabled and a product is loaded, a quantity of 1 is assumed and the line is processed
        ' at once.
        If Appert = 1 Then
            If cmbempaque.Enabled = True Then
                cmbempaque.Focus()
            Else
                If txtcant.Enabled = True Then
                    txtcant.Focus()
                Else
                    If Not lblfind.Text = "" Then
                        txtcant.Text = 1
                        ProcessQuanty = True
                    End If
                End If
            End If
        ElseIf Appert = 2 Then
            If txtcant.Enabled = True Then
                txtcant.Focus()
            Else
                ' In Visual Basic, comparing a String with Nothing by "=" treats Nothing as an
                ' empty string, so this test is the same as the one that compares against "".
                If Not lblfind.Text = Nothing Then
                    txtcant.Text = 1
                    ProcessQuanty = True
                End If
            End If
        ElseIf Appert = 3 Then
            ' From the search box the chain is price, then package, then quantity, then an
            ' automatic quantity of 1. For example, with price and package disabled but quantity
            ' enabled, focus simply moves to quantity.
            If txtprecio.Enabled = True Then
                txtprecio.Focus()
            Else
                If cmbempaque.Enabled = True Then
                    cmbempaque.Focus()
                Else
                    If txtcant.Enabled = True Then
                        txtcant.Focus()
                    Else
                        If Not lblfind.Text = Nothing Then
                            txtcant.Text = 1
                            ProcessQuanty = True
                        End If
                    End If
                End If
            End If
        Else
            ' The default path requires a typed quantity and a loaded product description before
            ' the line is processed.
            If txtcant.Text = "" Then
                MsgBox("¡Debe especificar la cantidad a vender!", MsgBoxStyle.Information, "")
                Exit Function
            End If
            If lblfind.Text = "" Then Exit Function
            ProcessQuanty = True
        End If

        If ProcessQuanty Then
            ' When the multi-seller setting is 1 and the product carries a positive commission,
            ' the line is added only if DevMultiSellers returns True. In every other case it is
            ' added straight away.
            If Val(lblmsellerint.Text) = 1 And lblcom_prod.Text > 0 Then
                If DevMultiSellers() Then
                    EmularQuanty()
                End If
            Else
                EmularQuanty()
            End If
        End If
        Exit Function
    End Function
    ''' <summary>
    ''' Looks up Bfind as a product code (Sear1 = 0) or reference (Sear1 = 1) and returns True when
    ''' the form now shows a product. The function-name variable is used internally as a "not found"
    ''' flag, and the explicit Return statements give the real result.
    ''' </summary>
    Friend Function BuscaPorProductos(ByVal Bfind As String, Optional ByVal Sear1 As Short = 0) As Boolean
        BuscaPorProductos = False
        ' The alias price level and quantity are reset first so that a plain product code never
        ' inherits values left over from an earlier alias lookup.
        PrecioiPseudo = 0
        CantPseudo = 1

        If Not FindProductosCodInVentas(Bfind, Sear1) Then
            If Sear1 = 0 Then
                ' Only code searches fall back to the alias table. A successful alias lookup sets
                ' LBLCODE to the main product code and sets PrecioiPseudo and CantPseudo before
                ' the main product is loaded.
                If FindPseudoCodInVentas(Bfind) Then
                    Dim ERC2 As String = LBLCODE.Text
                    ' The alias's extra description is saved here because loading the main product
                    ' overwrites lblfind with the product's own description.
                    Dim ERDe2 As String = lblfind.Text
                    If FindProductosCodInVentas(ERC2, Sear1) Then
                        ' The result is the product description followed by the alias text, for
                        ' example "SODA" plus "PACK 6" gives "SODA PACK 6".
                        lblfind.Text &= " " & ERDe2
                    Else
                        BuscaPorProductos = True
                    End If
                Else
                    BuscaPorProductos = True
                End If
            Else
                BuscaPorProductos = True
            End If


        End If

        ' On failure, the entry controls and the alias values are cleared, and the message text
        ' depends on whether a code or a reference was searched.
        If BuscaPorProductos Then
            LimpiarCtrls()
            txtsearch.Text = ""
            txtcant.Text = ""
            CantPseudo = 1
            PrecioiPseudo = 0
            If Sear1 = 0 Then
                MsgBox("¡Codigo No Registrado!", MsgBoxStyle.Exclamation, "Codigo Incorrecto")
                txtsearch.Focus()
            Else
                MsgBox("¡Referencia No Registrada!", MsgBoxStyle.Exclamation, "Referencia Incorrecta")
                txtsearch.Focus()
            End If
            BloqueoSupervisor(Bfind)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Reads the first pseudoprod row whose pcodeasoc equals Bfind, copies its main code, extra
    ''' description, price level and quantity into the form, and returns True only when a row was
    ''' found. An empty Bfind returns False without touching the database.
    ''' </summary>
    Friend Function FindPseudoCodInVentas(ByVal Bfind As String) As Boolean
        If Bfind = "" Then
            FindPseudoCodInVentas = False
            Exit Function
        End If

        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            FindPseudoCodInVentas = False
            Exit Function
        End If

        Dim FindForCod As Boolean = False
        ' MyData is replaced and the shared command's parameters are cleared on every call,
        ' because the same command and adapter objects are reused by the product lookup.
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim QueryText = "select * from pseudoprod where pcodeasoc=@pcodeasoc"
        MyCommand.CommandText = QueryText
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@pcodeasoc", Bfind)
        MyAdapter.SelectCommand = MyCommand

        Try
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                LBLCODE.Text = MyData.Rows(0).Item("pcodemain").ToString
                lblfind.Text = MyData.Rows(0).Item("pdescribeextra").ToString
                ' Val turns a non-numeric priceunit into 0, which later means "no alias price
                ' level". CDbl on pqtyby, however, throws on non-numeric text, and that lands in
                ' the Catch block below.
                PrecioiPseudo = Val(MyData.Rows(0).Item("priceunit").ToString)
                CantPseudo = CDbl(MyData.Rows(0).Item("pqtyby").ToString)
                FindForCod = True
            End If
            ' The connection is closed on both the success and the exception path, so each lookup
            ' opens its own connection.
            CN_Close(CoN)
            Return FindForCod
        Catch ex As Exception
            CN_Close(CoN)
            FindPseudoCodInVentas = False
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Loads one product by code or by reference into the form's labels, price list and package
    ''' selector, and returns True when a row was found. When no row matches, the controls are left
    ''' unchanged and False is returned.
    ''' </summary>
    Friend Function FindProductosCodInVentas(ByVal Bfind As String, Optional ByVal Sear1 As Short = 0) As Boolean
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            FindProductosCodInVentas = False
            Exit Function
        End If

        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim fgh = "pcode"
        ' Only the two fixed column names can be placed into the SQL text; the searched value
        ' itself always travels as the @bfind parameter.
        If Sear1 = 1 Then
            fgh = "preferencia"
        Else
            fgh = "pcode"
        End If
        Dim QueryText = "select pcode,preferencia, pdescribe, pdepartamento,psublinea, pgarantia, pextras, pcosto, pventa1, pventa2, pventa3, pventa4, pventa5, pempaque, pmaxp2, pmaxp3, pmedida, pmedempaque, piva, pexiste, pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10, pextras, pserialchk, pden,pdescuenta, pcomision, ploteis, ptallais, pcoloris, pintercode, pmoneydif,ptasac,plock,pwneg FROM productos where " & fgh & "=@bfind;"
        MyCommand.CommandText = QueryText
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", Bfind)
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            ' False is set first so that an empty result returns False; it becomes True only after
            ' every field has been loaded.
            FindProductosCodInVentas = False
            If MyData.Rows.Count > 0 Then
                ' The controls are cleared only once a row exists, so a failed search does not
                ' wipe out the product currently shown.
                LimpiarCtrls()
                LBLCODE.Text = MyData.Rows(0).Item("pcode").ToString

                lblfind.Text = MyData.Rows(0).Item("pdescribe").ToString
                lbldepartament.Text = MyData.Rows(0).Item("pdepartamento").ToString
                lbltipounidad.Text = MyData.Rows(0).Item("pmedida").ToString
                lblgarantia.Text = MyData.Rows(0).Item("pgarantia").ToString
                lblextrax.Text = MyData.Rows(0).Item("pextras").ToString
                lblsubdep.Text = MyData.Rows(0).Item("psublinea").ToString
                lblref.Text = MyData.Rows(0).Item("preferencia").ToString

                ' The product's tax rate is shown only for a taxpayer who is not selling tax-free;
                ' in every other case rate index 0 is used.
                If IsContribuyente Then
                    If SinImp Then
                        lblivatipo.Text = DevTaxNameSTR(0)
                    Else
                        lblivatipo.Text = DevTaxNameSTR(Val(MyData.Rows(0).Item("piva").ToString))
                    End If
                Else
                    lblivatipo.Text = DevTaxNameSTR(0)
                End If


                ' The stock shown comes from the deposit column matching lblubica, 1 to 10; any
                ' other value, including an empty label (Val gives 0), shows the pexiste total.
                ' For example, lblubica "3" reads pdeposito3.
                If Val(lblubica.Text) = 1 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito1").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 2 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito2").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 3 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito3").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 4 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito4").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 5 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito5").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 6 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito6").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 7 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito7").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 8 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito8").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 9 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito9").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                ElseIf Val(lblubica.Text) = 10 Then
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdeposito10").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                Else
                    lblexiste.Text = My_Formati(CDbl(MyData.Rows(0).Item("pexiste").ToString), DevFormatoUnidadINT(lbltipounidad.Text), 0)
                End If

                Dim PreCostoInDifmoney As Double = 0
                lblotracambia.Text = Val(MyData.Rows(0).Item("pmoneydif").ToString)
                ' The exchange rate comes from the product's currency index. A positive fixed rate
                ' stored on the product (ptasac) replaces it only when SiTasaCambioxprod is on.
                Dim ValMoneyDBxl As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(Val(lblotracambia.Text)))
                Dim TasaFijasac As Double = 0
                If IsNumeric(MyData.Rows(0).Item("ptasac").ToString) Then TasaFijasac = CDbl(MyData.Rows(0).Item("ptasac").ToString)
                If SiTasaCambioxprod And TasaFijasac > 0 Then
                    ValMoneyDBxl = TasaFijasac
                End If

                If IsNumeric(MyData.Rows(0).Item("pcosto").ToString) Then PreCostoInDifmoney = CDbl(MyData.Rows(0).Item("pcosto").ToString)
                ' Cost and all five prices pass through PriceInDifMoneyUPS with the same rate, so
                ' they are all expressed consistently.
                PreCostoInDifmoney = PriceInDifMoneyUPS(PreCostoInDifmoney, ValMoneyDBxl)
                lblcostos.Text = PreCostoInDifmoney

                lblfind8.Text = Val(MyData.Rows(0).Item("pmaxp2").ToString)
                lblfind9.Text = Val(MyData.Rows(0).Item("pmaxp3").ToString)
                lblseriales.Text = MyData.Rows(0).Item("pserialchk").ToString
                lblden.Text = Val(MyData.Rows(0).Item("pden").ToString)

                ' CDbl throws on an empty or non-numeric price column, which sends the whole load
                ' to the Catch block below. Zero or negative prices are stored as 0.
                If CDbl(MyData.Rows(0).Item("pventa1").ToString) > 0 Then
                    IPrecio1 = MyData.Rows(0).Item("pventa1").ToString
                Else
                    IPrecio1 = 0
                End If
                If CDbl(MyData.Rows(0).Item("pventa2").ToString) > 0 Then
                    IPrecio2 = MyData.Rows(0).Item("pventa2").ToString
                Else
                    IPrecio2 = 0
                End If
                If CDbl(MyData.Rows(0).Item("pventa3").ToString) > 0 Then
                    IPrecio3 = MyData.Rows(0).Item("pventa3").ToString
                Else
                    IPrecio3 = 0
                End If
                If CDbl(MyData.Rows(0).Item("pventa4").ToString) > 0 Then
                    IPrecio4 = MyData.Rows(0).Item("pventa4").ToString
                Else
                    IPrecio4 = 0
                End If
                If CDbl(MyData.Rows(0).Item("pventa5").ToString) > 0 Then
                    IPrecio5 = MyData.Rows(0).Item("pventa5").ToString
                Else
                    IPrecio5 = 0
                End If

                IPrecio1 = PriceInDifMoneyUPS(IPrecio1, ValMoneyDBxl)
                IPrecio2 = PriceInDifMoneyUPS(IPrecio2, ValMoneyDBxl)
                IPrecio3 = PriceInDifMoneyUPS(IPrecio3, ValMoneyDBxl)
                IPrecio4 = PriceInDifMoneyUPS(IPrecio4, ValMoneyDBxl)
                IPrecio5 = PriceInDifMoneyUPS(IPrecio5, ValMoneyDBxl)


                ' The dropdown offers prices 1 and 4 whenever they are positive. Price 2 and price
                ' 3 are offered only when their pmaxp2 and pmaxp3 flags are 0. Price 5 is never
                ' listed; it is reached only through the package combo.
                txtprecio.Items.Clear()
                If IPrecio1 > 0 Then
                    txtprecio.Items.Add(My_Formati(IPrecio1, DecTot, 1))
                End If
                If IPrecio2 > 0 And Val(lblfind8.Text) = 0 Then
                    txtprecio.Items.Add(My_Formati(IPrecio2, DecTot, 1))
                End If
                If IPrecio3 > 0 And Val(lblfind9.Text) = 0 Then
                    txtprecio.Items.Add(My_Formati(IPrecio3, DecTot, 1))
                End If
                If IPrecio4 > 0 Then
                    txtprecio.Items.Add(My_Formati(IPrecio4, DecTot, 1))
                End If

                ' Price 1 is the default. PredBs2 switches the default to price 2 when that price
                ' is positive.
                txtprecio.Text = My_Formati(IPrecio1, DecTot, 1)
                If PredBs2 And IPrecio2 > 0 Then
                    txtprecio.Text = My_Formati(IPrecio2, DecTot, 1)
                    Me.label31.Text = "Precio 2 " & Mone.ToString
                End If

                ' An alias price level overrides the default: 2, 3 or 4 select that price, and any
                ' other positive level selects price 1. For example, priceunit 3 shows IPrecio3
                ' and the label "Precio 3" followed by the currency name.
                If CantPseudo > 0 And PrecioiPseudo > 0 Then
                    If PrecioiPseudo = 2 Then
                        txtprecio.Text = My_Formati(IPrecio2, DecTot, 1)
                        Me.label31.Text = "Precio 2 " & Mone.ToString
                    ElseIf PrecioiPseudo = 3 Then
                        txtprecio.Text = My_Formati(IPrecio3, DecTot, 1)
                        Me.label31.Text = "Precio 3 " & Mone.ToString
                    ElseIf PrecioiPseudo = 4 Then
                        txtprecio.Text = My_Formati(IPrecio4, DecTot, 1)
                        Me.label31.Text = "Precio 4 " & Mone.ToString
                    Else
                        txtprecio.Text = My_Formati(IPrecio1, DecTot, 1)
                        Me.label31.Text = "Precio " & Mone.ToString
                    End If
                End If
                ' The chosen price text is saved in Tag so the package combo can return to it when
                ' the base unit is picked again.
                txtprecio.Tag = txtprecio.Text

                lblqtyempaque.Text = CDbl(MyData.Rows(0).Item("pempaque").ToString)
                lblutcode.Text = MyData.Rows(0).Item("pintercode").ToString
                cmbempaque.Items.Clear()
                ' The package choice is offered only for pack sizes above 1 while quantity entry
                ' is enabled. Otherwise the combo holds just the base unit, is disabled, and the
                ' pack size is zeroed.
                If CDbl(lblqtyempaque.Text) > 1 And txtcant.Enabled Then
                    cmbempaque.Items.Add(lbltipounidad.Text)
                    cmbempaque.Items.Add(MyData.Rows(0).Item("pmedempaque").ToString)
                    cmbempaque.Text = lbltipounidad.Text
                    cmbempaque.Enabled = True
                Else
                    cmbempaque.Items.Add(lbltipounidad.Text)
                    cmbempaque.Text = lbltipounidad.Text
                    cmbempaque.Enabled = False
                    lblqtyempaque.Text = 0
                End If

                ' Discount and commission are shown with 2 decimals, and non-numeric values become
                ' 0. ProMaked later compares the commission against 0.
                If IsNumeric(MyData.Rows(0).Item("pdescuenta").ToString) Then
                    lbldcto_prod.Text = My_Formati(CDbl(MyData.Rows(0).Item("pdescuenta").ToString), 2, 0)
                Else
                    lbldcto_prod.Text = 0
                End If
                If IsNumeric(MyData.Rows(0).Item("pcomision").ToString) Then
                    lblcom_prod.Text = My_Formati(CDbl(MyData.Rows(0).Item("pcomision").ToString), 2, 0)
                Else
                    lblcom_prod.Text = 0
                End If

                ' These 0/1 flags decide whether ProMaked goes to the lot and size/colour steps.
                ' The lot, size and colour selections are reset for the new product.
                lbllote.Text = Val(MyData.Rows(0).Item("ploteis").ToString)
                lbltallas.Text = Val(MyData.Rows(0).Item("ptallais").ToString)
                lblcolores.Text = Val(MyData.Rows(0).Item("pcoloris").ToString)

                lblnlote.Text = ""
                lblfechalote.Text = ""
                lbllatalla.Text = "0"
                lblelcolor.Text = "0"
                Me.LblVendeSinex.Text = Val(MyData.Rows(0).Item("pwneg").ToString)
                Me.lbllock.Text = Val(MyData.Rows(0).Item("plock").ToString)

                ' A lock value of exactly 1 marks the description in red and shows the restriction
                ' text.
                If Val(Me.lbllock.Text) = 1 Then
                    Me.lblfind.BackColor = Color.Red
                    Me.lblrestringir.Text = "Producto Bloqueado para Venta"
                End If

                'pasar imagen
                Try
                    ' The picture file is named after the product code with a .jpg extension
                    ' inside the company's Data folder; any failure simply shows no image.
                    pbpicture.Image = ReturnImage(LBLCODE.Text, RutaMain.ToString + EmpFolder + "Data\", ".jpg")
                Catch ex As Exception
                    pbpicture.Image = Nothing
                End Try

                ' The search text that produced this product is kept in Tag, and the customer
                ' display receives the uppercase description and the price with its currency name.
                txtsearch.Tag = txtsearch.Text
                Timer1.Enabled = True
                DisplayLCD(lblfind.Text.ToUpper, Mone.ToString & " " & txtprecio.Text)
                FindProductosCodInVentas = True
                MensajitoEmergente()
            End If
            CN_Close(CoN)
            Exit Function
        Catch ex As Exception
            ' Any error while reading or converting the row shows the database error text, closes
            ' the connection and returns False. This includes an error raised after the True
            ' result was set.
            MsgBox("Existe un error en la Nomenclatura de este producto" & vbNewLine & Err.Description, MsgBoxStyle.Exclamation, "Error al encontrar este producto")
            CN_Close(CoN)
            FindProductosCodInVentas = False
            Exit Function
        End Try
    End Function

End Class

' Keeps the connection settings and table and column mappings for a remote online-store MySQL
' database, and pushes local data to that database. On load the form fills the currency labels and
' combo boxes, reads the stored configuration and statistics, and tests the connection to set the
' online indicator. Editing follows a modify, save, cancel cycle that toggles the fields between
' read-only and editable. Saving stores anything only after a successful connection test.
' ActualizarX runs one chosen update routine, logs how many writes succeeded and refreshes the
' statistics; the update routines build their SQL from the mappings typed into the form.
Imports MySql.Data.MySqlClient


Partial Public Class TiendaVirtualForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The currency combo is filled before the configuration is read, and every status picture
    ''' starts as the error icon. The connection test runs only when a web address is present, so an
    ''' unconfigured store shows "Por configurar" instead of a connection failure.
    ''' </summary>
    Private Sub TiendaVirtualForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblp1.Text = Mone.ToString
        lblp2.Text = Monex1.ToString
        lblp3.Text = Monex2.ToString
        ' These two labels show the collection exchange rate of each alternate currency, next to
        ' the currency names shown above them.
        lblp4.Text = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)
        lblp5.Text = DevMonedaValorcambioDeCobroDBL(Monex2.ToString)
        Label39.Text = IDpais.ToString & " Cliente"

        cmbtipodeprecio.Items.Clear()
        cmbtipodeprecio.Items.Add("Precio 1")
        cmbtipodeprecio.Items.Add("Precio 2")
        cmbtipodeprecio.Items.Add("Precio 3")
        cmbtipodeprecio.Items.Add("Precio 4")
        cmbtipodeprecio.Text = "Precio 1"
        cmbmonedainweb.Items.Clear()
        cmbmonedainweb.Items.Add(Mone.ToString)
        cmbmonedainweb.Items.Add(Monex1.ToString)
        cmbmonedainweb.Items.Add(Monex2.ToString)

        OpenConfgAqui()
        Openestadisctis()
        OpenConfgB()
        pbmain.Image = My.Resources._error
        pict1.Image = My.Resources._error
        pict2.Image = My.Resources._error
        pict3.Image = My.Resources._error
        pict4.Image = My.Resources._error

        PictCustomers.Image = My.Resources._error

        tlexample.Enabled = False
        ' The indicator is set to offline first and switches to online only when the test below
        ' succeeds.
        DevuelveStatusOnline(0)
        If txtweb1.Text = "" Then
            lblstatusweb.Text = "Por configurar"
            Label87.Text = "Sin definir los datos de la tienda"
        Else
            If TestDataBaseVirtualStore() Then DevuelveStatusOnline(1)
        End If
    End Sub

    ''' <summary>
    ''' Selects one update routine by number, where 1 is the currency settings, 2 is all products,
    ''' and 4 to 7 are the other routines. Any other value, including 3, runs nothing, so the logged
    ''' count is 0. The denominator is fixed at 5 whatever ran. ActualizaA adds at most 1, while
    ''' ActualizaProductos adds one per product row written, so 120 products written logs
    ''' "Actualización 120/5".
    ''' </summary>
    Public Sub ActualizarX(ncual As Integer)
        Dim EstadoECHO As String = "0/5"
        Dim Necho As Integer = 0
        If ncual = 1 Then
            Necho = Necho + ActualizaA()

        ElseIf ncual = 2 Then
            ' An empty code means no filter, so every eligible product is sent.
            Necho = Necho + ActualizaProductos("")

        ElseIf ncual = 4 Then
            Necho = Necho + ActualizaD()


        ElseIf ncual = 5 Then
            Necho = Necho + ActualizaProductosExisteyPrice()


        ElseIf ncual = 6 Then
            Necho = Necho + ActualizaProductosFromListados()

        ElseIf ncual = 7 Then
            Necho = Necho + ActualizaClientesFromListados()

        End If
        EstadoECHO = Necho.ToString & "/" & "5"

        ' Mid from position 4 drops the day part of a dd/mm/yyyy date label and the slashes are
        ' removed, giving mmyyyy. Each month therefore gets its own log file. Each line holds
        ' tab-separated fields: date, time, count, user and YoSoy, with a trailing tab.
        GuardarCualquierDato_Append(RutaMain.ToString & EmpFolder & "Cuentas\" & "UpdaVirstorLog" & Replace(Mid(Main.LblFecaja.Text, 4), "/", "") & ".log", Main.LblFecaja.Text & vbTab & TimeOfDay & vbTab & "Actualización " & EstadoECHO & vbTab & UsuarioEnMemoriaTemporal & vbTab & YoSoy & vbTab)

        ' Statistics are reloaded after the update so the form reflects the new remote state.
        Openestadisctis()
    End Sub

    Private Sub Tlexit_Click(sender As Object, e As EventArgs) Handles tlexit.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Entering edit mode disables both modify and the connection test while the fields are
    ''' editable. Saving successfully is what turns them back on.
    ''' </summary>
    Private Sub Tlmodif_Click(sender As Object, e As EventArgs) Handles tlmodif.Click
        tlmodif.Enabled = False
        tlsave.Enabled = True
        tlcancel.Enabled = True
        DesbloquearaQUI(False)
        tlconect.Enabled = False
    End Sub
    ''' <summary>
    ''' When truep is True, every mapping and connection field becomes read-only and both combos are
    ''' disabled. When it is False, the fields are unlocked and the combos enabled.
    ''' </summary>
    Sub DesbloquearaQUI(truep As Boolean)
        txtweb1.ReadOnly = truep
        txtpass1.ReadOnly = truep
        txtuser1.ReadOnly = truep
        txtdatabase1.ReadOnly = truep
        txtport1.ReadOnly = truep
        txtp0.ReadOnly = truep
        txtp1.ReadOnly = truep
        txtp2.ReadOnly = truep
        txtp3.ReadOnly = truep
        txtp4.ReadOnly = truep
        txtp5.ReadOnly = truep
        txti0.ReadOnly = truep
        txtcode.ReadOnly = truep
        txtdescribe.ReadOnly = truep
        txtdepartamento.ReadOnly = truep
        txtsubdepart.ReadOnly = truep
        txtclasifica.ReadOnly = truep
        txtmarca.ReadOnly = truep
        txtextras.ReadOnly = truep
        Txtprecio1.ReadOnly = truep
        Txtprecio2.ReadOnly = truep
        Txtprecio3.ReadOnly = truep
        Txtprecio4.ReadOnly = truep
        txtexistencia.ReadOnly = truep
        txttax.ReadOnly = truep
        txtobserva.ReadOnly = truep
        txtum.ReadOnly = truep
        txtref.ReadOnly = truep
        txtgarantia.ReadOnly = truep

        TxtTablaPedidos.ReadOnly = truep
        Txtidepedido.ReadOnly = truep
        TxtidentificaclientePedido.ReadOnly = truep
        TxtclientePedido.ReadOnly = truep
        TxtDirePedido.ReadOnly = truep
        TxtPhonePedido.ReadOnly = truep
        TxtEmailPedido.ReadOnly = truep
        TxtVendedorPedido.ReadOnly = truep
        txte0.ReadOnly = truep
        txtecode.ReadOnly = truep
        txtecantidad.ReadOnly = truep
        txteprecio.ReadOnly = truep

        txtepedido.ReadOnly = truep
        txtd0.ReadOnly = truep
        txtd1.ReadOnly = truep
        txtd2.ReadOnly = truep
        TxtCustomer.ReadOnly = truep
        TxtIdCustomer.ReadOnly = truep
        TxtRifCustomer.ReadOnly = truep
        TxtNombreCustomer.ReadOnly = truep
        TxtDireccCustomer.ReadOnly = truep
        TxtPhoneCustomer.ReadOnly = truep
        TxtEmalCustomer.ReadOnly = truep

        ' The flag is inverted here because Enabled has the opposite meaning of ReadOnly.
        If truep = True Then
            truep = False
        Else
            truep = True
        End If

        cmbtipodeprecio.Enabled = truep
        cmbmonedainweb.Enabled = truep
    End Sub
    ''' <summary>
    ''' If the web address or password is empty, the handler returns silently and the form stays in
    ''' edit mode. When the connection test fails, nothing is stored and the fields remain editable.
    ''' </summary>
    Private Sub Tlsave_Click(sender As Object, e As EventArgs) Handles tlsave.Click
        If txtweb1.Text = "" Then Exit Sub
        If txtpass1.Text = "" Then Exit Sub

        DevuelveStatusOnline(0)
        If TestDataBaseVirtualStore() = False Then
            MsgBox("¡No se pudo conectar con la tienda virtual!", MsgBoxStyle.Exclamation, "Imposible conectar")
        Else
            If GuardaConfigAqui() Then
                MsgBox("Configuración almacenada satisfactoriamente", MsgBoxStyle.Information, "Configuración OK")
            End If
            ' GuardaConfigB runs whatever GuardaConfigAqui returned; only the confirmation message
            ' depends on that result.
            GuardaConfigB()
            DesbloquearaQUI(True)
            tlsave.Enabled = False
            tlcancel.Enabled = False
            tlmodif.Enabled = True
            tlconect.Enabled = True
            DevuelveStatusOnline(1)
        End If
    End Sub
    ''' <summary>
    ''' A value of 0 shows the offline state and disables tlexample. Any other value shows online
    ''' and enables it.
    ''' </summary>
    Sub DevuelveStatusOnline(Nyesono As Int16)
        If Nyesono = 0 Then
            pbmain.Image = My.Resources._error
            tlexample.Enabled = False
            lblstatusweb.Text = "¡No se pudo conectar con la tienda virtual!"
            Label87.Text = "Sin acceso a la tienda virtual"
        Else
            pbmain.Image = My.Resources.accept
            tlexample.Enabled = True
            lblstatusweb.Text = "En Linea"
            Label87.Text = "Pulse en cada Link para actualizar"
        End If
    End Sub
    ''' <summary>
    ''' Tests the values currently typed into the form, even unsaved ones. When the connection opens
    ''' it is closed again right away, since only the success flag is used.
    ''' </summary>
    Friend Function TestDataBaseVirtualStore() As Boolean
        If ConectaLeVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text) Then
            CN_Close(CoNsus)
            TestDataBaseVirtualStore = True
        Else
            TestDataBaseVirtualStore = False
        End If
    End Function
    Private Sub Tlconect_Click(sender As Object, e As EventArgs) Handles tlconect.Click
        If TestDataBaseVirtualStore() = True Then
            MsgBox("¡Conexión exitosa con tienda Virtual!", MsgBoxStyle.Information, "Conexión satisfactoria")
            DevuelveStatusOnline(1)
        Else
            MsgBox("¡Conexión fallida con tienda Virtual!", MsgBoxStyle.Exclamation, "Imposible conectar")
            DevuelveStatusOnline(0)
        End If
    End Sub

    ''' <summary>
    ''' Builds one UPDATE with no WHERE clause, so it applies to every row of the table named in
    ''' txtp0. Columns txtp1 to txtp3 receive the currency IDs of the base currency and the two
    ''' alternates. Columns txtp4 and txtp5 receive Vmonexa1 and Vmonexa2, formatted by
    ''' PrepararMontosDBLparaDB. The function returns 1 on success and 0 otherwise.
    ''' </summary>
    Function ActualizaA() As Integer
        Dim Ncant As Integer = 0
        pict1.Image = My.Resources._error
        Dim cMd0 As String = ("Update " & txtp0.Text.Trim & " SET " & txtp1.Text.Trim & "=" & DevMonedaID(Mone.ToString) & "," & txtp2.Text.Trim & "=" & DevMonedaID(Monex1.ToString) & "," & txtp3.Text.Trim & "=" & DevMonedaID(Monex2.ToString) & "," & txtp4.Text.Trim & "=" & PrepararMontosDBLparaDB(Vmonexa1) & "," & txtp5.Text.Trim & "=" & PrepararMontosDBLparaDB(Vmonexa2) & ";")
        ' The bar only jumps from 0 to 100 around the single statement.
        pb1.Maximum = 100 'PONER PROGRESBAR A 100
        pb1.Value = 0     'PONER PROGRESBAR A 0
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, cMd0) Then
            Ncant = Ncant + 1
        End If
        pb1.Value = 100     'PONER PROGRESBAR A 100

        If Ncant > 0 Then pict1.Image = My.Resources.accept
        Return Ncant
    End Function

    ''' <summary>
    ''' Copies local products to the remote products table. An empty Bfind sends every product;
    ''' otherwise only the product with that pcode is sent. Products with pden equal to 3 or with
    ''' plock set are skipped. The result is the number of successful remote writes. It is 0 when
    ''' the local connection fails or any exception occurs, even if some rows were already written.
    ''' </summary>
    Function ActualizaProductos(Bfind As String) As Integer
        Dim Ncant As Integer = 0

        pict2.Image = My.Resources._error
        lblstatusprod.Text = "Preparando"     'max 5 palabras

        Dim mTeXt As String = ""
        Dim PriceTaxa As Double = 0
        Dim mPrecioWeb As Double = 0
        Dim mPrecioX As Double = 0

        Dim M1x As Double = 0
        Dim M2x As Double = 0
        Dim M3x As Double = 0
        Dim M4x As Double = 0


        ' If the local database cannot be reached, the function returns before any remote work.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            ActualizaProductos = 0
            Exit Function
        End If


        ' The shared MyData table is replaced on each call. The shared command and adapter are
        ' pointed at the local connection CoN.
        MyData = New DataTable()
        MyCommand.Connection = CoN
        Dim Tsql As String = ("select pcode,preferencia,pdescribe,pdepartamento,psublinea,psublineaa,pmarca,pextras,pventa1,pventa2,pventa3,pventa4,piva,pmedida,pgarantia,pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pden,pmoneydif,ptasac,pobservacion from productos")
        Dim mCO2 As String = ""
        If Bfind <> "" Then mCO2 = " and pcode='" & MySqlHelper.EscapeString(Bfind) & "'"
        MyCommand.CommandText = (Tsql & " where pden<>3" & mCO2 & " and plock=0 order by pdescribe asc;")
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim nFIle As Integer = 0
            ' With zero rows, Maximum becomes 0 and the loop body never runs.
            pb1.Maximum = MyData.Rows.Count   'PONER PROGRESBAR AL TOTAL DE FILAS
            For FilAs = 0 To MyData.Rows.Count - 1     'Recorre las filas
                'extract price 1
                mTeXt = ""
                M1x = Reemplazardecimales(MyData.Rows(FilAs).Item("pventa1").ToString)
                M2x = Reemplazardecimales(MyData.Rows(FilAs).Item("pventa2").ToString)
                M3x = Reemplazardecimales(MyData.Rows(FilAs).Item("pventa3").ToString)
                M4x = Reemplazardecimales(MyData.Rows(FilAs).Item("pventa4").ToString)


                ' By default the four remote price columns get prices 1 to 4 in order. The combo
                ' choice replaces only the first, web price; the other three always come from
                ' prices 2, 3 and 4.
                mPrecioWeb = M1x
                mPrecioX = M2x
                PriceTaxa = M3x
                Dim PriceTaxa2 As Double = M4x

                If cmbtipodeprecio.Text = "Precio 2" Then
                    mPrecioWeb = M2x
                ElseIf cmbtipodeprecio.Text = "Precio 3" Then
                    mPrecioWeb = M3x
                ElseIf cmbtipodeprecio.Text = "Precio 4" Then
                    mPrecioWeb = M4x
                End If

                ' Remote stock is the sum of pexiste and the ten deposit columns. CDbl throws on
                ' non-numeric text, which jumps to the Catch and ends the whole run with 0.
                Dim EXI1 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pexiste").ToString))
                Dim EXI2 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito1").ToString))
                Dim EXI3 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito2").ToString))
                Dim EXI4 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito3").ToString))
                Dim EXI5 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito4").ToString))
                Dim EXI6 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito5").ToString))
                Dim EXI7 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito6").ToString))
                Dim EXI8 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito7").ToString))
                Dim EXI9 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito8").ToString))
                Dim EXI10 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito9").ToString))
                Dim EXI11 As Double = Reemplazardecimales(CDbl(MyData.Rows(FilAs).Item("pdeposito10").ToString))
                Dim ExisteTotal As Double = EXI1 + EXI2 + EXI3 + EXI4 + EXI5 + EXI6 + EXI7 + EXI8 + EXI9 + EXI10 + EXI11

                Dim vcods As String = MyData.Rows(FilAs).Item("pcode").ToString
                Dim mBase As String = ""

                ' pmoneydif is the currency index of the product's prices; Val turns empty or
                ' non-numeric text into 0.
                Dim plmoneytaxa As Integer = Val(MyData.Rows(FilAs).Item("pmoneydif").ToString)

                Dim Ntaxax As Double = 0
                ' All four prices are first converted with the internal exchange rate of the
                ' product's own currency.
                Ntaxax = DevMonedaValorcambioInternaDBL(DevMonedaSTR(plmoneytaxa)) 'siempre mi split es diferente
                mPrecioWeb = PriceInDifMoneyUPS(mPrecioWeb, Ntaxax) 'siempre mi split es diferente
                mPrecioX = PriceInDifMoneyUPS(M2x, Ntaxax) 'siempre mi split es diferente
                PriceTaxa = PriceInDifMoneyUPS(M3x, Ntaxax) 'siempre mi split es diferente
                PriceTaxa2 = PriceInDifMoneyUPS(M4x, Ntaxax) 'siempre mi split es diferente

                ' When the web currency is not the base currency, the prices are converted down by
                ' its collection rate. If the combo text matches neither alternate, for example
                ' when it is empty, Nmoneda stays 0 and the base currency's rate is used.
                If cmbmonedainweb.Text <> Mone.ToString Then
                    Dim Nmoneda As Integer = 0
                    If cmbmonedainweb.Text = Monex1.ToString Then Nmoneda = 1
                    If cmbmonedainweb.Text = Monex2.ToString Then Nmoneda = 2
                    'agregar la transformacion de precio en misma moneda 1
                    Dim Ntape As Double = 0
                    Ntape = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(Nmoneda))
                    mPrecioWeb = PriceInDifMoneyDownS(mPrecioWeb, Ntape)
                    mPrecioX = PriceInDifMoneyDownS(mPrecioX, Ntape)
                    PriceTaxa = PriceInDifMoneyDownS(PriceTaxa, Ntape)
                    PriceTaxa2 = PriceInDifMoneyDownS(PriceTaxa2, Ntape)
                End If


                ' Each product costs one remote lookup by code plus one write. A result of 2
                ' produces an INSERT; every other result produces an UPDATE keyed on the code
                ' column named in txtcode.
                Dim ExisteeneLDB As Integer = VerificarALGO_en_VirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, txti0.Text.Trim, txtcode.Text.Trim, vcods)
                If ExisteeneLDB = 2 Then
                    ' The column list and the VALUES list must stay in the same order. Text is cut
                    ' to 200 characters for the description, 250 for the observation, 15 for the
                    ' reference and 50 for the warranty. piva and pmedida go through Val, so
                    ' non-numeric text is sent as 0.
                    mBase = ("Insert Into " & txti0.Text.Trim & "(" & txtcode.Text.Trim & "," & txtdescribe.Text.Trim & "," & txtdepartamento.Text.Trim & "," & txtsubdepart.Text.Trim & "," & txtclasifica.Text.Trim & "," & txtmarca.Text.Trim & "," & txtextras.Text.Trim & "," & Txtprecio1.Text.Trim & "," & Txtprecio2.Text.Trim & "," & Txtprecio3.Text.Trim & "," & Txtprecio4.Text.Trim & "," & txtexistencia.Text.Trim & "," & txttax.Text.Trim & "," & txtobserva.Text.Trim & "," & txtum.Text.Trim & "," & txtref.Text.Trim & "," & txtgarantia.Text.Trim & ") VALUES('" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pcode").ToString) & "','" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pdescribe").ToString, 200)) & "','" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pdepartamento").ToString) & "','" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("psublinea").ToString) & "','" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("psublineaa").ToString) & "','" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pmarca").ToString) & "','" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pextras").ToString) & "'," & PrepararMontosDBLparaDB(mPrecioWeb) & "," & PrepararMontosDBLparaDB(mPrecioX) & "," & PrepararMontosDBLparaDB(PriceTaxa) & "," & PrepararMontosDBLparaDB(PriceTaxa2) & "," & PrepararMontosDBLparaDB(ExisteTotal) & "," & Val(MyData.Rows(FilAs).Item("piva").ToString) & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pobservacion").ToString, 250)) & "'," & Val(MyData.Rows(FilAs).Item("pmedida").ToString) & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("preferencia").ToString, 15)) & "','" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pgarantia").ToString, 50)) & "');")
                Else
                    ' Sets the same columns and applies the same truncation as the INSERT, but
                    ' leaves the code column unchanged because it is used in the WHERE clause.
                    mBase = "Update " & txti0.Text.Trim & " SET " & txtdescribe.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pdescribe").ToString, 200)) & "'," & txtdepartamento.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pdepartamento").ToString) & "'," & txtsubdepart.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("psublinea").ToString) & "'," & txtclasifica.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("psublineaa").ToString) & "'," & txtmarca.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pmarca").ToString) & "'," & txtextras.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(FilAs).Item("pextras").ToString) & "'," & Txtprecio1.Text.Trim & "=" & PrepararMontosDBLparaDB(mPrecioWeb) & "," & Txtprecio2.Text.Trim & "=" & PrepararMontosDBLparaDB(mPrecioX) & "," & Txtprecio3.Text.Trim & "=" & PrepararMontosDBLparaDB(PriceTaxa) & "," & Txtprecio4.Text.Trim & "=" & PrepararMontosDBLparaDB(PriceTaxa2) & "," & txtexistencia.Text.Trim & "=" & PrepararMontosDBLparaDB(ExisteTotal) & "," & txttax.Text.Trim & "=" & Val(MyData.Rows(FilAs).Item("piva").ToString) & "," & txtobserva.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pobservacion").ToString, 250)) & "'," & txtum.Text.Trim & "=" & Val(MyData.Rows(FilAs).Item("pmedida").ToString) & "," & txtref.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("preferencia").ToString, 15)) & "'," & txtgarantia.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(FilAs).Item("pgarantia").ToString, 50)) & "' where " & txtcode.Text.Trim & "='" & MySqlHelper.EscapeString(vcods) & "';"
                End If

                ' Successful writes are counted in Ncant and returned; failures are counted in
                ' nFIle, which is not returned.
                If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, mBase) Then
                    Ncant = Ncant + 1
                Else
                    nFIle = nFIle + 1
                End If
                ' The bar reaches Maximum minus one on the last row; 10 rows end at value 9.
                pb1.Value = FilAs
            Next


            CN_Close(CoN)
            ' The accept icon and the "Actualizado" text appear only if at least one row was
            ' written. Otherwise the error icon and "Preparando" remain.
            If Ncant > 0 Then
                pict2.Image = My.Resources.accept
                lblstatusprod.Text = "Actualizado"     'max 5 palabras
            End If
            ActualizaProductos = Ncant
        Catch ex As Exception
            ' On any failure the local connection is closed here as well, so both exit paths
            ' release it.
            CN_Close(CoN)
            ActualizaProductos = 0
        End Try

    End Function
End Class

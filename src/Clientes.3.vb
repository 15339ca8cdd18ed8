' Drives the customer form: it prepares the currency- and country-dependent controls on load,
' looks up a customer row and spreads it over the form, and switches the form between a locked
' view and an editable new/edit mode. Lookups and plan queries share the form-level MyData,
' MyCommand, MyAdapter and CoN, so each query replaces the previous result table and reopens the
' connection through ConectaLe. FindCliente clears the form, fills it from the first matching row,
' closes the connection, and only then runs the debt, plan, visit and picture loaders for the
' customer id now in lblidcl. The new and edit handlers unlock the fields and set Toacc to 0 or 1,
' leaving Cmdsalvar enabled to mark an edit in progress. ImprimirOrdenes prints one of five page
' routines chosen by a numeric selector.
Imports System.Drawing.Printing

Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    Private Sub Cliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label25.BackColor = MyColorDordaBex
        cmbidentifica.Items.Clear()
        cmbjuridica.Items.Clear()
        ' The currency kit is started before any caption below reads Mone, Monex1 or Monex2.
        InicioKitMonedas()
        tlincluirSaldoEnmoneda.Text = "Incluir Saldo en " & Mone.ToString
        tlincluirSaldoEnmoneda1.Text = "Incluir Saldo en " & Monex1.ToString
        tlincluirSaldoEnmoneda2.Text = "Incluir Saldo en " & Monex2.ToString


        tldisminuirSaldoEnmoneda.Text = "Disminuir Saldo en " & Mone.ToString
        tldisminuirSaldoEnmoneda1.Text = "Disminuir Saldo en " & Monex1.ToString
        tldisminuirSaldoEnmoneda2.Text = "Disminuir Saldo en " & Monex2.ToString

        ' A foreign currency whose internal exchange value is 0 gets its add and reduce balance
        ' menu items disabled, while its caption is still set above.
        If DevMonedaValorcambioInternaDBL(Monex1.ToString) = 0 Then
            tlincluirSaldoEnmoneda1.Enabled = False
            tldisminuirSaldoEnmoneda1.Enabled = False
        End If

        If DevMonedaValorcambioInternaDBL(Monex2.ToString) = 0 Then
            tlincluirSaldoEnmoneda2.Enabled = False
            tldisminuirSaldoEnmoneda2.Enabled = False
        End If


        ' Each country code fills the identification and legal-type lists differently; only code
        ' 862 and the fallback branch also preselect "Cédula" and "Persona Natural".
        If MyCodeCountry = 170 Then


            Dim d As New Datas_COL
            d.Listar_Identificacion(cmbidentifica)
            cmbjuridica.Items.Add("Persona Natural")
            cmbjuridica.Items.Add("Persona Jurídica")
        ElseIf MyCodeCountry = 32 Then

            cmbidentifica.Items.Add(IDpais.ToString)
            cmbjuridica.Items.Add("Persona Natural")
            cmbjuridica.Items.Add("Persona Jurídica")
        ElseIf MyCodeCountry = 218 Then
            Dim dx As New Datas_COL

            dx.Listar_Identificacion(cmbidentifica)


            cmbjuridica.Items.Add("Persona Natural")
            cmbjuridica.Items.Add("Persona Jurídica")
        ElseIf MyCodeCountry = 862 Then
            cmbidentifica.Items.Add(IDpais.ToString)
            cmbidentifica.Items.Add("Cédula")
            cmbidentifica.Items.Add("Pasaporte")


            cmbjuridica.Items.Add("Persona Natural")
            cmbjuridica.Items.Add("Persona Jurídica")

            cmbidentifica.Text = "Cédula"
            cmbjuridica.Text = "Persona Natural"

        Else
            cmbidentifica.Items.Add(IDpais.ToString)
            cmbidentifica.Items.Add("Cédula")
            cmbidentifica.Items.Add("Pasaporte")


            cmbjuridica.Items.Add("Persona Natural")
            cmbjuridica.Items.Add("Persona Jurídica")

            cmbidentifica.Text = "Cédula"
            cmbjuridica.Text = "Persona Natural"



        End If

        ' SupLimit is one less than IlimiteCredit, but only when IlimiteCredit is above 1; for
        ' example 3 gives 2, and 0 or 1 gives 0.
        Dim SupLimit As Short = 0
        If IlimiteCredit > 1 Then SupLimit = IlimiteCredit - 1

        Label7.Text = "Limite de Crédito en " & DevMonedaSTR(SupLimit)
        Label8.Text = "Deuda Creditos " & DevMonedaSTR(CuentasEnDivisasShort)
        Label48.Text = "Total Documentos " & DevMonedaSTR(CuentasEnDivisasShort)
        Label51.Text = "Total Pagado " & DevMonedaSTR(CuentasEnDivisasShort)
        Label53.Text = "Total por Cobrar " & DevMonedaSTR(CuentasEnDivisasShort)

        Label13.Text = "Ultima Compra por " & Mone.ToString
        Label14.Text = "Total Comprado " & Mone.ToString
        Label15.Text = "Saldo a Favor " & Mone.ToString

        Label63.Text = "Saldo a Favor " & Monex1.ToString
        Label65.Text = "Saldo a Favor " & Monex2.ToString

        Lblafiliatecod.Text = 0
        lblmembresia.Text = "No Inscrito"
        cmbmoving.Items.Clear()
        cmbmoving.Items.Add("HOY")
        cmbmoving.Items.Add("AYER")
        cmbmoving.Items.Add("MES ACTUAL")
        cmbmoving.Items.Add("MES ANTERIOR")
        date1.Text = Main.LblFecaja.Text
        date2.Text = Main.LblFecaja.Text
        ' The history grid is loaded with empty filters and then totalled before any customer is
        ' chosen.
        Historico_Clientes(0, "", "", LblMoneda.Text)
        SumarHistoricos()
        ' An id of "0" is treated as no customer, so the fields are reset to their blank defaults.
        If lblidcl.Text = "0" Then
            Mi_cargaClientes(False)
        End If
        Me.Location = New Point(4, 5)


        AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Enabled = True
        LblTasaCambioDeuda.Visible = False
        TlCambirTasaDivisa.Visible = False
        ' The exchange-rate label and its change button are shown only when debts are kept in a
        ' foreign currency.
        If CuentasEnDivisasShort <> 0 Then
            LblTasaCambioDeuda.Visible = True
            TlCambirTasaDivisa.Visible = True
        End If

        LblTasaCambioDeuda.Text = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)

        ' A positive number in the form's Tag opens directly on that customer id, and the second
        ' tab is selected only when the lookup finds a row.
        If Val(Me.Tag) > 0 Then
            Dim xA As Boolean = FindCliente(Val(Me.Tag), 0)
            If xA = True Then
                tab2.SelectTab(1)
            End If
        End If


    End Sub
    Private Sub NuevoClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoClienteToolStripMenuItem.Click
        ' An enabled save button means a new or edit session is already open, so the menu does
        ' nothing until it is saved or cancelled.
        If (Cmdsalvar.Enabled <> False) Then
            Exit Sub
        End If
        Dim result As Integer = MsgBox("¿Desea crear un nuevo Cliente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clientes")
        If result = vbNo Then

            Exit Sub
        End If
        ' Passing False unlocks the text fields and enables the combos and checkboxes; the
        ' following call blanks every field.
        Clientes_block(False)
        Mi_cargaClientes(False)
        chkstatus.Checked = True
        txtlimite.Text = 0
        txtdesdef.Text = Main.LblFecaja.Text
        txtcompraf.Text = ""
        txtfcredito.Text = ""
        txtultimabs.Text = 0
        txtrecordbs.Text = 0
        lblafavor.Text = 0

        Cmdsalvar.Enabled = True
        Cmdcancel.Enabled = True
        TxtSearch.Enabled = False

        Mtime1.Text = "04:00"
        Mtime2.Text = "23:59"

        ' Toacc 0 marks a new customer, as opposed to 1 set by the edit handler.
        Toacc = 0
        Label25.Text = ""
        tab2.SelectTab(0)
        txtrif.Focus()
    End Sub
    ''' <summary>
    ''' BuscaBy selects the key: 0 looks up by cid, 1 by document number, and 2 by affiliate code.
    ''' Returns True only when a row is found; a failed connection or query returns False.
    ''' </summary>
    Friend Function FindCliente(Bfind As String, BuscaBy As Short) As Boolean
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Exit Function
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.Parameters.Clear()
        Dim wheres As String = ""
        If BuscaBy = 0 Then

            wheres = " where cid=" & Val(Bfind)
        ElseIf BuscaBy = 1 Then
            ' Dots and hyphens are removed from the input, and hyphens from the stored crif, so
            ' "12.345-6" is matched against a stored "12345-6" as "123456".
            Bfind = Replace(Trim(Bfind), ".", "")
            Bfind = Replace(Bfind, "-", "")
            wheres = " Where replace(crif,'-','') =@crif"
            MyCommand.Parameters.AddWithValue("@crif", Bfind)
        ElseIf BuscaBy = 2 Then
            wheres = " where cafiliado=" & Val(Bfind)
        End If
        MyCommand.CommandText = "select * FROM clientes" & wheres & ";"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            ' The form is cleared first so a failed lookup leaves no data from the previous
            ' customer. Mi_cargaClientes(False) also unchecks the fingerprint box, which the load
            ' branch can only check.
            Mi_cargaClientes(False)
            dbg1.Rows.Clear()
            DbFact.Rows.Clear()
            DbVisit.Rows.Clear()
            Dim rett As Boolean = False
            ' This "not found" text stays only on a miss; a hit overwrites Label25 with the
            ' customer name.
            Label25.Text = "¡No Existe " & Microsoft.VisualBasic.Left(Bfind, 10) & " ...!"
            If MyData.Rows.Count > 0 Then
                Mi_cargaClientes(True)
                dbg1.Rows.Clear()
                DbVisit.Rows.Clear()
                rett = True
            End If
            ' The connection is closed before the follow-up loaders, which reopen it and replace
            ' MyData with their own results.
            CN_Close(CoN)
            MnuChangeplan.Enabled = False

            ' After a miss lblidcl is empty, its Val is 0, and debts, plan and visits are skipped.
            If Val(lblidcl.Text) > 0 Then
                Buscar_deudas(Val(lblidcl.Text), 0) 'buscar deudas
                If Val(Lblafiliatecod.Text) > 0 Then
                    MnuChangeplan.Enabled = True
                    BuscarPlanAfiliado(Val(Lblafiliatecod.Text))
                    Historico_Visitas(Val(lblidcl.Text), Main.LblFecaja.Text, Fin_del_Mes(Main.LblFecaja.Text))
                End If
            End If
            ' The picture is reloaded on a hit and on a miss, so the previous customer's image
            ' never stays on the form.
            CargarImagenUsria(Val(lblidcl.Text))
            Return rett

        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks for the customer's picture at
    ''' "&lt;RutaMain&gt;&lt;EmpFolder&gt;Clientes\&lt;id&gt;.jpg", and otherwise uses the generic
    ''' Servicios\mainguest.jpg when it exists. A read error leaves the box empty.
    ''' </summary>
    Sub CargarImagenUsria(ByVal Nid As Integer)
        ' The old image is detached before disposal, so the PictureBox never holds a disposed
        ' image.
        Dim oldImg As Image = PbPicture.Image
        PbPicture.Image = Nothing
        If oldImg IsNot Nothing Then oldImg.Dispose()
        Dim rcod As String = RutaMain.ToString & EmpFolder & "Clientes\" & Nid & ".jpg"
        If My.Computer.FileSystem.FileExists(rcod) Then
            Try
                ' The box is checked before loading, so it stays checked even if the file cannot
                ' be read.
                chkimagencap.CheckState = CheckState.Checked
                PbPicture.Image = ReturnImage(Nid, RutaMain.ToString & EmpFolder & "Clientes\", ".jpg")
            Catch ex As Exception

            End Try

        Else

            rcod = RutaMain.ToString & EmpFolder & "Servicios\mainguest.jpg"
            If My.Computer.FileSystem.FileExists(rcod) Then PbPicture.Image = ReturnImage("mainguest", RutaMain.ToString & EmpFolder & "Servicios\", ".jpg")
        End If
    End Sub
    ''' <summary>
    ''' With True, fills the form from the first row of MyData, so the caller must have just filled
    ''' MyData with a client query. With False, resets every field to its new-customer default.
    ''' </summary>
    Private Sub Mi_cargaClientes(okfind As Boolean)
        If okfind = True Then
            lblidcl.Text = MyData.Rows(0).Item("cid").ToString
            ' The document number is shown without hyphens, matching the form used by the
            ' document-number lookup.
            txtrif.Text = Replace(MyData.Rows(0).Item("crif").ToString, "-", "")
            txtnombre.Text = MyData.Rows(0).Item("cnombre").ToString.ToUpper

            Label25.Text = txtnombre.Text
            txtdir.Text = MyData.Rows(0).Item("cdireccion").ToString
            txtsocial.Text = MyData.Rows(0).Item("csocialred").ToString()
            txttel.Text = MyData.Rows(0).Item("ctelefono").ToString
            txtemail.Text = MyData.Rows(0).Item("ccorreo").ToString
            Lblafiliatecod.Text = Val(MyData.Rows(0).Item("cafiliado").ToString)
            Lbldateafiliate.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cdateafiliado").ToString)
            lblmembresia.Text = "" 'trae nombre del plan
            LblProximoPago.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cdatecorte").ToString) 'fecha prox pago
            Dim wst As Integer = Val(MyData.Rows(0).Item("cestado").ToString)
            ' Any estado outside 0 and 1 is shown as active; for example 2 becomes 1 and the box
            ' is checked.
            If wst < 0 Or wst > 1 Then wst = 1
            chkstatus.CheckState = wst
            ' These Val results are cast straight to CheckState, so 0 is unchecked, 1 is checked
            ' and 2 is indeterminate.
            chkagente.CheckState = Val(MyData.Rows(0).Item("caplicaiva").ToString) 'agente percepcion o cliente normal
            chkvencidas.CheckState = Val(MyData.Rows(0).Item("cfechamaxlim").ToString) 'fechas de vencimiento
            'colocar monedas reales

            txtlimite.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("cpagado").ToString), DecTot, 0) 'limite de credito
            txtidgrupo.Text = Val(MyData.Rows(0).Item("cigrupo").ToString)
            txtdesdef.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cfechainicio").ToString)
            txtcompraf.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cfechaulcompra").ToString)
            txtfcredito.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cfechapago").ToString)
            txtrecordbs.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ccompras").ToString), DecTot, 1)
            txtultimabs.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("cultimacompra").ToString), DecTot, 1) 'ultima compra de cliente
            LblTotalDeuda.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("cdeuda").ToString), DecTot, 1) 'deuda en moneda local
            lblafavor.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor").ToString), DecTot, 1) 'saldo a favor de la moneda local
            lblafavor1.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor1").ToString), DecTot, 1)
            lblafavor2.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("ciafavor2").ToString), DecTot, 1)


            txtgrupo.Text = ""
            ' The numeric legal-type and identification codes are turned into the combo captions
            ' through Esther.
            cmbjuridica.Text = Esther.DevJuridicoSTR(Val(MyData.Rows(0).Item("cjuridic").ToString))
            cmbidentifica.Text = Esther.DevIdentificaSTR(Val(MyData.Rows(0).Item("cidentifica").ToString))
            lbladonde.Text = "No definido"

            ' Any non-empty fingerprint value checks the box.
            If MyData.Rows(0).Item("chuella").ToString.Length > 0 Then
                chkhuellas.CheckState = CheckState.Checked
            End If


            Mtime1.Text = MyData.Rows(0).Item("ctime1").ToString
            Mtime2.Text = MyData.Rows(0).Item("ctime2").ToString
        Else
            txtnombre.Text = ""
            lblidcl.Text = ""
            txtrif.Clear()
            txtdir.Clear()
            txtsocial.Clear()
            txttel.Clear()
            txtemail.Clear()
            chkstatus.CheckState = CheckState.Checked
            chkagente.CheckState = CheckState.Unchecked
            chkvencidas.CheckState = CheckState.Unchecked
            txtlimite.Text = 0
            txtidgrupo.Clear()
            txtgrupo.Clear()
            txtdesdef.Text = ""
            txtcompraf.Text = ""
            txtfcredito.Text = ""
            txtrecordbs.Text = 0
            txtultimabs.Text = 0

            txtgrupo.Text = ""
            LblTotalDeuda.Text = 0
            ' The three favour balances are formatted zeros, so they match the decimal layout of
            ' loaded values.
            lblafavor.Text = My_Formati(0, DecTot, 1) 'lo que presta el cliente a la empresa
            lblafavor1.Text = My_Formati(0, DecTot, 1)
            lblafavor2.Text = My_Formati(0, DecTot, 1)
            cmbjuridica.Text = Esther.DevJuridicoSTR(0)
            cmbidentifica.Text = Esther.DevIdentificaSTR(0)
            lbladonde.Text = "No definido"

            Lblafiliatecod.Text = 0
            lblmembresia.Text = "No Inscrito"
            Lbldateafiliate.Text = ""
            LblProximoPago.Text = ""
            DbFact.Rows.Clear()
            chkhuellas.CheckState = CheckState.Unchecked
            chkimagencap.CheckState = CheckState.Unchecked
            Mtime1.Text = "04:00"
            Mtime2.Text = "23:59"


        End If
    End Sub

    ''' <summary>
    ''' Plan id 0 means no affiliation and skips the query. It replaces MyData, so it must run only
    ''' after the client row has been read into the form.
    ''' </summary>
    Sub BuscarPlanAfiliado(Bfind As Integer)
        If Bfind = 0 Then Exit Sub
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Exit Sub
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select plnombre FROM planes where plidplan=" & Bfind

        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            ' When the plan id has no row, lblmembresia keeps whatever it held before.
            If MyData.Rows.Count > 0 Then
                lblmembresia.Text = MyData.Rows(0).Item("plnombre").ToString.ToUpper
            End If
            CN_Close(CoN)
        Catch ex As Exception
            CN_Close(CoN)

        End Try
    End Sub

    ''' <summary>
    ''' True locks the form and False unlocks it. The flag is inverted after the ReadOnly block
    ''' because Enabled has the opposite meaning for the combos, checkboxes and group button.
    ''' </summary>
    Private Sub Clientes_block(truep As Boolean)
        txtnombre.ReadOnly = truep
        txtrif.ReadOnly = truep
        txtdir.ReadOnly = truep
        txtsocial.ReadOnly = truep
        txttel.ReadOnly = truep
        txtemail.ReadOnly = truep
        txtdir.ReadOnly = truep
        txtlimite.ReadOnly = truep
        Mtime1.ReadOnly = truep
        Mtime2.ReadOnly = truep
        If truep = False Then
            truep = True
        Else
            truep = False
        End If
        cmbjuridica.Enabled = truep
        cmbidentifica.Enabled = truep
        chkstatus.Enabled = truep
        chkagente.Enabled = truep

        chkvencidas.Enabled = truep
        chkstatus.Enabled = truep
        btngrupo.Enabled = truep
    End Sub
    Private Sub EditarClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarClienteToolStripMenuItem.Click
        If (Cmdsalvar.Enabled <> False) Then
            Exit Sub
        End If
        If Val(lblidcl.Text) = 0 Then Exit Sub
        Dim result As Integer = MsgBox("¿Desea Modificar los datos de este Cliente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Clientes")
        If result = vbNo Then

            Exit Sub
        End If

        ' HrespA is cleared first so that a True left by an earlier Seguro call cannot approve
        ' this edit.
        HrespA = False
        Seguro(5, "Modificar datos Básicos Cliente: " & txtnombre.Text & "," & txtrif.Text)
        If HrespA = False Then Exit Sub
        Clientes_block(False)
        Cmdsalvar.Enabled = True
        Cmdcancel.Enabled = True
        ' Unlike a new customer, an edit also enables image and fingerprint capture.
        TlCapturaImage.Enabled = True
        TlCapturarHuella.Enabled = True
        TxtSearch.Enabled = False
        Toacc = 1
        tab2.SelectTab(0)
        txtrif.Focus()
    End Sub
    Private Sub txtlimite_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtlimite.KeyPress
        ' Both separator keys are passed through Cambiadecimales; only a comma is in the accepted
        ' set below, so a result other than a comma is discarded.
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = Chr(Cambiadecimales(e.KeyChar))
        End If

        Select Case e.KeyChar
            Case ChrW(Keys.D0) To ChrW(Keys.D9), ChrW(Keys.Back), Chr(Keys.Enter), ","
            ' Anything other than digits, backspace, Enter or a comma is blanked, so it never
            ' reaches the box.
            Case Else
                e.KeyChar = ""
        End Select
        ' Enter moves focus to the toolbar, leaving the limit field.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ToolStrip1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Enter handlers below chain focus through the data fields: rif to legal type, name to
    ''' address, address to social network, phone to email, and email to the group button.
    ''' </summary>
    Private Sub txtnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnombre.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtdir.Focus()
        End If
    End Sub

    Private Sub txtrif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtrif.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmbjuridica.Focus()
        End If
    End Sub

    Private Sub txtdir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdir.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtsocial.Focus()
        End If
    End Sub

    Private Sub txttel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttel.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtemail.Focus()
        End If
    End Sub

    Private Sub txtemail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtemail.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            btngrupo.Focus()
        End If
    End Sub

    Private Sub Cliente_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set in Shown rather than Load, because a control can only take focus once the
        ' form is visible.
        TxtSearch.Focus()

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btngrupo.Click
        ' Refuses to open the group picker a second time while it is already open; otherwise it is
        ' shown modally with a selection caption.
        If FormIsOpenYet("grupos") = True Then
            MsgBox("Ya esta abierto el grupo de Clientes", MsgBoxStyle.Exclamation, "Grupo de Clientes abierto")
            Exit Sub
        End If
        grupos.Text = "Seleccionar grupo de clientes"
        grupos.ShowDialog()
    End Sub
    ''' <summary>
    ''' una picks the page routine: 0 detail, 1 notice, 2 history detail, 3 postal, 4 reference.
    ''' Each is wrapped by Facturacion.PaginaImpresa.
    ''' </summary>
    Private Sub ImprimirOrdenes(una As Short)
        Try

            Dim oPrintDocument As New PrintDocument()
            Dim oPageSettings As New PageSettings()
            Dim dlgPrintPreview As PrintPreviewDialog = New PrintPreviewDialog()
            Dim dlgPrint As PrintDialog = New PrintDialog()
            dlgPrint.UseEXDialog = True

            oPrintDocument.DefaultPageSettings = oPageSettings
            dlgPrint.Document = oPrintDocument

            ' Printing happens only when the print dialog returns OK; cancelling does nothing.
            Dim result As DialogResult = dlgPrint.ShowDialog()

            If (result = DialogResult.OK) Then
                ' For values outside 0 to 4 no PrintPage handler is attached before Print runs.
                If una = 0 Then
                    AddHandler oPrintDocument.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf Imprime_Detalle)
                ElseIf una = 1 Then
                    AddHandler oPrintDocument.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf Imprime_Aviso)
                ElseIf una = 2 Then
                    AddHandler oPrintDocument.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf ImprimeDetallesHistoricos)
                ElseIf una = 3 Then
                    AddHandler oPrintDocument.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf ImprimePostal)
                ElseIf una = 4 Then
                    AddHandler oPrintDocument.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf ImprimeReferencia)
                End If
                ' StandardPrintController prints without the progress dialog shown by the default
                ' controller.
                oPrintDocument.PrintController = New StandardPrintController()
                oPrintDocument.Print()

            End If
        Catch ex As Exception
            ' Any exception from the dialogs or printing is reduced to this single message.
            MsgBox("Ha ocurrido un error al imprimir", MsgBoxStyle.Critical, "Error de impresora")
        End Try
    End Sub


End Class

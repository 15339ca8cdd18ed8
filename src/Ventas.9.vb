' Persists and restores the sales form's menu preferences in a local COVLOCAL.DAT file, and
' handles several smaller sales-screen actions: a price-detail message box, a totals tooltip,
' manual price editing, the choice of consult currency and a mode for moving items to a new order.
' The two writers each emit fourteen one-character-prefixed lines in a fixed order.
' quitar_inicia_Conf reads them back by position, so both sides must keep the same line order. The
' move-items mode relies on BloquearTodoLodemas to disable and re-enable the other order actions
' while it is active.
Imports System.Drawing.Drawing2D
Imports Gym.ModPrintTXT
Imports System.Web.Script.Serialization
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient.MySqlCommand
Imports MySql.Data.MySqlClient.MySqlDataReader
Imports Gym.ModCierre_De_Caja
Imports System.Text
Imports Gym.Claves
Imports PrtFiscal_DevPrSeInst
Imports itextsharp
Imports System.Web
Imports System.Web.UI

Imports Gym.ModCotizador
Imports System.Security.Cryptography



Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes fourteen lines, indexes 0 to 13, each prefixed with "x" or "y"; the reader drops the
    ''' first character, so the prefix letter is not significant. The indexes 0 and 3 and 11 to 13
    ''' hold fixed zeros to keep the positions of the other lines.
    ''' </summary>
    Private Sub quitar_Cierra_Conf()
        Try
            'esto me crea o abre un archivo
            FileOpen(1, RutaLocal.ToString & "COVLOCAL.DAT", OpenMode.Output)
            ' esto me guarda en el archivo las variables declaradas
            PrintLine(1, "x" & 0)
            PrintLine(1, "x" & EscogerCantidadToolStripMenuItem.CheckState)
            PrintLine(1, "x" & SelecionarPreciosToolStripMenuItem.CheckState)
            PrintLine(1, "x" & 0)
            PrintLine(1, "x" & PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState)

            PrintLine(1, "x" & predefinirPrServicio.CheckState)
            PrintLine(1, "x" & PredefinirPagosMultiplesToolStripMenuItem.CheckState)


            ' An enum concatenated into a string becomes its number, so this line is three digits
            ' such as "x100" when the current-currency item alone is checked.
            PrintLine(1, "x" & EnMonedaActualToolStripMenuItem.CheckState & EnMonedaAToolStripMenuItem.CheckState & EnMonedaBToolStripMenuItem.CheckState)
            PrintLine(1, "x" & mnumoneda1.CheckState & mnumoneda2.CheckState & mnumoneda3.CheckState)


            PrintLine(1, "y" & Val(lblubica.Text))


            PrintLine(1, "y" & mnushowmsgothers.CheckState)

            PrintLine(1, "y" & 0)

            PrintLine(1, "y" & 0)

            PrintLine(1, "y" & 0)
            'esto me guarda un archivo lista
            FileClose(1)
        Catch ex As Exception
            ' Closing in the Catch releases file number 1 if a write fails partway, so the next
            ' FileOpen(1, …) can reuse the number.
            FileClose(1)
        End Try
    End Sub




    ''' <summary>
    ''' Restores the menu states saved by LocalSaveConf or quitar_Cierra_Conf; if the file does not
    ''' exist, every control keeps its current state.
    ''' </summary>
    Private Sub quitar_inicia_Conf()

        If My.Computer.FileSystem.FileExists(RutaLocal.ToString & "COVLOCAL.DAT") Then
            ' Holds fifteen lines; a file with more lines raises an index error in the read loop,
            ' which the Catch absorbs after the defaults below have already been applied.
            Dim lista(14) As String ' una array para quitar lista


            ' Defaults are set before reading, so a short or unreadable file leaves these options
            ' unchecked and the location at 0.
            EscogerCantidadToolStripMenuItem.CheckState = CheckState.Unchecked
            SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Unchecked

            PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState = CheckState.Unchecked
            predefinirPrServicio.CheckState = CheckState.Unchecked
            PredefinirPagosMultiplesToolStripMenuItem.CheckState = CheckState.Unchecked

            lblubica.Text = 0
            mnushowmsgothers.CheckState = CheckState.Unchecked
            Dim a As Integer

            Try
                FileOpen(1, RutaLocal.ToString & "COVLOCAL.DAT", OpenMode.Input)
                ' esto lee el archivo
                Do Until EOF(1)
                    lista(a) = LineInput(1)
                    a = a + 1
                Loop


                ' Each value is read by position: Mid(…, 2) drops the prefix letter and Val turns
                ' the rest into the CheckState number, for example "x1" gives Checked.
                EscogerCantidadToolStripMenuItem.CheckState = Val(Mid(lista(1), 2))
                SelecionarPreciosToolStripMenuItem.CheckState = Val(Mid(lista(2), 2))
                PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState = Val(Mid(lista(4), 2))
                predefinirPrServicio.CheckState = Val(Mid(lista(5), 2))
                PredefinirPagosMultiplesToolStripMenuItem.CheckState = Val(Mid(lista(6), 2))

                ' The comparison is numeric, so the leading zero is ignored: "x010" gives Val 10,
                ' which matches "010" as 10. A saved "x100" gives 100, matching neither branch, so
                ' the current currency is chosen.
                If Val(Mid(lista(7), 2)) = "010" Then
                    EnMonedaActualToolStripMenuItem.Checked = False
                    EnMonedaAToolStripMenuItem.Checked = True
                    EnMonedaBToolStripMenuItem.Checked = False
                ElseIf Val(Mid(lista(7), 2)) = "001" Then
                    EnMonedaActualToolStripMenuItem.Checked = False
                    EnMonedaAToolStripMenuItem.Checked = False
                    EnMonedaBToolStripMenuItem.Checked = True
                Else
                    EnMonedaActualToolStripMenuItem.Checked = True
                    EnMonedaAToolStripMenuItem.Checked = False
                    EnMonedaBToolStripMenuItem.Checked = False
                End If

                ' Uses the same three-digit decoding as above, and also sets lblmoneda to the
                ' matching currency name.
                If Val(Mid(lista(8), 2)) = "010" Then
                    mnumoneda1.Checked = False
                    mnumoneda2.Checked = True
                    mnumoneda3.Checked = False
                    lblmoneda.Text = Monex1.ToString
                ElseIf Val(Mid(lista(8), 2)) = "001" Then
                    mnumoneda1.Checked = False
                    mnumoneda2.Checked = False
                    mnumoneda3.Checked = True
                    lblmoneda.Text = Monex2.ToString
                Else
                    mnumoneda1.Checked = True
                    mnumoneda2.Checked = False
                    mnumoneda3.Checked = False
                    lblmoneda.Text = Mone.ToString
                End If


                lblubica.Text = Val(Mid(lista(9), 2))
                ' Location numbers above 10 are reset to 0 before they are used.
                If Val(lblubica.Text) > 10 Then lblubica.Text = 0

                mnushowmsgothers.CheckState = Val(Mid(lista(10), 2))


                ' These global flags override the saved file: when a flag is False, its option
                ' stays off whatever was stored.
                If SiNoF2Ventas = False Then
                    EscogerCantidadToolStripMenuItem.CheckState = CheckState.Unchecked
                End If

                If yesF7 = False Then
                    SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Unchecked
                End If
                ' Applies the restored location number; this runs only when the whole read
                ' succeeded.
                Locldepositos(Val(lblubica.Text), True)
                FileClose(1)
            Catch
                FileClose(1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the payments form as an MDI child of Main.
    ''' </summary>
    Private Sub IncluirPagoDeAfiliadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncluirPagoDeAfiliadoToolStripMenuItem.Click
        ControldePagos.MdiParent = Main
        ControldePagos.Show()
    End Sub

    Private Sub TlPagoAfiliados_Click(sender As Object, e As EventArgs) Handles TlPagoAfiliados.Click
        IncluirPagoDeAfiliadoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub VerPrecioAlCambioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerPrecioAlCambioToolStripMenuItem.Click
        Mostrardetallitos()
    End Sub
    ''' <summary>
    ''' Shows a message box with the selected row's price and subtotal, also converted to the two
    ''' other currencies when PvpEnOtraMOneda is set. It reads columns 3 (price), 4 (subtotal), 5
    ''' (tax code), 6 (unit), 2 (description, cut to 20 characters) and 0 (quantity) of row Slrow.
    ''' </summary>
    Public Sub Mostrardetallitos()
        ' An empty grid or a zero price produces no message.
        If db1.Rows.Count < 1 Then Exit Sub
        Dim pprecio As Double = db1.Item(3, Slrow).Value
        Dim psubt As Double = db1.Item(4, Slrow).Value
        If pprecio = 0 Then Exit Sub
        Dim xiva As Double = DevTaxNowValorDbl(db1.Item(5, Slrow).Value)
        Dim caption1 As String = "Con " & IVApais.ToString & " Incluido"
        ' When yesIva is set, tax is added to both figures and the caption switches to the "Sin"
        ' wording; for example, price 100 with rate 16 becomes 116.
        If yesIva Then
            ' Builds the tax factor from the rate: 16 gives 1.16, 8 gives 1.08 and 16.5 gives 1.165.
            pprecio = My_Formati(pprecio * (1 + xiva / 100), DecTot, 0)
            psubt = My_Formati(psubt * (1 + xiva / 100), DecTot, 0)
            caption1 = "Sin " & IVApais.ToString & " Incluido"
        End If
        Dim uuni As String = db1.Item(6, Slrow).Value
        Dim s1 As New System.Text.StringBuilder
        s1.Append(Strings.Left(db1.Item(2, Slrow).Value, 20) & vbCrLf)
        s1.Append(caption1 & vbCrLf)
        s1.Append("Cantidad: " & db1.Item(0, Slrow).Value & " " & uuni & vbCrLf & vbCrLf)
        s1.Append("Total precio del producto por " & uuni & " en " & Mone.ToString & " " & My_Formati(pprecio, DecTot, 1) & vbCrLf)
        If PvpEnOtraMOneda Then
            ' Each foreign figure converts the local amount with that currency's collection
            ' exchange rate.
            s1.Append("Total precio del producto por " & uuni & " en " & Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(pprecio, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) & vbCrLf)
            s1.Append("Total precio del producto por " & uuni & " en " & Monex2.ToString & " " & My_Formati(PriceInDifMoneyDownS(pprecio, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) & vbCrLf)
        End If
        s1.Append(vbCrLf & "Total precio final del producto en " & Mone.ToString & " " & My_Formati(psubt, DecTot, 1) & vbCrLf)
        If PvpEnOtraMOneda Then
            s1.Append("Total precio final del producto en " & Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(psubt, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) & vbCrLf)
            s1.Append("Total precio final del producto en " & Monex2.ToString & " " & My_Formati(PriceInDifMoneyDownS(psubt, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) & vbCrLf)
        End If
        MsgBox(s1.ToString, MsgBoxStyle.Information, "Detalle del producto Seleccionado")
    End Sub

    ''' <summary>
    ''' Toggles the check by hand; its state is one of the values saved to the settings file.
    ''' </summary>
    Private Sub mnushowmsgothers_Click(sender As Object, e As EventArgs) Handles mnushowmsgothers.Click
        If mnushowmsgothers.CheckState = CheckState.Checked Then
            mnushowmsgothers.CheckState = CheckState.Unchecked
        Else
            mnushowmsgothers.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Builds the Totales tooltip from the subtotal, tax and total labels. Monex1 lines appear
    ''' whenever PvpEnOtraMOneda is set, but Monex2 lines only when that currency name is not empty.
    ''' </summary>
    Private Sub lbltotalventa_MouseHover(sender As Object, e As EventArgs)
        Dim s1 As New System.Text.StringBuilder
        s1.Append("Sub Total " & Mone.ToString & " " & My_Formati(LBLSUBtotal.Text, DecTot, 0) & vbCrLf)
        If PvpEnOtraMOneda Then
            s1.Append("Sub Total en " & Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(LBLSUBtotal.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) & vbCrLf)
            If Monex2.ToString <> "" Then s1.Append("Sub Total en " & Monex2.ToString & " " & My_Formati(PriceInDifMoneyDownS(LBLSUBtotal.Text, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) & vbCrLf & vbCrLf)
        End If
        s1.Append("Impuestos " & Mone.ToString & " " & My_Formati(lblimpuestos.Text, DecTot, 0) & vbCrLf & vbCrLf)
        s1.Append("Total a Pagar en " & Mone.ToString & " " & Lbltotalventa.Text & vbCrLf)
        If PvpEnOtraMOneda Then
            s1.Append("Total a Pagar en " & Monex1.ToString & " " & My_Formati(PriceInDifMoneyDownS(Lbltotalventa.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) & vbCrLf)
            If Monex2.ToString <> "" Then s1.Append("Total a Pagar en " & Monex2.ToString & " " & My_Formati(PriceInDifMoneyDownS(Lbltotalventa.Text, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) & vbCrLf & vbCrLf)
        End If
        tpl1.SetToolTip(Lbltotalventa, s1.ToString)
        tpl1.ToolTipTitle = "Totales"
        tpl1.ToolTipIcon = ToolTipIcon.Info
    End Sub

    ''' <summary>
    ''' Passing False disables ordering, printing, searching and customer actions, and relabels the
    ''' move menu item as its cancel option; passing True restores them. It is called from
    ''' MoverItemsAUnNuevoPedidoToolStripMenuItem_Click.
    ''' </summary>
    Public Sub BloquearTodoLodemas(Byval truep As Boolean)
        tlopenpedido.Enabled = truep
        cmdfacturar.Enabled = truep
        ProcesarVentaFacturarToolStripMenuItem.Enabled = truep
        AbrirPedidoToolStripMenuItem.Enabled = truep
        EliminarEstaPosibleVentaToolStripMenuItem.Enabled = truep
        OpcionesToolStripMenuItem.Enabled = truep
        ActualizarTodosLosPreciosDelPedidoTarjetaToolStripMenuItem.Enabled = truep
        ExportarDatosDelPedidoToolStripMenuItem.Enabled = truep
        ImprimirComoPedidoToolStripMenuItem.Enabled = truep
        TlPrint.Enabled = truep
        ToolStripButton6.Enabled = truep ' Buscador
        txtsearch.Enabled = truep
        tladdcustom.Enabled = truep
        If truep = False Then
            MoverItemsAUnNuevoPedidoToolStripMenuItem.Text = "Cancelar Mover Items a un nuevo Pedido"
        Else
            MoverItemsAUnNuevoPedidoToolStripMenuItem.Text = "Mover Items a un nuevo Pedido"
        End If
    End Sub

    ''' <summary>
    ''' Enables the price box for a selected product other than "SERVICIO". The first time, it
    ''' requires the Seguro authorization; after that, EditandoPrecioN lets later calls just refocus
    ''' the box.
    ''' </summary>
    Private Sub EditarPrecioManualmenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarPrecioManualmenteToolStripMenuItem.Click
        If txtsearch.Text = "" Then Exit Sub
        If UCase(txtsearch.Text) = "SERVICIO" Then Exit Sub
        If lblfind.Text = "" Then
            MsgBox("¡Debe seleccionar un producto o servicio para cambiar su precio!",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Sin producto seleccionado")
            Exit Sub
        End If
        If EditandoPrecioN Then
            txtprecio.Enabled = True
            txtprecio.Focus()
            Exit Sub
        End If

        ' HrespA is cleared first, so editing proceeds only if the Seguro call sets it to True.
        HrespA = False
        Seguro(15, "Cambiar precio producto " + LBLCODE.Text + "-" + lblfind.Text)
        If Not HrespA Then Exit Sub

        txtprecio.Enabled = True
        EditandoPrecioN = True
        txtprecio.Focus()
    End Sub

    ''' <summary>
    ''' MonedaAlgoritmo 0, 1 and 2 select the consult currency through these three menu items. A
    ''' change is refused while LBLCODE shows a selected product, so the shown price keeps the
    ''' currency it was fetched in.
    ''' </summary>
    Private Sub mnuConsult1_Click(sender As Object, e As EventArgs) Handles mnuConsult1.Click
        If LBLCODE.Text <> "" Then
            MsgBox("¡No puede cambiar la moneda de consulta mientras tenga un producto o servicio seleccionado!", MsgBoxStyle.Exclamation, "Cambio de moneda de consulta")
            Exit Sub
        End If
        MonedaAlgoritmo = 0
        label31.Text = "Precio " & DevMonedaSTR(MonedaAlgoritmo)
        mnuConsult1.Checked = True
        MnuConsult2.Checked = False
        MnuConsult3.Checked = False
    End Sub

    Private Sub MnuConsult2_Click(sender As Object, e As EventArgs) Handles MnuConsult2.Click
        If LBLCODE.Text <> "" Then
            MsgBox("¡No puede cambiar la moneda de consulta mientras tenga un producto o servicio seleccionado!", MsgBoxStyle.Exclamation, "Cambio de moneda de consulta")
            Exit Sub
        End If
        MonedaAlgoritmo = 1
        label31.Text = "Precio " & DevMonedaSTR(MonedaAlgoritmo)
        MnuConsult2.Checked = True
        mnuConsult1.Checked = False
        MnuConsult3.Checked = False
    End Sub

    Private Sub MnuConsult3_Click(sender As Object, e As EventArgs) Handles MnuConsult3.Click
        If LBLCODE.Text <> "" Then
            MsgBox("¡No puede cambiar la moneda de consulta mientras tenga un producto o servicio seleccionado!", MsgBoxStyle.Exclamation, "Cambio de moneda de consulta")
            Exit Sub
        End If
        MonedaAlgoritmo = 2
        label31.Text = "Precio " & DevMonedaSTR(MonedaAlgoritmo)
        MnuConsult3.Checked = True
        MnuConsult2.Checked = False
        mnuConsult1.Checked = False
    End Sub

    ''' <summary>
    ''' Toggles a mode in which several grid rows can be selected to move to a new order. Entering
    ''' the mode needs the title to be exactly "Ventas" and at least two rows. Leaving it restores
    ''' single selection and re-enables the other actions.
    ''' </summary>
    Private Sub MoverItemsAUnNuevoPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoverItemsAUnNuevoPedidoToolStripMenuItem.Click
        If NmoverHastaNewPedido Then
            NmoverHastaNewPedido = False
            BloquearTodoLodemas(True)
            db1.MultiSelect = False
        Else
            If Text <> "Ventas" Then
                MsgBox("¡Actualmente se está realizando una " & Text & ", Devuelva todos los productos si desea salir!", MsgBoxStyle.Exclamation, "Función deshabilitada")
                Exit Sub
            End If
            If db1.Rows.Count = 0 Then
                MsgBox("¡No hay nada que Guardar!", MsgBoxStyle.Exclamation, "Factura Vacia")
                Exit Sub
            End If
            If db1.Rows.Count < 2 Then
                MsgBox("¡Deben existir un minimo de Items para mover a otro pedido!", MsgBoxStyle.Exclamation, "No hay suficientes Itmes")
                Exit Sub
            End If
            MsgBox("¡Seleccione algunos items a mover a un nuevo pedido y luego pulse Guardar Pedido!", MsgBoxStyle.Exclamation, "Dividir pedido en otro")
            NmoverHastaNewPedido = True
            BloquearTodoLodemas(False)
            db1.MultiSelect = True
            db1.Focus()
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

    End Sub

    ''' <summary>
    ''' Stores the chosen text in Tag only when the user is in the box, so changes made in code do
    ''' not overwrite it.
    ''' </summary>
    Private Sub Txtprecio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtprecio.SelectedIndexChanged
        If Not txtprecio.Focused Then Exit Sub
        txtprecio.Tag = txtprecio.Text
    End Sub

    ''' <summary>
    ''' Runs automated sales tests on products "1" to "6" after a support key check; Val turns a
    ''' non-numeric count into 0.
    ''' </summary>
    Private Sub IniciarPruebasDeRobotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IniciarPruebasDeRobotToolStripMenuItem.Click

        MsgBox("¡Esta función genera una serie de pruebas de facturación y ventas con los productos de codigo 1,2,3,4,5 y 6, asegurese de estar en modo demo o sin data real de cliente !", MsgBoxStyle.Exclamation, "Pruebas robotizadas de serie de facturación")
        Dim pip As String = InputBox("¡Introduzca su clave de Evaluación!", "Función de Soporte")
        If pip <> "M1d3xd" Then Return

        Dim str1 As Integer = Val(InputBox("Introduzca el maximo de pruebas", "Inicio de protocolo automatizado"))
        ActivarRobotdePruebas(str1, "1", "2", "3", "4", "5", "6")

    End Sub

    ''' <summary>
    ''' Forwards the button click to the department search menu item.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        mnubuscardeparta.PerformClick()
    End Sub

    Private Sub txtprecio_TextChanged(sender As Object, e As EventArgs) Handles txtprecio.TextChanged
        If txtprecio.Focused = False Then Exit Sub
    End Sub

    ''' <summary>
    ''' Writes the same fourteen-line layout that quitar_inicia_Conf reads, with "x" on every line.
    ''' Index 11 stores the three consult-currency checks as digits, and indexes 12 and 13 hold
    ''' fixed zeros.
    ''' </summary>
    Private Sub LocalSaveConf()
        Try
            'esto me crea o abre un archivo
            FileOpen(1, RutaLocal.ToString & "COVLOCAL.DAT", OpenMode.Output)
            ' esto me guarda en el archivo las variables declaradas
            PrintLine(1, "x" & 0)
            PrintLine(1, "x" & EscogerCantidadToolStripMenuItem.CheckState)
            PrintLine(1, "x" & SelecionarPreciosToolStripMenuItem.CheckState)
            PrintLine(1, "x" & 0)
            PrintLine(1, "x" & PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState)
            PrintLine(1, "x" & predefinirPrServicio.CheckState)
            PrintLine(1, "x" & PredefinirPagosMultiplesToolStripMenuItem.CheckState)
            PrintLine(1, "x" & EnMonedaActualToolStripMenuItem.CheckState & EnMonedaAToolStripMenuItem.CheckState & EnMonedaBToolStripMenuItem.CheckState)
            PrintLine(1, "x" & mnumoneda1.CheckState & mnumoneda2.CheckState & mnumoneda3.CheckState)
            PrintLine(1, "x" & Val(lblubica.Text))
            PrintLine(1, "x" & mnushowmsgothers.CheckState)
            PrintLine(1, "x" & mnuConsult1.CheckState & MnuConsult2.CheckState & MnuConsult3.CheckState)
            PrintLine(1, "x" & 0)
            PrintLine(1, "x" & 0)
            'esto me guarda un archivo lista
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
        End Try
    End Sub


End Class

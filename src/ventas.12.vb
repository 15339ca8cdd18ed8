Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown fires only the first time the form is displayed, after Load, so the cursor starts in
    ''' the product search box once and later re-activation leaves focus where it is.
    ''' </summary>
    Private Sub ventas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtsearch.Focus()
    End Sub

    ' Blinks the found item's name while it waits to be added (LimpiarCtrls stops it).
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick swaps black and blue; any colour other than black set elsewhere becomes black
        ' on the next tick.
        lblfind.ForeColor = If(lblfind.ForeColor = Color.Black, Color.Blue, Color.Black)
    End Sub

    ''' <summary>
    ''' Resets the background to the normal window colour on leaving, but only while the box is
    ''' enabled, so a disabled quantity box keeps its current colour.
    ''' </summary>
    Private Sub txtcant_LostFocus(sender As Object, e As EventArgs) Handles txtcant.LostFocus
        If txtcant.Enabled Then txtcant.BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Same rule as the quantity box; txtprecio is only enabled while the price-selection menu item
    ''' is checked.
    ''' </summary>
    Private Sub txtprecio_LostFocus(sender As Object, e As EventArgs) Handles txtprecio.LostFocus
        If txtprecio.Enabled Then txtprecio.BackColor = SystemColors.Window
    End Sub

    '----------------- Toolbar twins of the menu items
    Private Sub tlopenpedido_Click(sender As Object, e As EventArgs) Handles tlopenpedido.Click
        ' Each toolbar button below only forwards to its menu item with PerformClick, so the menu
        ' handler holds the logic and a change there reaches both.
        AbrirPedidoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub tlsavepedido_Click(sender As Object, e As EventArgs) Handles tlsavepedido.Click
        GuardarPedidoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub TlPrint_Click(sender As Object, e As EventArgs) Handles TlPrint.Click
        ImprimirToolStripMenuItem.PerformClick()
    End Sub
    Private Sub cmdfacturar_Click(sender As Object, e As EventArgs) Handles cmdfacturar.Click
        ' The invoice button takes the same route as the toolbar buttons.
        ProcesarVentaFacturarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub tladdcustom_Click(sender As Object, e As EventArgs) Handles tladdcustom.Click
        AgregarClienteToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        BuscarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub Tldevol1_Click(sender As Object, e As EventArgs) Handles Tldevol1.Click
        DevolverToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        SalirToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        AgregarServicioToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        CambiarDeProductosToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        AplicarDescuentoAProductoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        DevolverTodosToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        ExportarDatosDelPedidoToolStripMenuItem.PerformClick()
    End Sub
    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        RepetirUltimoCódigoToolStripMenuItem.PerformClick()
    End Sub

    '----------------- Options
    Private Sub BuscarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarToolStripMenuItem.Click
        ' The list opened follows the mode in lbltipe1, which CambiarDeProductos flips.
        ' "Servicios" opens the service list, and any other text opens the product search. Either
        ' one is shown as a child of Main, with lblllamada set to "Ventas" and its add button
        ' enabled.
        If lbltipe1.Text = "Servicios" Then
            ListadoServicios.lblllamada.Text = "Ventas"
            ListadoServicios.btnadd.Enabled = True
            ListadoServicios.Text = "Lista de Servicios"
            ListadoServicios.MdiParent = Main
            ListadoServicios.Show()
        Else
            Busqueda.lblllamada.Text = "Ventas"
            Busqueda.TlAdd.Enabled = True
            Busqueda.MdiParent = Main
            Busqueda.Show()
        End If
    End Sub

    Private Sub CambiarDeProductosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarDeProductosToolStripMenuItem.Click
        ' The pending item and the search text are cleared before the mode flips. Any text other
        ' than "Servicios" becomes "Servicios", so the label always ends in one of the two modes.
        LimpiarCtrls()
        txtsearch.Text = ""
        If lbltipe1.Text = "Servicios" Then lbltipe1.Text = "Productos" Else lbltipe1.Text = "Servicios"
        txtsearch.Focus()
    End Sub

    ' A free-text service line (code SERVICIO, type 5), priced with tax included like the other lines.
    Private Sub AgregarServicioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarServicioToolStripMenuItem.Click
        ' InputBox returns an empty string on Cancel, so cancelling and a blank description both
        ' leave without adding anything.
        Dim Ndescribe As String = Trim(InputBox("Descripción del servicio", "Agregar Servicio"))
        If Ndescribe = "" Then Exit Sub
        Dim Nprecio As String = InputBox("Precio " & Mone.ToString, "Agregar Servicio")
        ' The price must parse as a number above zero. For example, "0", "-5" or "abc" show the
        ' message and add nothing. IsNumeric and CDbl both follow the current culture's decimal
        ' separator.
        If Not IsNumeric(Nprecio) OrElse CDbl(Nprecio) <= 0 Then
            MsgBox("¡El Precio de venta es Incorrecto!", MsgBoxStyle.Exclamation, "Precio Igual o menor que Cero (0)")
            Exit Sub
        End If
        ' The item found earlier is cleared first, so it is not left pending beside the new
        ' service line.
        LimpiarCtrls()
        ' Quantity is 1 and the price is the one entered. The tax-name argument is
        ' DevTaxNameSTR(1) when IsContribuyente is True and DevTaxNameSTR(0) otherwise, and the
        ' unit is DevUniMedidaStr(0).
        Add_EServicio(Ndescribe.ToUpper, 1, CDbl(Nprecio), DevTaxNameSTR(If(IsContribuyente, 1, 0)), DevUniMedidaStr(0), "", 0, 0)
        ' The display gets the currency plus the Lbltotalventa text, read after the line is added.
        DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
        txtsearch.Focus()
    End Sub

    Private Sub SelecionarPreciosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelecionarPreciosToolStripMenuItem.Click
        ' When yesF7 is False, the price field can never be unlocked from here.
        If yesF7 = False Then MsgBox("¡Función No Disponible o Bloqueda!", vbExclamation, "Configuración del Programa") : Exit Sub
        ' The check state and txtprecio.Enabled move together. A click on a checked item unchecks
        ' it and locks the price; a click on an unchecked item checks it and unlocks the price.
        If SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Checked Then SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Unchecked : txtprecio.Enabled = False : Exit Sub
        SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Checked : txtprecio.Enabled = True
    End Sub

    Private Sub PredefinirBusquedaPorReferenciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PredefinirBusquedaPorReferenciaToolStripMenuItem.Click
        With PredefinirBusquedaPorReferenciaToolStripMenuItem
            .Checked = Not .Checked
            ' Label32 reads "Ref..." while the option is checked and "Código" otherwise.
            Label32.Text = If(.Checked, "Ref...", "Código")
        End With
    End Sub

    Private Sub predefinirPrServicio_Click(sender As Object, e As EventArgs) Handles predefinirPrServicio.Click
        predefinirPrServicio.Checked = Not predefinirPrServicio.Checked
        ' The new default is applied to lbltipe1 at once only when no item is loaded (LBLCODE
        ' empty). Otherwise the current mode stays until it is changed.
        If LBLCODE.Text = "" Then lbltipe1.Text = If(predefinirPrServicio.Checked, "Servicios", "Productos")
    End Sub

    Private Sub PredefinirPagosMultiplesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PredefinirPagosMultiplesToolStripMenuItem.Click
        PredefinirPagosMultiplesToolStripMenuItem.Checked = Not PredefinirPagosMultiplesToolStripMenuItem.Checked
    End Sub

    Private Sub mnudep_Click(sender As Object, e As EventArgs) Handles ExistenciaLocalToolStripMenuItem.Click, mnudep1.Click, mnudep2.Click, mnudep3.Click, mnudep4.Click, mnudep5.Click, mnudep6.Click, mnudep7.Click, mnudep8.Click, mnudep9.Click, mnudep10.Click
        ' One handler serves the local-stock item and the ten deposit items. Changing location is
        ' refused while LBLCODE holds a selected item.
        If LBLCODE.Text <> "" Then
            MsgBox("¡No puede cambiar la ubicación mientras tenga un producto o servicio seleccionado!", MsgBoxStyle.Exclamation, "Ubicación")
            Exit Sub
        End If
        ' The position of sender in this array becomes the location number. ExistenciaLocal gives
        ' 0, and mnudep3, for example, gives 3.
        Locldepositos(Array.IndexOf(New Object() {ExistenciaLocalToolStripMenuItem, mnudep1, mnudep2, mnudep3, mnudep4, mnudep5, mnudep6, mnudep7, mnudep8, mnudep9, mnudep10}, sender), False)
    End Sub

    '----------------- Client by RIF
    Private Sub TxtRif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtRif.KeyPress
        ' Every typed character is upper-cased. Only Enter (character 13) goes on to the lookup,
        ' and Handled keeps the TextBox from processing that Enter itself.
        e.KeyChar = UCase(e.KeyChar)
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If Trim(TxtRif.Text) = "" Then Exit Sub
        ' LocalCliente returns True when the RIF is found, and focus then moves to the product
        ' search. Otherwise the message shows and focus goes to the client name.
        If LocalCliente(TxtRif.Text, 1) Then
            txtsearch.Focus()
        Else
            MsgBox("¡Cliente No Registrado!", MsgBoxStyle.Exclamation, "Cliente")
            LblNcliente.Focus()
        End If
    End Sub

    ' A new RIF typed by hand drops the client loaded before, so its id is not billed.
    Private Sub TxtRif_TextChanged(sender As Object, e As EventArgs) Handles TxtRif.TextChanged
        ' Only typing by the user counts. Changes made while the box lacks focus, such as filling
        ' it in code, and changes with no client loaded (lblidcl 0) are ignored.
        If Not TxtRif.Focused Or Val(lblidcl.Text) = 0 Then Exit Sub
        ' Every client field and flag goes back to 0 or empty. For example, a loaded client with
        ' id 57 drops to 0 on the first key typed.
        lblidcl.Text = 0 : LblNcliente.Text = "" : TxtDirv.Text = "" : TxtTelV.Text = "" : LblEmail.Text = ""
        LblContribuyente.Text = 0 : LblIdentifica.Text = 0 : LblJuridico.Text = 0 : lblagente.Text = 0
    End Sub

    '----------------- Lines of the order
    Private Sub DevolverToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DevolverToolStripMenuItem.Click
        If db1.Rows.Count < 1 Then Exit Sub
        ' When the grid has no current row, the index already held in Slrow is used. DevolverItem
        ' checks that it is in range.
        If db1.CurrentRow IsNot Nothing Then Slrow = db1.CurrentRow.Index
        DevolverItem(Slrow)
    End Sub

    Private Sub RemoverElUltimoItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoverElUltimoItemToolStripMenuItem.Click
        If db1.Rows.Count < 1 Then Exit Sub
        ' The last row is Count - 1; for example, with 3 lines, row 2 is returned.
        DevolverItem(db1.Rows.Count - 1)
    End Sub

    ' Returns one line to stock and removes it from the order, as DevolverTodos does for all lines.
    Private Sub DevolverItem(ByVal F As Integer)
        ' F must be a row index from 0 to Count - 1; anything else does nothing.
        If F < 0 Or F > db1.Rows.Count - 1 Then Exit Sub
        ' The question shows column 0 (the quantity, as ModificarProducto treats it) and the
        ' column 2 text.
        If MsgBox("¿Desea Devolver " & db1.Item(0, F).Value & " x " & db1.Item(2, F).Value & " al Inventario?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar Devolución") = MsgBoxResult.No Then Exit Sub
        ' When DevItemsYes is above 0, Seguro(42, …) must set HrespA to True. HrespA is reset
        ' first, so an earlier True cannot let this return through.
        If DevItemsYes > 0 Then
            HrespA = False
            Seguro(42, "Quitar " & db1.Item(1, F).Value & " - " & db1.Item(2, F).Value)
            If Not HrespA Then Exit Sub
        End If
        ' Stock is restored before anything else. If RetornoItemsInventory fails, the line stays
        ' in the order and no return is recorded.
        If Not RetornoItemsInventory(Val(lblpedido.Text), Val(db1.Item(13, F).Value), db1.Item(1, F).Value, db1.Item(0, F).Value, Val(db1.Item(15, F).Value), db1.Item(18, F).Value, db1.Item(19, F).Value, Val(db1.Item(20, F).Value), Val(db1.Item(21, F).Value), db1.Item(23, F).Value, db1.Item(12, F).Value) Then
            MsgBox("Existen errores en la devolución", MsgBoxStyle.Critical, "Errores 1")
            Exit Sub
        End If
        ' Order matters here. The return is logged from grid row F, then the record keyed by
        ' column 36 is deleted, and only then is the grid reloaded, because after RecargarItems
        ' row F no longer means this line.
        InforMarDevolucionesFromVentas(db1, F, Val(lblpedido.Text), Val(lblidcl.Text), 0)
        BorrarItemEspecifico(db1.Item(36, F).Value, Val(lblpedido.Text))
        RecargarItems(Val(lblpedido.Text))
        Tldevol1.Enabled = False
        DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
        ' The first argument is True only while lines remain in the order.
        EscribeInVisorPublicity(db1.Rows.Count > 0, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
    End Sub

    ' Changes the quantity of the selected line, reserving or releasing the difference in stock.
    Private Sub ModificarProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarProductoToolStripMenuItem.Click
        If db1.Rows.Count < 1 Then Exit Sub
        If db1.CurrentRow IsNot Nothing Then Slrow = db1.CurrentRow.Index
        Dim F As Integer = Slrow
        ' The prompt's default is the current quantity, so accepting it unchanged gives Dif 0 and
        ' exits.
        Dim Ncant As String = InputBox("Nueva cantidad de " & db1.Item(2, F).Value, "Modificar Producto", db1.Item(0, F).Value)
        ' Cancel (empty), text that is not a number, zero or a negative quantity all leave the
        ' line as it is.
        If Not IsNumeric(Ncant) OrElse CDbl(Ncant) <= 0 Then Exit Sub
        ' For example, going from 3 to 5 gives Dif 2, and going from 5 to 3 gives Dif -2.
        Dim Dif As Double = CDbl(Ncant) - CDbl(db1.Item(0, F).Value)
        If Dif = 0 Then Exit Sub
        ' Only types 0 and 2 touch reserved stock: type 2 through the combo calls and type 0
        ' through the product calls. Other types keep Res at 1 and go straight to the update.
        Dim Tipo As Integer = Val(db1.Item(13, F).Value)
        ' Stock moves are scaled by column 23 when it is above 1, and by 1 otherwise. For example,
        ' Dif 2 with column 23 at 12 reserves 24.
        Dim Emp As Double = If(Val(db1.Item(23, F).Value) > 1, Val(db1.Item(23, F).Value), 1)
        Dim Res As Integer = 1
        If Tipo = 0 Or Tipo = 2 Then
            ' A positive Dif reserves Dif*Emp more; a negative Dif releases -Dif*Emp. Column 15 is
            ' passed to every call.
            If Dif > 0 And Tipo = 2 Then Res = Pro.Set_Combos_Compromete(db1.Item(1, F).Value, Dif * Emp, Val(db1.Item(15, F).Value), False)
            If Dif > 0 And Tipo = 0 Then Res = Pro.Set_ComprometeProducts(db1.Item(1, F).Value, Dif * Emp, Val(db1.Item(15, F).Value), False)
            If Dif < 0 And Tipo = 2 Then Res = Pro.Des_Combos_Compromete(db1.Item(1, F).Value, -Dif * Emp, Val(db1.Item(15, F).Value))
            If Dif < 0 And Tipo = 0 Then Res = Pro.Des_ComprometeProducts(db1.Item(1, F).Value, -Dif * Emp, Val(db1.Item(15, F).Value))
        End If
        ' Res 2 or 4 is reported as insufficient stock, and any other value except 1 as a data
        ' error. In both cases the line and the grid are left untouched.
        If Res = 2 Or Res = 4 Then MsgBox("¡No hay existencia suficiente para cubrir esta cantidad!", MsgBoxStyle.Exclamation, "Existencia insuficiente") : Exit Sub
        If Res <> 1 Then MsgBox("¡Imposible realizar esta operación!", MsgBoxStyle.Exclamation, "Error de Datos") : Exit Sub
        ' The new quantity and the column 3 price are written to the record keyed by column 36.
        ' The grid is then reloaded before the total is shown.
        ModificarExisteItemUpDown(db1.Item(36, F).Value, CDbl(Ncant), CDbl(db1.Item(3, F).Value), Val(lblpedido.Text))
        RecargarItems(Val(lblpedido.Text))
        DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
        EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
    End Sub

    ' Shows the product's picture enlarged.
    Private Sub pbpicture_Click(sender As Object, e As EventArgs) Handles pbpicture.Click
        ' With no picture loaded, a click does nothing.
        If pbpicture.Image Is Nothing Then Exit Sub
        ' A temporary 600x600 modal form, titled with the found item's name, shows the same Image
        ' zoomed to fit. Using disposes the form once ShowDialog returns.
        Using F As New Form With {.Text = lblfind.Text, .Size = New Size(600, 600), .StartPosition = FormStartPosition.CenterScreen}
            F.Controls.Add(New PictureBox With {.Dock = DockStyle.Fill, .Image = pbpicture.Image, .SizeMode = PictureBoxSizeMode.Zoom})
            F.ShowDialog()
        End Using
    End Sub

End Class

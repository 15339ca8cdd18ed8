' Runs the sales form's order grid, the return of its items to inventory, the form reset, the
' checks before billing and the saving of an order. The order number in lblpedido, the total in
' Lbltotalventa and the customer fields are read by almost every routine here. Selecting a grid
' row records its index and enables the return tool, and a right click opens the mc1 menu. Billing
' runs a chain of guards and then ProcesarPagoNuevo, which copies the form's values into PagoNew
' and shows it modally. Returning every item and saving an order both rebuild the form from the
' stored order once they succeed.
Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the click and the key-up handlers call this, so moving through the grid with the
    ''' keyboard also updates Slrow. On an empty grid, Slrow and Tldevol1 are left unchanged.
    ''' </summary>
    Private Sub hacer()
        If db1.Rows.Count = 0 Then Exit Sub
        Slrow = Me.db1.CurrentRow.Index
        Me.Tldevol1.Enabled = True
    End Sub
    Private Sub db1_Click(sender As Object, e As EventArgs) Handles db1.Click
        hacer()
    End Sub
    Private Sub db1_KeyUp(sender As Object, e As KeyEventArgs) Handles db1.KeyUp
        hacer()
    End Sub
    Private Sub db1_MouseClick(sender As Object, e As MouseEventArgs) Handles db1.MouseClick
        If e.Button = MouseButtons.Right Then mc1.Show(db1, e.Location)
    End Sub
    Private Sub DevolverTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DevolverTodosToolStripMenuItem.Click
        If db1.Rows.Count < 1 Then Exit Sub
        Dim response As Short = MsgBox("¿Desea Devolver todos los Productos al Inventario?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar Devolución")
        If response = vbNo Then Exit Sub
        ' When DevItemsYes is set, the return continues only if Seguro leaves HrespA True.
        ' Clearing HrespA first keeps a True from an earlier check from letting this one through.
        If DevItemsYes > 0 Then
            HrespA = False
            Seguro(42, "Quitar Todos")
            If Not HrespA Then Exit Sub
        End If

        ' Counts the rows that RetornoItemsInventory did not return. Val turns a non-numeric cell
        ' into 0.
        Dim a As Integer
        For bnx As Short = 0 To db1.Rows.Count - 1

            If Not RetornoItemsInventory(Val(lblpedido.Text), Val(db1.Item(13, bnx).Value), db1.Item(1, bnx).Value, db1.Item(0, bnx).Value, Val(db1.Item(15, bnx).Value), db1.Item(18, bnx).Value, db1.Item(19, bnx).Value, Val(db1.Item(20, bnx).Value), Val(db1.Item(21, bnx).Value), db1.Item(23, bnx).Value, db1.Item(12, bnx).Value) Then
                a += 1
            Else
                ' Each row returned successfully is recorded against this order and customer id,
                ' even if another row fails later.
                InforMarDevolucionesFromVentas(db1, bnx, Val(lblpedido.Text), Val(lblidcl.Text), 0)
            End If
        Next

        ' The order is emptied and reloaded only if every row succeeded. For example, with 5 rows
        ' of which 2 fail, a is 2, the grid stays as it was and the message title reads "Errores
        ' 2".
        If a = 0 Then
            BorrarTodosLosItems(Val(lblpedido.Text))
            RecargarItems(Val(lblpedido.Text))
            DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
            ' A positive total shows the customer and the amounts on the public display, and a
            ' total of zero or less blanks it.
            If CDbl(Lbltotalventa.Text) > 0 Then
                EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
            Else
                EscribeInVisorPublicity(False, "", "", "")
            End If
        Else
            MsgBox("Existen errores en la devolución", MsgBoxStyle.Critical, "Errores " & a)
        End If

    End Sub

    ''' <summary>
    ''' Passing VALU as True keeps the order number and lblcard, so the current order can be
    ''' refilled. The default clears them to 0.
    ''' </summary>
    Sub Local_Clears(Optional ByVal VALU As Boolean = False)
        db1.Rows.Clear()
        LImpiarCliente()
        lbldesc.Text = 0
        lblrecarga.Text = 0

        lbliva.Text = 0
        lbldpor.Text = 0
        lblprr.Text = 0
        lblretiroefec.Text = 0
        lbligtf.Text = 0
        lblcupnro.Text = ""
        lblmsellerint.Text = 0
        lblmultiseller.Text = ""
        ' The return tool stays off until hacer runs again on a selected row.
        NedKey = False
        Tldevol1.Enabled = False
        ' In a single-line If, both statements after Then depend on the condition, so lblcard is
        ' also kept when VALU is True.
        If Not VALU Then lblpedido.Text = 0 : lblcard.Text = 0
    End Sub
    Private Sub ProcesarVentaFacturarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcesarVentaFacturarToolStripMenuItem.Click
        ' Main's state is refreshed before its status label is read, so the day-finished check
        ' sees the current value.
        Main.UpdateHeres()
        If Main.Lblestado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", vbInformation, "Denegado el Acceso")
            Exit Sub
        End If

        If Soy_Sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", vbCritical, "Función Deshabilitada en Sucursales")
            Exit Sub
        End If
        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", vbCritical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If
        If TxtRif.Text = "" Or LblNcliente.Text = "" Then
            ' When ModoRobot is 1, a missing customer is filled in rather than blocking the sale.
            ' An empty RIF gets fixed test data, and otherwise the RIF is looked up with
            ' LocalCliente.
            If Not ModoRobot = 1 Then
                MsgBox("¡Debe especificar un Cliente para continuar!", vbExclamation, "Datos imcompletos")
                TxtRif.Focus()
                Exit Sub
            End If
            If TxtRif.Text = "" Then
                TxtRif.Text = "V12345678"
                LblNcliente.Text = "Cliente de Prueba ROBOT"
                TxtDirv.Text = "Dirección de Prueba"
                TxtTelV.Text = "0"
            Else
                LocalCliente(TxtRif.Text, 1)
            End If

        End If
        ' Or evaluates both sides, so Lbltotalventa must parse as a number even when the grid is
        ' empty.
        If db1.Rows.Count = 0 Or CDbl(Lbltotalventa.Text) <= 0 Then
            MsgBox("¡No hay productos o valores para procesar!", vbExclamation, "No se ha definido nada en el pedido")
            Exit Sub
        End If
        ' This only shows a message. Execution goes on to the following checks.
        If SoyFacturadorPOSCaja = 0 Then MsgBox("¡Equipo No autorizado como CAJA - POS según el plan adquirido de Renovación!", vbCritical + vbOKOnly, "Función no permitida para este Equipos")

        If ComprobarItemsMaximosinFact() Then
            MsgBox("¡La facturación supera el maximo de Items para facturar!", vbExclamation, "Items superan el maximo permitido")
            Exit Sub
        End If
        If Pfiscal Then
            ' The printer name must begin with exactly "Impresora Fiscal". If reading the
            ' printer's date and time fails, it is initialised and read once more, and a second
            ' failure leaves without a message.
            If Strings.Left(ImpFact.ToString, 16) = "Impresora Fiscal" Then
                PFNerror = False
                Dim PPf As New Fiscales
                PPf.Get_FuncionesPF(ImpFact.ToString, 0)
                If Not PPf.Get_fechayhoraPF(ImpFact.ToString) Then
                    PPf.Set_IniciaPF(ImpFact.ToString)
                    If Not PPf.Get_fechayhoraPF(ImpFact.ToString) Then Exit Sub
                End If
                ' PFNerror is cleared before the printer calls, so only an error raised during
                ' them stops the sale here.
                If PFNerror Then
                    MsgBox("No hay comunicación con la Impresora", vbCritical, "Impresora Fiscal")
                    Exit Sub
                End If
            Else
                MsgBox("¡No se ha detectado la Impresora Fiscal!", vbCritical, "Impresora Fiscal")
                Exit Sub
            End If
        Else
            ' Without a fiscal printer, a program date that differs from today only warns and does
            ' not stop the sale. Both dates are compared as text formatted as the program's date label.
            If Not Main.LblFecaja.Text = FechaFormatedCustomFromYMD(Today) Then
                MsgBox("¡La fecha del programa: " & Main.LblFecaja.Text & " es diferente a la fecha del computador: " & Today.Date & ", Tenga este detalle en consideración antes de facturar!", vbExclamation, "Fecha del programa distinta a la fecha del computador")
            End If
        End If
        ' This point is reached only after every guard above has passed.
        ProcesarPagoNuevo()

    End Sub
    Public Sub ProcesarPagoNuevo()
        PagoNew.LblPedidoE.Text = "Pedido # " & lblpedido.Text
        PagoNew.LblPedidoE.Tag = lblpedido.Text
        PagoNew.lblsub.Text = LBLSUBtotal.Text
        ' The final amount adds the cash withdrawal to the sale total. For example, a total of 100
        ' and a withdrawal of 20 give 120, rounded to DecTot decimals.
        PagoNew.LblFinal.Text = My_Formati(CDbl(Lbltotalventa.Text) + CDbl(lblretiroefec.Text), DecTot, 1)
        PagoNew.LblPredefinirPagos.Text = 0
        If PredefinirPagosMultiplesToolStripMenuItem.CheckState = CheckState.Checked Then
            PagoNew.LblPredefinirPagos.Text = 1
        End If

        PagoNew.lblprd.Text = Format(CDbl(lbldpor.Text), "0.00")
        PagoNew.lbliva.Text = lblimpuestos.Text
        PagoNew.lbldesc1.Text = lbldesc.Text
        ' A stored customer is passed by id alone. Otherwise each text field is copied only when
        ' it is non-empty, since an empty string equals Nothing in a VB comparison, and the name
        ' and RIF are uppercased.
        If Val(lblidcl.Text) > 0 Then
            PagoNew.lblidcl.Text = Val(lblidcl.Text)
        Else
            If LblNcliente.Text = Nothing Then Else PagoNew.LblNcliente.Text = UCase(LblNcliente.Text)
            If TxtRif.Text = Nothing Then Else PagoNew.TxtRif.Text = UCase(TxtRif.Text)
            If TxtDirv.Text = Nothing Then Else PagoNew.TxtDirv.Text = TxtDirv.Text
            If TxtTelV.Text = Nothing Then Else PagoNew.TxtTelV.Text = TxtTelV.Text
            If LblEmail.Text = Nothing Then Else PagoNew.LblEmail.Text = LblEmail.Text
        End If

        If LblMensaje.Text = Nothing Then Else PagoNew.txtotrosmsg.Text = LblMensaje.Text

        ' The tag is reset on every call, so "x1" with seller id 0 appears only when
        ' MultiplesVendedores is on.
        PagoNew.lblidvende.Tag = ""


        If MultiplesVendedores Then
            PagoNew.lblidvende.Text = 0
            PagoNew.lblidvende.Tag = "x1"
        End If
        DisplayLCD("Total a Pagar ", Mone.ToString & " " & Lbltotalventa.Text)
        EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
        ' ShowDialog blocks until the payment form closes.
        PagoNew.ShowDialog()
    End Sub
    Private Sub AgregarClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarClienteToolStripMenuItem.Click
        listaClientes.chkopcion.Text = "Agregar Resultados a Ventas"
        listaClientes.Show()
    End Sub

    Private Sub GuardarPedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarPedidoToolStripMenuItem.Click
        ' Saving is allowed only when the form's title is exactly "Ventas".
        If Me.Text <> "Ventas" Then
            MsgBox("¡Actualmente se está realizando una " & Me.Text & ", Devuelva todos los productos si desea salir!", vbExclamation, "Función deshabilitada")
            Exit Sub
        End If
        If TxtRif.Text = "" Or LblNcliente.Text = "" Then
            MsgBox("¡Debe especificar un Cliente para continuar!", vbExclamation, "Datos imcompletos")
            TxtRif.Focus()
            Exit Sub
        End If
        If db1.Rows.Count = 0 Then
            MsgBox("¡No hay nada que Guardar!", vbExclamation, "Factura Vacia")
            Exit Sub
        End If
        ' This uses the same confirmation pattern as the full return, with code 86 and a text
        ' naming the order and its total.
        If yessavepedid Then
            HrespA = False
            Seguro(86, "Pedido " & lblpedido.Text & " por " & Mone.ToString & " " & Lbltotalventa.Text)
            If Not HrespA Then Exit Sub
        End If
        ' The order is written with the program date from Main and the uppercased user name. After
        ' success the whole form is cleared, including the order number, and AutosumaFac runs
        ' before the display is updated.
        If ActualizarPedidosTodos(Val(lblpedido.Text), 0, Main.LblFecaja.Text, Lbltotalventa.Text, YoSoy.ToUpper, Val(lblidcl.Text), TxtRif.Text, LblNcliente.Text, TxtDirv.Text, TxtTelV.Text, LblMensaje.Text, 0, lbldpor.Text, lblprr.Text, "", "", lblmoneda.Text, "", "", "", "", "", 0) Then
            MsgBox("Pedido # " & lblpedido.Text & ", Guardado satisfactoriamente", vbInformation, "Pedidos")
            Local_Clears()

            AutosumaFac()
            DisplayLCD("  Proximo Cliente ", " ")
            EscribeInVisorPublicity(True, LblNcliente.Text, Lbltotalventa.Text, lbltotalarticulos.Text)
        Else
            MsgBox("¡Error al guardar el pedido!", vbInformation, "Error al actualizar")
        End If

    End Sub

End Class

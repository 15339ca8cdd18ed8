''' <summary>
''' Collects the payments for the sale held in ventas in the dbpagos grid and turns that sale into
''' an invoice. On load it fills the payment forms and currencies, loads a known client's data and
''' proposes the whole amount. Every change to the grid then goes through Recalcular, which shows
''' the paid total and what remains. Facturar first checks that the payments cover the total; an
''' unpaid part is allowed only for a client with an id, after confirmation, and becomes credit. It
''' then issues the invoice, records the sale, books stock, saves payments and any debt, moves
''' affiliate dates, and finally releases the order and resets ventas.
''' </summary>
Public Class PagoNew

    Private Sub PagoNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PagoCtrlNew.CargarFormasPago(cmbforma, cmbmoneda, dbpagos)
        ' A known client comes by id only; the rest is read from clientes.
        If Val(lblidcl.Text) > 0 Then
            ' ObtenerDatosdeClientes returns pipe-separated fields; indexes 1 to 5 fill name, tax
            ' id, address, phone and email.
            Dim f() As String = Split(ObtenerDatosdeClientes(lblidcl.Text, 0), "|")
            ' With fewer than six fields the client labels keep their current text.
            If UBound(f) >= 5 Then
                LblNcliente.Text = f(1) : TxtRif.Text = f(2) : TxtDirv.Text = f(3) : TxtTelV.Text = f(4) : LblEmail.Text = f(5)
            End If
        End If
        ' The "x1" tag marks a sale without a single seller, and Facturar later sends "Varios" as
        ' the seller name.
        If lblidvende.Tag = "x1" Then lblidvende.Text = "0 (Varios)"
        ' Without predefined multiple payments the whole amount is proposed as one payment.
        If LblPredefinirPagos.Text = "0" Then txtmonto.Text = LblFinal.Text
        Recalcular()
    End Sub

    Private Sub Recalcular()
        Dim p As Double = PagoCtrlNew.TotalPagos(dbpagos)
        lbltotpagado.Text = My_Formati(p, DecTot, 1)
        ' The remainder goes negative when payments exceed the total, e.g. total 100 with 120 paid
        ' shows -20.
        lblresta.Text = My_Formati(CDbl(LblFinal.Text) - p, DecTot, 1)
    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        ' Totals refresh only when AgregarPago reports that it added a row.
        If PagoCtrlNew.AgregarPago(dbpagos, cmbforma, cmbmoneda, txtmonto, txtref) Then Recalcular()
    End Sub

    Private Sub btnquitar_Click(sender As Object, e As EventArgs) Handles btnquitar.Click
        If dbpagos.CurrentRow Is Nothing Then Exit Sub
        dbpagos.Rows.Remove(dbpagos.CurrentRow)
        Recalcular()
    End Sub

    Private Sub txtmonto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmonto.KeyPress
        ' Enter in the amount box adds the payment as if the add button were clicked.
        If e.KeyChar = Chr(13) Then btnagregar.PerformClick()
    End Sub

    Private Sub cmdcancelar_Click(sender As Object, e As EventArgs) Handles cmdcancelar.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Non-numeric label text counts as 0 instead of making CDbl throw.
    ''' </summary>
    Private Function Num(ByVal t As String) As Double
        If IsNumeric(t) Then Return CDbl(t)
        Return 0
    End Function

    Private Sub cmdfacturar_Click(sender As Object, e As EventArgs) Handles cmdfacturar.Click
        Dim total As Double = Num(LblFinal.Text)
        Dim pagado As Double = PagoCtrlNew.TotalPagos(dbpagos)
        Dim credito As Double = 0
        Dim cid As Integer = Val(lblidcl.Text)
        ' Only underpayment is checked here; overpayment goes on without creating credit.
        If pagado < total Then
            ' The unpaid part becomes a receivable of the client.
            If cid = 0 Then
                MsgBox("¡El monto pagado es menor al total a pagar!", MsgBoxStyle.Exclamation, "Pago incompleto")
                Exit Sub
            End If
            If MsgBox("¿Registrar " & Mone.ToString & " " & My_Formati(total - pagado, DecTot, 1) & " como crédito del cliente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Venta a crédito") = MsgBoxResult.No Then Exit Sub
            ' Credit is the unpaid difference read back from its formatted text, e.g. total 100
            ' with 60 paid gives 40.
            credito = CDbl(My_Formati(total - pagado, DecTot, 0))
        End If
        ' Collected is capped at the total, e.g. 120 paid on 100 records 100 collected.
        Dim cobrado As Double = Math.Min(pagado, total)
        Dim pedido As Integer = Val(LblPedidoE.Tag)
        Dim fecha As String = Main.LblFecaja.Text
        Dim hora As String = Main.LblHora.Text
        Dim tasa As Double = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)
        Dim vendedor As String = If(lblidvende.Tag = "x1", "Varios", "")
        ' The arrays are sized n+1, so three payment rows give n = 2 and three slots; an empty
        ' grid still gets one slot.
        Dim n As Integer = Math.Max(dbpagos.Rows.Count - 1, 0)
        Dim MontosPagados(n) As Double
        Dim MontosPagadosDet(n) As String
        Dim detPago As String = ""
        For i As Integer = 0 To dbpagos.Rows.Count - 1
            MontosPagados(i) = CDbl(dbpagos.Item(6, i).Value)
            ' Column 6 holds each payment's amount, and columns 0, 2, 4 and 7 are joined with
            ' pipes as its detail.
            MontosPagadosDet(i) = dbpagos.Item(0, i).Value & "|" & dbpagos.Item(2, i).Value & "|" & dbpagos.Item(4, i).Value & "|" & dbpagos.Item(7, i).Value
            detPago &= dbpagos.Item(0, i).Value & " " & dbpagos.Item(2, i).Value & " " & dbpagos.Item(4, i).Value & ";"
        Next
        With ventas
            ' The fifth base adds lblex to lblb5.
            Dim b() As Double = {Num(.lblb1.Text), Num(.lblb2.Text), Num(.lblb3.Text), Num(.lblb4.Text), Num(.lblex.Text) + Num(.lblb5.Text)}
            Dim t() As Double = {Num(.lbli1.Text), Num(.lbli2.Text), Num(.lbli3.Text), Num(.lbli4.Text)}
            ' Both globals are cleared so that a previous invoice's number or answer cannot be
            ' read as this one's.
            NFacturaGeneral = "" : DFactureAnswerSTR.Length = 0
            ' Passing credito = 0 flags a fully paid sale.
            If Not StarInvoiceService(0, tipoFact.ToString, "0", ImpFact.ToString, detPago, "", .db1, Num(lblsub.Text), total, 0, Num(lblprd.Text), Num(lbldesc1.Text), Num(.lblprr.Text), Num(.lblrecarga.Text), credito = 0,
                                      LblNcliente.Text, TxtRif.Text, TxtDirv.Text, TxtTelV.Text, LblEmail.Text, cid, "", "", "", "", "", "", fecha, fecha, hora, vendedor, "", "",
                                      MontosPagados, MontosPagadosDet, pagado, txtotrosmsg.Text, pedido, b, t, {0, 0, 0, 0, 0}, {0, 0, 0, 0}, Mone.ToString, tasa, 0, 0, "", "", "", "", "", "", "", 0, 0, Num(.lblQtyPiezas.Text), False) Then
                MsgBox("¡No se pudo emitir la factura!", MsgBoxStyle.Critical, "Facturación")
                Exit Sub
            End If
            Dim ndoc As String = NFacturaGeneral
            ' Without an invoice number, the order number is used as the document number.
            If ndoc = "" Then ndoc = pedido.ToString
            ' The digital-invoice service answers "OK|number|control|uuid|date": its control number and uuid are kept on the sale.
            Dim Rs() As String = If(DFactureAnswerSTR.ToString.StartsWith("OK|"), Split(DFactureAnswerSTR.ToString, "|"), {"", "", "", ""})
            If Not Inst_int_Ventas(pedido, ndoc, Rs(2), "", fecha, "FCT", hora, cid, LblNcliente.Text, TxtRif.Text, TxtDirv.Text, TxtTelV.Text, txtotrosmsg.Text, Num(.lbltotcosto.Text), total, Num(lblprd.Text), Num(.lblprr.Text),
                            b(0), b(1), b(2), b(3), b(4), Iva1, Iva2, Iva3, t(0), t(1), t(2), 0, 0, 0, 0, 0, 0, Num(lbldesc1.Text), Num(.lblrecarga.Text), credito, tasa,
                            If(credito > 0, "Credito", "Contado"), fecha, "", Val(lblidvende.Text), vendedor, "", "FCT", SerialMaquinaN.ToString, cobrado, 1, 0, Rs(3), 0, Mone.ToString, fecha, 0, 0, 0, EstacionDiarioTurno, OperadorDiariodeTurno, 0) Then
                MsgBox("¡No se pudo registrar la factura # " & ndoc & "!", MsgBoxStyle.Critical, "Facturación")
                Exit Sub
            End If
            GuardaVenta_New(.db1, pedido, "FCT", fecha, Num(lblprd.Text), tasa)
            ' The reserved stock of each line is booked as sold (column 13 type, 23 units per pack, 16 item discount %).
            Dim Vendido As New Stock
            For i As Integer = 0 To .db1.Rows.Count - 1
                ' Units are quantity times pack size (at least 1) and price is net of the line
                ' discount, e.g. 2 packs of 12 give 24 units and a price of 10 at 15% gives 8.5.
                Vendido.Set_VentaConfirmada(.db1.Item(1, i).Value & "", Val(.db1.Item(13, i).Value), Num(.db1.Item(0, i).Value) * Math.Max(Num(.db1.Item(23, i).Value), 1), Num(.db1.Item(4, i).Value) * (1 - Num(.db1.Item(16, i).Value) / 100))
            Next
            ' Payments are saved against the order number.
            PagoCtrlNew.GuardarPagos(dbpagos, pedido, DevTipoDocumentoSoloPagosByte("FCT"), cid, True, fecha, hora, OperadorDiariodeTurno)
            If credito > 0 Then
                ' The debt records the total and the amount collected, and their difference is
                ' what the client owes.
                Inst_CrearEditarDeudaClientexDocs(0, 0, cid, pedido, DevTipoDocsOficialByte("FCT"), ndoc, fecha, fecha, 0, total, cobrado, tasa, 0, Val(lblidvende.Text), fecha, 0, OperadorDiariodeTurno, 0, "Factura " & ndoc)
            End If
            ' Affiliate lines (columns 31 id, 32 key, 33 next date) move the member's dates.
            For i As Integer = 0 To .db1.Rows.Count - 1
                ' Only lines with an affiliate id above 0 touch membership dates.
                If Val(.db1.Item(31, i).Value) > 0 Then GymInscribeOMensualidad(Val(.db1.Item(31, i).Value), Val(.db1.Item(32, i).Value), .db1.Item(33, i).Value & "")
            Next
            ' Once invoiced, the order's items and its header row are deleted.
            BorrarTodosLosItems(pedido)
            EjecutaSQL("delete from listadopedidos where jid=@p0", pedido)
            ' Local_Clears followed by AutosumaFac leaves ventas empty with recomputed totals for
            ' the next customer.
            .Local_Clears()
            .AutosumaFac()
            DisplayLCD("  Proximo Cliente ", " ")
            EscribeInVisorPublicity(False, "", "", "")
            MsgBox("¡Factura # " & ndoc & " procesada!", MsgBoxStyle.Information, "Facturación")
        End With
        ' The form closes only after success; every early exit keeps it open with its payments
        ' intact.
        Me.Close()
        Me.Dispose()
    End Sub
End Class

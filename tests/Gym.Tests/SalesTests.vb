' Tests that drive the Gym sales screens through their own forms and shared globals against a
' scratch database, then check both what the screens show and the rows written. Tienda rebuilds
' and seeds the database, Ventas shows the shared sales form, and Num reads one scalar from a
' query. A Dialogs watcher answers the message boxes and named modal forms. Each OnForm handler is
' registered before the click that opens its form, because that click blocks until the modal
' closes. Dispose puts the globals and schema back after each test, and the tests rely on running
' one at a time.
Imports System.Windows.Forms

Public Class SalesTests
    Implements IDisposable

    ' The next test finds the schema's own data, Main showing its day, and no printer set.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the printer globals keeps a later test from printing to the test fiscal printer
        ' set by the invoicing tests.
        Gym.ImpFact.Clear() : Gym.tipoFact.Clear() : Gym.Pfiscal = False
        ' Dropping and reloading the schema undoes the rows, renamed tables and reservations a
        ' test leaves.
        TestDb.Prepare(True)
        Gym.My.MyProject.Forms.Main.UpdateHeres()
    End Sub

    ' A started day, two products, a service, a member and a rate of 36.5 for USD.
    Private Shared Sub Tienda()
        TestDb.Prepare(True)
        ' Status 0 with today's date is the open-day state that StartTests checks after Iniciar
        ' Día, so sales are allowed.
        TestDb.Sql("update dailydat set destadodia=0, dfecha1=CURDATE() where ddecovi=10")
        ' Both rate columns get 36.5, so 2 USD counts as 73.00 Bs. in the payment and printer
        ' checks.
        TestDb.Sql("update otrmoney set vcambioa1=36.5, vcambiob1=36.5 where vdecov=10")
        ' P1 sells at 25 with stock 10 and P2 at 3.5 with stock 5; both are taxed (piva 1).
        TestDb.Sql("insert into productos(pcode,preferencia,pdescribe,pmedida,pcosto,pventa1,piva,pexiste) values('P1','R1','PROTEINA','UNI',15,25,1,10),('P2','R2','BEBIDA','UNI',2,3.5,1,5)")
        TestDb.Sql("insert into servicios(scode,sdescribe,smedida,sventa1,siva) values('S1','ENTRENAMIENTO','UNI',20,1)")
        TestDb.Sql("insert into clientes(crif,cnombre,cdireccion,ctelefono) values('V-12.345.678','ANA PEREZ','CARACAS','0414')")
        ' Setup and exchange rates are reloaded after the inserts so the program's globals see the
        ' new rows.
        Assert.True(Gym.CargarSetupValues())
        Gym.ReCargarTasasdeCambio()
        Gym.My.MyProject.Forms.Main.UpdateHeres()
    End Sub

    Private Shared Function Ventas() As Gym.ventas
        ' The default instance is used because Busqueda.PasarAVentas and Pedidos fill the same
        ' form the test then inspects.
        Dim v As Gym.ventas = Gym.My.MyProject.Forms.ventas
        v.Show()
        Return v
    End Function

    Private Shared Function Num(q As String) As Double
        Return Convert.ToDouble(TestDb.Sql(q))
    End Function

    ' The sale as the cashier makes it: client by RIF, items found by code, billed on the fiscal
    ' printer with a payment in Bs. and one in USD.
    <Fact>
    Public Sub SaleOfTwoProductsAndAServiceIsInvoicedWithTwoPayments()
        Tienda()
        ' The "Prueba" printer writes its documents to FiscalPrinter/impreso.txt, which the test
        ' reads afterwards.
        Gym.ImpFact.Append("Impresora Fiscal Prueba") : Gym.tipoFact.Append("Impresora Fiscal Prueba") : Gym.Pfiscal = True
        Assert.True(New Gym.Fiscales().Set_IniciaPF(Gym.ImpFact.ToString))
        Using d As New Dialogs
            Dim v = Ventas()
            ' The RIF is typed lowercase and without punctuation, yet it must still find the
            ' client stored as 'V-12.345.678'.
            Assert.True(v.LocalCliente("v12345678", 1))
            Gym.Busqueda.PasarAVentas("P1", False)
            ' A second P1 joins the existing line as quantity 2, which gives 3 rows. The total is
            ' (2·25 + 3.5 + 20) · 1.16 = 85.26.
            Gym.Busqueda.PasarAVentas("P1", False)
            Gym.Busqueda.PasarAVentas("P2", False)
            Gym.Busqueda.PasarAVentas("S1", True)
            Assert.Equal(3, v.db1.Rows.Count)
            Assert.Equal("85.26", v.Lbltotalventa.Text)
            ' Adding to the sale reserves stock at once, before any invoice exists.
            Assert.Equal(2.0, Num("select pcomprometido from productos where pcode='P1'"))
            d.OnForm("PagoNew") = Sub(f)
                                      Dim p = DirectCast(f, Gym.PagoNew)
                                      ' The payments are 12.26 Bs. plus 2 USD at 36.5 (73.00),
                                      ' which is exactly the 85.26 due.
                                      p.txtmonto.Text = "12.26" : p.btnagregar.PerformClick()
                                      p.cmbmoneda.SelectedIndex = 1 : p.txtmonto.Text = "2" : p.btnagregar.PerformClick()
                                      ' Facturar is posted rather than clicked inline, so it runs
                                      ' after the watcher's tick returns and the boxes it opens
                                      ' still get answered.
                                      p.BeginInvoke(New MethodInvoker(Sub()
                                                                          p.cmdfacturar.PerformClick()
                                                                          If Not p.IsDisposed Then p.Close()
                                                                      End Sub))
                                  End Sub
            v.ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            Assert.Contains(d.Said, Function(s) s.StartsWith("¡Factura # "))
            Assert.Equal(0, v.db1.Rows.Count)
            v.Close()
        End Using
        ' The printer's last document lists each payment in words, then its amount in Bs.
        Dim impreso As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FiscalPrinter", "impreso.txt"))
        ' The printer file accumulates documents, so only the text after the last invoice header
        ' is searched.
        Assert.Contains("Efectivo USD 2.00  73.00", impreso.Substring(impreso.LastIndexOf("==== FAC")))
        Assert.Equal(85.26, Num("select ftotal from ventas where fpedid=1 and ftipo='FCT'"))
        Assert.Equal(1.0, Num("select fclienteid from ventas where fpedid=1"))
        Assert.Equal(3.0, Num("select count(*) from docventas where dv_idpedido=1"))
        Assert.Equal(2.0, Num("select dv_qty from docventas where dv_idpedido=1 and dv_code='P1'"))
        ' The USD payment is stored in Bs., at 2 · 36.5.
        Assert.Equal(73.0, Num("select smontob from ispagos where sidped=1 and smoneda=1"))
        Assert.Equal(85.26, Num("select sum(smontob) from ispagos where sidped=1"))
        ' Invoicing removes the order lines, and the reservation turns into a real exit: P1 stock
        ' goes 10 → 8, with 2 exits.
        Assert.Equal(0.0, Num("select count(*) from pedidos"))
        Assert.Equal(8.0, Num("select pexiste from productos where pcode='P1'"))
        Assert.Equal(0.0, Num("select pcomprometido from productos where pcode='P1'"))
        Assert.Equal(2.0, Num("select psalidasx from productos where pcode='P1'"))
        Assert.Equal(1.0, Num("select ssalidasx from servicios where scode='S1'"))
    End Sub

    ' A sale without client or items is refused; a saved order opens again from Pedidos and a line
    ' returned from it gives its stock back.
    <Fact>
    Public Sub SavedOrderOpensAgainAndAReturnedLineGoesBackToStock()
        Tienda()
        Using d As New Dialogs
            Dim v = Ventas()
            ' The first click has no client and the second has no items; each gives one message,
            ' in this order.
            v.ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            v.LocalCliente("V12345678", 1)
            v.ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            Assert.Equal({"¡Debe especificar un Cliente para continuar!", "¡No hay productos o valores para procesar!"}, d.Said.ToArray)
            Gym.Busqueda.PasarAVentas("P2", False)
            Gym.Busqueda.PasarAVentas("P1", False)
            ' Saving the order clears the grid and leaves the order listed with status 0, ready to
            ' be reopened.
            v.GuardarPedidoToolStripMenuItem.PerformClick()
            Assert.Equal(0, v.db1.Rows.Count)
            Assert.Equal(0.0, Num("select jstatus from listadopedidos where jid=1"))
            Gym.My.MyProject.Forms.Pedidos.Show()
            ' Opening from Pedidos loads the order back into the same sales form, client included.
            Gym.My.MyProject.Forms.Pedidos.btnabrir.PerformClick()
            Assert.Equal(2, v.db1.Rows.Count)
            Assert.Equal("ANA PEREZ", v.LblNcliente.Text)
            ' Row 0 is P2, the first item added.
            v.db1.CurrentCell = v.db1.Item(0, 0)
            ' The queued Yes answers the return's confirmation box.
            d.Answers.Enqueue(DialogResult.Yes)
            v.DevolverToolStripMenuItem.PerformClick()
            Assert.Equal(1, v.db1.Rows.Count)
            Assert.Equal("P1", v.db1.Item(1, 0).Value)
            ' Returning the line restores P2's stock to 5 and clears its reservation, while P1's
            ' line stays in pedidos.
            Assert.Equal(5.0, Num("select pexiste from productos where pcode='P2'"))
            Assert.Equal(0.0, Num("select pcomprometido from productos where pcode='P2'"))
            Assert.Equal(1.0, Num("select count(*) from pedidos where jid=1"))
            d.Answers.Enqueue(DialogResult.Yes)
            ' Returning everything releases P1's reservation before the form closes.
            v.DevolverTodosToolStripMenuItem.PerformClick()
            v.Close()
        End Using
    End Sub

    ' Item discount per unit, then the global discount, the surcharge on what is left and the tax
    ' of each rate; exempt lines carry no tax.
    <Fact>
    Public Sub TotalsApplyItemDiscountGlobalDiscountSurchargeAndTax()
        Tienda()
        Using v As New Gym.ventas
            ' The grid is set up as the form does, so rows can be added directly. Column 0 holds
            ' the quantity, 3 the price, 4 the amount, 5 the tax class and 16 the item discount
            ' percent.
            Gym.ELocal_inicia(v.db1)
            Dim fila = Function(cant As Double, precio As Double, tax As String, desc As Double) As Object()
                           Dim r(37) As Object
                           r(0) = cant : r(3) = precio : r(4) = cant * precio : r(5) = tax : r(11) = 1 : r(16) = desc
                           Return r
                       End Function
            v.db1.Rows.Add(fila(3, 10, "GENERAL", 15))
            v.db1.Rows.Add(fila(1, 6, "EXENTO", 0))
            ' The global discount is 10% and the surcharge is 5%.
            v.lbldpor.Text = "10" : v.lblprr.Text = "5"
            v.AutosumaFac()
            ' Line one is 30 less 15% (4.50), which gives 25.50. Less 10% it is 22.95, and plus 5%
            ' it is 24.10, taxed at 16% for 3.86. The exempt 6 becomes 5.67. The total is 24.10 +
            ' 3.86 + 5.67 = 33.63.
            Assert.Equal("4.50", v.lbldesproTot.Text)
            Assert.Equal("3.15", v.lbldesc.Text)
            Assert.Equal("24.10", v.lblb1.Text)
            Assert.Equal("3.86", v.lbli1.Text)
            Assert.Equal("5.67", v.lblex.Text)
            Assert.Equal("32.92", v.LBLSUBtotal.Text)
            Assert.Equal("33.63", v.Lbltotalventa.Text)
            ' A rate with a fraction keeps it whatever the decimal separator: 16.5 % of 24.10.
            Dim iva As Double = Gym.Iva1
            ' 16.5% of 24.10 is 3.9765, shown as 3.98. Finally restores the global rate for the
            ' other tests.
            Gym.Iva1 = 16.5
            Try
                v.AutosumaFac()
                Assert.Equal("3.98", v.lbli1.Text)
            Finally
                Gym.Iva1 = iva
            End Try
        End Using
    End Sub

    ' Payments in another currency count at its rate; a currency without a rate is refused.
    <Fact>
    Public Sub PaymentsCountAtTheirRateAndACurrencyWithoutRateIsRefused()
        Tienda()
        Using d As New Dialogs, g As New DataGridView, f As New ComboBox, m As New ComboBox, t As New TextBox, r As New TextBox
            ' The combo sits on no form, so it gets its own BindingContext for the data
            ' CargarFormasPago binds to it.
            f.BindingContext = New BindingContext()
            Gym.PagoCtrlNew.CargarFormasPago(f, m, g)
            t.Text = "10" : m.SelectedIndex = 0
            Assert.True(Gym.PagoCtrlNew.AgregarPago(g, f, m, t, r))
            t.Text = "2" : m.SelectedIndex = 1
            Assert.True(Gym.PagoCtrlNew.AgregarPago(g, f, m, t, r))
            ' The total is 10 Bs. plus 2 USD at 36.5, so 10 + 73 = 83.
            Assert.Equal(83.0, Gym.PagoCtrlNew.TotalPagos(g))
            t.Text = "1" : m.SelectedIndex = 2
            ' Index 2 is EUR, which has no rate, so the payment is refused with a message.
            Assert.False(Gym.PagoCtrlNew.AgregarPago(g, f, m, t, r))
            Assert.Equal({"¡No está definida la tasa de cambio de EUR!"}, d.Said.ToArray)
        End Using
    End Sub

    ' A reserve beyond the stock is refused and leaves it as it was; a release gives it back; a
    ' combo with a short part is refused as a whole.
    <Fact>
    Public Sub StockReserveRefusesShortStockAndReleaseGivesItBack()
        Tienda()
        ' With selling without stock turned off, a reserve beyond the stock is refused rather than
        ' allowed to go negative.
        Gym.VenderSinExiste = False
        ' Combo C1 takes 1 P1 and 3 P2 per unit.
        TestDb.Sql("insert into combosS(ccode1,ccode2,cporc1) values('C1','P1',1),('C1','P2',3)")
        Dim s As New Gym.Stock
        ' A result of 2 means refused, since 6 exceeds P2's 5. Passing True forces the reserve,
        ' which takes the stock to -1; a result of 1 means done.
        Assert.Equal(2, s.Set_ComprometeProducts("P2", 6, 0, False))
        Assert.Equal(5.0, Num("select pexiste from productos where pcode='P2'"))
        Assert.Equal(1, s.Set_ComprometeProducts("P2", 6, 0, True))
        Assert.Equal(-1.0, Num("select pexiste from productos where pcode='P2'"))
        Assert.Equal(1, s.Des_ComprometeProducts("P2", 6, 0))
        Assert.Equal(5.0, Num("select pexiste from productos where pcode='P2'"))
        Assert.Equal(0.0, Num("select pcomprometido from productos where pcode='P2'"))
        ' Two combos need 6 P2, so the combo is refused with result 4 and P1 is left untouched at
        ' 10. One combo reserves 3 P2, leaving 2.
        Assert.Equal(4, s.Set_Combos_Compromete("C1", 2, 0, False))
        Assert.Equal(10.0, Num("select pexiste from productos where pcode='P1'"))
        Assert.Equal(1, s.Set_Combos_Compromete("C1", 1, 0, False))
        Assert.Equal(2.0, Num("select pexiste from productos where pcode='P2'"))
        ' The fourth argument chooses deposit 3, whose count drops from 0 to -1 under the forced
        ' reserve.
        Assert.Equal(1, s.Set_ComprometeProducts("P1", 1, 3, True))
        Assert.Equal(-1.0, Num("select pdeposito3 from productos where pcode='P1'"))
    End Sub

    ' An order exported as .pdf, as the order's export passes it, is a PDF with the title, the
    ' column headers, the rows and the total.
    <Fact>
    Public Sub OrderExportedAsPdfHoldsTitleColumnsRowsAndTotal()
        Tienda()
        Using d As New Dialogs
            Dim v = Ventas()
            v.LocalCliente("V12345678", 1)
            Gym.Busqueda.PasarAVentas("P1", False)
            Gym.Busqueda.PasarAVentas("P2", False)
            Dim f As String = IO.Path.Combine(IO.Path.GetTempPath(), "gymtest", "pedido.pdf")
            ' The total is (25 + 3.5) · 1.16 = 33.06. The title spans two lines and the footer
            ' separates label and amount with a tab.
            Assert.True(Gym.ExportarReporteS(v.db1, "Pedido " & v.lblpedido.Text & vbNewLine & "Cliente:" & v.TxtRif.Text & " " & v.LblNcliente.Text, f, "Total Pedido " & Gym.Mone.ToString & vbTab & v.Lbltotalventa.Text, vbTab, False))
            ' Page content is decoded as cp1252 so the strings shown appear as literal PDF text in
            ' parentheses.
            Dim texto As String = Text.Encoding.GetEncoding(1252).GetString(New iTextSharp.text.pdf.PdfReader(f).GetPageContent(1))
            For Each t As String In {"(Cliente:V-12.345.678 ANA PEREZ)", "(Detalle)", "(BEBIDA)", "(3.50)", "(Total Pedido Bs.   33.06)"}
                Assert.Contains(t, texto)
            Next
            ' Returning every line releases the reservations made while building the order.
            d.Answers.Enqueue(DialogResult.Yes)
            v.DevolverTodosToolStripMenuItem.PerformClick()
            v.Close()
        End Using
    End Sub

    ' A sale whose header can't be written on either try (ventas renamed) stops there: nothing
    ' further is written and the order stays, with its stock still reserved.
    <Fact>
    Public Sub SaleStopsWhenItsHeaderCannotBeWritten()
        Tienda()
        Gym.ImpFact.Append("Impresora Fiscal Prueba") : Gym.tipoFact.Append("Impresora Fiscal Prueba") : Gym.Pfiscal = True
        Assert.True(New Gym.Fiscales().Set_IniciaPF(Gym.ImpFact.ToString))
        Using d As New Dialogs
            Dim v = Ventas()
            Assert.True(v.LocalCliente("v12345678", 1))
            Gym.Busqueda.PasarAVentas("P1", False)
            Gym.Busqueda.PasarAVentas("S1", True)
            d.OnForm("ErrorProcesos") = Sub(f)
                                            Dim b As Button = DirectCast(f, Gym.ErrorProcesos).Button1
                                            ' Button1 may start disabled, so the click then waits
                                            ' for its EnabledChanged and is posted rather than run
                                            ' inside the event.
                                            If b.Enabled Then b.PerformClick() Else AddHandler b.EnabledChanged, Sub() b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                                        End Sub
            d.OnForm("PagoNew") = Sub(f)
                                      Dim p = DirectCast(f, Gym.PagoNew)
                                      ' The table is renamed only once payment starts, after the
                                      ' items have already been reserved and saved as order lines.
                                      TestDb.Sql("rename table ventas to ventas_x")
                                      p.BeginInvoke(New MethodInvoker(Sub()
                                                                          p.cmdfacturar.PerformClick()
                                                                          If Not p.IsDisposed Then p.Close()
                                                                      End Sub))
                                  End Sub
            v.ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            ' The table is renamed back at once, so the asserts and Dispose's reload see the
            ' normal schema.
            TestDb.Sql("rename table ventas_x to ventas")
            Assert.Contains(d.Said, Function(s) s.StartsWith("¡No se pudo registrar la factura"))
            Assert.DoesNotContain(d.Said, Function(s) s.StartsWith("¡Factura # "))
            ' The failed sale keeps its items on screen.
            Assert.Equal(2, v.db1.Rows.Count)
            v.Close()
        End Using
        Assert.Equal(0.0, Num("select count(*) from ventas"))
        Assert.Equal(0.0, Num("select count(*) from docventas"))
        Assert.Equal(0.0, Num("select count(*) from ispagos"))
        ' Both order lines remain and P1's reservation stays at 1, with no exit counted.
        Assert.Equal(2.0, Num("select count(*) from pedidos where jid=1"))
        Assert.Equal(1.0, Num("select pcomprometido from productos where pcode='P1'"))
        Assert.Equal(0.0, Num("select psalidasx from productos where pcode='P1'"))
    End Sub
End Class

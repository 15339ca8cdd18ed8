Imports System.IO
Imports System.Windows.Forms

Public Class MembersTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and disposes it afterwards, so this
    ''' puts the shared program state back between tests. It closes the forms a test opened, resets
    ''' the globals the tests change and rebuilds the database.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Control de Pago makes ventas a child of Main, which OpenForms does not list while Main is hidden.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Name <> "Main").Concat(Gym.My.MyProject.Forms.Main.MdiChildren).ToList()
            f.Dispose()
        Next
        ' Each of these globals is switched on by some test below (branches, validation method,
        ' hour control, the check's answer), so each goes back to zero or off here.
        Gym.CuentasEnDivisasShort = 0 : Gym.SucurYes = 0 : Gym.MetodoValidacion = 0 : Gym.SiControlarHorarios = False : Gym.HrespA = False
        Gym.TorniqueteTipo.Clear() : Gym.TorniquetePuerto.Clear() : Gym.Torniquetecodes.Clear() : Gym.HuellasTipo.Clear()
        ' The mail test points PuertoCorreo at its own listener, so the server goes back to
        ' localhost on port 25.
        Gym.ServidorCorreo.Clear().Append("localhost") : Gym.PuertoCorreo = 25
        ' The database is rebuilt from the same starting state, so a test that failed halfway
        ' leaves nothing behind for the next one.
        TestDb.Prepare(True)
    End Sub

    ' A started day, a rate of 40 for USD, prices in other currencies on, an operator on shift and two members.
    Private Shared Function Ficha() As Gym.Clientes
        ' The four statements below each touch the row keyed 10 of a settings table. The day's
        ' date is set to CURDATE, so the program's date matches the one the later inserts use.
        TestDb.Prepare(True)
        TestDb.Sql("update dailydat set destadodia=0, dfecha1=CURDATE() where ddecovi=10")
        TestDb.Sql("update otrmoney set vcambioa1=40, vcambiob1=40 where vdecov=10")
        TestDb.Sql("update fijos set hinv19=1 where hdecov=10")
        ' The database is freshly prepared, so these two members get ids 1 and 2, which the tests
        ' load as FindCliente("1") and FindCliente("2").
        TestDb.Sql("insert into clientes(crif,cnombre,ccorreo) values('V11111111','ANA PEREZ','ana@example.com'),('V22222222','LUIS GOMEZ','')")
        ' The settings just written are read into the program's globals. The rate reload and
        ' Main.UpdateHeres run after it here.
        Assert.True(Gym.CargarSetupValues())
        Gym.ReCargarTasasdeCambio()
        Gym.My.MyProject.Forms.Main.UpdateHeres()
        ' ADMIN is also the user that Clave answers the check with.
        Gym.OperadorDiariodeTurno = "ADMIN" : Gym.EstacionDiarioTurno = "VM" : Gym.Quien_es = ""
        ' My.MyProject.Forms hands out the form's default instance, so later calls in the same
        ' test reach this same Clientes window.
        Dim c As Gym.Clientes = Gym.My.MyProject.Forms.Clientes
        c.Show()
        Return c
    End Function

    ' The user check (Seguro) answered with the administrator's password.
    Private Shared Sub Clave(d As Dialogs)
        ' The hook runs when a form named Password opens. The OK click is queued with BeginInvoke,
        ' so it runs from the dialog's own message loop and not inside the hook.
        d.OnForm("Password") = Sub(f)
                                   Dim p = DirectCast(f, Gym.Password)
                                   p.txtusuario.Text = "ADMIN" : p.txtclave.Text = "admin"
                                   p.BeginInvoke(New MethodInvoker(AddressOf p.btnaceptar.PerformClick))
                               End Sub
    End Sub

    ' Lets the form's queued events (Shown, BeginInvoke) run until the condition holds.
    Private Shared Sub Esperar(cond As Func(Of Boolean))
        ' The five-second cap means a condition that never holds ends the wait, and the following
        ' assertion fails instead of the test hanging.
        Dim fin = Now.AddSeconds(5)
        Do Until cond() OrElse Now > fin
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function Num(q As String) As Double
        Return Convert.ToDouble(TestDb.Sql(q))
    End Function

    ''' <summary>
    ''' This is the format the forms' money labels and grid cells show, so expected values are built
    ''' through it, as in Money(10) for a USD amount.
    ''' </summary>
    Private Shared Function Money(v As Double) As String
        Return Gym.My_Formati(v, Gym.DecTot, 1)
    End Function

    ' The receivable totals are written without thousands separators.
    Private Shared Function Plain(v As Double) As String
        Return Gym.My_Formati(v, Gym.DecTot)
    End Function

    ' A member is registered (a missing name is refused first, the group comes from grupos), edited with
    ' the user check while a field is empty, and deleted.
    <Fact>
    Public Sub MemberIsRegisteredEditedAndDeleted()
        ' The steps must run in this order: insert, then edit, then delete, each acting on the
        ' member the form holds in lblidcl.
        Dim c = Ficha()
        TestDb.Sql("insert into gruposcl(gnombre) values('MAÑANA')")
        Using d As New Dialogs
            c.NuevoClienteToolStripMenuItem.PerformClick()
            c.txtrif.Text = "V-30.111.222"
            c.Cmdsalvar.PerformClick()
            ' The refused save writes nothing, so the save after the name is filled is the first
            ' insert of this member.
            Assert.Contains("¡Es necesario un Nombre de Cliente!", d.Said)
            c.txtnombre.Text = "ROSA DIAZ"
            ' MAÑANA is the only group inserted, so accepting the list's selection picks it; the
            ' assertion below expects its id to be 1.
            d.OnForm("grupos") = Sub(f) DirectCast(f, Gym.grupos).cmdaceptar.PerformClick()
            c.btngrupo.PerformClick()
            Assert.Equal("MAÑANA", c.txtgrupo.Text)
            c.Cmdsalvar.PerformClick()
            ' The RIF typed as V-30.111.222 is looked up as V30111222, so the dash and dots are
            ' gone by the time it is stored.
            Assert.Equal(1.0, Num("select cigrupo from clientes where crif='V30111222'"))
            ' The id is kept before the edit and delete, because the delete assertion looks for it
            ' after the form is cleared.
            Dim cid As String = c.lblidcl.Text
            ' Clave is armed again before each guarded button: once for the edit and once for the
            ' delete.
            Clave(d)
            c.EditarClienteToolStripMenuItem.PerformClick()
            ' txtsocial is emptied on purpose, so the edit has to save with an empty field.
            c.txtdir.Text = "AV. BOLIVAR" : c.txtsocial.Text = ""
            c.Cmdsalvar.PerformClick()
            Assert.Equal("AV. BOLIVAR", TestDb.Sql("select cdireccion from clientes where cid=" & cid))
            Clave(d)
            c.ToolStripButton3.PerformClick()
            Assert.Equal(0.0, Num("select count(*) from clientes where cid=" & cid))
        End Using
    End Sub

    ' A debit note from the member's file becomes a receivable and a NDB document.
    <Fact>
    Public Sub DebitNoteAddsAReceivable()
        Dim c = Ficha()
        Using d As New Dialogs
            ' This loads ANA PEREZ (id 1), the member that the NDB and receivable queries below
            ' filter on.
            c.FindCliente("1", 0)
            Clave(d)
            d.OnForm("Ndebito") = Sub(f)
                                      Dim n = DirectCast(f, Gym.Ndebito)
                                      n.txtmonto.Text = "1000"
                                      n.BeginInvoke(New MethodInvoker(AddressOf n.cmdguardar.PerformClick))
                                  End Sub
            c.tlndb.PerformClick()
            ' The note is stored as a receivable with ltipodoc 2, and the same 1000 appears as an
            ' NDB sale below.
            Assert.Equal(1000.0, Num("select ltotaldeuda from deudacustomerlist where lidcliente=1 and ltipodoc=2"))
            Assert.Equal(1000.0, Num("select ftotal from ventas where ftipo='NDB' and fclienteid=1"))
            ' ANA had no receivables before, so the note is the only row in DbFact.
            Assert.Equal(1, c.DbFact.Rows.Count)
            Dim visto As String = ""
            d.OnForm("Emisiones") = Sub(f)
                                        visto = DirectCast(f, Gym.Emisiones).ltipo.Text & " " & DirectCast(f, Gym.Emisiones).lbltotal.Text
                                        f.Close()
                                    End Sub
            ' Accione(0) selects the first receivable row, which the documents button then opens
            ' in Emisiones.
            c.Accione(0)
            c.TlSeeDocumentos.PerformClick()
            Assert.Equal("NDB " & Money(1000), visto)
        End Using
    End Sub

    ' The ticked document is part-paid in Bs. and USD through PagoCtrlNew, then the payment is cancelled.
    <Fact>
    Public Sub TickedDocumentIsPaidAndThePaymentCancelled()
        Dim c = Ficha()
        ' The receivable is 1000 in Bs. (lmonedeuda 0) at rate 40, with order number 9.
        TestDb.Sql("insert into deudacustomerlist(lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltasacambio) values(1,9,2,'9',CURDATE(),CURDATE(),0,1000,40)")
        ' The payment scheme files of earlier runs would match the same order numbers.
        Dim cuentas As String = Path.Combine(Gym.RutaMain.ToString, "Sede", "Cuentas")
        If Directory.Exists(cuentas) Then Directory.Delete(cuentas, True)
        Using d As New Dialogs
            c.FindCliente("1", 0)
            c.Accione(0)
            d.OnForm("PagoCtrlNew") = Sub(f)
                                          Dim p = DirectCast(f, Gym.PagoCtrlNew)
                                          ' 200 is added in the form's first currency, then 5 in
                                          ' currency index 1 (USD). At rate 40 that is 5 × 40 =
                                          ' 200, so 400 in all.
                                          p.txtmonto.Text = "200" : p.btnagregar.PerformClick()
                                          p.cmbmoneda.SelectedIndex = 1 : p.txtmonto.Text = "5" : p.btnagregar.PerformClick()
                                          p.BeginInvoke(New MethodInvoker(AddressOf p.cmdprocesar.PerformClick))
                                      End Sub
            c.TlPagar.PerformClick()
            ' Trace: 200 + 5 × 40 = 400 paid. The debt row, the COB sale and the sum of its
            ' payment lines must all show that 400.
            Assert.Equal(400.0, Num("select ltotalpagado from deudacustomerlist"))
            Assert.Equal(400.0, Num("select ftotal from ventas where ftipo='COB'"))
            Assert.Equal(400.0, Num("select sum(smontob) from ispagos i join ventas v on i.sidped=v.fpedid where v.ftipo='COB'"))
            ' 1000 owed − 400 paid = 600 left, in the unseparated format.
            Assert.Equal(Plain(600), c.lblsaldoinf.Text)
            ' Hoy lists today's payments; the single COB row is the one tlanularpago acts on.
            c.HoyToolStripMenuItem.PerformClick()
            Assert.Equal(1, c.Dbpagohis.Rows.Count)
            ' A payment whose sale row no longer matches what the list shows is not cancelled, and the debt stays paid.
            TestDb.Sql("update ventas set fdate=fdate - interval 1 day where ftipo='COB'")
            Clave(d)
            ' The COB row was moved one day back above, so it no longer matches the listed
            ' payment, and ltotalpagado stays at 400.
            c.tlanularpago.PerformClick()
            Assert.Equal(400.0, Num("select ltotalpagado from deudacustomerlist"))
            TestDb.Sql("update ventas set fdate=fdate + interval 1 day where ftipo='COB'")
            ' With the date restored, the list is reloaded before the second cancel so that it
            ' shows the matching row again.
            c.HoyToolStripMenuItem.PerformClick()
            Clave(d)
            c.tlanularpago.PerformClick()
        End Using
        ' After the cancel the 400 is taken back from the debt, and the COB sale's fclienten reads
        ' Anulado.
        Assert.Equal(0.0, Num("select ltotalpagado from deudacustomerlist"))
        Assert.Equal("Anulado", TestDb.Sql("select fclienten from ventas where ftipo='COB'"))
    End Sub

    ' Credit balance in USD is added, then part of it refunded; the refund offers the balance in USD.
    <Fact>
    Public Sub CreditBalanceIsAddedAndRefundedInUSD()
        Dim c = Ficha()
        Using d As New Dialogs
            c.FindCliente("1", 0)
            d.OnForm("PagoCtrlNew") = Sub(f)
                                          Dim p = DirectCast(f, Gym.PagoCtrlNew)
                                          ' 10 is added in the form's first currency, and the
                                          ' assertion below expects it in ciafavor1.
                                          p.txtmonto.Text = "10" : p.btnagregar.PerformClick()
                                          p.BeginInvoke(New MethodInvoker(AddressOf p.cmdprocesar.PerformClick))
                                      End Sub
            c.tlincluirSaldoEnmoneda1.PerformClick()
            Assert.Equal(10.0, Num("select ciafavor1 from clientes where cid=1"))
            c.FindCliente("1", 0)
            Dim ofrecido As String = ""
            Clave(d)
            d.OnForm("PagoCtrlNew") = Sub(f)
                                          Dim p = DirectCast(f, Gym.PagoCtrlNew)
                                          ' The amount the form proposes is read before it is
                                          ' overwritten; the test expects the whole balance of 10.
                                          ofrecido = p.txtmonto.Text
                                          p.txtmonto.Text = "4" : p.btnagregar.PerformClick()
                                          p.BeginInvoke(New MethodInvoker(AddressOf p.cmdprocesar.PerformClick))
                                      End Sub
            c.tldisminuirSaldoEnmoneda1.PerformClick()
            Assert.Equal(Money(10), ofrecido)
        End Using
        ' 10 − 4 = 6 stays as credit balance.
        Assert.Equal(6.0, Num("select ciafavor1 from clientes where cid=1"))
        ' The refunded 4 at rate 40 is 4 × 40 = 160, recorded negative on the ADM sale.
        Assert.Equal(-160.0, Num("select ftotal from ventas where ftipo='ADM'"))
    End Sub

    ' Totals of the receivables: a USD document counts at today's rate, paid amounts are subtracted and
    ' a document past its due date is marked overdue.
    <Fact>
    Public Sub ReceivableTotalsConvertCurrenciesAndMarkOverdue()
        Dim c = Ficha()
        ' Rows: 1000 Bs. with 400 paid, due yesterday; 10 USD at its own rate 38; 50 Bs. fully
        ' paid.
        TestDb.Sql("insert into deudacustomerlist(lidcliente,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio) values" &
                   "(1,2,'1',CURDATE(),CURDATE()-INTERVAL 1 DAY,0,1000,400,40),(1,2,'2',CURDATE(),CURDATE(),1,10,0,38),(1,2,'3',CURDATE(),CURDATE(),0,50,50,40)")
        c.FindCliente("1", 0)
        ' The fully paid third document is left out, so only the two documents still owing are
        ' listed.
        Assert.Equal(2, c.DbFact.Rows.Count)
        ' The USD row counts at today's rate 40 and not its own 38: 1000 + 10 × 40 = 1400. Paid is
        ' 400, so 1400 − 400 = 1000 is still owed.
        Assert.Equal(Plain(1400), c.lbldocstotal.Text)
        Assert.Equal(Plain(400), c.lblpagadoinf.Text)
        Assert.Equal(Plain(1000), c.lblsaldoinf.Text)
        ' Column 13 holds the due state. Row 0 was due yesterday, and row 1 is due today, which
        ' still counts as on time.
        Assert.Equal("Vencida", c.DbFact.Item(13, 0).Value)
        Assert.Equal("A Tiempo", c.DbFact.Item(13, 1).Value)
    End Sub

    ' Redefinir Deuda writes the new total and paid amounts and keeps the document's rate; the collection
    ' rate (TdeudaAjuste with 11 arguments) goes back to the member's file.
    <Fact>
    Public Sub DebtIsAdjustedAndTheCollectionRateSet()
        Dim c = Ficha()
        ' The document's rate is 38 while today's rate is 40; the assertions below expect 38 to
        ' survive the adjustment.
        TestDb.Sql("insert into deudacustomerlist(lidcliente,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio) values(1,2,'1',CURDATE(),CURDATE(),0,1000,400,38)")
        Using d As New Dialogs
            c.FindCliente("1", 0)
            c.Accione(0)
            Clave(d)
            d.OnForm("TdeudaAjuste") = Sub(f)
                                           Dim t = DirectCast(f, Gym.TdeudaAjuste)
                                           ' The adjustment form opens holding the current total,
                                           ' 1000.
                                           Assert.Equal("1000", t.txtvalor1.Text)
                                           t.txtvalor1.Text = "900"
                                           t.BeginInvoke(New MethodInvoker(AddressOf t.cmdaceptar.PerformClick))
                                       End Sub
            c.TlAjustDeuda.PerformClick()
            Assert.Equal(900.0, Num("select ltotaldeuda from deudacustomerlist"))
            Assert.Equal(400.0, Num("select ltotalpagado from deudacustomerlist"))
            Assert.Equal(38.0, Num("select ltasacambio from deudacustomerlist"))
            ' The new total 900 minus the 400 already paid leaves 500.
            Assert.Equal(Plain(500), c.lblsaldoinf.Text)
            ' The rate button asks for its own check, also after a declined one.
            Gym.HrespA = False
            Clave(d)
            d.OnForm("TdeudaAjuste") = Sub(f)
                                           Dim t = DirectCast(f, Gym.TdeudaAjuste)
                                           t.txtvalor1.Text = "45"
                                           t.BeginInvoke(New MethodInvoker(AddressOf t.cmdaceptar.PerformClick))
                                       End Sub
            ' The second TdeudaAjuste takes 45 as the collection rate, and the member's file shows
            ' it in LblTasaCambioDeuda.
            c.TlCambirTasaDivisa.PerformClick()
        End Using
        Assert.Equal(45.0, CDbl(c.LblTasaCambioDeuda.Text))
    End Sub

    ' Sales history totals by type, then shown in USD through the currency menu.
    <Fact>
    Public Sub SalesHistoryTotalsChangeCurrency()
        Dim c = Ficha()
        ' All three sales carry fameri 40, the rate the USD view divides by.
        TestDb.Sql("insert into ventas(fpedid,fnumero,fdate,ftipo,fclienteid,fcondicion,ftotal,fcobros,fameri) values(1,'1',CURDATE(),'FCT',1,'CONTADO',400,0,40),(2,'2',CURDATE(),'NDB',1,'CREDITO',800,0,40),(3,'3',CURDATE(),'COB',1,'CONTADO',200,200,40)")
        c.FindCliente("1", 0)
        ' Tab 4 is the sales history. RadioButton1 picks the range before the query runs.
        c.tab2.SelectTab(4)
        c.RadioButton1.Checked = True
        c.CmdConsult.PerformClick()
        Assert.Equal(3, c.dbg1.Rows.Count)
        ' Per type: lg1 is FCT 400, lg2 is NDB 800, lg4 is COB 200.
        Assert.Equal(Money(400), c.lg1.Text)
        Assert.Equal(Money(800), c.lg2.Text)
        Assert.Equal(Money(200), c.lg4.Text)
        c.tlmoneb.PerformClick()
        Assert.Equal("USD", c.LblMoneda.Text)
        ' Shown in USD at each sale's rate 40: 400 / 40 = 10 and 800 / 40 = 20.
        Assert.Equal(Money(10), c.lg1.Text)
        Assert.Equal(Money(20), c.lg2.Text)
    End Sub

    ' Access control: the status that plan, dates and hours give, the turnstile opened for paid and grace,
    ' and every look-up recorded as a visit, which the member's file lists for the day.
    <Fact>
    Public Sub AccessStatusFollowsPlanDatesAndHours()
        Ficha()
        ' The port name is a file path outside /dev, so PuertoTorniquete appends what is sent to
        ' the turnstile to this file, and the test can count the lines.
        Dim puerto As String = Path.Combine(Path.GetTempPath(), "gymtest", "torniquete.txt")
        File.Delete(puerto)
        Gym.TorniqueteTipo.Append("Relex Standar") : Gym.TorniquetePuerto.Append(puerto) : Gym.Torniquetecodes.Append("OPEN")
        Gym.SiControlarHorarios = True : Gym.MetodoValidacion = 1
        ' Plan codes: MENSUAL has pldias 1 and pldiasgracia 2, DIARIO has 5 and 0. The days these
        ' stand for come from the Funciones_Gym conversions.
        TestDb.Sql("insert into planes(plidplan,plnombre,pldias,pldiasgracia) values(1,'MENSUAL',1,2),(2,'DIARIO',5,0)")
        TestDb.Sql("insert into clientes(crif,cnombre,cafiliado,cdatecorte,ctime1,ctime2) values" &
                   "('A1','AL DIA',1,CURDATE()+INTERVAL 5 DAY,'04:00','23:59'),('A2','GRACIA',1,CURDATE()-INTERVAL 2 DAY,'04:00','23:59')," &
                   "('A3','VENCIDO',1,CURDATE()-INTERVAL 4 DAY,'04:00','23:59'),('A4','MAÑANAS',1,CURDATE()+INTERVAL 5 DAY,'05:00','06:00')," &
                   "('A5','TARDES',1,CURDATE()+INTERVAL 5 DAY,'16:00','17:00'),('A6','DIARIO HOY',2,CURDATE(),'04:00','23:59'),('A7','DIARIO MAÑANA',2,CURDATE()+INTERVAL 1 DAY,'04:00','23:59')")
        Dim main = Gym.My.MyProject.Forms.Main
        ' The station compares each member's hours with this label. At 04:30 PM, A4 (05:00–06:00)
        ' is outside its hours and A5 (16:00–17:00) is inside.
        main.LblHora.Text = Format(#4:30:00 PM#, "hh:mm tt")
        Dim s As Gym.StationCheck = Gym.My.MyProject.Forms.StationCheck
        s.Show()
        Dim esperado As New Dictionary(Of String, String) From {{"A1", "Plan al día"}, {"A2", "Plan en Gracia"}, {"A3", "Plan Vencido"},
            {"A4", "Plan Fuera de horario"}, {"A5", "Plan al día"}, {"A6", "Plan al día"}, {"A7", "Plan Vencido"}}
        ' Each key is a RIF from the insert above, looked up in mode 1; the station status label
        ' must match the expected text.
        For Each k In esperado.Keys
            Assert.True(s.FindCliente(k, 1))
            Assert.Equal(esperado(k), s.LblDiga.Text)
        Next
        s.Close()
        ' Every OPEN line in the file counts, and the file was deleted at the start, so only this
        ' test's openings are counted.
        Assert.Equal(8, File.ReadAllLines(puerto).Count(Function(l) l = "OPEN"))
        ' Visit ids 3 to 9 are read in the order of the seven lookups. The catipe codes pair up as
        ' al día 1, gracia 2, vencido 0, fuera de horario 3.
        Assert.Equal("1,2,0,3,1,1,0", String.Join(",", Enumerable.Range(3, 7).Select(Function(i) TestDb.Sql("select catipe from clientevisit where cvid=" & i).ToString)))
        Dim c = Gym.My.MyProject.Forms.Clientes
        c.FindCliente("3", 0)
        c.Dta1.Value = Today : c.Dta2.Value = Today
        c.Tlconsultv.PerformClick()
        ' Today's visits for member 3, listed from its file, must show just the one station
        ' lookup.
        Assert.Equal(1, c.DbVisit.Rows.Count)
    End Sub

    ' A fingerprint is enrolled from the member's file through the reader stand-in and later lets the
    ' station find the member.
    <Fact>
    Public Sub FingerprintIsEnrolledAndIdentifiesAtTheStation()
        Dim c = Ficha()
        Gym.HuellasTipo.Append("DigitalPersona")
        ' The same sample is enrolled and later matched, so the station must identify LUIS.
        Dim muestra As New DPFP.Sample(Text.Encoding.ASCII.GetBytes("dedo de luis"))
        Using d As New Dialogs
            c.FindCliente("2", 0)
            Clave(d)
            c.EditarClienteToolStripMenuItem.PerformClick()
            d.OnForm("HuellaEnroll") = Sub(f)
                                           Dim h = DirectCast(f, Gym.HuellaEnroll)
                                           ' Four captures of the sample are fed before tlSalvar
                                           ' is queued.
                                           For i = 1 To 4
                                               DPFP.Capture.Capture.Feed(muestra)
                                           Next
                                           h.BeginInvoke(New MethodInvoker(AddressOf h.tlSalvar.PerformClick))
                                       End Sub
            c.TlCapturarHuella.PerformClick()
            ' The stored template is checked by its length of 128.
            Assert.Equal(128.0, Num("select length(chuella) from clientes where cid=2"))
            ' With method 2 the station opens HuellaReader, and that hook feeds the sample as if a
            ' finger were placed.
            Gym.MetodoValidacion = 2
            d.OnForm("HuellaReader") = Sub(f) DPFP.Capture.Capture.Feed(muestra)
            Dim s As Gym.StationCheck = Gym.My.MyProject.Forms.StationCheck
            s.Show()
            ' The match arrives through events queued after Show, so the test waits for LblCliente
            ' to fill before reading it.
            Esperar(Function() s.LblCliente.Text <> "")
            Assert.Equal("LUIS GOMEZ", s.LblCliente.Text)
            s.Close()
        End Using
        Assert.Equal(1.0, Num("select count(*) from clientevisit where cvid=2"))
    End Sub

    ' The e-mail to the member goes to the mail server the station settings name.
    <Fact>
    Public Sub MailToMemberReachesTheConfiguredServer()
        Dim c = Ficha()
        ' Port 0 lets the system pick a free port. It is read back into PuertoCorreo so the
        ' program's mail goes to this listener.
        Dim sink As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sink.Start()
        Gym.PuertoCorreo = CType(sink.LocalEndpoint, Net.IPEndPoint).Port
        Dim recibido As String = ""
        ' A minimal SMTP server runs on a background task for one connection. It answers each
        ' command with 250 and collects the message lines into recibido.
        Dim t = Threading.Tasks.Task.Run(Sub()
                                             Using cl = sink.AcceptTcpClient(), ns = cl.GetStream(), r As New StreamReader(ns), w As New StreamWriter(ns) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                 ' 220 is the greeting an SMTP client waits for
                                                 ' before it sends anything.
                                                 w.WriteLine("220 sink")
                                                 Dim datos As Boolean = False
                                                 Do
                                                     Dim l As String = r.ReadLine()
                                                     If l Is Nothing Then Exit Do
                                                     If datos Then
                                                         ' A line holding only "." ends the message body.
                                                         ' Every other body line is kept with a line feed.
                                                         If l = "." Then datos = False : w.WriteLine("250 OK") Else recibido &= l & vbLf
                                                     ElseIf l.StartsWith("DATA") Then
                                                         ' 354 tells the client to send the message body.
                                                         datos = True : w.WriteLine("354 go")
                                                     ElseIf l.StartsWith("QUIT") Then
                                                         ' 221 answers QUIT and ends the loop, which lets the
                                                         ' task finish.
                                                         w.WriteLine("221 bye") : Exit Do
                                                     Else
                                                         w.WriteLine("250 OK")
                                                     End If
                                                 Loop
                                             End Using
                                         End Sub)
        Using d As New Dialogs
            c.FindCliente("1", 0)
            d.OnForm("enviarcorreo") = Sub(f)
                                           Dim e = DirectCast(f, Gym.enviarcorreo)
                                           e.BeginInvoke(New MethodInvoker(AddressOf e.cmdenviar.PerformClick))
                                       End Sub
            c.EnviarCorreoAClienteToolStripMenuItem.PerformClick()
            Assert.Contains("¡Correo enviado!", d.Said)
        End Using
        ' The wait proves the conversation reached QUIT or a closed connection within five
        ' seconds, so recibido is complete.
        Assert.True(t.Wait(5000))
        sink.Stop()
        ' The message must name ANA's address and carry her name and RIF.
        Assert.Contains("To: ana@example.com", recibido)
        Assert.Contains("ANA PEREZ V11111111", recibido)
    End Sub

    ' The client lists take the debt from what the receivables still owe.
    <Fact>
    Public Sub ClientListWithDebtComesFromTheReceivables()
        Ficha()
        ' LUIS owes 10 USD with 2.5 paid. That is 7.5 × 40 = 300, and column 5 must show it in Bs.
        TestDb.Sql("insert into deudacustomerlist(lidcliente,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio) values(2,2,'1',CURDATE(),CURDATE(),1,10,2.5,40)")
        ' ANA has no receivable, so the report built with argument 1 holds only LUIS.
        Assert.True(New Gym.ReportsAll().Rep_ClientesAll_List(1))
        Dim g = Gym.My.MyProject.Forms.Lreports.dbhResult
        Assert.Equal(1, g.Rows.Count)
        Assert.Equal("LUIS GOMEZ", g.Item(2, 0).Value)
        Assert.Equal(Money(300), g.Item(5, 0).Value)
    End Sub

    ' Instructors: saved with empty fields, and an instructor's classes listed from instclass.
    <Fact>
    Public Sub InstructorIsSavedAndListsItsClasses()
        Ficha()
        Dim ins As Gym.Instructores = Gym.My.MyProject.Forms.Instructores
        ins.Show()
        Using d As New Dialogs
            ins.ToolStripButton1.PerformClick()
            ' The name is typed mixed-case; the query below finds it in upper case.
            ins.TxtNombre.Text = "Carla Rojas" : ins.TxtCedula.Text = "V-15.555.666"
            ins.Tlsalvar.PerformClick()
            Assert.Contains("Instructor creado satisfactoriamente", d.Said)
        End Using
        Dim id As String = TestDb.Sql("select insid from instructores where insnombre='CARLA ROJAS'").ToString
        ' Two classes for the new instructor: YOGA yesterday and PILATES today at 200.5.
        TestDb.Sql("insert into instclass(icidinstr,icdate,icdetalle,iccosto) values(" & id & ",CURDATE()-INTERVAL 1 DAY,'YOGA',150),(" & id & ",CURDATE(),'PILATES',200.5)")
        Assert.True(ins.FindInstructor(CInt(id)))
        Assert.Equal(2, ins.Dbclases.Rows.Count)
        ' Row 0 is PILATES, although it was inserted second, so the newest class is listed first.
        ' Column 3 holds its cost and column 5 the instructor's id.
        Assert.Equal("PILATES", ins.Dbclases.Item(2, 0).Value)
        Assert.Equal(Money(200.5), ins.Dbclases.Item(3, 0).Value)
        Assert.Equal(id, ins.Dbclases.Item(5, 1).Value)
    End Sub

    ' Raises a control's event the way a click or key does (its protected On... method).
    Private Shared Sub Evento(c As Control, metodo As String, e As EventArgs)
        ' GetMethod matches the parameter type exactly. An EventArgs picks OnClick or
        ' OnDoubleClick, a KeyEventArgs picks OnKeyUp and a KeyPressEventArgs picks OnKeyPress.
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ' The statement is laid out on an image (Facturacion.PaginaImpresa), so the address in its box
    ' reaches the printed page: the page with the address differs from the one without.
    <Fact>
    Public Sub PrintedStatementShowsTheAddressAndANoticeWithoutDocumentsPrints()
        Dim c = Ficha()
        Dim ps As String = Path.Combine(Path.GetTempPath(), "gymtest", "estado.ps")
        Dim paginas As New List(Of String)
        Using d As New Dialogs
            ' This prints through a menu item into the PostScript file and returns the file's
            ' text.
            Dim imprimir = Function(menu As ToolStripMenuItem) As String
                               File.Delete(ps)
                               ' The hook catches the print dialog's window. Its private owner
                               ' field leads to the PrintDialog, whose document gets the file
                               ' name; OK is then pressed.
                               d.OnForm("") = Sub(f)
                                                  Dim doc = DirectCast(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), PrintDialog).Document
                                                  doc.PrinterSettings.PrintFileName = ps
                                                  ' Printing to file is switched on when printing
                                                  ' begins, so the page goes to ps instead of a
                                                  ' printer.
                                                  AddHandler doc.BeginPrint, Sub() doc.PrinterSettings.PrintToFile = True
                                                  f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                              End Sub
                               menu.PerformClick()
                               ' Lines starting with %% are PostScript header comments, which can
                               ' carry the creation time. They are dropped so that two prints
                               ' differ only by what is drawn.
                               Return String.Join(vbLf, File.ReadAllLines(ps).Where(Function(l) Not l.StartsWith("%%")))
                           End Function
            ' The same statement is printed once with an address and once with an empty one.
            For Each dir As String In {"AV. URDANETA 45", ""}
                TestDb.Sql("update clientes set cdireccion='" & dir & "' where cid=1")
                c.FindCliente("1", 0)
                paginas.Add(imprimir(c.DatosDelClienteActualToolStripMenuItem))
            Next
            ' LUIS GOMEZ has no documents, and his payment notice prints all the same.
            c.FindCliente("2", 0)
            ' The notice must produce a page and no message, even with no documents.
            Assert.NotEmpty(imprimir(c.AvisoDeCobroParaClienteActualToolStripMenuItem))
            Assert.Empty(d.Said)
        End Using
        ' The two pages differ only by the address, so a difference shows the address reached the
        ' page.
        Assert.NotEqual(paginas(0), paginas(1))
    End Sub

    ' Double-clicking a class loads the class's instructor (column 5), not the one whose id is the class id;
    ' Enter in the list loads the row reached with the arrow keys, also after the list is reloaded shorter.
    <Fact>
    Public Sub ClassDoubleClickAndListEnterLoadTheirInstructor()
        Ficha()
        ' The instructors get ids 1, 2 and 3, so JUAN SOSA is 3.
        TestDb.Sql("insert into instructores(insnombre) values('PEDRO RUIZ'),('CARLA ROJAS'),('JUAN SOSA')")
        ' Both classes belong to instructor 3 and have class ids 1 and 2. Loading by class id
        ' would therefore bring up a different instructor than JUAN SOSA.
        TestDb.Sql("insert into instclass(icidinstr,icdate,icdetalle) values(3,CURDATE(),'SPINNING'),(3,CURDATE()-INTERVAL 1 DAY,'YOGA')")
        Dim ins As Gym.Instructores = Gym.My.MyProject.Forms.Instructores
        ins.Show()
        Assert.True(ins.FindInstructor(3))
        ins.Dbclases.CurrentCell = ins.Dbclases.Item(0, 1)
        ' A click followed by a double click is the order a real double click raises.
        Evento(ins.Dbclases, "OnClick", EventArgs.Empty)
        Evento(ins.Dbclases, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("3", ins.LblId.Text)
        Assert.Equal("JUAN SOSA", ins.TxtNombre.Text)
        ins.Db1.CurrentCell = ins.Db1.Item(0, 2)
        ' Down is raised on KeyUp after the current cell is set, then Enter is sent as a key
        ' press. The test expects PEDRO RUIZ to be loaded.
        Evento(ins.Db1, "OnKeyUp", New KeyEventArgs(Keys.Down))
        Evento(ins.Db1, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Assert.Equal("PEDRO RUIZ", ins.TxtNombre.Text)
        TestDb.Sql("delete from instructores where insnombre='PEDRO RUIZ'")
        ' Tlcancel reloads the list without PEDRO RUIZ. Enter must then load CARLA ROJAS, not read
        ' a row the shorter list no longer has.
        ins.Tlcancel.PerformClick()
        Evento(ins.Db1, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
        Assert.Equal("CARLA ROJAS", ins.TxtNombre.Text)
    End Sub

    ' An unknown member at the access station keeps the not-found text until the timer clears it.
    <Fact>
    Public Sub AccessStationShowsAnUnknownMember()
        Ficha()
        Dim s As Gym.StationCheck = Gym.My.MyProject.Forms.StationCheck
        s.Show()
        s.TextBox2.Text = "999"
        ' Chr(13) is Enter, which starts the lookup of the typed id 999.
        Evento(s.TextBox2, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.Equal("No se encuentra el cliente solicitado", s.LblAnsw.Text)
        s.Close()
    End Sub

    ' A new member is copied to the branches under its own id, so an edit made in the form, which the branch
    ' replays by id, reaches that copy (the branch is the second server scripts/test.sh starts on GYM_BRANCH_IP).
    <Fact>
    Public Sub NewMemberIsCopiedToTheBranchesAsItIs()
        Dim c = Ficha()
        Dim ip As String = Environment.GetEnvironmentVariable("GYM_BRANCH_IP")
        ' The second database server's address comes from the environment; without it the test
        ' stops with this message.
        Assert.False(String.IsNullOrEmpty(ip), "no branch server: run scripts/test.sh")
        ' The branch's members are cleared so the copy can be matched by id.
        TestDb.Sql("delete from clientes", server:=ip)
        ' This setting is written and then read back by CargarSetupValues. It must be on for saves
        ' to go to the branches listed in sucursal.
        TestDb.Sql("update fijos set hinv14=1 where hdecov=10")
        Assert.True(Gym.CargarSetupValues())
        TestDb.Sql("insert into sucursal(suc_ip,suc_equipo) values('" & ip & "','CENTRO')")
        Dim t As Gym.TrabajaSucursal = Gym.My.MyProject.Forms.TrabajaSucursal
        Using d As New Dialogs
            Dim cerrar As Action(Of Form) = Nothing
            ' The closer presses btncerrar only once the log has an entry and the button is
            ' enabled. Otherwise it arms itself again for the next time the form appears.
            cerrar = Sub(f) If t.btncerrar.Enabled AndAlso t.lstlog.Items.Count > 0 Then t.btncerrar.PerformClick() Else d.OnForm(f.Name) = cerrar
            d.OnForm("TrabajaSucursal") = cerrar
            c.NuevoClienteToolStripMenuItem.PerformClick()
            ' The apostrophe in the name has to reach the branch as written, which the row
            ' comparison below checks.
            c.txtrif.Text = "V33" : c.txtnombre.Text = "JOSE D'ALESSIO"
            c.Cmdsalvar.PerformClick()
            Assert.Equal("CENTRO (" & ip & "): Actualizada", t.lstlog.Items(0))
            ' The log is cleared so the next assertion reads the edit's own line and not the
            ' insert's.
            t.lstlog.Items.Clear()
            Clave(d) : d.OnForm("TrabajaSucursal") = cerrar
            c.EditarClienteToolStripMenuItem.PerformClick()
            c.txtdir.Text = "AV. BOLIVAR"
            c.Cmdsalvar.PerformClick()
            Assert.Equal("CENTRO (" & ip & "): Actualizada", t.lstlog.Items(0))
        End Using
        Dim fila As String = "select concat_ws('|',cid,crif,cnombre,cdireccion,cfechainicio,ctime1) from clientes where cid=" & c.lblidcl.Text
        Assert.Equal("AV. BOLIVAR", TestDb.Sql("select cdireccion from clientes where cid=" & c.lblidcl.Text))
        ' cid, RIF, name, address, start date and hours are joined into one string. That string
        ' must be equal on the main and branch servers, id included.
        Assert.Equal(TestDb.Sql(fila), TestDb.Sql(fila, server:=ip))
    End Sub

    ' Control de Pago: a month of the member's plan is invoiced and moves the cut date on by the plan's
    ' days, from the program date when the plan has run out and from the cut date while it runs.
    <Fact>
    Public Sub PlanPaidAtControlDePagoMovesTheCutDate()
        Ficha()
        ' The program date is set to 2026-11-29. Member 1's cut date 2026-11-01 lies before it,
        ' and member 2's 2027-01-06 lies after it.
        TestDb.Sql("update dailydat set dfecha1='2026-11-29' where ddecovi=10")
        TestDb.Sql("insert into planes(plidplan,plnombre,pldias,plprecio) values(1,'MENSUAL',1,20)")
        TestDb.Sql("update clientes set cafiliado=1, cdatecorte=if(cid=1,'2026-11-01','2027-01-06')")
        ' Main.UpdateHeres is called again so the program picks up the changed day's date.
        Gym.My.MyProject.Forms.Main.UpdateHeres()
        Using d As New Dialogs
            For Each rif As String In {"V11111111", "V22222222"}
                Dim cp As Gym.ControldePagos = Gym.My.MyProject.Forms.ControldePagos
                cp.Show()
                ' Both members go through the same steps: search by RIF, add the plan to the sale,
                ' and pay it.
                cp.txtbuscar.Text = rif : cp.btnbuscar.PerformClick()
                cp.cmdagregar.PerformClick()
                d.OnForm("PagoNew") = Sub(f)
                                          Dim p = DirectCast(f, Gym.PagoNew)
                                          ' The amount typed is the sale's own total, so the plan
                                          ' is paid in full before invoicing.
                                          p.txtmonto.Text = Gym.My.MyProject.Forms.ventas.Lbltotalventa.Text : p.btnagregar.PerformClick()
                                          p.BeginInvoke(New MethodInvoker(AddressOf p.cmdfacturar.PerformClick))
                                      End Sub
                ' Any other form that opens without a name is closed so the invoicing can go on.
                d.OnForm("") = Sub(f) f.Close()
                Gym.My.MyProject.Forms.ventas.ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            Next
        End Using
        ' Member 1's plan had run out, so 30 days are counted from the program date: 2026-11-29 +
        ' 30 = 2026-12-29. Member 2's plan still runs, so they count from its cut date: 2027-01-06
        ' + 30 = 2027-02-05.
        Assert.Equal("2026-12-29", TestDb.Sql("select date_format(cdatecorte,'%Y-%m-%d') from clientes where cid=1"))
        Assert.Equal("2027-02-05", TestDb.Sql("select date_format(cdatecorte,'%Y-%m-%d') from clientes where cid=2"))
    End Sub

    ' A USD document part-paid in USD and then adjusted stays in USD with its own amounts, so cancelling
    ' the payment takes back what was paid.
    <Fact>
    Public Sub AdjustedUSDDocumentKeepsItsCurrencyAndThePaymentCancels()
        Dim c = Ficha()
        ' The document is 10 USD (lmonedeuda 1) at rate 40, with order number 9.
        TestDb.Sql("insert into deudacustomerlist(lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence,lmonedeuda,ltotaldeuda,ltasacambio) values(1,9,2,'9',CURDATE(),CURDATE(),1,10,40)")
        Dim cuentas As String = Path.Combine(Gym.RutaMain.ToString, "Sede", "Cuentas")
        If Directory.Exists(cuentas) Then Directory.Delete(cuentas, True)
        Using d As New Dialogs
            c.FindCliente("1", 0)
            c.Accione(0)
            d.OnForm("PagoCtrlNew") = Sub(f)
                                          Dim p = DirectCast(f, Gym.PagoCtrlNew)
                                          ' 4 is paid in USD, currency index 1, against the 10 USD
                                          ' document.
                                          p.cmbmoneda.SelectedIndex = 1 : p.txtmonto.Text = "4" : p.btnagregar.PerformClick()
                                          p.BeginInvoke(New MethodInvoker(AddressOf p.cmdprocesar.PerformClick))
                                      End Sub
            c.TlPagar.PerformClick()
            Assert.Equal(4.0, Num("select ltotalpagado from deudacustomerlist"))
            c.Accione(0)
            Clave(d)
            Dim ofrecido As String = ""
            d.OnForm("TdeudaAjuste") = Sub(f)
                                           Dim t = DirectCast(f, Gym.TdeudaAjuste)
                                           ofrecido = t.lblmoneda.Text & " " & t.txtvalor1.Text & " " & t.txtvalor2.Text
                                           t.txtvalor1.Text = "12"
                                           t.BeginInvoke(New MethodInvoker(AddressOf t.cmdaceptar.PerformClick))
                                       End Sub
            c.TlAjustDeuda.PerformClick()
            ' The adjustment form must show the document's currency, its total 10 and its paid 4
            ' in USD, not converted to Bs.
            Assert.Equal("USD 10 4", ofrecido)
            c.HoyToolStripMenuItem.PerformClick()
            Clave(d)
            c.tlanularpago.PerformClick()
        End Using
        ' After the cancel the document is still USD with its new total 12. The 4 paid is taken
        ' back, leaving 0 paid.
        Assert.Equal(1.0, Num("select lmonedeuda from deudacustomerlist"))
        Assert.Equal(12.0, Num("select ltotaldeuda from deudacustomerlist"))
        Assert.Equal(0.0, Num("select ltotalpagado from deudacustomerlist"))
    End Sub
End Class

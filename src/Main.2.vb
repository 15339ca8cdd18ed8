' Menu handlers of the main MDI window: the start-of-day and end-of-day routines, plus launchers
' for child forms and dialogs. Opening a day passes several guards, calls StarDayInit, then runs
' month-closing reports (only when the stored date lies in another month) and daily reports keyed
' on the stored program date, not on today. Closing a day passes similar guards, can print a Z
' closing and a sold-goods report, and then marks the day finished in dailydat. Most launchers
' call Seguro with a number, then read the shared HrespA flag it leaves and exit when it is False;
' child forms are shown with Me as MdiParent.
Imports System.Data.SqlClient
Imports PrtFiscal_DevPrSeInst.ConectividadComPuertos
Imports PrtFiscal_DevPrSeInst.Util
Imports PrtFiscal_DevPrSeInst.Definiciones
Imports PrtFiscal_DevPrSeInst.TiposDatos
Imports PrtFiscal_DevPrSeInst.TKFEnumGrl
Imports PrtFiscal_DevPrSeInst.Printer
Imports System.Threading
Imports System.Text.ASCIIEncoding

Imports Merchant, Merchant.TipoMedio, Merchant.EstadisticaTotal
Imports SoftDcmM

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new business day. The guards run in a fixed order: branch mode, remote company,
    ''' other open windows, start-of-day permission, then the date test. Nothing is written before
    ''' StarDayInit succeeds.
    ''' </summary>
    Private Sub mnuabrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuabrir.Click

        If Soy_Sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
            Return
        End If

        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If

        Dim nfo As Short

        UpdateHeres()

        ' OpenForms includes this main form itself, so a count of 2 means one other window is
        ' open, and that blocks the start.
        nfo = Val(My.Application.OpenForms.Count)

        If nfo > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Iniciar el día!", MsgBoxStyle.Exclamation, "Preparando día")
            Exit Sub
        End If

        If Not claveBeginDay Then
            MsgBox("Función no permitida para: [" & YoSoy & "]", MsgBoxStyle.Exclamation, "Acceso limitado")
            Exit Sub
        End If

        Dim d As String = LblFecaja.Text
        ' LblFecaja holds the program's current date. A later date than today means the computer
        ' clock is behind, and an equal date means today is already open. Only an earlier date
        ' passes both tests; for example, a stored 30/04 with today 01/05 passes.
        Dim FechaInicioProgr As Date = EformatTime(d)

        If FechaInicioProgr > Today.Date Then
            MsgBox("No puede Inicar el día  " & Today.Date.ToString("dd/MM/yyyy") & "  ¡Este día es anterior a: " & LblFecaja.Text & vbNewLine &
                       "Verifique la fecha de su computador antes de Iniciar el Día", MsgBoxStyle.Critical, "Error de inicio de día")
            Exit Sub
        End If

        If FechaInicioProgr = Today.Date Then
            MsgBox("No puede iniciar el día  " & Today.Date.ToString("dd/MM/yyyy") & "  ¡Este día ya existe!",
                   MsgBoxStyle.Critical, "Error de apertura de Caja") : Exit Sub
        End If

        Dim retu As Boolean
        Dim alt As Integer = 0

        ' Holds the same stored date as FechaInicioProgr. The reports below use it as the day and
        ' month being closed out, while StarDayInit receives Today.
        Dim FechaCierreProgramado As Date = EformatTime(d)
        Dim HoyStar As Date = Today.Date

        ' The mail is prepared only when both mail flags are set.
        If EnvMail And EnvMail1 Then
            Dim cobee As New espreports
            cobee.PrepararElCorreoaEnviar(True)
        End If

        ' A failed StarDayInit ends the routine before any report runs or the form is disabled.
        retu = StarDayInit(Today.Date)

        If Not retu Then 'comenzar la fecha
            MsgBox("Imposible Iniciar el dia", MsgBoxStyle.Exclamation, "Error al ejecutar el Inicio")
            Exit Sub
        End If

        ' The form stays disabled through all the report work and is re-enabled only on the last
        ' line of this method.
        Me.Enabled = False
        MsgBox("¡Por favor, Espere un poquito mientras el sistema Inicia el día y prepara todos los procesos", MsgBoxStyle.Information, "Tenga un poquito de paciencia")

        Dim opep As Boolean = False
        Dim contrepmes As Short = 0
        ' The monthly block runs only when the month changes. A stored 30/04 with today 01/05
        ' gives 4 <> 5, so every monthly report receives the key "04-" followed by the stored
        ' year.
        If FechaCierreProgramado.Month <> Today.Month Then

            ' Format with "00" pads the month to two digits. The second argument picks the
            ' grouping shown in each trailing comment, and each True result adds one to the count
            ' of monthly steps.
            If ReportePorDepartamento(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 0) Then contrepmes = contrepmes + 1 ' 0 = departamentos

            If ReportePorDepartamento(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 1) Then contrepmes = contrepmes + 1 ' 1 = familias

            If ReportePorDepartamento(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 2) Then contrepmes = contrepmes + 1 ' 2 = clases

            If ReportePorDepartamento(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 3) Then contrepmes = contrepmes + 1 ' 3 = Categoorias

            ' Production, management inventory and the monthly inventory restart run only if the
            ' inventory report succeeds. The services report in between is not counted.
            If ReportedeInventarios(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, False) Then
                ReportedeServicios(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year)

                If ReportedeProduccionInventarios(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then contrepmes = contrepmes + 1

                If ReporteGerencialInventarioAll(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then contrepmes = contrepmes + 1


                If IniciarInventarioyServiciosMensual() Then contrepmes = contrepmes + 1
            End If

            ' The monthly transfer counters restart only after the received-transfers report
            ' succeeds.
            If ReportedeTrasladosRecibido(Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then
                If IniciarTrasladosRecibidosMensual() Then contrepmes = contrepmes + 1
            End If

            ' contrepmes ranges from 0 to 8: four groupings, three inventory steps and one
            ' transfer step. The message appears only when at least one step succeeded.
            If contrepmes > 0 Then MsgBox("¡Se ha Preparado (" & contrepmes & ") del mes satisfactoriamente!", MsgBoxStyle.Information, "Informes mensuales")

            ' A full backup is scheduled only on a month change and only when NBackFullYesHere1 is
            ' set.
            If NBackFullYesHere1 Then opep = True
        End If

        ' Daily keys use dd-MM-yyyy of the stored date; for example, day 5 of month 4 gives
        ' "05-04-" plus the year. The grouping numbers match the monthly calls but run in the
        ' order 0, 3, 1, 2.
        If ReportePorDepartDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 0) Then alt = alt + 1 ' 0 = departamentos

        If ReportePorDepartDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 3) Then alt = alt + 1 ' 3 = categooria

        If ReportePorDepartDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 1) Then alt = alt + 1 ' 1 = familia
        If ReportePorDepartDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, 2) Then alt = alt + 1 ' 2 = clase

        If ImageFlashInventoryToday(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year, True) Then alt = alt + 1

        If ReporteDevueltos_ProductosVendidosDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then alt = alt + 1

        If ReporteDevueltos_ServiciosVendidosDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then alt = alt + 1

        If ReportedeServiciosVendidosDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then alt = alt + 1

        ' Today's opening product and service figures are stored only after the sold-products
        ' report succeeds. A failure is logged with the current Err.Number and does not stop the
        ' start.
        If ReportedeProductosVendidosDiario(Format(FechaCierreProgramado.Day, "00") & "-" & Format(FechaCierreProgramado.Month, "00") & "-" & FechaCierreProgramado.Year) Then
            If IniciarProductosyServiciosHoy() = False Then ' acumular los primeros 
                Errores_locales(Err.Number, "No almacenó la Información de Inicio de productos", "Generando reporte de inventario de vendido hoy")
            End If
        End If

        ' Runs after all reports and before the pending-documents check and the backup.
        PausarTodosLosOperadores()

        ' cntdoc1 is an Object, so comparing it with 0 and 200 relies on late-bound numeric
        ' conversion. A count of 200 or more shows a second warning and calls
        ' DeteneryBloquear(True).
        If MyCodeCountry = 862 Then

            Dim cntdoc1 As Object = ListarOrdenesEntregaPorFacturar()
            If cntdoc1 > 0 Then
                MessageBox.Show("Existen " & cntdoc1 & " Documentos pendientes por facturar, Recuerde que debe procesar la facturación de las Ordenes de Entrega antes del fin de mes a fin de evitar reportar tal caso en el informe de auditoría fiscal",
                                "Existen " & cntdoc1 & " Documentos por Facturar en espera", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                If cntdoc1 >= 200 Then
                    MessageBox.Show("¡El Sistema se bloqueará por haber alcanzado el limite de documentos por facturar enviados a auditoría!", "Existen " & cntdoc1 & " Documentos por Facturar en espera", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    DeteneryBloquear(True)
                End If
            End If
        End If

        ' The backup dialog gets the backup path with a trailing backslash added if it is missing.
        ' Restore is disabled, so only a backup can be made. The one-second pause runs after the
        ' modal dialog closes.
        If opep Then
            MsgBox("¡Hoy corresponde realizar una copia de seguridad completa!", MsgBoxStyle.Information, "Copia de Seguridad Automatica")
            backup.Tx2.Text = RutaBackup.ToString
            If Strings.Right(backup.Tx2.Text, 1) <> "\" Then backup.Tx2.Text = backup.Tx2.Text & "\"
            backup.rbrestaura.Enabled = False

            backup.ShowDialog()
            Thread.Sleep(1000)
        End If

        DisplayLCD(NombreEmpresa.ToString, "** Dia Iniciado **")

        UpdateHeres()
        ' Runs after the final UpdateHeres, passing the global database and the company tax id.
        MakeAccionBackup("", DBGlobal, RifEmpresa.ToString)

        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the current business day. It repeats the branch, remote and open-window guards.
    ''' Conf_Local_OPEN runs before the start-of-day permission is tested, and that same permission
    ''' flag also gates closing.
    ''' </summary>
    Private Sub mnucerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucerrar.Click

        If Soy_Sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
            Return
        End If

        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If

        UpdateHeres()

        Dim nfo As Short

        nfo = Val(My.Application.OpenForms.Count)
        If nfo > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Finalizar el día y ademas detener las operaciones en todos los demas equipos de la Red!", MsgBoxStyle.Exclamation, "Finalizando el día")
            Exit Sub
        End If

        Conf_Local_OPEN()

        If Not claveBeginDay Then
            MsgBox("Función no permitida para este Equipo [" & YoSoy & "]" & vbNewLine &
                   "Si desea cambiar este atributo ingrese en configuración y cambie los parametros que afecta a este equipo",
                   MsgBoxStyle.Exclamation, "Acceso limitado")
            Exit Sub
        End If

        UpdateHeres()

        ' A Lblestado text of exactly "Finalizado" means the day is already closed.
        If Lblestado.Text = "Finalizado" Then
            MsgBox("El día ya está finalizado", MsgBoxStyle.Critical, "Error de Inicio de Día") : Exit Sub
        End If

        ' Closing the day that equals today only triggers a warning, not an exit. The user can
        ' still go on through the Yes/No confirmation below.
        If LblFecaja.Text = FechaFormatedCustomFromYMD(Today) Then
            MsgBox("La fecha del programa es: " & LblFecaja.Text & vbNewLine &
                   "Fecha de computador: " & Today.Date & vbNewLine & "Si Finaliza el día no podrá iniciarlo hasta mañana", MsgBoxStyle.Critical, "Finalizar día")
        End If

        Dim imp As String
        ' Unlike the start routine, pending delivery orders here only produce a warning and never
        ' lead to blocking.
        If MyCodeCountry = 862 Then
            Dim cntdoc1 As Object = ListarOrdenesEntregaPorFacturar()
            If cntdoc1 > 0 Then
                MessageBox.Show("Existen " & cntdoc1 & " Documentos pendientes por facturar, Recuerde que debe procesar la facturación de las Ordenes de Entrega antes del fin de mes a fin de evitar reportar tal caso en el informe de auditoría fiscal",
                                "Existen " & cntdoc1 & " Documentos por Facturar en espera", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ' The MsgBox result is stored in a String and compared with vbNo; answering No leaves
        ' everything unchanged.
        imp = MsgBox("¿Confirme que desea Finalizar el día  " & LblFecaja.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Finalizar dia")
        If imp = vbNo Then Exit Sub

        ' HrespA is cleared before Seguro(76) so that a True left by an earlier check cannot grant
        ' the end-of-day permission.
        If claveendday Then
            HrespA = False : Seguro(76, "")
            If HrespA = False Then   'acceso denegado
                Exit Sub
            End If
        End If 'clave de permiso para finalizar el dia

        DisplayLCD(" Dia Terminado", NombreEmpresa.ToString)
        ' The Z closing is offered only with a fiscal printer. A failed Set_CierreZ shows a
        ' message but does not stop the closing.
        If Pfiscal Then
            imp = MsgBox("¿Desea imprimir un CIERRE Z?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cierre Fiscal")
            If imp = vbYes Then ' imprimir un cierre z
                Dim objfiscal As New Fiscales
                If Not objfiscal.Set_CierreZ(ImpFact.ToString) Then
                    MsgBox("¡No se ha recibido respuesta desde la Impresora fiscal!", MsgBoxStyle.Critical, "Imposible determinar la respuesta de la impresora")
                End If
            End If
        End If

        If EnvMail And EnvMail2 Then
            Dim cobee As New espreports
            cobee.PrepararElCorreoaEnviar(True)
        End If

        'LISTAR FORMATO DE INVENTARIO VENDIDO EN CIERRE DE DIA
        If impfindia Then
            'imprimir lista de inventario vendido
            RventasNew.Date1.Enabled = False
            RventasNew.Date2.Enabled = False
            RventasNew.CmbMoving.Enabled = True
            RventasNew.CmbMoving.Text = "HOY"
            RventasNew.lblCriterio.Text = "Todos"
            RventasNew.lblOpcione.Text = RventasNew.lblOpcione.Tag & " " & "De " & RventasNew.CmbMoving.Text & " (" & LblFecaja.Text & ")"
            ' The sales report form is set to the "HOY" range, with the stored date as both start
            ' and end. Its general and fiscal total report is triggered by a simulated menu click,
            ' and only when CargarRepDocs loads the documents.
            If RventasNew.CargarRepDocs("Todos", "", LblFecaja.Text, LblFecaja.Text, "HOY", "Todos", True, False, Mone.ToString, 0) Then
                RventasNew.ReporteDeTotalGeneralYFiscalToolStripMenuItem.PerformClick()

            End If
        End If

        ' Runs the check over the single stored day, with the same date as both bounds.
        ChcekMark_Abuse(LblFecaja.Text, LblFecaja.Text)

        ' Sets destadodia to 1 on the dailydat row with ddecovi=10. The refresh, LCD text, final
        ' tasks and success message run only if CrearVarios returns True; otherwise the routine
        ' ends with no message.
        If CrearVarios("UPDATE dailydat SET destadodia=1 where ddecovi=10;", 0) Then

            UpdateHeres()

            DisplayLCD(NombreEmpresa.ToString, "** Dia Finalizado **")

            ' The final tasks run only when LblHora carries the tag "1c".
            If LblHora.Tag = "1c" Then
                EjecutarTareasFinales()
            End If

            MsgBox("Dia Finalizado Satisfactoriamente", MsgBoxStyle.Information, "Día finalizado")
        End If

    End Sub

    ''' <summary>
    ''' The orders window opens only when VerificarOperadoresEnTurno returns True.
    ''' </summary>
    Private Sub PedidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PedidosToolStripMenuItem.Click
        If Not VerificarOperadoresEnTurno() Then Exit Sub

        Pedidos.MdiParent = Me
        Pedidos.Show()
    End Sub

    ''' <summary>
    ''' Uses the same rule as the day routines: any window other than this form blocks the company
    ''' change.
    ''' </summary>
    Private Sub SelecciónDeEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelecciónDeEmpresaToolStripMenuItem.Click
        Dim nfo As Short

        nfo = Val(My.Application.OpenForms.Count)
        If nfo > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas abiertas antes de cambiar de empresa!", MsgBoxStyle.Exclamation, "Cambio de Empresa")
            Exit Sub
        End If

        EmpresaS.ShowDialog()

    End Sub

    ''' <summary>
    ''' The menu caption decides the action. The exact text "Acerca de.." opens about, and any other
    ''' text opens RperoMain.
    ''' </summary>
    Private Sub mnuactivarSofware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuactivarSofware.Click
        If Soy_Sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
            Return
        End If

        Dim cad As String = mnuactivarSofware.Text
        If (cad = "Acerca de..") Then
            about.ShowDialog()
        Else
            RperoMain.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' HrespA, set by Seguro(7), decides whether the supplier form opens.
    ''' </summary>
    Private Sub mnuprovee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Seguro(7, "Ingreso a ficha de proveedores")
        If Not HrespA Then Exit Sub
        proveedor.MdiParent = Me
        proveedor.Show()
    End Sub

    ''' <summary>
    ''' Calls Seguro(18, "") only; this handler never reads HrespA.
    ''' </summary>
    Private Sub mnucomisiones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucomisiones.Click
        Seguro(18, "")
    End Sub

    ''' <summary>
    ''' The fiscal printer must be present before the permission check runs.
    ''' </summary>
    Private Sub mnufiscal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnufiscal.Click
        If Not Pfiscal Then
            MsgBox("¡Función no disponible sin impresora Fiscal!", MsgBoxStyle.Exclamation, "Impresora Fiscal")
            Exit Sub
        End If

        Seguro(76, "Acceso a consola de Impresoras fiscales")
        If Not HrespA Then Exit Sub
        FiscalInf.ShowDialog()
    End Sub

    Private Sub mnudetalles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnudetalles.Click
        Seguro(37, "Históricos Reportes")
        If Not HrespA Then Exit Sub
        Reportes.MdiParent = Me
        Reportes.Show()
    End Sub

    ''' <summary>
    ''' Seguro(27) is reached only when Legaliza returns True.
    ''' </summary>
    Private Sub mnudatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnudatabase.Click
        If Not Legaliza() Then Exit Sub
        Seguro(27, "")

    End Sub

    ''' <summary>
    ''' Any exception from starting the calculator is caught and ignored, so a failure shows nothing
    ''' to the user.
    ''' </summary>
    Private Sub mnucalculadora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucalculadora.Click
        Try
            Shell("Calc.exe", AppWinStyle.MinimizedFocus)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The caption is set and the search box focused before the list form is shown.
    ''' </summary>
    Private Sub BuscarClientesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnubuscaclientes.Click
        listaClientes.chkopcion.Text = "Listado de clientes"
        listaClientes.MdiParent = Me
        listaClientes.TextBox1.Focus()
        listaClientes.Show()
    End Sub

    Private Sub mnucotiza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucotiza.Click
        Seguro(23, "Cotizaciones y Presupuestos")
        If Not HrespA Then Exit Sub

        Presupuestos.MdiParent = Me
        Presupuestos.Show()
    End Sub

    Private Sub mnucheqdep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucheqdep.Click
        Seguro(53, "Bancos, Cuentas y Conciliaciones")

    End Sub

    Private Sub mnusendcorreo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusendcorreo.Click
        enviarcorreo.ShowDialog()
    End Sub

    Private Sub mnuetiquetas22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuetiquetas22.Click

        Etiquet.MdiParent = Me
        Etiquet.Show()

    End Sub

    ''' <summary>
    ''' The first argument of PreparaEntornodeCuentas selects the account mode. This handler passes
    ''' 0 for customer receivables, the next passes 1 for payables to customers, and the supplier
    ''' handler passes 2. Each prepares the Cuenta form before showing it.
    ''' </summary>
    Private Sub CToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CToolStripMenuItem.Click
        Seguro(20, "Cuentas por cobrar a clientes")
        If Not HrespA Then Exit Sub
        Cuenta.PreparaEntornodeCuentas(0, 0, "", 0, 0)
        Cuenta.MdiParent = Me
        Cuenta.Show()
    End Sub


    ''' <summary>
    ''' Uses the same permission number as receivables, 20.
    ''' </summary>
    Private Sub PorPagarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PorPagarToolStripMenuItem.Click
        Seguro(20, "Cuentas por Pagar a clientes")
        If Not HrespA Then Exit Sub
        Cuenta.PreparaEntornodeCuentas(1, 0, "", 0, 0)
        Cuenta.MdiParent = Me
        Cuenta.Show()
    End Sub

    ''' <summary>
    ''' Only this mode sets the Cuenta caption, so the other two modes keep whatever caption is
    ''' already set.
    ''' </summary>
    Private Sub PorPagarToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PorPagarToolStripMenuItem1.Click
        Seguro(7, "Cuentas por Pagar a Proveedores")
        If Not HrespA Then Exit Sub
        Cuenta.PreparaEntornodeCuentas(2, 0, "", 0, 0)  'iniciador cuentas por pagar a proveedores
        Cuenta.Text = "Cuentas por pagar a proveedores"
        Cuenta.MdiParent = Me
        Cuenta.Show()
    End Sub

    ''' <summary>
    ''' Opens the online manual. If the process cannot start, the user is shown the website address
    ''' instead.
    ''' </summary>
    Private Sub mnuBuscarHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBuscarHelp.Click
        Try
            Process.Start("https://www.software-vendor.example/productos/p9/manuales/manual_producto.pdf")
        Catch ex As Exception
            MsgBox("¡Visite nuestra pagina web: www.software-vendor.example!", MsgBoxStyle.Information, "Ayuda en linea")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same branch and remote guards as the day routines, then requires permission 22
    ''' before showing the cash information form.
    ''' </summary>
    Private Sub mnuinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuinfo.Click
        If Soy_Sucursal Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
            Return
        End If

        If WhereIam Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical, "No permitido para: " & Ser_localHost)
            Exit Sub
        End If

        UpdateHeres()
        Seguro(22, "")
        If Not HrespA Then Exit Sub
        CajaInfp.MdiParent = Me
        CajaInfp.Show()
    End Sub
End Class

Option Explicit On
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports Microsoft.Win32
Imports System.Web
Imports System.Security.Cryptography
Imports VmaxComVe
Imports DPFPEngNET
Imports DPFPVerNET
Imports DPFPShrNET
Imports DTPDFiscalCOM

Imports DFiscalCOM
Imports TfhkaNet.IF.VE
Imports zxing


Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Menu and toolbar click handlers of the main MDI window, which check whether a module may be
    ''' used and then open it. Many handlers follow the same path: optional checks on Soy_Sucursal,
    ''' WhereIam, Legaliza, VerificarOperadoresEnTurno or FormIsOpenYet, then Seguro with a number
    ''' and a description, then a read of HrespA. Only when HrespA is True does the handler give the
    ''' target form's default instance Me as MdiParent and Show it, or open it modally with
    ''' ShowDialog. Several toolbar buttons just call PerformClick on a menu item, so they run
    ''' through exactly the same checks. Shared state read here includes LblFecaja as the working
    ''' date, Lblestado, Mone, MyCodeCountry and the branch flags, and BtnFinSucursal_Click is the
    ''' one handler here that sets Soy_Sucursal back to False.
    ''' </summary>
    Private Sub mnudevolverventa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnudevolverventa.Click
        ' UpdateHeres runs before any check, so it runs even when the handler then exits early.
        UpdateHeres()
        ' This handler shows nothing itself when VerificarOperadoresEnTurno returns False; it just
        ' stops.
        If VerificarOperadoresEnTurno() = False Then Exit Sub

        ' Compares the exact text "Finalizado", so a finished day blocks returns until a new day
        ' is started.
        If Lblestado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Denegado el Acceso")
            Exit Sub
        End If
        ' In branch mode returns are still allowed when CheckRutaMainInSucursales returns True;
        ' only a False result shows the message and exits.
        If Soy_Sucursal = True Then
            If CheckRutaMainInSucursales() = False Then MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada en Sucursales") : Exit Sub
        End If
        ' Remote mode works the same way: only a False result from CheckRutaMaininRemote blocks,
        ' with the host name from Ser_localHost in the title.
        If WhereIam = True Then
            If CheckRutaMaininRemote() = False Then MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No permitido para: " + Ser_localHost) : Exit Sub
        End If
        ' Seguro is the last step here; no HrespA check and no form follow in this handler.
        Seguro(24, "")
    End Sub


    Private Sub mnuopenbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuopenbox.Click
        ' Unlike the returns handler, branch mode and remote mode block the cash drawer outright,
        ' with no route check that could allow it.
        If Soy_Sucursal = True Then MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada en Sucursales") : Exit Sub
        If WhereIam = True Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No permitido para: " + Ser_localHost) : Exit Sub
        End If
        ' HrespA is read right after Seguro, and GavetaOpenIt(1) runs only when it is True.
        Seguro(25, "Apertura Gaveta de dinero")
        If HrespA = False Then Exit Sub
        GavetaOpenIt(1)

    End Sub

    Private Sub ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Click
        ' Only Seguro(28) is called; this handler neither reads HrespA nor opens a form itself.
        Seguro(28, "")

    End Sub

    Private Sub BuscarProductosDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        mnubuscarservicios.Click

        ' Properties are set on the default instance before Show, so the listing opens already in
        ' the "General" mode with btnadd disabled and as a child of Main.
        ListadoServicios.lblllamada.Text = "General"
        ListadoServicios.btnadd.Enabled = False
        ListadoServicios.Text = "Lista de Servicios"
        ListadoServicios.MdiParent = Me
        ListadoServicios.TextBox1.Focus()
        ListadoServicios.Show()

    End Sub
    Private Sub LibroResumenDeIvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The book form is prepared only after Seguro(38) leaves HrespA True.
        Seguro(38, "")
        If HrespA = False Then Exit Sub

        ' Putting LblFecaja.Text into a Date property relies on an implicit string-to-Date
        ' conversion, so the label must hold a date text the current culture can parse, or the
        ' conversion throws.
        Libros.date1.Value = LblFecaja.Text
        Libros.cmbmoving.Text = "Mes"
        Libros.MdiParent = Me
        Libros.Show()

    End Sub
    Private Sub ListarSucursalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       ListarSucursalesToolStripMenuItem.Click
        ' Legaliza must return True before the open-window count is even checked.
        If Legaliza() = False Then Exit Sub
        ' OpenForms includes Main itself, so a count above 1 means some other window is still
        ' open; Main plus one child gives 2 and the handler stops.
        Dim cantforms As Int16 = Val(My.Application.OpenForms.Count)
        If cantforms > 1 Then MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de ingresar a Sucursales!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Sucursales") : Exit Sub
        Seguro(49, "Ingresar a Surcursales")
        If HrespA = False Then Exit Sub
        SucursalesMain.lblopcione.Text = "Sucursales"
        ' ShowDialog is modal, so Main waits until SucursalesMain is closed.
        SucursalesMain.ShowDialog()
    End Sub

    Private Sub ConectarASucursalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Legaliza() = False Then Exit Sub
        Dim cantforms As Int16 = Val(My.Application.OpenForms.Count)
        ' Applies the same rule as the branch listing: any open window besides Main blocks the
        ' connection.
        If cantforms > 1 Then MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de conectarse a Sucursales y para finalizar la conexión debe cerrar el programa!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Conectarse a sucursal") : Exit Sub
        Seguro(54, "")

    End Sub


    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnupriceconsulter.Click
        PriceConsulter.Show()
    End Sub

    Private Sub ColocarUnMensajeDeRecordatorioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ColocarUnMensajeDeRecordatorioToolStripMenuItem.Click
        Dim shorty As String = InputBox("¡Escriba aqui su mensaje (Maximo 50 Letras)!", "Mensaje Recordativo en la Barra de estado")
        ' InputBox returns an empty string both on Cancel and on blank input, so both end here
        ' without touching the database.
        If shorty = "" Then Exit Sub
        ' Apostrophes and backslashes are stripped so the text cannot end the SQL string literal
        ' early, then Left keeps at most 100 characters; "Paul's note" is stored as "Pauls note".
        ' UpdateHeres refreshes the display only when CrearVarios returns True.
        If CrearVarios("UPDATE dailydat SET dstranscc='" & Microsoft.VisualBasic.Left(Replace(Replace(shorty, "'", ""), "\", ""), 100) & "';", 0) = True Then
            MsgBox("¡Mensaje asignado!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Mensaje Corto")
            UpdateHeres()
        End If
    End Sub


    Private Sub AplicarRetencionesAComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pathRete As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        ' Adds a trailing backslash only when it is missing; "C:\Program Files" becomes
        ' "C:\Program Files\" before the subfolder is appended.
        If Microsoft.VisualBasic.Right(pathRete, 1) <> "\" Then pathRete += "\"
        pathRete += "Sistemas DordaBex\DordaBex Retenciones\Retenciones.exe"
        ' When the executable does not exist nothing at all is shown; the message below covers
        ' only an exception from Process.Start.
        If My.Computer.FileSystem.FileExists(pathRete) = True Then
            Try
                System.Diagnostics.Process.Start(pathRete)
            Catch ex As Exception
                MsgBox("¡Modulo de Retención no disponible", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Retenciones")
            End Try
        End If

    End Sub

    Private Sub AplicarRetenciónAVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only Seguro(63) is called here; the received and issued retention handlers below use the
        ' same number and then open forms.
        Seguro(63, "")

    End Sub

    Private Sub EmpleadosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        EmpleadosToolStripMenuItem1.Click
        Seguro(70, "")
    End Sub


    Private Sub PublicidadAleatoriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       PublicidadAleatoriaToolStripMenuItem.Click
        ' Publicidad is shown without MdiParent and without any access check.
        Publicidad.Show()
    End Sub


    Private Sub TMRENVOCA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMRENVOCA.Tick
        Dim nooo As Boolean
        Dim cualfont As System.Drawing.Font
        ' nooo is never assigned, so it keeps Boolean's default False and this test reads "if Tag
        ' is not numeric"; a missing Tag becomes 0, drops to -8 on the next line and stops the
        ' timer at once.
        If IsNumeric(TMRENVOCA.Tag) = nooo Then TMRENVOCA.Tag = 0
        ' Each tick shrinks the size by 8 points. With Tag 40 the label gets 32, 24 and then 16
        ' point fonts, and the fourth tick reaches 8, which stops the timer without applying size
        ' 8.
        TMRENVOCA.Tag -= 8
        If TMRENVOCA.Tag <= 8 Then
            TMRENVOCA.Enabled = False
        Else
            Try
                ' The new font keeps the label's family but is always bold, sized by the current
                ' Tag value.
                cualfont = New System.Drawing.Font(lblconfiguration.Font.FontFamily, CInt(TMRENVOCA.Tag), FontStyle.Bold)
                Dim oldfont As System.Drawing.Font = lblconfiguration.Font
                lblconfiguration.Font = cualfont
                ' The old Font is disposed only when the label has a parent and the font is not
                ' the very instance the parent uses. A label that inherits its parent's font
                ' shares that object, and disposing it would break the parent's drawing.
                If lblconfiguration.Parent IsNot Nothing AndAlso oldfont IsNot lblconfiguration.Parent.Font Then oldfont.Dispose()
                ' Shows the label on the first tick that applies a font, so it appears already
                ' sized.
                If lblconfiguration.Visible = False Then lblconfiguration.Visible = True
            Catch ex As Exception
                ' Any failure hides the label and stops the timer, so the exception does not
                ' repeat on every tick.
                lblconfiguration.Visible = False
                TMRENVOCA.Enabled = False
            End Try
        End If
    End Sub


    Private Sub mnuRepEmpresas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepEmpresas.Click
        ' Legaliza gates the business report, and then only Seguro(80) is called.
        If Legaliza() = False Then Exit Sub
        Seguro(80, "")
    End Sub

    Private Sub LoNuevoDelProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoNuevoDelProductoToolStripMenuItem.Click
        ' Help is shown through Showhelp1 with the key "LoNuevo"; mnuauxilio uses "ineedhelp".
        Showhelp1("LoNuevo", "")
    End Sub

    Private Sub mnuretislrrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Seguro(92, "Retenciones de ISLR recibidas")


    End Sub

    Private Sub BalanceAdministrativoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceAdministrativoToolStripMenuItem.Click
        ' Requires Legaliza and then a True HrespA after Seguro(102) before BalanceEmpresa becomes
        ' a child window.
        If Legaliza() = False Then Exit Sub
        Seguro(102, "")
        If HrespA = False Then Exit Sub
        BalanceEmpresa.MdiParent = Me
        BalanceEmpresa.Show()
    End Sub

    Private Sub mnuvpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuvpos.Click
        If Soy_Sucursal = True Then MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada en Sucursales") : Exit Sub
        If WhereIam = True Then MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No permitido para: " + Ser_localHost) : Exit Sub
        ' When ModVpos is 0 the handler exits with no message, after the branch and remote checks
        ' have already passed.
        If ModVpos = 0 Then Exit Sub
        Seguro(106, "Configuración y funciones Merchant")
        If HrespA = False Then Exit Sub
        ' MerchantOtp opens modally.
        MerchantOtp.ShowDialog()
    End Sub

    Private Sub MnuModext1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuModext1.Click
        ' ParkCrlMdl must be True before the operator check runs; either failure just exits.
        If ParkCrlMdl = False Then Exit Sub
        If VerificarOperadoresEnTurno() = False Then Exit Sub
        ParkMdlFrm.Text = "Cobro de Estacionamiento"
        ParkMdlFrm.ShowDialog()
    End Sub

    Private Sub NotificacionesYAlertasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotificacionesYAlertasToolStripMenuItem.Click
        ' A new Espreports instance is created on each click to run RepNoticiasfind.
        Dim rrr As New Espreports
        rrr.RepNoticiasfind()
    End Sub

    Private Sub InventariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventariosToolStripMenuItem.Click
        Seguro(2, "")

    End Sub

    Private Sub ComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasToolStripMenuItem.Click
        ' Purchases are blocked in any branch, with no route check that could allow them.
        If Soy_Sucursal = True Then MsgBox("¡Función deshabilitada en sucursales, Las compras solo deben ser cargadas solo en la Sede principal, y luego trasladado los productos a las sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada para Sucursales") : Exit Sub

        ' Seguro(10) is also used for purchase analysis and price list comparison, each with its
        ' own description text.
        Seguro(10, "Ingresar a compras de productos")
        If HrespA = False Then Exit Sub

        compraspro.MdiParent = Me
        compraspro.Show()

    End Sub

    Private Sub OrdenesDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeCompraToolStripMenuItem.Click
        Seguro(116, "Ingreso a Ordenes de compras")
        If HrespA = False Then Exit Sub

        OrdenC.MdiParent = Me
        OrdenC.Show()
    End Sub

    Private Sub ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Click
        If Soy_Sucursal = True Then MsgBox("¡Función deshabilitada en sucursales, Las compras solo deben ser cargadas solo en la Sede principal, y luego trasladado los productos a las sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada para Sucursales") : Exit Sub
        ' Outside branches, the expenses form opens with no Seguro call and no HrespA check.
        Gastos.MdiParent = Me
        Gastos.Show()

    End Sub

    Private Sub InventariosDeServiciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventariosDeServiciosToolStripMenuItem.Click
        Seguro(34, "")

    End Sub

    Private Sub OrdenesDeServicioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdenesDeServicioToolStripMenuItem.Click
        ' Service orders open with no access check.
        OrderServices.MdiParent = Me
        OrderServices.Show()

    End Sub

    Private Sub mnuajustarinv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuajustarinv.Click
        Seguro(11, "Ajuste de Productos")
        If HrespA = False Then Exit Sub

        AjustesAll.MdiParent = Me
        AjustesAll.Show()
    End Sub

    Private Sub InventarioDeEquiposYMobiliarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventarioDeEquiposYMobiliarioToolStripMenuItem.Click
        Seguro(91, "Ingresar a Equipos y Mobiliario")
        If HrespA = False Then Exit Sub

        muebles.MdiParent = Me
        muebles.Show()

    End Sub

    Private Sub MnuInsumos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInsumos.Click
        ' Uses the same Seguro number 91 as equipment and furniture, with a different description.
        Seguro(91, "Ingresar a Insumos y articulos internos")
        If HrespA = False Then Exit Sub

        InsumosInv.MdiParent = Me
        InsumosInv.Show()

    End Sub


    Private Sub ClientesPorGruposToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesPorGruposToolStripMenuItem.Click
        Seguro(40, "")
    End Sub

    Private Sub FichaDeClientesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichaDeClientesToolStripMenuItem1.Click
        Seguro(20, "Ingreso a ficha de clientes")
        If HrespA = False Then Exit Sub

        Clientes.MdiParent = Me
        Clientes.Show()
    End Sub

    Private Sub DefinirTasaDeCambioDeMonedasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefinirTasaDeCambioDeMonedasToolStripMenuItem.Click
        ' Exchange rates can only be set when Monex1 converts to non-empty text; otherwise only
        ' the warning is shown.
        If (Monex1.ToString) <> "" Then
            Seguro(103, "Redefinir valor de cambio de monedas")
            If HrespA = False Then Exit Sub

            ' SeriedeAcciLocales(0) runs before ShowDialog, so the dialog is already prepared when
            ' it appears modally.
            MoneyAllsType.SeriedeAcciLocales(0)
            MoneyAllsType.ShowDialog()
        Else
            MsgBox("¡No estan definidas las monedas para establecer el cambio!", MsgBoxStyle.Exclamation + _
                                       MsgBoxStyle.OKOnly, "Faltan los datos de las monedas")
        End If

    End Sub

    Private Sub CajaChicaValoresAcumuladosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CajaChicaValoresAcumuladosToolStripMenuItem.Click
        ' Follows the same branch and remote route checks as the returns handler, but without the
        ' day-state or operator checks.
        UpdateHeres()
        If Soy_Sucursal = True Then
            If CheckRutaMainInSucursales() = False Then MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada en Sucursales") : Exit Sub
        End If
        If WhereIam = True Then
            If CheckRutaMaininRemote() = False Then MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No permitido para: " + Ser_localHost) : Exit Sub
        End If
        Seguro(110, "Ingresar a Valores acumulados - Caja Chica")
        If HrespA = False Then Exit Sub

        CajaChica.MdiParent = Me
        CajaChica.Show()
    End Sub

    Private Sub DocumentosPorFacturarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If VerificarOperadoresEnTurno() = False Then Exit Sub

        ' Pending delivery orders are counted only when MyCodeCountry is 862. The warning comes
        ' before and independent of the Seguro result: a count of 3 titles it "Existen 3
        ' Documentos por Facturar en espera", and a count of 0 shows nothing.
        If MyCodeCountry = 862 Then
            Dim DocsPorfacturar = ListarOrdenesEntregaPorFacturar()
            If DocsPorfacturar > 0 Then MessageBox.Show("Existen " & DocsPorfacturar _
                                 & " Documentos pendientes por facturar, Recuerde que debe procesar la facturación de las Ordenes de Entrega antes del fin de mes a fin de evitar reportar tal caso en el informe de auditoría fiscal", "Existen " & DocsPorfacturar & " Documentos por Facturar en espera", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Seguro(17, "Documentos por facturar")
        If HrespA = False Then Exit Sub

        PorFacturar.MdiParent = Me
        PorFacturar.Show()
    End Sub

    Private Sub TiendaVirtualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiendaVirtualToolStripMenuItem.Click
        ' The store settings open only when TiendaVirtualYes is True; they reuse Seguro number 103
        ' from the exchange-rate handler.
        If TiendaVirtualYes = True Then
            Seguro(103, "Redefinir datos de Tienda Virtual")
            If HrespA = False Then Exit Sub

            TiendaVirtualForm.ShowDialog()
        Else
            MsgBox("¡No está configurado este módulo de Tienda Virtual!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Módulo no disponible")
        End If

    End Sub

    Private Sub mnuauxilio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuauxilio.Click
        Showhelp1("ineedhelp", "")
    End Sub


    Private Sub DepartamentosYMarcasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepartamentosYMarcasToolStripMenuItem.Click
        ' FormIsOpenYet checks by the name "Departamentos", so a second click while the dialog is
        ' open only shows the message.
        If FormIsOpenYet("Departamentos") = False Then
            Seguro(108, "Ingresar a Departamentos, lineas y marcas")
            If HrespA = False Then Exit Sub
            ' Assigning the number 0 to Text stores "0"; IniciaLocal(0) runs before the modal
            ' ShowDialog.
            Departamentos.lblllamada.Text = 0
            Departamentos.IniciaLocal(0)
            Departamentos.ShowDialog()
        Else
            MsgBox("¡Ya esta abierto el módulo de departamentos!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Departamentos")
        End If
    End Sub

    Private Sub RecepciónDeMercancíaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecepciónDeMercancíaToolStripMenuItem.Click
        ' Checks by name first, so Seguro(114) is not even asked when the reception form is
        ' already open.
        If FormIsOpenYet("RecepcInven") = False Then
            Seguro(114, "Ingresar a Recepción de Mercancia")
            If HrespA = False Then Exit Sub
            RecepcInven.MdiParent = Me
            RecepcInven.Show()
        Else
            MsgBox("¡Ya esta abierto el módulo de Recepción de Mercancia!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Recepción de Mercancia")
        End If
    End Sub

    Private Sub PlanesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanesToolStripMenuItem.Click
        Seguro(45, "Ingreso a Planes de Pago")
        If HrespA = False Then Exit Sub

        PlanesPagos.MdiParent = Me
        PlanesPagos.Show()
    End Sub

    Private Sub InscripcionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InscripcionesToolStripMenuItem.Click
        ' Inscriptions, payment control, remote orders and instructors open with no access check.
        Inscripciones.MdiParent = Me
        Inscripciones.Show()

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlInscribe.Click
        ' The toolbar button forwards to the menu item, so both go through one handler.
        InscripcionesToolStripMenuItem.PerformClick()

    End Sub

    Private Sub ControlDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDePagoToolStripMenuItem.Click
        ControldePagos.MdiParent = Me
        ControldePagos.Show()
    End Sub

    Private Sub btninicia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninicia.Click
        ' btninicia reuses the payment control menu path.
        ControlDePagoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub tlentradas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlVentas.Click
        ' The sales toolbar button runs mnuvender's handler, with all of that handler's checks.
        mnuvender.PerformClick()
    End Sub

    Private Sub mnupedidovirtulstore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnupedidovirtulstore.Click
        PedidosRemotos.MdiParent = Me
        PedidosRemotos.Show()

    End Sub

    Private Sub InstructoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructoresToolStripMenuItem.Click
        Instructores.MdiParent = Me
        Instructores.Show()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        InstructoresToolStripMenuItem.PerformClick()
    End Sub

    Private Sub AnalisisDeComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeComprasToolStripMenuItem.Click
        Seguro(10, "Recomendaciones en compras")
        If HrespA = False Then Exit Sub

        ' PreparaEntonro is called on the default instance before MdiParent and Show, so the
        ' analysis starts with the supplier text "PROVEEDOR NO ESPECIFICO".
        ComprasAnalist.PreparaEntonro(0, 0, "PROVEEDOR NO ESPECIFICO", 7, 7)
        ComprasAnalist.MdiParent = Me
        ComprasAnalist.Show()

    End Sub

    Private Sub CompararListasDePreciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompararListasDePreciosToolStripMenuItem.Click
        Seguro(10, "Comparación de listas de precios para compras")
        If HrespA = False Then Exit Sub

        ComparaPriceList.MdiParent = Me
        ComparaPriceList.Show()
    End Sub

    Private Sub FormularioDeProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormularioDeProveedorToolStripMenuItem.Click
        ' Only the open-form check guards the supplier form; no Seguro call follows.
        If FormIsOpenYet("FrmProveedor") = True Then
            MsgBox("Ya esta abierto el modulo de Formulario de Proveedores", MsgBoxStyle.Exclamation, "Módulo ya abierto")
        Else
            FrmProveedor.MdiParent = Me
            FrmProveedor.Show()
        End If

    End Sub

    Private Sub AccesoDeAfiliadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccesoDeAfiliadoToolStripMenuItem.Click
        ' StationCheck opens modally with no checks.
        StationCheck.ShowDialog()
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        AccesoDeAfiliadoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub AbrirTorniqueteDeAccesoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirTorniqueteDeAccesoToolStripMenuItem.Click
        ' Same outright branch and remote block as the cash drawer; both also share Seguro number
        ' 25.
        If Soy_Sucursal = True Then MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Función Deshabilitada en Sucursales") : Exit Sub
        If WhereIam = True Then
            MsgBox("¡Función deshabilitada para Empresa Remota!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "No permitido para: " + Ser_localHost) : Exit Sub
        End If
        Seguro(25, "Apertura directa del torniquete")
        If HrespA = False Then Exit Sub
        ' OpenDorsTorn runs only when HrespA is True after Seguro.
        OpenDorsTorn()
    End Sub

    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        AbrirTorniqueteDeAccesoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Forwards to the client file menu item, so Seguro(20) still applies.
        FichaDeClientesToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Forwards to mnusalir, so exiting from the toolbar follows the menu's own path.
        mnusalir.PerformClick()
    End Sub

    Private Sub RecepciónDeTrasladosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RecepciónDeTrasladosToolStripMenuItem.Click
        ' Received transfers and outgoing transfers both use Seguro number 14.
        Seguro(14, "Recepción de traslados desde sucursales")
        If HrespA = False Then Exit Sub

        TrasladosRecibidos.MdiParent = Me
        TrasladosRecibidos.Show()
    End Sub

    Private Sub TrasladarProductosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrasladarProductosToolStripMenuItem.Click
        Seguro(14, "Traslado de productos")
        If HrespA = False Then Exit Sub

        Traslados.MdiParent = Me
        Traslados.Show()
    End Sub

    Private Sub mnuListarFilial_Click(sender As Object, e As EventArgs) Handles mnuListarFilial.Click
        ' Legaliza and Seguro(49) match the branch listing, but this handler has no open-window
        ' count check.
        If Legaliza() = False Then Exit Sub
        Seguro(49, "Ingresando a empresas filiales")
        If HrespA = False Then Exit Sub

        ' The change label is reset before the modal dialog opens.
        EmpresasFilialesMain.lblcambioprocess.Text = "Ningún cambio por implementar"
        EmpresasFilialesMain.ShowDialog()
    End Sub

    Private Sub BtnFinSucursal_Click(sender As Object, e As EventArgs) Handles BtnFinSucursal.Click
        ' The MsgBox result is stored as a number and compared with MsgBoxResult.No, so any answer
        ' other than No continues.
        Dim problemas As Int16 = MsgBox("¿Desea finalizar la conexión con la Sucursal?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                                                    "Finalizar conexión actual")
        If problemas = MsgBoxResult.No Then Exit Sub
        ' ReinicioEmpresa runs only when LeerInicio returns True; the steps after it run either
        ' way.
        If LeerInicio() = True Then
            ReinicioEmpresa()
        End If
        Lblsuc.Text = ""
        BtnFinSucursal.Visible = False
        ' UpdateHeres is called before Soy_Sucursal is set to False, and IniciaFlagData runs last.
        UpdateHeres() : Soy_Sucursal = False

        IniciaFlagData()
    End Sub

    Private Sub ReporteDeDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeDocumentosToolStripMenuItem.Click
        Seguro(17, "Reporte de Documentos")
        If HrespA = False Then Exit Sub

        ' Start and end dates are both LblFecaja, so the report opens on a single day, in the
        ' currency given by Mone.ToString.
        RventasNew.SetDatosIniciales("", "", LblFecaja.Text, LblFecaja.Text, "Reporte de Documentos", "", "", Mone.ToString, 1)
        RventasNew.MdiParent = Me : RventasNew.Show()

    End Sub

    Private Sub ReporteFinancieroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteFinancieroToolStripMenuItem.Click
        Seguro(17, "Reporte Financiero")
        If HrespA = False Then Exit Sub

        ' Same single-day start as the documents report, with zero and False for the remaining
        ' settings.
        Rfinanciero.SetDatosIniciales("", "", LblFecaja.Text, LblFecaja.Text, "Reporte Financiero", 0, 0, 0, False, False)
        Rfinanciero.MdiParent = Me : Rfinanciero.Show()
    End Sub

    Private Sub MnuRepEgresos_Click(sender As Object, e As EventArgs) Handles MnuRepEgresos.Click

        Seguro(17, "Reporte deEgresos")
        If HrespA = False Then Exit Sub

        ' The expense report starts from LblFecaja and Mone.ToString once Seguro(17) leaves HrespA
        ' True.
        EgresoGastoExt.SetDatosIniciales(True, "", "", LblFecaja.Text, Mone.ToString)
        EgresoGastoExt.MdiParent = Me : EgresoGastoExt.Show()
    End Sub

    Private Sub AuditoriaSeniatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuditoriaSeniatToolStripMenuItem.Click

        ' The typed key must equal a word chosen by MyCodeCountry (170, 862 or any other code)
        ' followed by the year of LblFecaja. A mismatch or Cancel returns with no message, and no
        ' Seguro call is made.
        Dim claves As String = InputBox("¡Introduzca su clave de Auditoria!", "Función de Soporte")
        ' Relies on LblFecaja.Text converting implicitly to a Date; text that cannot be parsed
        ' throws here.
        Dim fechs As Date = LblFecaja.Text
        Dim Auditxt As String = "fiscal"
        If MyCodeCountry = 170 Then Auditxt = "dian"
        If MyCodeCountry = 862 Then Auditxt = "seniat"
        Dim clauxa As String = Auditxt & fechs.Year
        If claves <> clauxa Then Exit Sub

        AuditoriaFiscal.MdiParent = Me
        AuditoriaFiscal.Show()

    End Sub

    ''' <summary>
    ''' Received retentions use Seguro number 63, like issued retentions and the sale retention
    ''' handler.
    ''' </summary>
    Private Sub mnuRetIvaRecibe_Click(sender As Object, e As EventArgs) Handles mnuRetIvaRecibe.Click
        Seguro(63, "Retenciones de Impuestos Recibidas")
        If HrespA = False Then Exit Sub
        RetenidoIVA.MdiParent = Me
        RetenidoIVA.Show()
    End Sub

    Private Sub mnuRetIvaEmite_Click(sender As Object, e As EventArgs) Handles mnuRetIvaEmite.Click
        Seguro(63, "Retenciones de Impuestos Emitidas")
        If HrespA = False Then Exit Sub
        RetencionesIVA.MdiParent = Me
        RetencionesIVA.Show()
    End Sub

End Class

' Menu click handlers for the main window open the child forms for tax retentions, fixed costs,
' inventory counts, suppliers, books, reports and SMS. Most handlers call Seguro with a numeric
' code and a description, then open the form only if the shared HrespA flag is True afterwards, so
' the call must come before the check. The forms are used through their default instances and made
' MDI children of this window before Show. Some forms are first given the cash-date label text as
' their starting date. Dispose releases the designer components collection.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports System.Data.Sql
Imports DPFP
Imports DPFP.Verification
Imports System.Net.NetworkInformation
Imports TfhkaNet.IF.VE
Imports MySql.Data.Common
Imports System.Media
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private Sub mnuRetISLRRecibe_Click(sender As Object, e As EventArgs) Handles mnuRetISLRRecibe.Click
        ' Seguro must run before HrespA is read. The same code 92 gates all four retention menus
        ' in this file, each with its own description text.
        Seguro(92, "Retenciones de ISLR recibidas")
        If HrespA = True Then
            ' Setting MdiParent before Show makes the default form instance open inside this
            ' window, and the other handlers repeat this pattern.
            RetenidoISLR.MdiParent = Me
            RetenidoISLR.Show()
        End If
    End Sub

    Private Sub mnuRetISLREmite_Click(sender As Object, e As EventArgs) Handles mnuRetISLREmite.Click
        Seguro(92, "Retenciones de ISLR Emitidas")
        If HrespA = True Then
            RetencionesISLR.MdiParent = Me
            RetencionesISLR.Show()
        End If
    End Sub

    Private Sub mnuCososFijos_Click(sender As Object, e As EventArgs) Handles mnuCososFijos.Click
        Seguro(91, "Ingresar a Costos Fijos")
        If HrespA = True Then
            CostosFijos.MdiParent = Me
            CostosFijos.Show()
        End If
    End Sub

    Private Sub EmisiónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmisiónToolStripMenuItem.Click
        Seguro(92, "Retenciones Municipales Emitidas")
        If HrespA = True Then
            RetMcpalEmite.MdiParent = Me
            RetMcpalEmite.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Seguro(92, "Retenciones Municipales Recibidas")
        If HrespA = True Then
            RetMcpal.MdiParent = Me
            RetMcpal.Show()
        End If
    End Sub

    Private Sub mnuconteoManualVendidoDiario_Click(sender As Object, e As EventArgs) Handles mnuconteoManualVendidoDiario.Click
        Seguro(102, "Conteo Manual de inventarios sobre ventas diarias")
        If HrespA = True Then
            ' Both date arguments are the same cash-date label text, so the count covers a single
            ' day. The setup call comes before Show so the form opens with these values.
            ContarInventManual.SetDatosIniciales(0, "Comprobación Manual de Productos Vendidos en el día", LblFecaja.Text, LblFecaja.Text)
            ContarInventManual.MdiParent = Me
            ContarInventManual.Show()
        End If
    End Sub

    Private Sub RetencionesPorRecibirDelClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetencionesPorRecibirDelClienteToolStripMenuItem.Click
        ' Unlike most handlers here, this one opens its form without a Seguro check.
        RetencionesByGet.MdiParent = Me
        RetencionesByGet.Show()
    End Sub

    Private Sub EnviarSMSMasivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarSMSMasivoToolStripMenuItem.Click
        Seguro(121, "Acceso a Envío Masivo de SMS")
        If HrespA = True Then
            ' The warning appears only after access is granted and before the form opens.
            MsgBox("¡El envío de mensajería masiva por SMS de forma inapropiada puede generar Sanciones Penales!", MsgBoxStyle.Exclamation, "Regulación sobre el uso de SMS de forma masiva")
            SmsProfile.MdiParent = Me
            SmsProfile.Show()
        End If
    End Sub

    Private Sub ProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedoresToolStripMenuItem.Click
        Seguro(7, "Ingreso a ficha de proveedores")
        If HrespA = True Then
            proveedor.MdiParent = Me
            proveedor.Show()
        End If
    End Sub

    Private Sub PagoAProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagoAProveedoresToolStripMenuItem.Click
        ' This check runs before Seguro, so if the payment form is already open the user gets a
        ' message and no access check is made.
        If FormIsOpenYet("PagoProveedores") = True Then
            MsgBox("El Módulo de pago a proveedores se encuentra abierto desde otra función", MsgBoxStyle.Exclamation, "Módulo abierto desde otra función")
            Exit Sub
        End If
        Seguro(7, "Ingreso a Pago de proveedores")
        If HrespA = True Then
            PagoProveedores.MdiParent = Me
            PagoProveedores.Show()
        End If
    End Sub

    Private Sub LibrosDeVentaCompraYResumenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibrosDeVentaCompraYResumenToolStripMenuItem.Click
        Seguro(38, "Libro de Ventas Compras y Resumen")
        If HrespA = True Then
            ' Value receives the label text converted to a date. That text must parse as a date in
            ' the current culture, or the assignment throws.
            Libros.date1.Value = LblFecaja.Text
            Libros.cmbmoving.Text = "Mes"
            Libros.MdiParent = Me
            Libros.Show()
        End If
    End Sub

    Private Sub LibroDeEntradasSalidasYAjustesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibroDeEntradasSalidasYAjustesToolStripMenuItem.Click
        Seguro(37, "Históricos Reportes")
        If HrespA = True Then
            ' The form is prepared with the cash date as both start and end and the period text
            ' "Mes" before it is shown.
            Reportes.PrepararEntorno(1, LblFecaja.Text, LblFecaja.Text, "Mes")
            Reportes.MdiParent = Me
            Reportes.Show()

        End If
    End Sub

    Private Sub CheckListDeDeberesFormalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckListDeDeberesFormalesToolStripMenuItem.Click
        Seguro(37, "Check List de Deberes Formales")
        If HrespA = True Then
            CheckListDF.MdiParent = Me
            CheckListDF.Show()

        End If
    End Sub

    Private Sub EstacionDeAutopagoClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstacionDeAutopagoClienteToolStripMenuItem.Click
        ' ShowDialog opens the form modally with no MdiParent, so this call blocks until that form
        ' closes. No Seguro check is made.
        AutoPagoPedido.ShowDialog()
    End Sub

    Private Sub ReportesGeneralesNUEVOSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesGeneralesNUEVOSToolStripMenuItem.Click
        Seguro(37, "Históricos Reportes")
        If HrespA = True Then
            RepHistoric.MdiParent = Me
            RepHistoric.Show()
        End If
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are disposed only on an explicit Dispose call, not during
        ' finalization. The base class then releases the form's own resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

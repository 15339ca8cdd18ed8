' Resets every unpaid receivable in deudacustomerlist (rows with ltotalpagado=0) to the amount and
' exchange rate of its source document, and also handles the customer list report menus, the
' search box, a duplicate ID check and visit printing. The reset runs in two passes: it reads all
' matching rows into the string array Vec while CoN is open, closes CoN, then sends one UPDATE per
' row through CrearVarios. Most handlers do nothing while Cmdsalvar is enabled, and the reset menu
' also needs two confirmations and a HrespA check after Seguro.
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only if at least one UPDATE succeeded. It returns False if the connection fails
    ''' (Exit Function leaves the default), if no rows match, or if any exception is raised.
    ''' </summary>
    Public Function RestaurarDeudasporDocuemntoOriginal() As Boolean
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from deudacustomerlist where ltotalpagado=0"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim registros As Integer = MyData.Rows.Count
            ' The connection is closed before this early return, the same as in the later paths.
            If registros = 0 Then CN_Close(CoN) : Return False
            ' VB array bounds are inclusive, so this gives registros + 1 rows by 7 columns. Only
            ' rows 0 to registros - 1 and columns 0 to 6 are filled.
            Dim Vec(registros, 6) As String

            '(0 Num ID cta por cobrar, 1 Total Cta x cobrar en moneda, 2 Total pagado, 3 Tasa de Cambio doc Original, 4 Tipo de doc y 5 Numero de pedido 
            ToolStripProgressBar1.Maximum = registros
            Dim zz As Integer

            Dim li As Integer

            Dim Mone As Byte
            Dim tdoc As Byte
            Dim Obser As String
            Dim TotalDeuda As Double
            Dim TotalPagado As Double
            Dim Fecha As String
            Dim Num_Doc As String
            Dim NumDoc As Integer
            Dim refTasas() As Double
            Dim Fmone As Double
            Dim miV As String

            '// Pasar información a Arreglo
            For li = 0 To registros - 1
                ' Vec stores everything as strings, so each numeric value is turned back into a
                ' number when the second loop reads it.
                Vec(li, 0) = Val(MyData.Rows(li).Item("lyo").ToString)
                Mone = Val(MyData.Rows(li).Item("lmonedeuda").ToString)
                tdoc = Val(MyData.Rows(li).Item("ltipodoc").ToString)
                Obser = MyData.Rows(li).Item("lobservaciones").ToString
                ' Unlike the Val calls above, these are direct String-to-Double conversions. An
                ' empty or non-numeric value throws and ends in the Catch, and no row gets
                ' updated.
                TotalDeuda = MyData.Rows(li).Item("ltotaldeuda").ToString
                TotalPagado = MyData.Rows(li).Item("ltotalpagado").ToString
                Fecha = MyData.Rows(li).Item("lfecha").ToString
                Num_Doc = MyData.Rows(li).Item("ldocnumber").ToString
                NumDoc = Val(MyData.Rows(li).Item("lpedidodoc").ToString)
                ' A zero order number is looked up from the document number, the official type
                ' string and the date, so that the rate lookup below has an order to work from.
                If NumDoc = 0 Then NumDoc = ObtieneNumerodePedido(Num_Doc, DevTipoDocsOficialSTR(tdoc), Fecha)
                'Ahora obtenemos la tasa de cambio del Documento que mando la cuenta por pagar
                refTasas = ObtieneTasaCambioDocumentoOriginal(NumDoc, Num_Doc, DevTipoDocsOficialSTR(tdoc), Fecha)
                ' The ltotaldeuda value read above is thrown away. Element 0 of the lookup becomes
                ' the debt amount and element 1 becomes the rate stored as ltasacambio.
                TotalDeuda = refTasas(0) : Fmone = refTasas(1)
                'Verificamos que Moneda va a ser la predominante (Escribiendo el Verdadero Monto :)

                If Obser <> "" Then
                    If Obser.Length > 2 Then
                        miV = Obser.Substring(0, 3)
                        ' tdoc is a Byte, so comparing it with False means tdoc = 0. The type is
                        ' only taken from the note when the note starts with "NTE" and no type was
                        ' stored.
                        If miV = "NTE" And tdoc = False Then tdoc = DevTipoDocsOficialByte(miV)
                    End If
                End If
                ' Both amounts are converted with the document's rate whenever either the global
                ' currency or the row's own currency is non-zero.
                If CuentasEnDivisasShort > 0 Or Mone > 0 Then TotalDeuda = PriceInDifMoneyDownS(TotalDeuda, Fmone) : TotalPagado = PriceInDifMoneyDownS(TotalPagado, Fmone)

                Vec(li, 1) = TotalDeuda : Vec(li, 2) = TotalPagado : Vec(li, 3) = Fmone : Vec(li, 4) = tdoc : Vec(li, 5) = NumDoc
                Vec(li, 6) = Mone
                If CuentasEnDivisasShort > 0 Then Vec(li, 6) = CuentasEnDivisasShort
                ' The bar goes from 0 to registros - 1. The Refresh below repaints the form during
                ' this synchronous loop.
                ToolStripProgressBar1.Value = li
                Me.Refresh()
            Next
            ' The connection is closed here, before any UPDATE is sent. The second loop reads only
            ' from Vec.
            CN_Close(CoN)


            '''''''''Bien, ahora si en este punto Actualizamos las Cuentas por cobrar de esta Moneda  ********************

            li = 0
            zz = 0
            Dim EsActPAgoTodo As Boolean = False

            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Maximum = registros

            For li = 0 To registros - 1
                Dim RefTotDeuda As Double = Vec(li, 1)
                Dim refTotPagado As Double = Vec(li, 2)
                Dim refTasaCambio As Double = Vec(li, 3)
                Dim RefTipoDoc As Byte = Vec(li, 4)
                ' Each row is written with the global currency, or with its own lmonedeuda when the global one is local.
                ' Numeric fields go through Val, and amounts through PrepararMontosDBLparaDB,
                ' before being concatenated.
                Dim sql As String = "UPDATE deudacustomerlist Set lmonedeuda=" & Val(Vec(li, 6)) & ",ltipodoc=" & RefTipoDoc & ",ltotaldeuda=" & PrepararMontosDBLparaDB(RefTotDeuda) & ",lpedidodoc=" & Val(Vec(li, 5)) & ",ltotalpagado=" & PrepararMontosDBLparaDB(refTotPagado) & ",ltasacambio=" & PrepararMontosDBLparaDB(refTasaCambio) & " WHERE lyo=" & Val(Vec(li, 0))
                ' zz counts the updates that succeeded. A failed update doesn't stop the loop, and
                ' earlier updates are not undone, so a run can leave only some rows changed.
                If CrearVarios(sql, 1) = True Then
                    zz = zz + 1
                End If
                ToolStripProgressBar1.Value = li

            Next

            ToolStripProgressBar1.Value = 0

            ' For example, with 10 rows of which 3 update, zz = 3 and the result is True. With 0
            ' successes the result is False even though rows were found.
            If zz > 0 Then EsActPAgoTodo = True
            Return EsActPAgoTodo
        Catch
            CN_Close(CoN)
            Return False
        End Try

    End Function

    Private Sub RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem.Click
        ' The reset is blocked while Cmdsalvar is enabled.
        If Me.Cmdsalvar.Enabled = True Then Exit Sub
        MsgBox("¡Al continuar con esta función se actualizarán todas las cuentas por cobrar no pagadas al documento original!", vbExclamation, "Proceso de actualización")
        Dim Rpta As Short = MsgBox("¿Desea implementar estos cambios sobre todas las cuentas por cobrar no pagadas?", vbQuestion + vbYesNo, "Actualización de cuentas por cobrar en todos los clientes")
        If Rpta = MsgBoxResult.No Then Exit Sub
        ' HrespA is read after Seguro. A False value stops the process before any data is read.
        Seguro(5, "Actualización de cuentas por cobrar al documento original")
        If HrespA = False Then Exit Sub
        ' The success title names the global currency, even though rows with their own lmonedeuda
        ' keep that value when the global one is 0.
        If RestaurarDeudasporDocuemntoOriginal() = True Then : MsgBox("!Cambios realizados Satisfactoriamente¡", vbInformation, "Cuentas por cobrar en Moneda " & DevMonedaSTR(CuentasEnDivisasShort)) : End If
    End Sub

    Private Sub mnucusall_Click(sender As Object, e As EventArgs) Handles mnucusall.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim R As New ReportsAll
        ' The argument 0 to 3 picks which customer list to build. On success Lreports gets this
        ' title, the parent Main and Label1 "36". On failure only a message is shown.
        If R.Rep_ClientesAll_List(0) = True Then Lreports.lbltitulor.Text = "Listado de todos los Clientes" : Lreports.MdiParent = Main : Lreports.Label1.Text = "36" : Lreports.Show() Else MsgBox("Reporte No Encontrado o no existen los datos solicitados para prepararlo", vbExclamation, "No se pudo preparar el Reporte Solicitado")
    End Sub

    Private Sub mnucuscondeudas_Click(sender As Object, e As EventArgs) Handles mnucuscondeudas.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim R As New ReportsAll
        ' Same flow as the full list, with selector 1.
        If R.Rep_ClientesAll_List(1) = True Then Lreports.lbltitulor.Text = "Clientes con Deuda" : Lreports.MdiParent = Main : Lreports.Label1.Text = "36" : Lreports.Show() Else MsgBox("Reporte No Encontrado o no existen los datos solicitados para prepararlo", vbExclamation, "No se pudo preparar el Reporte Solicitado")
    End Sub

    Private Sub mnucusconsaldoa_Click(sender As Object, e As EventArgs) Handles mnucusconsaldoa.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim R As New ReportsAll
        If R.Rep_ClientesAll_List(2) = True Then Lreports.lbltitulor.Text = "Clientes con Saldo a Favor" : Lreports.MdiParent = Main : Lreports.Label1.Text = "36" : Lreports.Show() Else MsgBox("Reporte No Encontrado o no existen los datos solicitados para prepararlo", vbExclamation, "No se pudo preparar el Reporte Solicitado")
    End Sub

    Private Sub mnucusdeudaysaldoa_Click(sender As Object, e As EventArgs) Handles mnucusdeudaysaldoa.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim R As New ReportsAll
        If R.Rep_ClientesAll_List(3) = True Then Lreports.lbltitulor.Text = "Clientes con Deuda y Saldo a Favor" : Lreports.MdiParent = Main : Lreports.Label1.Text = "36" : Lreports.Show() Else MsgBox("Reporte No Encontrado o no existen los datos solicitados para prepararlo", vbExclamation, "No se pudo preparar el Reporte Solicitado")
    End Sub

    ''' <summary>
    ''' po picks the search field: 1 by default, 0 for ID, 2 for membership. If both menu items are
    ''' checked, membership wins because it is tested last.
    ''' </summary>
    Private Sub TxtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearch.KeyPress
        If TxtSearch.Text = "" Then Exit Sub
        If Me.Cmdsalvar.Enabled = True Then Exit Sub
        Dim po As Short = 1
        If IDToolStripMenuItem.CheckState = CheckState.Checked Then
            ' The numeric check runs on every keypress, not just Enter, and uses the text as it
            ' was before the key was added.
            If Val(txtsearch.Text) = 0 Then MsgBox("Debe especificar un número de ID válido", MsgBoxStyle.Exclamation, "Error en Número de ID") : Exit Sub
            po = 0
        End If
        If MembresiaToolStripMenuItem.CheckState = CheckState.Checked Then
            If Val(txtsearch.Text) = 0 Then MsgBox("Debe especificar un número de membresía válido", MsgBoxStyle.Exclamation, "Error en Número de Membresía") : Exit Sub
            po = 2
        End If
        ' The search only runs on Enter, and the box is cleared afterwards whatever the result.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then FindCliente(TxtSearch.Text, po) : txtsearch.Clear()
    End Sub

    Private Sub txtrif_LostFocus(sender As Object, e As EventArgs) Handles txtrif.LostFocus
        ' The check only runs while Cmdsalvar is enabled and Toacc is 0.
        If Cmdsalvar.Enabled = True And Toacc = 0 Then
            If txtrif.Text <> "" Then
                Dim Cadena As String = ObtenerDatosdeClientes(txtrif.Text, 1)
                If Cadena <> "" Then
                    Dim Cad As String() = Split(Cadena, "|")
                    ' Field 1 of the "|"-separated result is shown as the name. Focus goes back to
                    ' txtrif so the value can be corrected.
                    MsgBox("¡Ya existe un cliente con este numero de " & cmbidentifica.Text & " de Nombre: " & Cad(1) & "!", vbExclamation, "Posible duplicación de cliente") : txtrif.Focus() : Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only i = 0 prints anything. i = 2 has an empty branch, and any other value does nothing.
    ''' </summary>
    Public Sub ImprimirAlla(i As Short, iNorma As Boolean)
        Dim ST As Boolean = False
        Dim TR() As String = {"", ""}
        Dim QR() As Integer = {0, 0}
        Dim QC() As Integer = {0, 0}
        Dim TW() As Integer = {200, 500}
        Dim NW() As Integer = {0, 1}
        Dim MT() As Integer = {0, 500}
        Dim ZX As New OpcionPrint
        If i = 0 Then
            ' DbVisit.RowCount - 1 is passed as the row count. The title joins the visit label
            ' with the Dta1 to Dta2 range, and the subtitle shows the customer's name and txtrif.
            ZX.MadeReportPrinted(iNorma, Me.DbVisit, DbVisit.RowCount - 1, LblIndicaVisit.Text & " Desde " & Dta1.Value & " hasta " & Dta2.Value, "Cliente (" & txtnombre.Text & " " & txtrif.Text & ")", 8, 8, ST, NW, TW, MT, QR, TR, QC, 0, False)
        ElseIf i = 2 Then

        End If
    End Sub

End Class

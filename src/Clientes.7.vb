' Manages a client form's save and cancel actions and its receivables panel. Saving checks the
' name, ID and access-hour fields, then either creates a client (Toacc 0) or runs an UPDATE (Toacc
' 1). When branches are enabled it also passes the change to the branch sync, then reloads the
' client and locks the form again. Buscar_deudas rebuilds the DbFact grid with a fixed column
' layout, fills it from deudacustomerlist converted into the display currency, and hands off to
' Sumadeudas for totals and button resets. Grid clicks store the current row in Slrow, which the
' adjust and view actions read, and Integral_pag_deuda merges document and payment rows into one
' grid.
Imports MySql.Data.MySqlClient
Imports TfhkaNet.IF.VE
Imports PrtFiscal_DevPrSeInst
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports zxing
Imports System.Web.Script.Serialization
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Public Class Clientes
    Inherits Form

    Private Sub cmdsalvar_Click(sender As Object, e As EventArgs) Handles Cmdsalvar.Click
        If txtnombre.Text = "" Then
            MsgBox("¡Es necesario un Nombre de Cliente!", vbExclamation + vbOKOnly, "Clientes")
            txtnombre.Focus()
            Exit Sub
        End If
        ' Dots and hyphens are removed before the empty check, so "J-123.456" is saved as
        ' "J123456", and a value made only of separators is rejected.
        txtrif.Text = Replace(Trim(txtrif.Text), ".", "")
        txtrif.Text = Replace(Trim(txtrif.Text), "-", "")
        If txtrif.Text = "" Then
            MsgBox("¡Es necesario un Numero de Identificación / " + IDpais.ToString + "!", vbExclamation + vbOKOnly, "Clientes")
            txtrif.Focus()
            Exit Sub
        End If
        If Not ValidarHora() Then
            MsgBox("¡Error en el formato de control de horarios de acceso a las instalaciones!", vbExclamation + vbOKOnly, "Clientes y horarios de acceso")
            Mtime1.Focus()
            Exit Sub
        End If
        ' A non-numeric credit limit becomes 0 so that both the create call and CDbl in the UPDATE
        ' receive a number.
        If Not IsNumeric(txtlimite.Text) Then txtlimite.Text = 0
        ' Toacc picks the mode: 0 creates and 1 updates. Any other value skips both branches but
        ' still relocks the form below.
        If Toacc = 0 Then
            Dim guardado As Boolean
            guardado = CrearClienteNuevo(0, txtrif.Text, txtnombre.Text, txtdir.Text, txtsocial.Text, txttel.Text, txtemail.Text, chkstatus.CheckState, chkagente.CheckState, Main.LblFecaja.Text, 0, 0, 0, Val(txtidgrupo.Text), Val(chkvencidas.CheckState), 0, DevIdentificaINT(cmbidentifica.Text), DevjuridicoINT(cmbjuridica.Text), txtlimite.Text, "", Mtime1.Text, Mtime2.Text)
            If guardado Then
                MsgBox("¡Cliente Almacenado satisfactoriamente!", vbInformation + vbOKOnly, "Clientes")
                ' Apostrophes in the RIF become acute accents, the same substitution TextoSql
                ' makes, before the value goes to the branch sync with code 6.
                If SucurYes = 1 Then EntornoSucursalPrepara(6, Replace(txtrif.Text, "'", "´"), "", 0, False)
                ' A new client is found again by its RIF (mode 1), while an update reloads by the
                ' id held in lblidcl (mode 0).
                FindCliente(txtrif.Text, 1)
            Else
                MsgBox("¡No se pudo crear el Cliente!", vbExclamation + vbOKOnly, "proceso fallido")
                ' On failure the form stays editable, because Exit Sub skips the relocking steps
                ' at the end of the method.
                Exit Sub
            End If
        ElseIf Toacc = 1 Then
            Dim Dato As String
            ' Every text field passes through TextoSql. Numeric fields come from CheckState, Val
            ' and the helper conversions. The row is matched on cid taken from lblidcl.
            Dato = "Update clientes Set crif='" + TextoSql(txtrif.Text) + "',cnombre='" + TextoSql(txtnombre.Text) + "',cdireccion ='" + TextoSql(txtdir.Text) + "',csocialred='" + TextoSql(txtsocial.Text) + "',ctelefono ='" + TextoSql(txttel.Text) + "',ccorreo ='" + TextoSql(txtemail.Text) + "',cestado =" + CStr(chkstatus.CheckState) + ",caplicaiva=" + CStr(chkagente.CheckState) + ",cigrupo=" + CStr(Val(txtidgrupo.Text)) + ",cfechamaxlim=" + CStr(chkvencidas.CheckState) + ",cidentifica=" + CStr(DevIdentificaINT(cmbidentifica.Text)) + ",cjuridic=" + CStr(DevjuridicoINT(cmbjuridica.Text)) + ",cpagado=" + PrepararMontosDBLparaDB(CDbl(txtlimite.Text)) + ",ctime1='" + TextoSql(Mtime1.Text) + "',ctime2='" + TextoSql(Mtime2.Text) + "' where cid ='" + TextoSql(lblidcl.Text) + "';"
            If CrearVarios(Dato, 0) Then
                MsgBox("¡Cliente Modificado satisfactoriamente!", vbInformation + vbOKOnly, "Clientes")
                ' The whole UPDATE text is passed to the branch sync with code 3.
                If SucurYes = 1 Then EntornoSucursalPrepara(3, lblidcl.Text, Dato, 0, False)
                FindCliente(lblidcl.Text, 0)
            Else
                MsgBox("¡No se pudo modificar el Cliente!", vbExclamation + vbOKOnly, "proceso fallido")
                Exit Sub
            End If
        End If
        ' Returns the form to browse mode. Cancel repeats the same steps.
        TxtSearch.Enabled = True
        Clientes_block(True)
        Cmdsalvar.Enabled = False
        Cmdcancel.Enabled = False
        TlCapturaImage.Enabled = False
        TlCapturarHuella.Enabled = False
        modiavanced = False
    End Sub
    ''' <summary>
    ''' Straight apostrophes become acute accents before MySqlHelper escaping, so "O'Brien" is
    ''' stored as "O´Brien". Appending "" turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Return MySqlHelper.EscapeString(Replace(valor, "'", "´") & "")
    End Function
    ''' <summary>
    ''' Applies the same lock as a finished save and resets Toacc to 0, so the next save creates a
    ''' client unless another handler sets it again.
    ''' </summary>
    Private Sub cmdcancel_Click(sender As Object, e As EventArgs) Handles Cmdcancel.Click
        Clientes_block(True)
        Cmdsalvar.Enabled = False
        Cmdcancel.Enabled = False
        TxtSearch.Enabled = True
        modiavanced = False
        TlCapturaImage.Enabled = False
        TlCapturarHuella.Enabled = False
        Toacc = 0
    End Sub

    ''' <summary>
    ''' Mode 0 lists unpaid documents. With no client loaded, Val returns 0 and Buscar_deudas only
    ''' builds the empty columns.
    ''' </summary>
    Private Sub PorCobrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorCobrarToolStripMenuItem.Click
        Buscar_deudas(Val(lblidcl.Text), 0)
    End Sub
    ''' <summary>
    ''' Mode 1 lists documents that are fully paid.
    ''' </summary>
    Private Sub CobradosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CobradosToolStripMenuItem.Click
        Buscar_deudas(Val(lblidcl.Text), 1)
    End Sub
    Private Sub Buscar_deudas(ByVal IdCliente As Integer, ByVal CobradosNoCobrados As Byte)
        ' The columns are rebuilt on every call. Other methods read cells by index (0 check, 5
        ' type, 11 order, 13 status, 15 lyo key, 17 currency), so reordering these columns breaks
        ' Sumadeudas, TlAjustDeuda and TlSeeDocumentos.
        DbFact.Columns.Clear()
        Dim rdo As New DataGridViewCheckBoxColumn()
        rdo.Name = "0"
        rdo.HeaderText = "Aplicar"
        DbFact.Columns.Add(rdo)
        Dim IdDivisaStr As String
        ' Names the currency chosen by CuentasEnDivisasShort. It feeds the headers and decides
        ' below whether amounts are converted down.
        IdDivisaStr = DevMonedaSTR(CuentasEnDivisasShort)
        DbFact.Columns.Add(1, "ID Cliente")
        DbFact.Columns.Add(2, "N. Doc.")
        DbFact.Columns.Add(3, "F.Emite")
        DbFact.Columns.Add(4, "F.Vence")
        DbFact.Columns.Add(5, "Tipo")
        DbFact.Columns.Add(6, "Total " + IdDivisaStr)
        DbFact.Columns.Add(7, "A favor " + IdDivisaStr)
        DbFact.Columns.Add(8, "Pagado " + IdDivisaStr)
        DbFact.Columns.Add(9, "Actual " + IdDivisaStr)
        DbFact.Columns.Add(10, "ID Caja")
        DbFact.Columns.Add(11, "Pedido Nro.")
        DbFact.Columns.Add(12, "ID Vendedor")
        DbFact.Columns.Add(13, "Caducidad")
        DbFact.Columns.Add(14, "Detalle")
        DbFact.Columns.Add(15, "key")
        DbFact.Columns.Add(16, "Tasa Cambio A " + Mone.ToString)
        DbFact.Columns.Add(17, "Moneda Doc")
        DbFact.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy"
        DbFact.Columns(4).DefaultCellStyle.Format = "dd/MM/yyyy"
        ' When EF_fechas returns True for its sample string, both date columns switch to
        ' month-first display.
        If EF_fechas("28/01/2013") = True Then
            DbFact.Columns(3).DefaultCellStyle.Format = "MM/dd/yyyy"
            DbFact.Columns(4).DefaultCellStyle.Format = "MM/dd/yyyy"
        End If
        DbFact.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbFact.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Hidden columns still carry values that other methods read, such as the lyo key and the
        ' document currency.
        DbFact.Columns(7).Visible = False
        DbFact.Columns(1).Visible = False
        DbFact.Columns(15).Visible = False
        DbFact.Columns(16).Visible = False
        DbFact.Columns(17).Visible = False
        DbFact.Columns(0).Width = 70
        DbFact.Columns(1).Width = 70

        ' With no client or no connection, the grid keeps only its headers and the total labels
        ' are not recomputed.
        If IdCliente < 1 Then Exit Sub
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Exit Sub
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Both sides are rounded to 2 decimals so a tiny floating remainder does not keep a
        ' settled document in the pending list. The two filters split the documents between them.
        Dim AdiConsult As String = "ROUND(ltotalpagado,2) < ROUND(ltotaldeuda,2) "
        lblTitulDoc.Text = "Documentos por Cobrar"
        If CobradosNoCobrados = 1 Then
            AdiConsult = "ROUND(ltotalpagado,2) >= ROUND(ltotaldeuda,2) "
            lblTitulDoc.Text = "Documentos Cobrados"
        End If
        ' Only rows with lidtipodeuda 0 and lstatus 0 for this client are read.
        MyCommand.CommandText = "select * from deudacustomerlist where " & AdiConsult & "and lidtipodeuda = 0 and lidcliente=" & IdCliente & " and lstatus=0"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            DbFact.Rows.Clear()

            Dim cuantos As Integer
            Dim EstatusDoc As String
            Dim LasDeudaTotal, LosPagosTotal As Double
            Dim LaMoneDeuda As Byte
            Dim LaTasaCambiaDoc, ValorCambioDiv, Saldote As Double
            Dim Mttransi As String
            If MyData.Rows.Count > 0 Then
                For cuantos = 0 To MyData.Rows.Count - 1
                    EstatusDoc = "A Tiempo"
                    Mttransi = MyData.Rows(cuantos).Item("lfechavence").ToString
                    ' A document is "Vencida" only when the cashier date in Main.LblFecaja is
                    ' later than the due date. A document due on that same day still counts as "A
                    ' Tiempo".
                    If CDate(Main.LblFecaja.Text) > CDate(Mttransi) Then
                        EstatusDoc = "Vencida"
                    End If
                    LasDeudaTotal = MyData.Rows(cuantos).Item("ltotaldeuda").ToString
                    LosPagosTotal = MyData.Rows(cuantos).Item("ltotalpagado").ToString
                    LaMoneDeuda = Val(MyData.Rows(cuantos).Item("lmonedeuda").ToString)
                    LaTasaCambiaDoc = MyData.Rows(cuantos).Item("ltasacambio").ToString
                    ' Amounts are first converted up from the document's own currency, using the
                    ' current collection rate for that currency.
                    ValorCambioDiv = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(LaMoneDeuda))
                    LasDeudaTotal = PriceInDifMoneyUPS(LasDeudaTotal, ValorCambioDiv)
                    LosPagosTotal = PriceInDifMoneyUPS(LosPagosTotal, ValorCambioDiv)
                    ' If the display currency is not Mone, amounts are converted down.
                    ' Default-currency documents (LaMoneDeuda 0) use the rate stored on the
                    ' document, and others use the current rate of the display currency.
                    If IdDivisaStr <> Mone.ToString Then
                        'si la moneda requerida no es la Default
                        If LaMoneDeuda = 0 Then
                            'si la moneda del doc es la Default
                            ValorCambioDiv = LaTasaCambiaDoc
                        Else
                            'si la moneda del doc no es igual a la solicitada
                            ValorCambioDiv = DevMonedaValorcambioDeCobroDBL(IdDivisaStr)
                        End If
                        LasDeudaTotal = PriceInDifMoneyDownS(LasDeudaTotal, ValorCambioDiv)
                        LosPagosTotal = PriceInDifMoneyDownS(LosPagosTotal, ValorCambioDiv)
                    End If
                    ' Balance equals converted debt minus converted payments. For example, a total
                    ' of 100 with 40 paid shows 60 under "Actual".
                    Saldote = (LasDeudaTotal - LosPagosTotal)
                    ' The "A favor" column is always 0. Column 15 receives lyo, the key that the
                    ' adjust action uses to reread the document.
                    DbFact.Rows.Add(False, Val(MyData.Rows(cuantos).Item("lidcliente").ToString), MyData.Rows(cuantos).Item("ldocnumber").ToString, FechaFormatedCustomFromYMD(MyData.Rows(cuantos).Item("lfecha").ToString), FechaFormatedCustomFromYMD(MyData.Rows(cuantos).Item("lfechavence").ToString), DevTipoDocsOficialSTR(Val(MyData.Rows(cuantos).Item("ltipodoc").ToString)), My_Formati(LasDeudaTotal, DecTot), 0, My_Formati(LosPagosTotal, DecTot), My_Formati(Saldote, DecTot), MyData.Rows(cuantos).Item("lidcaja").ToString, Val(MyData.Rows(cuantos).Item("lpedidodoc").ToString), MyData.Rows(cuantos).Item("lidvendedor").ToString, EstatusDoc, MyData.Rows(cuantos).Item("lobservaciones").ToString, MyData.Rows(cuantos).Item("lyo").ToString, My_Formati(LaTasaCambiaDoc, DecTot), DevMonedaSTR(LaMoneDeuda))
                Next
                CN_Close(CoN)
            Else
                CN_Close(CoN)
            End If
            ' Totals are recomputed both here and in the Catch, so they match whatever rows
            ' reached the grid. The payment history grid is emptied because no document is
            ' selected anymore.
            Sumadeudas()
            Dbpagohis.Rows.Clear()
            DbFact.ClearSelection()
        Catch ex As Exception
            Sumadeudas()
            Dbpagohis.Rows.Clear()
            CN_Close(CoN)
        End Try
    End Sub

    ''' <summary>
    ''' Counts checked rows in column 0 and sets the toolbar to match. No selection disables paying
    ''' and enables the rate change. Exactly one selection also enables adjust and view. Two or more
    ''' selections enable paying only.
    ''' </summary>
    Private Function SeleccionarDocs() As Integer
        Dim Seleccionados As Integer = 0
        lblsele.Text = 0
        TlCambirTasaDivisa.Enabled = True
        For cuantos = 0 To DbFact.Rows.Count - 1
            If DbFact.Item(0, cuantos).Value Then
                Seleccionados += 1
            End If
        Next
        lblsele.Text = Seleccionados
        TlSeeDocumentos.Enabled = False
        TlPagar.Enabled = False
        If Val(lblsele.Text) > 0 Then
            TlPagar.Enabled = True
            TlCambirTasaDivisa.Enabled = False
            TlAjustDeuda.Enabled = False
            If Seleccionados = 1 Then
                TlAjustDeuda.Enabled = True
                TlSeeDocumentos.Enabled = True
            End If

        End If
        Return Seleccionados
    End Function
    ''' <summary>
    ''' Totals the grid's total and paid columns into labels and into the converted "Clon" labels,
    ''' then resets the selection-dependent buttons.
    ''' </summary>
    Public Sub Sumadeudas()
        lbldocstotal.Text = 0
        lblpagadoinf.Text = 0
        lblsaldoinf.Text = 0
        Dim Sumadores(2) As Double
        For X As Integer = 0 To DbFact.RowCount - 1
            ' Cells that are not numeric are skipped. The others are formatted strings, converted
            ' implicitly when added.
            If IsNumeric(DbFact.Item(6, X).Value) Then Sumadores(0) += DbFact.Item(6, X).Value
            If IsNumeric(DbFact.Item(8, X).Value) Then Sumadores(1) += DbFact.Item(8, X).Value
            If IsNumeric(DbFact.Item(17, X).Value) Then Sumadores(2) += DbFact.Item(17, X).Value ''moneda del documento
            ' Overdue rows are painted light pink.
            If DbFact.Item(13, X).Value = "Vencida" Then ColorearUnaLinea(DbFact, X, Color.LightPink)
        Next
        lbldocstotal.Text = My_Formati(Sumadores(0), DecTot)
        lblpagadoinf.Text = My_Formati(Sumadores(1), DecTot)
        lblsaldoinf.Text = My_Formati(Sumadores(0) - Sumadores(1), DecTot)
        ' The clone labels show the totals in the other currency using LblTasaCambioDeuda. Foreign
        ' display totals are converted up into Mone, and default totals are converted down into
        ' Monex1. A non-numeric rate throws, and the clone labels then keep their old text.
        Try
            Dim a1, b1, tasadoc As Double
            Dim mm As String
            a1 = Sumadores(0)
            b1 = Sumadores(1)
            mm = Mone.ToString
            tasadoc = LblTasaCambioDeuda.Text
            If CuentasEnDivisasShort > 0 Then
                a1 = PriceInDifMoneyUPS(a1, tasadoc)
                b1 = PriceInDifMoneyUPS(b1, tasadoc)
                mm = Mone.ToString
            Else
                a1 = PriceInDifMoneyDownS(a1, tasadoc)
                b1 = PriceInDifMoneyDownS(b1, tasadoc)
                mm = Monex1.ToString
            End If
            lbldocstotalClon.Text = mm + " " + My_Formati(a1, DecTot)
            lblpagadoinfClon.Text = mm + " " + My_Formati(b1, DecTot)
            lblsaldoinfClon.Text = mm + " " + My_Formati((a1 - b1), DecTot)
        Catch ex As Exception
        End Try
        ' Changing the rate is allowed only when there are rows and the form is not in edit mode.
        TlCambirTasaDivisa.Enabled = False
        If DbFact.RowCount > 0 And Not Cmdsalvar.Enabled Then
            TlCambirTasaDivisa.Enabled = True
        End If
        LblTotalDeuda.Text = lblsaldoinf.Text
        ' The rebuilt rows are all unchecked, so the selection count and the pay and adjust
        ' buttons are reset to match.
        lblsele.Text = 0
        TlPagar.Enabled = False
        TlAjustDeuda.Enabled = False
    End Sub
    Private Sub TlAjustDeuda_Click(sender As Object, e As EventArgs) Handles TlAjustDeuda.Click
        ' Adjusting requires browse mode, at least one row, exactly one checked document (the one
        ' at Slrow), operators on shift, and user confirmation.
        If Cmdsalvar.Enabled Then Exit Sub
        If DbFact.RowCount = 0 Then Exit Sub
        If Val(lblsele.Text) = 0.0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation + vbOKOnly, "Sin selección activa")
            Exit Sub
        End If
        If Val(lblsele.Text) > 1.0 Then
            MsgBox("¡Debe seleccionar solo un documento para modificar!", vbExclamation + vbOKOnly, "Multiple selección")
            Exit Sub
        End If
        If Not CBool(DbFact.Item(0, Slrow).Value) Then Exit Sub
        If Not VerificarOperadoresEnTurno() Then Exit Sub
        MsgBox("¡Esta opción ajusta el saldo del documento seleccionado!", vbInformation + vbOKOnly, "Redefinir saldo de documentos")
        Dim respo As Short
        respo = MsgBox("¿Desea Ajustar el Saldo del Documento seleccionado?", vbQuestion + vbYesNo, "Ajusta el saldo de un Registro")
        If respo = vbNo Then Exit Sub
        ' HrespA is cleared first, so the adjustment only proceeds if Seguro sets it to True.
        HrespA = False
        Seguro(105, "Ajustar saldos en DOCUMENTO de Cliente " + txtnombre.Text + "," + txtrif.Text)
        If Not HrespA Then Exit Sub
        Dim domon As Byte
        ' The document's currency comes from hidden column 17, and its key comes from hidden
        ' column 15.
        domon = DevMonedaID(DbFact.Item(17, Slrow).Value & "")
        TlAjustDeuda.Enabled = False
        Dim Adoc As Integer
        Dim ltotdeuda, ltotPagado As Double
        Adoc = Val(DbFact.Item(15, Slrow).Value)
        ' The document's own amounts and currency, not the converted values the grid shows.
        Dim dd As DataTable = LeerTabla("select ltotaldeuda,ltotalpagado from deudacustomerlist where lyo=@p0", Adoc)
        ltotdeuda = dd.Rows(0)("ltotaldeuda")
        ltotPagado = dd.Rows(0)("ltotalpagado")
        TdeudaAjuste.SetInfoData(0, Adoc, "Ajuste Deuda Cliente", "Total Deuda", "Total Pagado", DevMonedaSTR(domon), ltotdeuda, ltotPagado)
        TdeudaAjuste.ShowDialog()
        ' After the dialog closes, the client is reloaded by id so the grid shows the adjusted
        ' balance.
        FindCliente(Val(lblidcl.Text), 0)
    End Sub
    Private Sub TlSeeDocumentos_Click(sender As Object, e As EventArgs) Handles TlSeeDocumentos.Click
        ' The view action uses the same single-selection guards as the adjust action.
        If Cmdsalvar.Enabled Then Exit Sub
        If DbFact.RowCount = 0 Then Exit Sub
        If Val(lblsele.Text) = 0.0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", vbExclamation + vbOKOnly, "Sin selección activa")
            Exit Sub
        End If
        If Val(lblsele.Text) > 1.0 Then Exit Sub
        If Not CBool(DbFact.Item(0, Slrow).Value) Then Exit Sub
        Dim rtipo As String
        rtipo = DbFact.Item(5, Slrow).Value & ""
        Dim PuedeVer As Boolean = False
        ' Only the types FCT, NCD, NDB and NTE can be displayed.
        If rtipo = "FCT" Or rtipo = "NCD" Or rtipo = "NDB" Or rtipo = "NTE" Then PuedeVer = True
        Dim pedid As Integer
        pedid = Val(DbFact.Item(11, Slrow).Value)
        Dim limpiarhoja As Boolean = True
        ' When the order number is 0, MostrarMyDocumento is told not to clear the sheet.
        If pedid = 0 Then limpiarhoja = False
        If Not PuedeVer Then Exit Sub
        PuedeVer = MostrarMyDocumento(pedid, DbFact.Item(2, Slrow).Value, rtipo, DbFact.Item(3, Slrow).Value, limpiarhoja)
        ' If an FCT cannot be shown, a second attempt is made as NTE with the same number and
        ' date.
        If Not PuedeVer Then
            If rtipo = "FCT" Then rtipo = "NTE"
            PuedeVer = MostrarMyDocumento(pedid, DbFact.Item(2, Slrow).Value, rtipo, DbFact.Item(3, Slrow).Value, limpiarhoja)
        End If
        If PuedeVer Then
            Emisiones.ShowDialog()
        Else
            MsgBox("¡Imposible mostrar el Documento seleccionado!", vbExclamation + vbOKOnly, "Datos no encontrados")
        End If
        ' The list is refreshed through the menu item after the viewer closes.
        ActualizarToolStripMenuItem.PerformClick()
    End Sub
    ''' <summary>
    ''' Key and mouse release both record the current row in Slrow, whatever the column. Accione
    ''' runs only when the cell is in the checkbox column.
    ''' </summary>
    Private Sub db1_KeyUp(sender As Object, e As KeyEventArgs) Handles DbFact.KeyUp
        If DbFact.Rows.Count = 0 Then Exit Sub
        Slrow = DbFact.CurrentRow.Index
        If DbFact.CurrentCell.ColumnIndex = 0 Then Accione(Slrow)
    End Sub
    Private Sub db1_MouseUp(sender As Object, e As MouseEventArgs) Handles DbFact.MouseUp
        If DbFact.Rows.Count = 0 Then Exit Sub
        Slrow = DbFact.CurrentRow.Index
        If DbFact.CurrentCell.ColumnIndex = 0 Then Accione(Slrow)
    End Sub

    ''' <summary>
    ''' The target has nine columns, but each row supplies eight values. Document rows copy DbFact
    ''' columns 1 to 8 one position lower.
    ''' </summary>
    Public Sub Integral_pag_deuda()
        dbcontrolintegral.Rows.Clear()
        dbcontrolintegral.Columns.Clear()
        dbcontrolintegral.Columns.Add(0, "add")
        dbcontrolintegral.Columns.Add(1, "add")
        dbcontrolintegral.Columns.Add(2, "add")
        dbcontrolintegral.Columns.Add(3, "add")
        dbcontrolintegral.Columns.Add(4, "add")
        dbcontrolintegral.Columns.Add(5, "add")
        dbcontrolintegral.Columns.Add(6, "add")
        dbcontrolintegral.Columns.Add(7, "add")
        dbcontrolintegral.Columns.Add(8, "add")
        Dim T As Integer
        'facts
        For T = 0 To DbFact.Rows.Count - 1
            dbcontrolintegral.Rows.Add(DbFact.Item(1, T).Value, DbFact.Item(2, T).Value, DbFact.Item(3, T).Value, DbFact.Item(4, T).Value, DbFact.Item(5, T).Value, DbFact.Item(6, T).Value, DbFact.Item(7, T).Value, DbFact.Item(8, T).Value)
        Next
        'pagos
        For T = 0 To Dbpagohis.Rows.Count - 1
            ' Payment rows put history columns 3, 0, 1 and 2 at positions 1, 2, 4 and 7, with the
            ' marker "** Pago" at position 3 and zeros for the amount positions.
            dbcontrolintegral.Rows.Add(0, Dbpagohis.Item(3, T).Value, Dbpagohis.Item(0, T).Value, "** Pago", Dbpagohis.Item(1, T).Value, 0, 0, Dbpagohis.Item(2, T).Value)
        Next
        ' This only sets the header arrow. The rows keep their insertion order.
        dbcontrolintegral.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.Ascending
    End Sub
    Private Sub dbpagohis_KeyUp(sender As Object, e As KeyEventArgs) Handles Dbpagohis.KeyUp
        MiniHacer()
    End Sub
    Private Sub dbpagohis_MouseUp(sender As Object, e As MouseEventArgs) Handles Dbpagohis.MouseUp
        MiniHacer()
    End Sub
    ''' <summary>
    ''' The cancel and view payment tools are enabled only while the history has rows. Slrow2
    ''' records the current row, and the cancel tool is tagged "2".
    ''' </summary>
    Sub MiniHacer()
        tlanularpago.Enabled = False
        tlseepayway.Enabled = False
        If Dbpagohis.Rows.Count < 1 Then Exit Sub
        Slrow2 = Dbpagohis.CurrentRow.Index
        tlanularpago.Enabled = True
        tlseepayway.Enabled = True
        tlanularpago.Tag = "2"
    End Sub
End Class

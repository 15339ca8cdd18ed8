' Runs the account actions of the customer form: paying or deleting the debt rows ticked in the
' DbFact grid, raising or returning credit balance in the base currency or one of two other
' currencies, creating debit notes, printing, exporting visit history, attaching an image or
' fingerprint, and resetting the next billing date. Many handlers first refuse to act while
' Cmdsalvar is enabled or while lblidcl holds no customer id. Sensitive actions clear HrespA, call
' Seguro with an action code, and continue only if HrespA is True afterward. Amounts come from
' grid columns or the balance labels. They are converted with PriceInDifMoneyUPS/DownS and the
' rate helpers, then handed to PrepararDocsIngresosNew or PrepararDocsEgresosNew.
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    Private Sub cmdpagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlPagar.Click
        ' lblsele holds the count of ticked rows, so a zero count stops the payment before any
        ' rate or grid work is done.
        If Val(lblsele.Text) = 0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", MsgBoxStyle.Exclamation, "Sin selección activa")
            Exit Sub
        End If

        ' In a branch install the payment is allowed only when CheckRutaMainInSucursales returns
        ' True.
        If Soy_Sucursal = True Then
            If CheckRutaMainInSucursales() = False Then
                MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
                Exit Sub
            End If
        End If

        If Val(lblsele.Text) = 0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", MsgBoxStyle.Exclamation, "Sin selección activa")
            Exit Sub
        End If

        If VerificarOperadoresEnTurno() = False Then Exit Sub
        ' An enabled Cmdsalvar means the form is in edit mode, and paying is refused there.
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim MSgI As Double = 0
        Dim MsgD As Double = 0
        Dim MsgT As Double = 0
        Dim FechaD As String = ""
        Dim NumDoc As String = ""

        'Multidocumento Start
        TlPagar.Enabled = False
        ' LyoSTD gathers one record per ticked row, with fields separated by "|*|" and records
        ' ended by "~". For example, row id 42, amount 100, currency 1, rate 0, document A1 and
        ' date F give "42|*|100|*|1|*|0|*|A1|*|F|*|0|*|0~". The last two fields are written as 0
        ' for every record.
        Dim LyoSTD As String = ""
        Dim NumRegs As Integer = 0 'Número de registro
        Dim CODMON1 As Byte = 0
        Dim TasaTipodeC As Double = 0
        ' Column 0 is the tick box. Columns 9, 8 and 6 are summed into MSgI, MsgT and MsgD using
        ' the unconverted values, while only the per-row amount written to LyoSTD is converted
        ' here.
        For NumRegs = 0 To DbFact.Rows.Count - 1
            If DbFact.Item(0, NumRegs).Value Then
                NumDoc = DbFact.Item(2, NumRegs).Value
                FechaD = DbFact.Item(3, NumRegs).Value
                Dim TotalDeuda As Double = DbFact.Item(9, NumRegs).Value
                Dim TasadeCambiodeDoc As Double = DbFact.Item(16, NumRegs).Value
                Dim MondeadelDoc As Byte = DevMonedaID(DbFact.Item(17, NumRegs).Value)
                MSgI += TotalDeuda
                MsgT += DbFact.Item(8, NumRegs).Value
                MsgD += DbFact.Item(6, NumRegs).Value
                ' No conversion is needed when the account currency code matches the document's
                ' currency.
                If CuentasEnDivisasShort = MondeadelDoc Then 'Cerrada a mondea dada
                Else
                    ' With a foreign account currency, the amount is scaled up by the debt-rate
                    ' label. If that label is 0, the Monex1 collection rate is used instead.
                    If CuentasEnDivisasShort > 0 Then
                        Dim TasaCambioDoc As Double = LblTasaCambioDeuda.Text
                        If TasaCambioDoc = 0 Then TasaCambioDoc = DevMonedaValorcambioDeCobroDBL(Monex1.ToString())
                        TotalDeuda = PriceInDifMoneyUPS(TotalDeuda, TasaCambioDoc)
                    Else
                        ' Otherwise the amount is scaled down by the document's own rate from
                        ' column 16, falling back to the debt-rate label. That fallback rate is
                        ' the one written into the record.
                        If TasadeCambiodeDoc = 0 Then TasadeCambiodeDoc = LblTasaCambioDeuda.Text
                        TotalDeuda = PriceInDifMoneyDownS(TotalDeuda, TasadeCambiodeDoc)
                    End If
                End If
                LyoSTD += Val(DbFact.Item(15, NumRegs).Value) & "|*|" & TotalDeuda & "|*|" & MondeadelDoc &
                          "|*|" & TasadeCambiodeDoc & "|*|" & NumDoc & "|*|" & FechaD & "|*|" & TasaTipodeC &
                          "|*|" & CODMON1 & "~"
            End If
        Next
        ' The three running totals get the same upward conversion as the rows, using the same rate
        ' fallback.
        If CuentasEnDivisasShort > 0 Then
            Dim TasaCambio As Double = LblTasaCambioDeuda.Text
            If TasaCambio = 0 Then TasaCambio = DevMonedaValorcambioDeCobroDBL(Monex1.ToString())
            MSgI = PriceInDifMoneyUPS(MSgI, TasaCambio)
            MsgT = PriceInDifMoneyUPS(MsgT, TasaCambio)
            MsgD = PriceInDifMoneyUPS(MsgD, TasaCambio)
        End If
        ' When the column 8 sum reaches the column 6 sum, nothing is owed. For example, 500
        ' against 500 stops here.
        If MsgT >= MsgD Then
            MsgBox("¡Los Documentos seleccionados no tienen deuda pendiente!", MsgBoxStyle.Exclamation,
                   "Sin deuda pendiente")
            Exit Sub
        End If
        Dim Concepto2 As String =
                "Pago Combinado de (" & Val(lblsele.Text) & ") Documentos"
        ' With exactly one selection, NumDoc and FechaD still hold that row's values from the
        ' loop, so the concept names the document.
        If Val(lblsele.Text) = 1 Then Concepto2 = "Pago de Documento # " & NumDoc & " de fecha " & FechaD

        ' The leading 0 selects the payment mode of PrepararDocsIngresosNew, as opposed to the 2
        ' used for credit deposits. The three credit labels and the debt rate are passed as
        ' displayed text.
        PrepararDocsIngresosNew(0, Val(lblsele.Text), MSgI, Concepto2, LyoSTD, NumDoc,
                                FechaD, MsgT, MsgD, lblafavor.Text, lblafavor1.Text,
                                lblafavor2.Text, True, ' FInal Multidocumento
                                Val(lblidcl.Text), txtrif.Text, DevMonedaID(Mone.ToString()),
                                OperadorDiariodeTurno, EstacionDiarioTurno, LblTasaCambioDeuda.Text, False)
        TlPagar.Enabled = False
        ' Refreshes the customer so the grid shows the new balances.
        ActualizarToolStripMenuItem.PerformClick()
    End Sub
    Private Sub Tlelimirafila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblsele.Text) = 0 Then
            MsgBox("¡No se ha seleccionado ningun Registro!", MsgBoxStyle.Exclamation, "Sin selección activa")
            Exit Sub
        End If
        If VerificarOperadoresEnTurno() = False Then Exit Sub
        MsgBox("¡Eliminar una deuda es un proceso irreversible, asegurese de que esta sea la decisión correcta!",
               MsgBoxStyle.Exclamation,
               "Eliminar Deuda seleccionada")
        Dim resp2 As Short = MsgBox("¿Desea eliminar los Documentos seleccionados?", MsgBoxStyle.Question + vbYesNo,
                                    "¡Eliminar Registros!")
        If resp2 = vbNo Then Exit Sub
        ' HrespA is cleared first so that only a True set during Seguro with code 29 lets the
        ' deletion go on.
        HrespA = False
        Seguro(29, "Eliminando (" & Val(lblsele.Text) & ") DOCUMENTOS del Cliente " & txtnombre.Text & "," & txtrif.Text)
        If HrespA = False Then Exit Sub
        Dim ErrorCoutn As Integer = 0
        Dim NumDoc1 As String = ""
        Dim da As Integer = 0
        Dim ta1 As Double = Nothing
        Dim ta2 As Double = Nothing
        ' Each ticked row is deleted from deudacustomerlist by its column 15 id. A failed delete
        ' only raises ErrorCoutn, so the remaining rows are still processed.
        For da = 0 To DbFact.Rows.Count - 1
            If DbFact.Item(0, da).Value Then
                Dim IdDeudaSel As Integer = Val(DbFact.Item(15, da).Value)
                If CrearVarios("delete from deudacustomerlist where lyo=" & IdDeudaSel, 0) = True Then
                    Dim Selector As Integer = Val(DbFact.Item(5, da).Value)
                    Dim TotalDeuda1 As Double = DbFact.Item(6, da).Value
                    ' Column 5 values 1 and 2 add the row's column 6 amount into ta2, and any
                    ' other value adds it into ta1.
                    If Selector = 1 Or Selector = 2 Then
                        ta2 += TotalDeuda1
                    Else
                        ta1 += TotalDeuda1
                    End If
                Else
                    ErrorCoutn += 1
                End If
            End If
        Next
        If ErrorCoutn > 0 Then
            MsgBox("¡No fue posible realizar todo el proceso!", MsgBoxStyle.Exclamation, "Error en datos")
        End If
        ' Reloads the customer so deleted rows vanish from the grid, even when some deletes
        ' failed.
        FindCliente(lblidcl.Text, 0)
        TlPagar.Enabled = False
    End Sub
    Private Sub ToolStripButton12_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        SalirToolStripMenuItem.PerformClick()
    End Sub
    Private Sub txtgrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
txtgrupo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtlimite.Focus()
        End If
    End Sub
    Private Sub cmbidentifica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
Handles cmbidentifica.KeyPress
        ' Every key except Enter is overwritten, so typing cannot enter text. Enter moves focus on
        ' to txtrif.
        Select Case e.KeyChar
            Case Chr(13)
            Case Else
                e.KeyChar = ""
        End Select
        If e.KeyChar = Chr(13) Then
            txtrif.Focus()
        End If
    End Sub

    Private Sub cmbjuridica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
cmbjuridica.KeyPress
        ' Same key filter as cmbidentifica: only Enter gets through, and it moves focus to
        ' txtnombre.
        Select Case e.KeyChar
            Case Chr(13)
            Case Else
                e.KeyChar = ""
        End Select
        If e.KeyChar = Chr(13) Then
            txtnombre.Focus()
        End If
    End Sub

    Private Sub tlincluirSaldoEnmoneda_Click(sender As System.Object, e As System.EventArgs) Handles _
tlincluirSaldoEnmoneda.Click
        GeneraraIngresoSaldo(0)
    End Sub
    Private Sub tlincluirSaldoEnmoneda1_Click(sender As System.Object, e As System.EventArgs) Handles _
tlincluirSaldoEnmoneda1.Click
        GeneraraIngresoSaldo(1)
    End Sub
    Private Sub tlincluirSaldoEnmoneda2_Click(sender As System.Object, e As System.EventArgs) Handles _
tlincluirSaldoEnmoneda2.Click
        GeneraraIngresoSaldo(2)
    End Sub
    ''' <summary>
    ''' nop selects the currency: 1 for Monex1, 2 for Monex2, and anything else for the base
    ''' currency Mone. The balance is confirmed by the user, turned into a base amount and posted as
    ''' an income document.
    ''' </summary>
    Sub GeneraraIngresoSaldo(ByVal nop As Integer)
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' The base balance label must be numeric even when a foreign currency is chosen.
        If Not IsNumeric(lblafavor.Text) Then Exit Sub
        If VerificarOperadoresEnTurno() = False Then Exit Sub
        Dim resp2 As String = MsgBox("¿Confirme que desea Aumentar Saldo a Favor del Cliente?",
                                     MsgBoxStyle.Question + vbYesNo, "Aumentar Saldo a Favor")
        If resp2 = vbNo Then Exit Sub
        Dim ForMon As String
        Dim PrecioFAC As Double
        ' Foreign balances are scaled up by that currency's collection rate. For example, a
        ' balance of 10 at rate 36 becomes about 360 in PrecioFAC, if PriceInDifMoneyUPS
        ' multiplies. The base balance is used as is.
        If nop = 1 Then
            ForMon = Monex1.ToString()
            PrecioFAC = PriceInDifMoneyUPS(lblafavor1.Text, DevMonedaValorcambioDeCobroDBL(ForMon))
        ElseIf nop = 2 Then
            ForMon = Monex2.ToString()
            PrecioFAC = PriceInDifMoneyUPS(lblafavor2.Text, DevMonedaValorcambioDeCobroDBL(ForMon))
        Else
            ForMon = Mone.ToString()
            PrecioFAC = lblafavor.Text
        End If
        ' Mode 2 marks a credit deposit. This call passes UsuarioEnMemoriaTemporal as operator,
        ' unlike the payment, which passes OperadorDiariodeTurno.
        PrepararDocsIngresosNew(2, 1, 0, "Ingreso de Saldo a Favor - Clientes en " & ForMon, "", 0, Main.LblFecaja.Text,
                                0, PrecioFAC, 0, 0,
                                0, False, Val(lblidcl.Text), txtrif.Text, DevMonedaID(ForMon), UsuarioEnMemoriaTemporal,
                                EstacionDiarioTurno, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)), False)
    End Sub
    ''' <summary>
    ''' Mirrors GeneraraIngresoSaldo for returning credit, but requires Seguro code 13 instead of a
    ''' Yes/No prompt. It also refuses a currency whose balance label reads 0.
    ''' </summary>
    Sub GeneraraEgresoSaldo(ByVal nop As Integer)
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        If Not IsNumeric(lblafavor.Text) Then Exit Sub
        If VerificarOperadoresEnTurno() = False Then Exit Sub
        Seguro(13, "Devolver saldo a favor de: " & txtnombre.Text & "," & txtrif.Text)
        If HrespA = False Then Exit Sub


        Dim ForMon As String
        Dim PrecioFAC As Double
        If nop = 1 Then
            If lblafavor1.Text = 0 Then
                MsgBox("¡No hay Saldo a Favor en esta Moneda " & Monex1.ToString() & "!", MsgBoxStyle.Exclamation,
                       "No hay Saldo a favor")
                Exit Sub
            End If
            ForMon = Monex1.ToString()
            PrecioFAC = PriceInDifMoneyUPS(lblafavor1.Text, DevMonedaValorcambioDeCobroDBL(ForMon))
        ElseIf nop = 2 Then
            If lblafavor2.Text = 0 Then
                MsgBox("¡No hay Saldo a Favor en esta Moneda " & Monex2.ToString() & "!", MsgBoxStyle.Exclamation,
                       "No hay Saldo a favor")
                Exit Sub
            End If
            ForMon = Monex2.ToString()
            PrecioFAC = PriceInDifMoneyUPS(lblafavor2.Text, DevMonedaValorcambioDeCobroDBL(ForMon))
        Else
            If lblafavor.Text = 0 Then
                MsgBox("¡No hay Saldo a Favor en esta Moneda " & Mone.ToString() & "!", MsgBoxStyle.Exclamation,
                       "No hay Saldo a favor")
                Exit Sub
            End If
            ForMon = Mone.ToString()
            PrecioFAC = lblafavor.Text
        End If
        ' PrecioFAC is passed both as the amount and again in the later amount slot of the expense
        ' document.
        PrepararDocsEgresosNew(0, 0, 1, PrecioFAC, "Egreso de Saldo a Favor - Clientes en " & ForMon, "", "",
                               Main.LblFecaja.Text, 0, PrecioFAC, 0, 0,
                               0, False, Val(lblidcl.Text), txtrif.Text, DevMonedaID(ForMon), OperadorDiariodeTurno,
                               EstacionDiarioTurno, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)), False)
    End Sub
    Private Sub tldisminuirSaldoEnmoneda_Click(sender As System.Object, e As System.EventArgs) Handles _
tldisminuirSaldoEnmoneda.Click
        GeneraraEgresoSaldo(0)
    End Sub
    Private Sub tldisminuirSaldoEnmoneda1_Click(sender As System.Object, e As System.EventArgs) Handles _
tldisminuirSaldoEnmoneda1.Click
        GeneraraEgresoSaldo(1)
    End Sub
    Private Sub tldisminuirSaldoEnmoneda2_Click(sender As System.Object, e As System.EventArgs) Handles _
tldisminuirSaldoEnmoneda2.Click
        GeneraraEgresoSaldo(2)
    End Sub
    Private Sub tlndb_Click(sender As System.Object, e As System.EventArgs) Handles tlndb.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        Dim resp2 As Integer = MsgBox("¿Desea Agregar una Nota de Debito a este Cliente?",
                                      MsgBoxStyle.Question + vbYesNo, "Nueva Deuda")
        If resp2 = vbNo Then Exit Sub
        ' Authorization code 68 must succeed before the debit-note dialog opens, prefilled with
        ' this customer's id, name and tax id.
        HrespA = False
        Seguro(68, "Crear Nota de Débito a Cliente " & txtnombre.Text & " - " & txtrif.Text)
        If HrespA = False Then Exit Sub
        Ndebito.lblidCl.Text = lblidcl.Text
        Ndebito.txtNombre.Text = txtnombre.Text
        Ndebito.txtRif.Text = txtrif.Text
        Ndebito.ShowDialog()
    End Sub
    Private Sub DatosDelClienteActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As _
System.EventArgs) Handles DatosDelClienteActualToolStripMenuItem.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' Page1 and ItemsImpresos reset the print paging state before each report.
        Page1 = 1
        ItemsImpresos = 0

        'Inegral pag deuda
        Integral_pag_deuda()
        maximoTotal = dbcontrolintegral.Rows.Count - 1

        ImprimirOrdenes(0)
    End Sub
    Private Sub AvisoDeCobroParaClienteActualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As _
System.EventArgs) Handles AvisoDeCobroParaClienteActualToolStripMenuItem.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        Page1 = 1
        ItemsImpresos = 0
        'Inegral pag deuda
        Integral_pag_deuda()
        maximoTotal = dbcontrolintegral.Rows.Count - 1
        ' Builds the same data as the customer report but prints layout 1 instead of 0.
        ImprimirOrdenes(1)
    End Sub

    Private Sub ReferenciaComercialToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles _
ReferenciaComercialToolStripMenuItem1.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        Page1 = 1
        ItemsImpresos = 0
        ' Layout 4 prints without rebuilding dbcontrolintegral.
        ImprimirOrdenes(4)
    End Sub

    Private Sub ButtonCliente_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCliente.Click
        BuscarPorListadosToolStripMenuItem.PerformClick()
    End Sub
    Private Sub TlCapturarHuella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
TlCapturarHuella.Click
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' Fingerprint capture, like image capture, needs edit mode, which is the opposite of most
        ' other actions here.
        If Cmdsalvar.Enabled = False Then Exit Sub

        ' A blank reader type or "No Definido" means no reader is configured.
        If HuellasTipo.ToString() = "" Or HuellasTipo.ToString() = "No Definido" Then
            MsgBox("¡No hay lector de huellas instalado para incluir las huellas de los mesoneros!",
                   MsgBoxStyle.Exclamation, "Lector de huella no seleccionado")
            Exit Sub
        End If
        HuellaEnroll.Label3.Text = "ID Cliente"
        ' The enrollment dialog is told, through its labels, to act with code 1 on this customer
        ' id.
        HuellaEnroll.LblAccion.Text = "1"
        HuellaEnroll.LblID.Text = Val(lblidcl.Text)
        HuellaEnroll.ShowDialog()
    End Sub

    Private Sub RifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
RifToolStripMenuItem.Click
        ' The three search-mode items act as a radio group: each click checks itself, unchecks the
        ' other two and names the mode in Label3.
        Label3.Text = "Por " & IDpais.ToString
        RifToolStripMenuItem.Checked = True
        IDToolStripMenuItem.Checked = False
        MembresiaToolStripMenuItem.Checked = False
    End Sub
    Private Sub IDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
IDToolStripMenuItem.Click
        Label3.Text = "Por ID"
        RifToolStripMenuItem.Checked = False
        IDToolStripMenuItem.Checked = True
        MembresiaToolStripMenuItem.Checked = False
    End Sub
    Private Sub MembresiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
MembresiaToolStripMenuItem.Click
        Label3.Text = "Por Membresía"
        RifToolStripMenuItem.Checked = False
        IDToolStripMenuItem.Checked = False
        MembresiaToolStripMenuItem.Checked = True
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
TlCapturaImage.Click
        If Val(lblidcl.Text) = 0 Then Exit Sub
        If Cmdsalvar.Enabled = False Then Exit Sub
        Dim ComDlg As OpenFileDialog
        ComDlg = New OpenFileDialog
        ComDlg.Title = "Seleccionar Imagen de Cliente ... "
        ComDlg.Filter = "Imagenes (*.Jpg, Png, Gif, Bmp) |*.jpg; *.png; *.Gif; *.bmp"
        Try
            If ComDlg.ShowDialog = DialogResult.OK Then
                ' The chosen file goes through CambiarImagePr with the values 400 and 400 and is
                ' saved as the customer id plus ".jpg" under the company's Clientes folder. The
                ' picture box is then reloaded from that same path.
                If CambiarImagePr(ComDlg.FileName, 400, 400,
                                  RutaMain.ToString() & EmpFolder & "Clientes\" & Val(lblidcl.Text) & ".jpg") = True _
                Then
                    PbPicture.Image = ReturnImage(Val(lblidcl.Text), RutaMain.ToString() & EmpFolder & "Clientes\",
                                                  ".jpg")
                    MsgBox("¡Imagen asociada a Cliente satisfactoriamente!", MsgBoxStyle.Information, "Imagen Asociada")
                Else
                    MsgBox("¡No se puede asociar esta imagen al Cliente!", MsgBoxStyle.Exclamation, "Imagen de producto")
                End If
            End If
        Catch ex As Exception
            MsgBox("¡No se puede asociar esta imagen al Cliente!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Imagen de producto")

        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
ToolStripButton5.Click
        If DbVisit.RowCount = 0 Then Exit Sub
        If Cmdsalvar.Enabled = True Then Exit Sub
        Dim ComDlg As SaveFileDialog
        ComDlg = New SaveFileDialog
        ComDlg.Title = "Exportar Informe "
        ComDlg.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            If ComDlg.ShowDialog = DialogResult.OK Then
                ' vbTab is passed as the separator whichever of the two filter entries the user
                ' picks.
                If ExportarReporteS(DbVisit, "Historico de Visitas (" & txtnombre.Text & ", " & txtrif.Text & ")",
                                    ComDlg.FileName, "", vbTab, False) = True Then
                    MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
                Else
                    MsgBox("¡Imposible exportar información!", MsgBoxStyle.Exclamation, "Exportar")
                End If
            End If
        Catch ex As Exception
            MsgBox("¡Imposible exportar información!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Exportar")

        End Try
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
ToolStripButton8.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        If DbVisit.Rows.Count = 0 Then Exit Sub
        Page1 = 1
        ItemsImpresos = 0
        ' The print loop bound is the last row index of DbVisit, so an empty grid is rejected
        ' above.
        maximoTotal = DbVisit.Rows.Count - 1
        ImprimirAlla(0, True)
    End Sub
    Private Sub Tlconsultv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tlconsultv.Click
        If txtrif.Text = "" Then Exit Sub
        If Cmdsalvar.Enabled = True Then Exit Sub
        ' Reloads visit history for this customer between the two date pickers.
        Historico_Visitas(Val(lblidcl.Text), Dta1.Value, Dta2.Value)
    End Sub

    Private Sub txtsocial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
txtsocial.KeyPress
        If e.KeyChar = Chr(13) Then
            txttel.Focus()
        End If
    End Sub

    Private Sub tlupdate_Click(sender As System.Object, e As System.EventArgs) Handles tlupdate.Click
        Call ActualizarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub MnuChangeplan_Click(sender As System.Object, e As System.EventArgs) Handles MnuChangeplan.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' The label texts are compared as numbers, so any debt or credit above zero blocks the
        ' change.
        If LblTotalDeuda.Text > 0 Or lblafavor.Text > 0 Then
            MsgBox("¡No Puede Eliminar un Cliente con Deuda o Saldo a Favor!", MsgBoxStyle.Exclamation,
                   "Inconsistencia de Datos")
            Exit Sub
        End If
        If Not IsDate(LblProximoPago.Text) Then
            MsgBox("¡No tiene una fecha establecida de corte para modificarla!", MsgBoxStyle.Exclamation,
                   "Inconsistencia de Datos")
            Exit Sub
        End If

        ' Switches to the first tab before asking for confirmation.
        tab2.SelectTab(0)

        Dim resp2 As Short = MsgBox("¿Desea establecer la fecha de pago de plan manualmente de este Cliente # " &
                                    lblidcl.Text & "," & Microsoft.VisualBasic.Left(txtnombre.Text, 30) & "...?",
                                    MsgBoxStyle.Question + vbYesNo, "Editar fecha de corte")
        If resp2 = vbNo Then Exit Sub
        HrespA = False
        ' Code 47 gates the manual billing-date change.
        Seguro(47, "Estabñecer fecha de corte nueva a cliente " & txtnombre.Text)
        If HrespA = False Then Exit Sub
        EstableceFecha.LblIdCliente.Text = Val(lblidcl.Text)
        ' The dialog date starts from the cash date in Main and is replaced by LblProximoPago when
        ' that holds a date, which it does after the check above.
        Dim dtFacturacion As Date = Main.LblFecaja.Text
        If IsDate(LblProximoPago.Text) Then dtFacturacion = LblProximoPago.Text
        EstableceFecha.Txtdate1.Value = dtFacturacion
        EstableceFecha.ShowDialog()
    End Sub
End Class

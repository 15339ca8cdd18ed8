' Loads a client's payment (COB) history from the ventas table into Dbpagohis, shows a stored
' receipt, and cancels a selected payment. Every handler works on the grid row at Slrow2 and reads
' cells by the column positions that BuscarHistorialPagos lays out. Cancelling runs in a fixed
' order: a same-month check, operator and user confirmation, loading a payment schema (from a file
' or from the row's observation key), authorization, zeroing the ventas row, returning each schema
' record's amount to its document, and deleting the linked payments. Accione separately toggles a
' document checkbox in DbFact.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the schema file for the given key as one string, or "" when the file is missing or
    ''' cannot be read. The caller treats "" as "no schema". For key 125 the path ends in
    ''' Cuentas\cx125.tmp under RutaMain and EmpFolder.
    ''' </summary>
    Private Function EsquemadeAnulado(nroToFind As Integer) As String
        Dim lafilename As String = ""
        lafilename = RutaMain.ToString & EmpFolder & "Cuentas\cx" & nroToFind & ".tmp"
        If Not My.Computer.FileSystem.FileExists(lafilename) Then
            Return ""
        End If
        Try
            Using objreader As New System.IO.StreamReader(lafilename)
                Dim lokR As String = ""
                Dim linetxt As String = ""
                ' Lines are joined with no separator. The last ReadLine returns Nothing, and
                ' appending it leaves lokR unchanged, so lines "a~" and "b~" give "a~b~". The
                ' records therefore rely on their own "~" terminators.
                Do
                    linetxt = objreader.ReadLine()
                    lokR = lokR & linetxt
                Loop Until linetxt Is Nothing
                Return lokR
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds a one-record schema from the selected row when no file exists. It uses the same
    ''' layout as file records: eight "|*|"-separated fields ending in "~", which Tlanularpago_Click
    ''' splits again.
    ''' </summary>
    Private Function EsquemadeAnuladoManualxUnDocumento() As String
        Try
            ' The Observaciones column (4) must read "Key:N" or "Key:N:x". For example, "Key:57"
            ' becomes "57" with UBound 0, while "Key:57:2:1" has UBound 2 and is rejected.
            Dim Efkey As String = Replace(Dbpagohis.Item(4, Slrow2).Value, "Key:", "")
            Dim partek() As String = Split(Efkey, ":")
            Dim partek2 As String = partek(0)
            Dim tamd As Integer = UBound(partek)
            If tamd > 1 Then Return ""

            Dim FKeyz As Integer = 0
            ' A non-numeric or zero key returns "", which makes the caller abort the cancellation.
            If IsNumeric(partek2) Then FKeyz = Val(partek2)
            If FKeyz = 0 Then Return ""
            ' Both the document field and the payment-currency amount come from the Total column
            ' (3). The hour field is taken from column 2 (N.Doc.).
            Dim FNDoc As Double = Dbpagohis.Item(3, Slrow2).Value
            Dim FCuentasEnDivisas As Integer = CuentasEnDivisasShort
            Dim FCambioMD As Double = 0.0
            ' The rate column can hold non-numeric text, in which case the rate stays 0.
            If IsNumeric(Dbpagohis.Item(9, Slrow2).Value) Then
                FCambioMD = Dbpagohis.Item(9, Slrow2).Value
            End If
            Dim FLaHoraDelMovimiento = Dbpagohis.Item(2, Slrow2).Value
            Dim FLaFechaDelMovimiento = Dbpagohis.Item(0, Slrow2).Value
            Dim fmontoenMonedadelPago As Double = Dbpagohis.Item(3, Slrow2).Value
            Dim FNContadoNCredito As Object = 0

            ' For key 57 and total 100, the record starts "57|*|100" and its seventh field is 100.
            ' The trailing "~" makes Split yield an empty last element, which the caller skips.
            Return FKeyz & "|*|" & FNDoc & "|*|" & FCuentasEnDivisas & "|*|" & FCambioMD & "|*|" & FLaHoraDelMovimiento & "|*|" & FLaFechaDelMovimiento & "|*|" & fmontoenMonedadelPago & "|*|" & FNContadoNCredito & "~"
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub Tlanularpago_Click(sender As Object, e As EventArgs) Handles tlanularpago.Click
        Dim estaanulado = False
        If Dbpagohis.RowCount = 0 Then Exit Sub

        ' LblFecaja holds the working cash date. A payment dated 28/02 is rejected when that date
        ' is 01/03, because both month and year must match.
        Dim LaFechadeHoy As Date = Main.LblFecaja.Text
        Dim LaFechadeLaFactura As Date = Dbpagohis.Item(0, Slrow2).Value
        Dim CUadraFecha As Boolean = False
        If LaFechadeHoy.Month = LaFechadeLaFactura.Month And LaFechadeHoy.Year = LaFechadeLaFactura.Year Then
            CUadraFecha = True
        End If
        If Not CUadraFecha Then
            MsgBox("¡No puede anular un cobro de un mes distinto al mes y año actual!", vbExclamation + vbOKOnly, "Error de validación de fechas")
            Exit Sub
        End If
        If Not VerificarOperadoresEnTurno() Then Exit Sub

        ' MsgBox returns 7 for No.
        Dim cuantosok = CShort(MsgBox("¿Desea anular el Cobro seleccionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "¡Eliminar Registros!"))
        If cuantosok = 7 Then
            Exit Sub
        End If
        ' Column 8 holds the row's fpedid, which selects the schema file. The file is tried first.
        Dim FileTochek = EsquemadeAnulado(Val(Dbpagohis.Item(8, Slrow2).Value))
        If FileTochek = "" Then
            Dim Khdocu As String = Dbpagohis.Item(2, Slrow2).Value
            ' When the N.Doc. cell is "0", no manual schema is attempted, so the empty result
            ' aborts below.
            If Khdocu = "0" Then
            Else
                FileTochek = EsquemadeAnuladoManualxUnDocumento()
            End If
            If FileTochek = "" Then
                MsgBox("No se puede eliminar el Cobro o abono por faltar el esquema de pago del mismo", MsgBoxStyle.Exclamation, "Proceso fallido")
                Exit Sub
            End If
        End If

        ' The cancellation continues only if HrespA is True after Seguro(29, ...) returns.
        Seguro(29, "Anular cobro o abono de documento del Cliente " & txtnombre.Text & "," & txtrif.Text)
        If Not HrespA Then Exit Sub

        Dim lanport As String = Dbpagohis.Item(2, Slrow2).Value
        Dim NumeroPed As Integer = Val(Dbpagohis.Item(8, Slrow2).Value)
        Dim EuroxDiv As Double = Dbpagohis.Item(3, Slrow2).Value
        Dim ElmontoUS As Double = EuroxDiv
        Dim Fcambio As Double = 0
        If IsNumeric(Dbpagohis.Item(9, Slrow2).Value) Then
            Fcambio = Dbpagohis.Item(9, Slrow2).Value
        End If

        ' A zero or missing rate in column 9 is replaced by the current collection rate for the
        ' account's currency.
        If Fcambio = 0 Then Fcambio = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(CuentasEnDivisasShort))

        ' Only foreign-currency accounts convert the Total with that rate. AnularCobro matches on
        ' this amount only when the row has no fpedid.
        If CuentasEnDivisasShort > 0 Then
            ElmontoUS = PriceInDifMoneyUPS(EuroxDiv, Fcambio)
        End If
        ' The amounts go back to the linked documents only once the sale row is cancelled.
        If AnularCobro(NumeroPed, "COB", lanport, Dbpagohis.Item(5, Slrow2).Value, Dbpagohis.Item(0, Slrow2).Value, ElmontoUS) Then
            ' Each "~"-terminated record names one document whose debt gets the amount back.
            Dim vrpf() As Object = Split(FileTochek, "~")
            Dim LongPf As Integer = UBound(vrpf)
            Dim contadordeok As Integer = 0
            For i As Integer = 0 To LongPf

                ' The split runs before the empty check. An empty element yields a single-field
                ' array that is never read.
                Dim vrpf2() As Object = Split(vrpf(i), "|*|")
                If vrpf(i) <> "" Then
                    Dim NDoc As Integer = Val(vrpf2(0))
                    Dim FEuroDiv As Double = vrpf2(1)
                    ' Inside this block this local hides the form-level CuentasEnDivisasShort and
                    ' holds the record's third field.
                    Dim CuentasEnDivisasShort As Integer = Val(vrpf2(2))
                    Dim ValorCambioMonEXT As Double = vrpf2(3)
                    Dim HoraMov As Object = vrpf2(4)
                    Dim FechaMov As Object = vrpf2(5)
                    Dim FmontoEnMonedaPago As Double = vrpf2(6)
                    Dim NcREDITOCONTADO As Object = Val(vrpf2(7))
                    ' Field 0 is the document number and field 6 the amount in the payment
                    ' currency. The amount is applied with the current cash date.
                    If Inst_AbonarDevolverDeudaClientexDocs(NDoc, FmontoEnMonedaPago, Main.LblFecaja.Text, False) Then
                        contadordeok = contadordeok + 1
                    Else
                    End If

                End If
            Next
            Dim Borrado As Boolean = False
            ' This runs once after the loop, whatever each record's result was, and removes every
            ' COB payment linked to NumeroPed.
            Inst_Borrar_TodoslosPagosVinculadosPedido(NumeroPed, DevTipoDocumentoSoloPagosByte("COB"))
        End If

        ' This runs whether or not AnularCobro matched a row. FindCliente then reloads the client
        ' so the grids reflect the change.
        tlanularpago.Enabled = False
        tlseepayway.Enabled = False
        tlanularpago.Tag = ""
        FindCliente(lblidcl.Text, 0)
    End Sub

    ''' <summary>
    ''' Neutralizes a ventas row instead of deleting it. The row is located by fnumero, ftipo and
    ''' the date converted to year-month-day, plus either fpedid or the exact total. lahora is
    ''' passed in but does not appear in the query.
    ''' </summary>
    Public Function AnularCobro(ByVal pedid As String, ByVal tipodoc As String, ByVal ndoc As String, ByVal lahora As String, ByVal lafecha As String, ByVal elmonto As Double) As Boolean
        Dim ADDBNum As String = ""
        ' Without a positive pedid, the elmonto value formatted by PrepararMontosDBLparaDB must
        ' equal the stored ftotal, or nothing is updated.
        If Val(pedid) > 0 Then
            ADDBNum = " and fpedid='" & pedid & "'"
        Else
            ADDBNum = " and ftotal =" & PrepararMontosDBLparaDB(elmonto)
        End If
        ' MySQL evaluates single-table UPDATE assignments left to right, so SHA2 sees ftotal
        ' already set to 0. The stored hash is of fpedid, an underscore and the zeroed total.
        Dim consult As String = "UPDATE VENTAS set fclienten ='Anulado',fclienterif='',fcostot='0',ftotal='0',fpdesc='0',fprec='0',fbase1='0',fbase2=0,fbase3=0,fbase4=0,fbase4t=0,fexento='0',fiva1='0',fiva2='0',fiva3='0',fdescuento='0',frecargo='0',fexentot='0',fche='0',fempty2='0',fncd='0',fpco='0',fcobros='0',fretiva='0',fretpago1='0',fretis='0',ftotalthirds='0',fdetallepago=SHA2(CONCAT(fpedid, '_', ftotal), 256) where fnumero='" & ndoc & "' and ftipo ='" & tipodoc & "' and fdate='" & FechaFormatedYMD(lafecha) & "'" & ADDBNum & ";"
        ' False when the UPDATE fails or matches no row.
        If EjecutaSQL(consult) > 0 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Flips the checkbox in column 0 of the DbFact row at Slrow, then lets SeleccionarDocs react
    ''' to the new selection. lop is not read.
    ''' </summary>
    Public Sub Accione(ByVal lop As Integer)
        If DbFact.Item(0, Slrow).Value Then
            DbFact.Item(0, Slrow).Value = False
        Else
            DbFact.Item(0, Slrow).Value = True
        End If
        SeleccionarDocs()
    End Sub

    ''' <summary>
    ''' Each period handler does nothing while Cmdsalvar is enabled or no client id is loaded.
    ''' Otherwise it sets the caption and reloads with an option code: 1 month, 2 three months, 3
    ''' six months, 4 year, 6 today, 7 last seven days, 0 everything.
    ''' </summary>
    Private Sub MesActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MesActualToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub

        lbladonde.Text = "Mes actual"
        If Not BuscarHistorialPagos(txtrif.Text, 1, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    ''' <summary>
    ''' Despite the handler's name, option 2 loads from the first day of the month three months
    ''' back.
    ''' </summary>
    Private Sub MesAnteriorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MesAnteriorToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub

        lbladonde.Text = "Ultimo Trimestre"
        If Not BuscarHistorialPagos(txtrif.Text, 2, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    Private Sub AñoActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AñoActualToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub

        lbladonde.Text = "Ultimo año"
        If Not BuscarHistorialPagos(txtrif.Text, 4, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    Private Sub SemestreActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SemestreActualToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub

        lbladonde.Text = "Ultimo Semestre"
        If Not BuscarHistorialPagos(txtrif.Text, 3, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    Private Sub HoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HoyToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub

        lbladonde.Text = "Hoy"
        If Not BuscarHistorialPagos(txtrif.Text, 6, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    Private Sub EstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstaSemanaToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        lbladonde.Text = "Esta semana"
        If Not BuscarHistorialPagos(txtrif.Text, 7, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    ''' <summary>
    ''' Option 0 falls into the empty Else branch, so only the RIF and COB type filter the rows.
    ''' </summary>
    Private Sub TodosLosPagosVinculadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosLosPagosVinculadosToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        lbladonde.Text = "Todos"
        If Not BuscarHistorialPagos(txtrif.Text, 0, 0, False, DevMonedaSTR(CuentasEnDivisasShort)) Then
            MsgBox("¡Historico de Pago No encontrado!", MsgBoxStyle.Exclamation, "Datos No encontrados")
        End If
    End Sub

    ''' <summary>
    ''' Disables both row actions and clears the tag before validating. They stay off even when the
    ''' receipt cannot be shown.
    ''' </summary>
    Private Sub Tlseepayway_Click(sender As Object, e As EventArgs) Handles tlseepayway.Click
        If Dbpagohis.RowCount = 0 Then Exit Sub
        tlanularpago.Enabled = False
        tlseepayway.Enabled = False
        tlanularpago.Tag = ""
        Dim lid As Integer = 0
        If IsNumeric(Dbpagohis.Item(8, Slrow2).Value) Then
            lid = Val(Dbpagohis.Item(8, Slrow2).Value)
        End If
        If lid = 0 Then
            MsgBox("¡Imposible mostrar el Documento seleccionado!", MsgBoxStyle.Exclamation, "Pedido inválido")
            Exit Sub
        End If
        ' The receipt dialog opens modally only after MostrarReciboHistorico reports that the data
        ' for this fpedid and number loaded.
        If MostrarReciboHistorico(lid, Dbpagohis.Item(2, Slrow2).Value, "COB", 1) Then
            EmiteRecibos.ShowDialog()
        Else
            MsgBox("¡Imposible mostrar el Documento seleccionado!", MsgBoxStyle.Exclamation, "Datos no encontrados")
        End If
    End Sub

    ''' <summary>
    ''' Fills Dbpagohis with the client's COB rows for a period code and returns True only when this
    ''' query returned rows. Amounts are converted into LaMoneda when it differs from Mone.
    ''' </summary>
    Private Function BuscarHistorialPagos(ByVal clinteRif As String, ByVal Optiones As Byte, ByVal Elnpedido As Integer, ByVal Noborrar As Boolean, ByVal LaMoneda As String) As Boolean
        TlExporthis.Enabled = False : btnexporthis.Enabled = False
        TlPrintHis.Enabled = False

        ' The RIF is compared without dashes or dots, so "J-12.345-6" becomes "J123456". The SQL
        ' strips the same characters from fclienterif.
        clinteRif = clinteRif.Replace("-", "").Replace(".", "").Trim()
        ' With Noborrar True, both the columns and the existing rows are kept, and the new rows
        ' are appended.
        If Not Noborrar Then
            Dbpagohis.Columns.Clear()
            Dbpagohis.Columns.Add(0, "Fecha")
            Dbpagohis.Columns.Add(1, "Tipo")
            Dbpagohis.Columns.Add(2, "N.Doc.")
            Dbpagohis.Columns.Add(3, "Total " & LaMoneda)
            Dbpagohis.Columns.Add(4, "Observaciones")
            Dbpagohis.Columns.Add(5, "Hora")
            Dbpagohis.Columns.Add(6, "Caja")
            Dbpagohis.Columns.Add(7, "Usuario")
            ' Other handlers rely on this order: 0 date, 2 fnumero, 3 total, 4 fmensaje, 5 hour, 8
            ' fpedid (hidden), 9 rate.
            Dbpagohis.Columns.Add(8, "Key Int")
            Dbpagohis.Columns.Add(9, "Tasa Cambio " & Mone.ToString)

            Dbpagohis.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Dbpagohis.Columns(8).Visible = False
        End If

        Dim consuldtos As String = ""
        Dim LaFechadeHoy As Date = Main.LblFecaja.Text
        Dim Lafechaant As Date = LaFechadeHoy
        ' Bounds are dd/mm/yyyy strings that FechaFormatedYMD converts for SQL. Options 1 to 4 and
        ' 6 to 7 set them, option 5 filters by number, and any other code adds no date filter.
        Dim LafechaDesde As String = "01/" & Format(LaFechadeHoy.Month, "00") & "/" & LaFechadeHoy.Year
        Dim LafechaHasta As String = Fin_del_Mes(Format(Lafechaant.Day, "00") & "/" & Format(Lafechaant.Month, "00") & "/" & Lafechaant.Year)
        If Optiones = 1 Then  'MES ACTUAL
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        ElseIf Optiones = 2 Then   'ULTIMO TRIMESTRE 
            ' With a cash date of 15/03/2024, the range is 01/12/2023 to 15/03/2024.
            Dim fechaasumar As Date = DateAdd(DateInterval.Month, -3, Lafechaant).ToString
            LafechaDesde = "01/" & Format(fechaasumar.Month, "00") & "/" & fechaasumar.Year
            LafechaHasta = Main.LblFecaja.Text
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        ElseIf Optiones = 3 Then   'ULTIMO SEMESTRE 
            ' With a cash date of 15/03/2024, the range starts at 01/09/2023.
            Dim fechaasumar As Date = DateAdd(DateInterval.Month, -6, Lafechaant).ToString
            LafechaDesde = "01/" & Format(fechaasumar.Month, "00") & "/" & fechaasumar.Year
            LafechaHasta = Main.LblFecaja.Text
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        ElseIf Optiones = 4 Then   'Esta año 
            LafechaDesde = "01/01/" & LaFechadeHoy.Year
            ' The year runs from 01/01 to the date that Fin_del_Mes returns for December.
            LafechaHasta = Fin_del_Mes("01/12/" & Lafechaant.Year)
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        ElseIf Optiones = 5 Then  'UN N.PEDIDO
            ' Elnpedido is appended as an unquoted number.
            consuldtos = " and fpedid=" & Elnpedido
        ElseIf Optiones = 6 Then
            LafechaDesde = Main.LblFecaja.Text
            LafechaHasta = Main.LblFecaja.Text
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        ElseIf Optiones = 7 Then
            ' With a cash date of 15/03/2024, the range is 08/03/2024 to 15/03/2024, both days
            ' included.
            Dim fechaasumar As Date = DateAdd(DateInterval.Day, -7, Lafechaant).ToString
            LafechaDesde = Format(fechaasumar.Day, "00") & "/" & Format(fechaasumar.Month, "00") & "/" & fechaasumar.Year
            LafechaHasta = Main.LblFecaja.Text
            consuldtos = " and fdate BETWEEN '" & FechaFormatedYMD(LafechaDesde) & "' and '" & FechaFormatedYMD(LafechaHasta) & "'"
        Else

        End If
        ' If the connection fails, the function ends without a Return, so it yields False and the
        ' export and print buttons stay disabled.
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
        Else
            MyData = New DataTable()
            MyCommand.Connection = CoN
            ' The RIF goes in as a parameter, while the period filter is concatenated. Rows come
            ' newest first.
            MyCommand.CommandText = "select * from ventas where replace(replace(fclienterif,'-',''),'.','')=@clienterif and ftipo='COB'" & consuldtos & " Order By fdate Desc;"
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@clienterif", clinteRif)

            Try
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                MyCommand.Parameters.Clear()
                If Not Noborrar Then
                    Dbpagohis.Rows.Clear()
                End If
                Dim locok As Boolean = False  'por temas de la existencia de vendedores
                If MyData.Rows.Count > 0 Then
                    For i As Integer = 0 To MyData.Rows.Count - 1
                        Dim Monto As Double = MyData.Rows(i).Item("ftotal").ToString
                        Dim FEuroDiv As Double = MyData.Rows(i).Item("fameri").ToString
                        Dim FMonedaMovimiento As Double = MyData.Rows(i).Item("fempty2").ToString
                        Dim VcambioMov As Double = FEuroDiv
                        ' Only for a currency other than Mone: the divisor is fempty2 for Monex2
                        ' and fameri otherwise, with the internal rate as fallback when it is 0.
                        ' For example, ftotal 400 at rate 40 shows as 10.
                        If LaMoneda <> Mone.ToString Then
                            If LaMoneda = Monex2.ToString Then
                                VcambioMov = FMonedaMovimiento
                            End If
                            If VcambioMov = 0 Then VcambioMov = DevMonedaValorcambioInternaDBL(LaMoneda)
                            Dim LMonto As Double = Monto
                            If LMonto <> 0 Then
                                Monto = My_Formati(LMonto / VcambioMov, DecTot, 0)
                            End If
                        End If
                        ' Column 9 shows the rate actually used, and Tlanularpago_Click later
                        ' reads it back as the cancellation rate.
                        Dbpagohis.Rows.Add(New Object() {FechaFormatedCustomFromYMD(MyData.Rows(i).Item("fdate").ToString), MyData.Rows(i).Item("ftipo").ToString, MyData.Rows(i).Item("fnumero").ToString, My_Formati(Monto, DecTot, 1), MyData.Rows(i).Item("fmensaje").ToString, MyData.Rows(i).Item("fhora").ToString, MyData.Rows(i).Item("fequipo").ToString, MyData.Rows(i).Item("fuser").ToString, MyData.Rows(i).Item("fpedid").ToString, My_Formati(VcambioMov, DecTot, 1)})
                    Next
                    Grid_Autoscrolling(Dbpagohis)
                    locok = True
                End If
                CN_Close(CoN)
                ' The buttons follow the grid's row count, so rows kept by Noborrar enable them
                ' even when this query found nothing.
                If Dbpagohis.RowCount > 0 Then
                    TlExporthis.Enabled = True : btnexporthis.Enabled = True
                    TlPrintHis.Enabled = True
                End If
                Return locok
            Catch ex As Exception
                ' On any failure, the parameters are cleared and the connection is closed before
                ' returning False.
                MyCommand.Parameters.Clear()
                CN_Close(CoN)
                Return False
            End Try
        End If
    End Function
End Class

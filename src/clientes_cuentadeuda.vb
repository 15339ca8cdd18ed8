' Converts the stored debt, paid amount and exchange rate of customer receivables in table
' deudacustomerlist into the currency held in CuentasEnDivisasShort, and also prints and exports
' the payment history grid and looks up sales records. Each conversion routine loads the rows
' through the shared MyCommand, MyAdapter, MyData and CoN objects and buffers the new values in a
' string array. It closes CoN and then writes one UPDATE per buffered row through CrearVarios. The
' two menu handlers warn the user, ask for confirmation and require Seguro to leave HrespA True
' before starting the conversion. The two lookup functions build their own MySqlConnection rather
' than using CoN, and they send their values as parameters.
Imports MySql.Data.MySqlClient
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one UPDATE reports success. It returns False when the connection
    ''' fails, when no rows match, or on any exception, which is also shown to the user in a message
    ''' box.
    ''' </summary>
    Function EjecutarCambioCuentasDeterminadas() As Boolean
        Dim queryRe As Boolean
        ' If ConectaLe fails, the function returns before touching the shared MyCommand and
        ' MyData, so no state is left half set.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Dim i As Integer
        ' MyData is replaced rather than cleared, so rows from an earlier Fill do not mix into
        ' this pass.
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Only rows with lidtipodeuda = 0 are converted here. The variant by rate reads every row.
        MyCommand.CommandText = "select * from deudacustomerlist where lidtipodeuda=0"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim fe As Integer = MyData.Rows.Count                    'CONTAMOS CUANTOS REGISTROS TIENE ESTA TABLA SELECCIONADA
            If fe = 0 Then
                CN_Close(CoN)
                Return False
            End If
            ' Each row index holds the id in column 0, the debt in 1, the paid amount in 2, the
            ' applied rate in 3 and the document type in 4. Numbers pass through VB string
            ' conversion and are read back with CType in the same culture.
            Dim Registros(fe, 5) As String
            For i = 0 To fe - 1

                Registros(i, 0) = Val(MyData.Rows(i).Item("lyo").ToString)          'IdxDeudas
                Dim fdeudad, Fpagad, ltasac As Double, Fmoneda As Byte, ltipodoc As Byte
                Dim fobse, Ftdeudad As String
                fdeudad = 0 : Fpagad = 0 : ltasac = 0
                ' Val on the ToString text turns an empty or non-numeric column into 0 before
                ' narrowing to Byte.
                Fmoneda = Val(MyData.Rows(i).Item("lmonedeuda").ToString) : ltipodoc = Val(MyData.Rows(i).Item("ltipodoc").ToString)
                fobse = MyData.Rows(i).Item("lobservaciones").ToString
                Ftdeudad = MyData.Rows(i).Item("ltotaldeuda").ToString                 'Total
                ' A non-numeric or NULL amount leaves the value at 0 instead of throwing. For
                ' example, an empty ltotaldeuda gives a debt of 0.
                If IsNumeric(Ftdeudad) = True Then fdeudad = Ftdeudad                       'Si es numerico
                Ftdeudad = MyData.Rows(i).Item("ltotalpagado").ToString
                If IsNumeric(Ftdeudad) = True Then Fpagad = Ftdeudad
                Ftdeudad = MyData.Rows(i).Item("ltasacambio").ToString
                If IsNumeric(Ftdeudad) = True Then ltasac = Ftdeudad
                Dim isDolar As Boolean = False
                If Fmoneda > 0 Then                  'EN CASO QUE ESTA CUENTA TENGA COMO MONEDA EL DOLAR SE CONVIERTE A BS
                    ' Rows with a nonzero lmonedeuda have both amounts passed through
                    ' PriceInDifMoneyUPS with the rate for DevMonedaSTR(1). Rows with lmonedeuda =
                    ' 0 keep their amounts and are flagged as isDolar.
                    fdeudad = PriceInDifMoneyUPS(fdeudad, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)))
                    Fpagad = PriceInDifMoneyUPS(Fpagad, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)))
                Else
                    isDolar = True
                End If
                If fobse <> "" Then
                    ' The length check keeps Substring(0, 3) from throwing on one- or
                    ' two-character observations. For "NTE-15" the prefix is "NTE", and the type
                    ' is replaced only when ltipodoc is still 0.
                    If fobse.Length > 2 Then
                        Dim Caracters As String = fobse.Substring(0, 3)
                        If Caracters = "NTE" And ltipodoc = 0 Then
                            ltipodoc = DevTipoDocsOficialByte(Caracters)
                        End If
                    End If
                End If
                ' The same rate is applied to every row and stored as its new ltasacambio,
                ' whatever the row held before.
                Dim valorAplicar As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1))
                ' When CuentasEnDivisasShort is 0, the amounts keep whatever the earlier step
                ' produced and are not passed through PriceInDifMoneyDownS.
                If CuentasEnDivisasShort > 0 Then
                    If isDolar Then
                        If ltasac = 0 Then ltasac = valorAplicar
                    End If
                    fdeudad = PriceInDifMoneyDownS(fdeudad, valorAplicar)
                    Fpagad = PriceInDifMoneyDownS(Fpagad, valorAplicar)
                End If
                Registros(i, 1) = fdeudad
                Registros(i, 2) = Fpagad
                Registros(i, 3) = valorAplicar
                Registros(i, 4) = CType(ltipodoc, String)
            Next

            ' CoN is closed once every row is buffered, so the update loop works only from
            ' Registros and not from the open reader state.
            CN_Close(CoN)
            i = 0 : Dim ContaRE As Integer = 0
            queryRe = False
            For i = 0 To fe - 1
                Dim Cdeudadolar As Double = CType(Registros(i, 1), Double)
                Dim cpagados As Double = CType(Registros(i, 2), Double)

                Dim tasacambio As Double = CType(Registros(i, 3), Double)
                Dim ltipodocx As Byte = CType(Registros(i, 4), Byte)
                ' lmonedeuda is set to CuentasEnDivisasShort for every row. Amounts go through
                ' PrepararMontosDBLparaDB, and the key comes from Val of the buffered id.
                Dim Query As String = "UPDATE deudacustomerlist Set lmonedeuda=" & CuentasEnDivisasShort & ",ltipodoc=" & ltipodocx & ",ltotaldeuda=" & PrepararMontosDBLparaDB(Cdeudadolar) & ",ltotalpagado=" & PrepararMontosDBLparaDB(cpagados) & ",ltasacambio=" & PrepararMontosDBLparaDB(tasacambio) & " WHERE lyo=" & Val(Registros(i, 0))
                ' A failing update is only not counted, and the loop continues. With 10 rows and 3
                ' successes, the function still returns True.
                If CrearVarios(Query, 1) Then
                    ContaRE += 1
                End If
            Next i


            If ContaRE > 0 Then queryRe = True 'TRUE
            Return queryRe
        Catch ex As Exception
            CN_Close(CoN)
            MsgBox(ex.Message, vbExclamation, "Cambio de moneda para cuentas por cobrar")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The handler runs nothing while Cmdsalvar is enabled. It needs a Yes answer and HrespA True
    ''' after Seguro(5, …) before converting all receivables.
    ''' </summary>
    Private Sub AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Click
        If Cmdsalvar.Enabled Then Exit Sub
        MsgBox("¡Al continuar con esta función se actualizarán todas las cuentas por cobrar a la moneda definida " & DevMonedaSTR(CuentasEnDivisasShort) & "!", vbExclamation, "Cambio de moneda para cuentas por cobrar")
        Dim dr As Short = MsgBox("¿Desea implementar estos cambios sobre todas las cuentas por cobrar de los clientes registrados?", vbQuestion + vbYesNo, "Actualización de cuentas por cobrar en todos los clientes")
        If dr = vbNo Then Exit Sub
        Seguro(5, "Actualización de Monedas en todas las cuentas por cobrar")
        If HrespA = False Then Exit Sub
        If EjecutarCambioCuentasDeterminadas() Then
            MsgBox("!Cambios realizados Satisfactoriamente¡", vbInformation, "Cuentas por cobrar en Moneda " & DevMonedaSTR(CuentasEnDivisasShort))
        End If
    End Sub

    ''' <summary>
    ''' It needs Cmdsalvar disabled and at least one row in DbFact. Then it opens the TdeudaAjuste
    ''' dialog configured for a collection exchange rate.
    ''' </summary>
    Private Sub TlCambirTasaDivisa_Click(sender As Object, e As EventArgs) Handles TlCambirTasaDivisa.Click
        If Cmdsalvar.Enabled Then Exit Sub
        If DbFact.RowCount = 0 Then Exit Sub

        MsgBox("¡Esta opción ajusta la moneda de calculo de deuda, mas no afecta el documento en su moneda original!", vbInformation, "Cambiar tasa de cobros o pagos")
        Seguro(105, "Ajustar Tasa de Cambio pagos y cobros en documentos del cliente " & txtnombre.Text & "," & txtrif.Text)
        If HrespA = False Then Exit Sub
        ' The dialog is configured before ShowDialog, so its labels and mode (4) are in place when
        ' it opens modally.
        TdeudaAjuste.SetInfoData(4, 0, "Establecer tasa cambio Cobro", "Monto Tasa", "Monto Limite", DevMonedaSTR(0), 0, 0, False, True, 0)

        TdeudaAjuste.ShowDialog()
        ' If the dialog leaves LblTasaCambioDeuda non-numeric, the label falls back to the
        ' collection rate for Monex1.
        If IsNumeric(LblTasaCambioDeuda.Text) = False Then LblTasaCambioDeuda.Text = DevMonedaValorcambioDeCobroDBL(Monex1.ToString).ToString

        ' Reloading the customer through FindCliente refreshes the grids with whatever the dialog
        ' changed.
        FindCliente(Val(lblidcl.Text), 0)
    End Sub

    ''' <summary>
    ''' It follows the same confirm, Seguro and HrespA sequence as the currency menu item and calls
    ''' EjecutarCambioCuentasDeterminadas. It has no Handles clause, so it runs only if wired
    ''' elsewhere.
    ''' </summary>
    Private Sub TlAjustarSegunMonedaOriginal_Click(sender As Object, e As EventArgs)
        If Cmdsalvar.Enabled Then Exit Sub
        MsgBox("¡Al continuar con esta función se actualizarán todas las cuentas por cobrar según la tasa de cambio original del documento a crédito!", vbExclamation, "Revalidación para cuentas por cobrar")
        Dim dr As Short = MsgBox("¿Desea implementar estos cambios sobre todas las cuentas por cobrar de los clientes registrados?", vbQuestion + vbYesNo, "Actualización de cuentas por cobrar según tasa de cambio")
        If dr = vbNo Then Exit Sub
        Seguro(5, "Actualización de cuentas por cobrar según moneda")
        If HrespA = False Then Exit Sub
        If EjecutarCambioCuentasDeterminadas() Then
            MsgBox("!Cambios realizados Satisfactoriamente¡", vbInformation, "Cuentas por cobrar en Moneda " & DevMonedaSTR(CuentasEnDivisasShort))
        End If
    End Sub


    ''' <summary>
    ''' It repeats the conversion of EjecutarCambioCuentasDeterminadas over every row of
    ''' deudacustomerlist, without the lidtipodeuda filter. On an exception it closes CoN and
    ''' returns False without showing a message.
    ''' </summary>
    Function EjecutarCambioCuentasDeterminadasPorTasa() As Boolean
        Dim queryRe As Boolean
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Dim i As Integer
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from deudacustomerlist"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim fe As Integer = MyData.Rows.Count                    'CONTAMOS CUANTOS REGISTROS TIENE ESTA TABLA SELECCIONADA
            If fe = 0 Then
                CN_Close(CoN)
                Return False
            End If
            Dim Registros(fe, 5) As String
            For i = 0 To fe - 1

                Registros(i, 0) = Val(MyData.Rows(i).Item("lyo").ToString)          'IdxDeudas
                Dim fdeudad, Fpagad, ltasac As Double, Fmoneda As Byte, ltipodoc As Byte
                Dim fobse, Ftdeudad As String
                fdeudad = 0 : Fpagad = 0 : ltasac = 0
                Fmoneda = Val(MyData.Rows(i).Item("lmonedeuda").ToString) : ltipodoc = Val(MyData.Rows(i).Item("ltipodoc").ToString)
                fobse = MyData.Rows(i).Item("lobservaciones").ToString
                Ftdeudad = MyData.Rows(i).Item("ltotaldeuda").ToString                 'Total
                If IsNumeric(Ftdeudad) = True Then fdeudad = Ftdeudad                       'Si es numerico
                Ftdeudad = MyData.Rows(i).Item("ltotalpagado").ToString
                If IsNumeric(Ftdeudad) = True Then Fpagad = Ftdeudad
                Ftdeudad = MyData.Rows(i).Item("ltasacambio").ToString
                If IsNumeric(Ftdeudad) = True Then ltasac = Ftdeudad
                Dim isDolar As Boolean = False
                If Fmoneda > 0 Then
                    fdeudad = PriceInDifMoneyUPS(fdeudad, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)))
                    Fpagad = PriceInDifMoneyUPS(Fpagad, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1)))
                Else
                    isDolar = True
                End If
                If fobse <> "" Then
                    If fobse.Length > 2 Then
                        Dim Caracters As String = fobse.Substring(0, 3)
                        If Caracters = "NTE" And ltipodoc = 0 Then
                            ltipodoc = DevTipoDocsOficialByte(Caracters)
                        End If
                    End If
                End If
                Dim valorAplicar As Double = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1))
                If CuentasEnDivisasShort > 0 Then
                    If isDolar Then
                        If ltasac = 0 Then ltasac = valorAplicar
                    End If
                    fdeudad = PriceInDifMoneyDownS(fdeudad, valorAplicar)
                    Fpagad = PriceInDifMoneyDownS(Fpagad, valorAplicar)
                End If
                Registros(i, 1) = fdeudad
                Registros(i, 2) = Fpagad
                Registros(i, 3) = valorAplicar
                Registros(i, 4) = CType(ltipodoc, String)
            Next

            CN_Close(CoN)
            i = 0 : Dim ContaRE As Integer = 0
            queryRe = False
            For i = 0 To fe - 1
                Dim Cdeudadolar As Double = CType(Registros(i, 1), Double)
                Dim cpagados As Double = CType(Registros(i, 2), Double)
                Dim tasacambio As Double = CType(Registros(i, 3), Double)
                Dim ltipodocx As Byte = CType(Registros(i, 4), Byte)
                Dim Query As String = "UPDATE deudacustomerlist Set lmonedeuda=" & CuentasEnDivisasShort & ",ltipodoc=" & ltipodocx & ",ltotaldeuda=" & PrepararMontosDBLparaDB(Cdeudadolar) & ",ltotalpagado=" & PrepararMontosDBLparaDB(cpagados) & ",ltasacambio=" & PrepararMontosDBLparaDB(tasacambio) & " WHERE lyo=" & Val(Registros(i, 0))
                If CrearVarios(Query, 1) Then
                    ContaRE += 1
                End If
            Next i
            If ContaRE > 0 Then queryRe = True 'TRUE
            Return queryRe
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Printing requires Cmdsalvar disabled, a customer id other than 0 and at least one history
    ''' row.
    ''' </summary>
    Private Sub TlPrintHis_Click(sender As Object, e As EventArgs) Handles TlPrintHis.Click
        If Cmdsalvar.Enabled = True Then Return
        If Val(lblidcl.Text) = 0 Then Return
        If Dbpagohis.Rows.Count = 0 Then Return
        ImprimirTodos(0, True)
    End Sub

    ''' <summary>
    ''' Only i = 0 builds a report: the seven-column payment history from Dbpagohis. Any other value
    ''' returns without printing.
    ''' </summary>
    Public Sub ImprimirTodos(ByVal i As Short, iNorma As Boolean)
        Dim IsChanged As Boolean = False
        Dim OPER As New OpcionPrint
        Dim TamCols() As Integer 'CANTIDAD DE COLUMNAS,ANCHOS DE COLS
        If i = 0 Then
            Dim Numero As Integer() = {0, 1, 2, 3, 4, 5, 6}
            Dim Anchos() As Integer = {60, 100, 100, 100, 200, 80, 80}
            ' Padres holds each column's left neighbour width. For column 3 it is 100, the width
            ' of column 2 in Anchos.
            Dim Padres() As Integer = {0, 60, 100, 100, 100, 200, 80}
            Dim Alineaciones() As Integer = {0, 0, 0, 1, 0, 0, 0}
            Dim Formatos() As String = {"", "", "", "", "", "", ""}
            Dim AnchosCopy() As Integer = {60, 100, 100, 100, 200, 80, 800}
            ' It passes the last row index (RowCount - 1), the title "Cobros realizados" and the
            ' column arrays to MadeReportPrinted.
            OPER.MadeReportPrinted(iNorma, Dbpagohis, Dbpagohis.RowCount - 1, "Cobros realizados", "", 6, 7, False, Numero, Anchos, Padres, Alineaciones, Formatos, AnchosCopy, 0, True)
        End If
    End Sub

    ''' <summary>
    ''' It is shared by two controls. It does nothing when the grid is empty or Cmdsalvar is
    ''' enabled.
    ''' </summary>
    Private Sub btnexporthis_Click(sender As Object, e As EventArgs) Handles TlExporthis.Click, btnexporthis.Click
        If Dbpagohis.RowCount = 0 Then Exit Sub
        If Cmdsalvar.Enabled Then Exit Sub
        Dim Cuadro As New SaveFileDialog
        Cuadro.Title = "Historico de Pagos Cliente (" & lblidcl.Text & ")"
        Cuadro.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Dim r As Integer
        Try
            r = Cuadro.ShowDialog
            If r = DialogResult.OK Then
                ' The export always uses a tab separator, whichever filter the user picked in the
                ' dialog.
                If ExportarReporteS(Dbpagohis, "Historico de Pagos del Cliente (" & txtnombre.Text & ", " & txtrif.Text & ")", Cuadro.FileName, "", vbTab, False) Then
                    MsgBox("¡Exportado satisfactoriamente!", vbInformation, "Exportar")
                Else
                    MsgBox("¡Imposible exportar información!", vbExclamation, "Exportar")
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Looks up fpedid in ventas by document number, type and optional date, and returns it as a
    ''' Double. It returns 0 when no row matches or an exception occurs, because Nothing converts to
    ''' 0 for Double.
    ''' </summary>
    Friend Function ObtieneNumerodePedido(ByVal ndoc As String, ByVal eltipo As String, ByVal FechaSearch As String) As Double
        ' The connection string is built from the same globals as ConectaLe, but the function
        ' opens its own MySqlConnection, leaving CoN untouched.
        Dim MyConnectStringBuilder As New MySqlConnectionStringBuilder
        With MyConnectStringBuilder
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With

        With MyConnectStringBuilder
            Dim rIdDcabecera As Integer = 0
            Try
                Using MyConnNueva As New MySqlConnection(MyConnectStringBuilder.ToString)
                    MyConnNueva.Open()
                    Dim Inserccion As String = ""
                    ' With ndoc "123", the filter becomes "fnumero =@fnumero and ftipo =@ftipo". A
                    ' date adds " and fdate=@fdate".
                    If ndoc.Length > 0 Then
                        If ndoc <> "0" Then
                            If Inserccion.Length > 6 Then
                                Inserccion = Inserccion & " and fnumero =@fnumero"
                            Else
                                Inserccion = "fnumero =@fnumero"
                            End If
                        End If
                    End If
                    Inserccion = Inserccion & " and ftipo =@ftipo"

                    Dim whereFecha As String = ""
                    If FechaSearch <> "" Then whereFecha = " and fdate=@fdate"
                    Dim agregar As String = ("select fpedid from ventas where " & Inserccion & whereFecha) & ""
                    Dim comand As New MySqlCommand(agregar, MyConnNueva)
                    ' @fnumero is added even when the number clause is skipped, and the date is
                    ' converted by FechaFormatedYMD before binding.
                    comand.Parameters.AddWithValue("@fnumero", ndoc)
                    comand.Parameters.AddWithValue("@ftipo", eltipo)
                    If FechaSearch <> "" Then comand.Parameters.AddWithValue("@fdate", FechaFormatedYMD(FechaSearch))
                    Using readercita As MySqlDataReader = comand.ExecuteReader
                        ' Each row read overwrites the result, so with several matches the last
                        ' row returned wins.
                        While readercita.Read
                            rIdDcabecera = readercita.GetInt32("fpedid")
                        End While
                        MyConnNueva.Close()
                        MyConnNueva.Dispose()
                    End Using
                End Using
                Return rIdDcabecera

            Catch ex As Exception
                Return Nothing
            End Try
        End With
    End Function

    ''' <summary>
    ''' It returns a three-element array: element 0 is ftotal, element 1 is fameri, and element 2
    ''' stays 0. A positive npedido selects by fpedid and ignores ndoc.
    ''' </summary>
    Friend Function ObtieneTasaCambioDocumentoOriginal(ByVal npedido As String, ByVal ndoc As String, ByVal eltipo As String, ByVal FechaSearch As String) As Double()
        Dim MyConnectStringBuilder As New MySqlConnectionStringBuilder
        With MyConnectStringBuilder
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With

        With MyConnectStringBuilder
            ' The zero-filled array is the result when nothing matches.
            Dim rIdDcabecera As Double() = New Double(2) {0.0, 0.0, 0.0}
            Try
                Using MyConnNueva As New MySqlConnection(MyConnectStringBuilder.ToString)
                    MyConnNueva.Open()
                    Dim Inserccion As String = ""
                    ' Val(npedido) > 0 picks the order id. Otherwise the document number is used
                    ' when it is non-empty and not "0".
                    If Val(npedido) > 0 Then
                        Inserccion = "fpedid =@fpedid"
                    Else
                        If ndoc.Length > 0 Then
                            If ndoc <> "0" Then
                                If Inserccion.Length > 6 Then
                                    Inserccion = Inserccion & " and fnumero =@fnumero"
                                Else
                                    Inserccion = "fnumero =@fnumero"
                                End If
                            End If
                        End If
                    End If
                    Inserccion = Inserccion & " and ftipo =@ftipo"

                    Dim whereFecha As String = ""
                    If FechaSearch <> "" Then whereFecha = " and fdate=@fdate"
                    Dim agregar As String = ("select ftotal,fmoneda,fameri,fncd from ventas where " & Inserccion & whereFecha) & ""
                    Dim comand As New MySqlCommand(agregar, MyConnNueva)
                    ' All three parameters are always bound. Only those named in the built WHERE
                    ' text take part in the match.
                    comand.Parameters.AddWithValue("@fpedid", npedido)
                    comand.Parameters.AddWithValue("@fnumero", ndoc)
                    comand.Parameters.AddWithValue("@ftipo", eltipo)
                    If FechaSearch <> "" Then comand.Parameters.AddWithValue("@fdate", FechaFormatedYMD(FechaSearch))
                    Using readercita As MySqlDataReader = comand.ExecuteReader
                        ' As in the order-number lookup, later rows overwrite earlier ones, so the
                        ' last match supplies the total and the rate.
                        While readercita.Read
                            Dim total As Double = readercita.GetDouble("ftotal")
                            Dim moneda As String = readercita.GetString("fmoneda")
                            Dim tasa As Double = readercita.GetDouble("fameri")
                            rIdDcabecera(0) = total
                            rIdDcabecera(1) = tasa

                        End While
                        MyConnNueva.Close()
                        MyConnNueva.Dispose()
                    End Using
                End Using
                Return rIdDcabecera

            Catch ex As Exception
                ' On an exception the array is returned as filled so far. A failure before any row
                ' was read gives zeros.
                Return rIdDcabecera
            End Try
        End With
    End Function


End Class

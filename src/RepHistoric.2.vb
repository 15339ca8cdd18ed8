' Builds three reports from MySQL data: net sales grouped by a product category level, net sales
' per product, and an audit list of items removed or moved on order tickets. Each report function
' first clears the caption/value text pairs with BorrarAqui, rebuilds Db1's columns, opens its own
' connection from the shared server, database, user and timeout settings, and adds one Db1 row per
' result row while summing totals in local variables. After reading, the totals go into the
' lbl/lblp pairs, and each function returns True only when Db1 ends up with rows. The date range
' is sent as yyyy-MM-dd text, and ntipoProdOserv picks which item code set is included.
Imports TfhkaNet.IF
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
Imports System.Text

Partial Public Class RepHistoric
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties all 27 caption texts (lbl) and their 27 value texts (lblp), so a report that fills
    ''' only a few pairs shows nothing left over from an earlier report.
    ''' </summary>
    Friend Sub BorrarAqui()
        lbl1.Text = ""
        lbl2.Text = ""
        lbl3.Text = ""
        lbl4.Text = ""
        lbl5.Text = ""
        lbl6.Text = ""
        lbl7.Text = ""
        lbl8.Text = ""
        lbl9.Text = ""
        lbl10.Text = ""
        lbl11.Text = ""
        lbl12.Text = ""
        lbl13.Text = ""
        lbl14.Text = ""
        lbl15.Text = ""
        lbl16.Text = ""
        lbl17.Text = ""
        lbl18.Text = ""
        lbl19.Text = ""
        lbl20.Text = ""
        lbl21.Text = ""
        lbl22.Text = ""
        lbl23.Text = ""
        lbl24.Text = ""
        lbl25.Text = ""
        lbl26.Text = ""
        lbl27.Text = ""

        lblp1.Text = ""
        lblp2.Text = ""
        lblp3.Text = ""
        lblp4.Text = ""
        lblp5.Text = ""
        lblp6.Text = ""
        lblp7.Text = ""
        lblp8.Text = ""
        lblp9.Text = ""
        lblp10.Text = ""
        lblp11.Text = ""
        lblp12.Text = ""
        lblp13.Text = ""
        lblp14.Text = ""
        lblp15.Text = ""
        lblp16.Text = ""
        lblp17.Text = ""
        lblp18.Text = ""
        lblp19.Text = ""
        lblp20.Text = ""
        lblp21.Text = ""
        lblp22.Text = ""
        lblp23.Text = ""
        lblp24.Text = ""
        lblp25.Text = ""
        lblp26.Text = ""
        lblp27.Text = ""
    End Sub
    ''' <summary>
    ''' Totals net sales per category group for the date range and fills Db1 and the summary pairs.
    ''' Returns True when at least one group was read, and False when there are none or when any
    ''' step throws, with no message shown in that case.
    ''' </summary>
    Friend Function Product_Depart_Vendidos_IA(xfecha1 As DateTime, xfecha2 As DateTime, nMoneda As Byte, ntipoProdOserv As Byte, nlinkSearch As Byte) As Boolean
        Dim fechaConsu1 As String = xfecha1.ToString("yyyy-MM-dd")
        Dim fechaConsu2 As String = xfecha2.ToString("yyyy-MM-dd")
        Dim sw As Boolean = False
        Dim nTotalCant As Decimal
        Dim nTotalVenta As Decimal
        Dim nTotalCosto As Decimal
        Dim nTotalUtilidad As Decimal
        Dim nMontoGlobal As Decimal
        nTotalCant = 0
        nTotalVenta = 0
        nTotalCosto = 0
        nTotalUtilidad = 0

        Dim DepartTitle As String
        DepartTitle = "Departamento"

        ' nlinkSearch picks only the column title here and the ltipolinea value in the query; 0
        ' and any value above 3 keep the title "Departamento".
        Select Case nlinkSearch
            Case 1
                DepartTitle = "Sub-Departamento"
            Case 2
                DepartTitle = "Clasificación"
            Case 3
                DepartTitle = "Marca"
            Case Else

        End Select

        Dim TipoProductos As String

        ' ntipoProdOserv = 1 selects dv_cce codes 1 and 5, and any other value selects 0 and 2.
        ' The text is a fixed constant pasted into the SQL, not user input.
        TipoProductos = "AND dv_cce IN(0,2) "
        If ntipoProdOserv = 1 Then
            TipoProductos = "AND dv_cce IN(1,5) "
        End If

        ' Must run before the columns are rebuilt so the summary pairs are blank even if the query
        ' fails.
        BorrarAqui()

        Db1.Columns.Clear()
        Db1.Columns.Add(0, "Id")
        Db1.Columns.Add(1, DepartTitle)
        Db1.Columns.Add(2, "Cantidades")
        Db1.Columns.Add(3, "Total Venta " & DevMonedaSTR(nMoneda))
        Db1.Columns.Add(4, "Tot. Costo " & DevMonedaSTR(nMoneda))
        Db1.Columns.Add(5, "Tot. Utilidad " & DevMonedaSTR(nMoneda))
        Db1.Columns.Add(6, "Promedio Venta Uni. " & DevMonedaSTR(nMoneda))
        Db1.Columns.Add(7, "Promedio Costo Uni. " & DevMonedaSTR(nMoneda))
        Db1.Columns.Add(8, "Promedio Tasa Cambio. " & DevMonedaSTR(nMoneda))
        Db1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Db1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Lreports.dbhResult.Rows.Clear()

        Dim myrow() As String = {"Id", DepartTitle, "Cantidades", "Total Venta " & DevMonedaSTR(nMoneda), "Tot. Costo " & DevMonedaSTR(nMoneda), "Tot. Utilidad " & DevMonedaSTR(nMoneda), "Prom. Venta Uni.", "Prom. Costo Uni.", "Tasa Promedio"}

        Try

            Dim My_Builder As New MySqlConnectionStringBuilder
            My_Builder.Server = Ser_localHost
            My_Builder.Database = DBGlobal
            My_Builder.UserID = UserDordaBexRoot
            My_Builder.Password = PassDordaBexRoot
            My_Builder.ConnectionTimeout = TimeOutMainSql

            ' Obtenemos la cadena de conexion formateada 
            Using MyConn As New MySqlConnection(My_Builder.ToString())
                MyConn.Open()

                ' Lines with dv_freenow = 1 count negatively in every sum. For example, a sale of
                ' 3 at 10 plus a line flagged 1 of 1 at 10 gives Salidas 2 and Total_Venta 20. The
                ' LEFT JOIN keeps its ltipolinea test in the ON clause, so a sale with no matching
                ' category of that type still appears, grouped under ID 0 and '*** SIN CLASIFICAR
                ' ***'. The join always uses dv_iddeparta, whatever nlinkSearch is. Rates of zero
                ' or below are replaced by 1 in the divided sums.
                Dim sqlCommand As String = "SELECT IFNULL(m.lcodigo, 0) AS ID_Depart, IFNULL(m.llinea, '*** SIN CLASIFICAR ***') AS Departamento, SUM(CASE WHEN d.dv_freenow = 1 THEN -d.dv_qty ELSE d.dv_qty END) AS Salidas, SUM(CASE WHEN d.dv_freenow = 1 THEN -(d.dv_qty * d.dv_priceunit) ELSE (d.dv_qty * d.dv_priceunit) END) AS Total_Venta, SUM(CASE WHEN d.dv_freenow = 1 THEN -(d.dv_qty * d.dv_costo) ELSE (d.dv_qty * d.dv_costo) END) AS Total_Costo, SUM(CASE WHEN d.dv_freenow = 1 THEN -(d.dv_qty * d.dv_priceunit) ELSE (d.dv_qty * d.dv_priceunit) END / IF(d.dv_tasac1 > 0, d.dv_tasac1, 1)) AS Venta_Tasa, SUM(CASE WHEN d.dv_freenow = 1 THEN -(d.dv_qty * d.dv_costo) ELSE (d.dv_qty * d.dv_costo) END / IF(d.dv_tasac1 > 0, d.dv_tasac1, 1)) AS Costo_Tasa, AVG(d.dv_tasac1) AS TasaCambioPromedio FROM docventas d LEFT JOIN mlinea m ON d.dv_iddeparta = m.lcodigo AND m.ltipolinea = @tipolinea WHERE d.dv_freenow IN (0, 1, 2) " & TipoProductos & "AND d.dv_dateseals BETWEEN @fecha1 AND @fecha2 GROUP BY IFNULL(m.lcodigo, 0), IFNULL(m.llinea, '*** SIN CLASIFICAR ***') ORDER BY Departamento ASC"

                Dim sqlCmdFull As New MySqlCommand(sqlCommand, MyConn)
                ' nlinkSearch is bound as text and MySQL compares it with ltipolinea; the dates
                ' are bound as text too, and BETWEEN includes both ends.
                sqlCmdFull.Parameters.AddWithValue("@tipolinea", nlinkSearch.ToString)
                sqlCmdFull.Parameters.AddWithValue("@fecha1", fechaConsu1)
                sqlCmdFull.Parameters.AddWithValue("@fecha2", fechaConsu2)
                Using MyReader As MySqlDataReader = sqlCmdFull.ExecuteReader
                    While MyReader.Read()
                        Dim nIDdepartVenta As Integer = MyReader.GetInt32("ID_Depart")
                        Dim cCodigo1 As String = MyReader.GetString("Departamento")
                        Dim nTotCantVenta As Decimal = MyReader.GetDecimal("Salidas")
                        Dim nTotVenta As Decimal = MyReader.GetDecimal("Total_Venta")
                        Dim nTotCosto As Decimal = MyReader.GetDecimal("Total_Costo")
                        ' A plain average over the lines, not weighted by amount; lines with a
                        ' zero rate count here even though the divided sums treat them as rate 1.
                        Dim nTasaCambioVenta As Decimal = MyReader.GetDecimal("TasaCambioPromedio")

                        Dim nPromVenta As Decimal = 0
                        Dim nPromCosto As Decimal = 0

                        ' Both totals are converted line by line, each sale at its own stored
                        ' rate.
                        If nMoneda > 0 AndAlso PvpEnOtraMOneda Then
                            ' Rounding to DecTot places happens after summing, so a line worth 20
                            ' at rate 40 and one worth 10 at rate 0 give 0.5 + 10 = 10.5 before
                            ' rounding. When the condition is false, the sums in stored amounts
                            ' are kept.
                            nTotVenta = Math.Round(MyReader.GetDecimal("Venta_Tasa"), DecTot)
                            nTotCosto = Math.Round(MyReader.GetDecimal("Costo_Tasa"), DecTot)
                        End If

                        Dim nUtilidad As Decimal = nTotVenta - nTotCosto

                        ' Net quantity can be zero when sales and returns cancel out; the averages
                        ' then stay 0 instead of dividing by zero. Example: 20 over 2 units gives
                        ' an average of 10.
                        If nTotCantVenta <> 0 Then
                            nPromVenta = nTotVenta / nTotCantVenta
                            nPromCosto = nTotCosto / nTotCantVenta
                        End If

                        ' Running totals are kept as raw decimals and formatted only when written
                        ' to the summary values.
                        nTotalCant += nTotCantVenta
                        nTotalVenta += nTotVenta
                        nTotalCosto += nTotCosto
                        nTotalUtilidad += nUtilidad

                        Db1.Rows.Add(nIDdepartVenta, cCodigo1, nTotCantVenta, My_Formati(nTotVenta, DecTot, 1), My_Formati(nTotCosto, DecTot, 1), My_Formati(nUtilidad, DecTot, 1), My_Formati(nPromVenta, DecTot, 1), My_Formati(nPromCosto, DecTot, 1), My_Formati(nTasaCambioVenta, DecTot, 1))

                    End While
                End Using

            End Using

            If Db1.RowCount > 0 Then
                sw = True
                lbl1.Text = "Renglones"
                lblp1.Text = Db1.RowCount

                lbl2.Text = "Total Cantidades"
                lblp2.Text = nTotalCant

                lbl3.Text = "Total Venta Neta " & DevMonedaSTR(nMoneda)
                lblp3.Text = My_Formati(nTotalVenta, DecTot, 1)

                lbl4.Text = "Total Costo " & DevMonedaSTR(nMoneda)
                lblp4.Text = My_Formati(nTotalCosto, DecTot, 1)

                lbl5.Text = "Total Utilidad " & DevMonedaSTR(nMoneda)
                lblp5.Text = My_Formati(nTotalUtilidad, DecTot, 1)

                ' Margin is total profit over total sales, times 100, e.g. profit 5 on sales 20
                ' gives 25%, and 0 when net sales are zero.
                nMontoGlobal = If(nTotalVenta <> 0, (nTotalUtilidad / nTotalVenta) * 100, 0)
                lbl6.Text = "Margen Global " & DevMonedaSTR(nMoneda)
                lblp6.Text = My_Formati(nMontoGlobal, 2, 1) & "%"

            End If

            Return sw

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same sums as the category report, but grouped per product (dv_code, dv_ref, dv_details), so
    ''' one code with two different descriptions becomes two rows. Unlike the category report, an
    ''' exception is shown in a message box before it returns False.
    ''' </summary>
    Friend Function Product_Todos_Vendidos_IA(xfecha1 As DateTime, xfecha2 As DateTime, nMoneda As Byte, ntipoProdOserv As Byte) As Boolean
        Dim fechaConsu1 As String = xfecha1.ToString("yyyy-MM-dd")
        Dim fechaConsu2 As String = xfecha2.ToString("yyyy-MM-dd")
        Dim sw As Boolean = False
        Dim nTotalCant As Decimal
        Dim nTotalVenta As Decimal
        Dim nTotalCosto As Decimal
        Dim nTotalUtilidad As Decimal

        nTotalCant = 0
        nTotalVenta = 0
        nTotalCosto = 0
        nTotalUtilidad = 0

        Dim TipoProductos As String

        TipoProductos = "AND dv_cce IN(0,2) "
        If ntipoProdOserv = 1 Then
            TipoProductos = "AND dv_cce IN(1,5) "
        End If

        BorrarAqui()

        ' Definir las cabeceras de las columnas en las caja1
        Db1.Columns.Clear()

        Dim myrow() As String = {"Código", "Descripción", "Referencia", "Cantidades", "Total Venta " & DevMonedaSTR(nMoneda), "Tot. Costo " & DevMonedaSTR(nMoneda), "Tot. Utilidad " & DevMonedaSTR(nMoneda), "P. Venta Uni.", "P. Costo Uni.", "Tasa Prom."}
        ' Columns are named "0", "1", ... by index; from index 3 (Cantidades) on they are
        ' right-aligned.
        For i As Integer = 0 To myrow.Length - 1
            Db1.Columns.Add(i.ToString, myrow(i))
            If i >= 3 Then
                Db1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next

        Try

            Dim My_Builder As New MySqlConnectionStringBuilder
            My_Builder.Server = Ser_localHost
            My_Builder.Database = DBGlobal
            My_Builder.UserID = UserDordaBexRoot
            My_Builder.Password = PassDordaBexRoot
            My_Builder.ConnectionTimeout = TimeOutMainSql

            ' Obtenemos la cadena de conexion formateada 
            Using MyConn As New MySqlConnection(My_Builder.ToString())
                MyConn.Open()

                Dim sqlCommand As String = "SELECT dv_code, dv_ref, dv_details, SUM(CASE WHEN dv_freenow = 1 THEN -dv_qty ELSE dv_qty END) AS Salidas, SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_priceunit) ELSE (dv_qty * dv_priceunit) END) AS Total_Venta, SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_costo) ELSE (dv_qty * dv_costo) END) AS Total_Costo, SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_priceunit) ELSE (dv_qty * dv_priceunit) END / IF(dv_tasac1 > 0, dv_tasac1, 1)) AS Venta_Tasa, SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_costo) ELSE (dv_qty * dv_costo) END / IF(dv_tasac1 > 0, dv_tasac1, 1)) AS Costo_Tasa, AVG(dv_tasac1) AS TasaCambioPromedio FROM docventas WHERE dv_freenow IN (0, 1, 2) " & TipoProductos & "AND dv_dateseals BETWEEN @fecha1 AND @fecha2 GROUP BY dv_code, dv_ref, dv_details ORDER BY dv_details ASC"

                Dim sqlCmdFull As New MySqlCommand(sqlCommand, MyConn)
                sqlCmdFull.Parameters.AddWithValue("@fecha1", fechaConsu1)
                sqlCmdFull.Parameters.AddWithValue("@fecha2", fechaConsu2)
                Using MyReader As MySqlDataReader = sqlCmdFull.ExecuteReader
                    While MyReader.Read()

                        Dim nTotCantVenta As Decimal = MyReader.GetDecimal("Salidas")

                        ' A product whose net quantity is zero is left out entirely, and its
                        ' amounts are not added to the totals either, even if price or cost
                        ' differed between the cancelling lines.
                        If nTotCantVenta = 0 Then
                            ' NADA, no agrega nada
                        Else
                            Dim nTotVenta As Decimal = MyReader.GetDecimal("Total_Venta")
                            Dim nTotCosto As Decimal = MyReader.GetDecimal("Total_Costo")
                            Dim nTasaCambioVenta As Decimal = MyReader.GetDecimal("TasaCambioPromedio")

                            ' Same per-line rate conversion as the category report, rounded to
                            ' DecTot places after summing.
                            If nMoneda > 0 AndAlso PvpEnOtraMOneda Then
                                nTotVenta = Math.Round(MyReader.GetDecimal("Venta_Tasa"), DecTot)
                                nTotCosto = Math.Round(MyReader.GetDecimal("Costo_Tasa"), DecTot)
                            End If

                            Dim nUtilidad As Decimal = nTotVenta - nTotCosto
                            ' The zero check can never fail here, since zero-quantity rows were
                            ' skipped above.
                            Dim nPromVenta As Decimal = If(nTotCantVenta <> 0, nTotVenta / nTotCantVenta, 0)
                            Dim nPromCosto As Decimal = If(nTotCantVenta <> 0, nTotCosto / nTotCantVenta, 0)

                            nTotalCant += nTotCantVenta
                            nTotalVenta += nTotVenta
                            nTotalCosto += nTotCosto
                            nTotalUtilidad += nUtilidad

                            ' dv_details is passed before dv_ref to match the header order
                            ' Descripción then Referencia.
                            Db1.Rows.Add(MyReader.Item("dv_code"), MyReader.Item("dv_details"), MyReader.Item("dv_ref"), nTotCantVenta, My_Formati(nTotVenta, DecTot, 1), My_Formati(nTotCosto, DecTot, 1), My_Formati(nUtilidad, DecTot, 1), My_Formati(nPromVenta, DecTot, 1), My_Formati(nPromCosto, DecTot, 1), My_Formati(nTasaCambioVenta, DecTot, 1))

                        End If
                    End While
                End Using

            End Using


            If Db1.RowCount > 0 Then
                sw = True
                lblp1.Text = Db1.RowCount
                lblp2.Text = nTotalCant
                lblp3.Text = My_Formati(nTotalVenta, DecTot, 1)
                lblp4.Text = My_Formati(nTotalCosto, DecTot, 1)
                lblp5.Text = My_Formati(nTotalUtilidad, DecTot, 1)
            End If

            ' Writes the captions and sets the values again, then adds the margin, profit over
            ' sales times 100, as the category report does.
            If Db1.RowCount > 0 Then
                sw = True
                lbl1.Text = "Renglones"
                lblp1.Text = Db1.RowCount

                lbl2.Text = "Total Cantidades"
                lblp2.Text = nTotalCant

                lbl3.Text = "Total Venta Neta " & DevMonedaSTR(nMoneda)
                lblp3.Text = My_Formati(nTotalVenta, DecTot, 1)

                lbl4.Text = "Total Costo " & DevMonedaSTR(nMoneda)
                lblp4.Text = My_Formati(nTotalCosto, DecTot, 1)

                lbl5.Text = "Total Utilidad " & DevMonedaSTR(nMoneda)
                lblp5.Text = My_Formati(nTotalUtilidad, DecTot, 1)

                Dim nMontoGlobal As Decimal = If(nTotalVenta <> 0, (nTotalUtilidad / nTotalVenta) * 100, 0)
                lbl6.Text = "Margen Global " & DevMonedaSTR(nMoneda)
                lblp6.Text = My_Formati(nMontoGlobal, 2, 1) & "%"

            End If

            Return sw

        Catch ex As Exception
            MsgBox("Error en Reporte: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Genera el reporte de productos eliminados del Ticket de Orden para auditoría.
    ''' </summary>
    ''' <param name="nActionFilter">0=Eliminado (Pre-Cuenta), 1=Eliminado (Post-Cuenta), 2=Movido (Pre-Cuenta), 3=Movido (Post-Cuenta), -1=Todos</param>
    Friend Function Reporte_Productos_Removidos_Auditoria(xfecha1 As DateTime, xfecha2 As DateTime, nMoneda As Byte, ntipoProdOserv As Byte, Optional nActionFilter As Integer = -1) As Boolean
        Dim fechaConsu1 As String = xfecha1.ToString("yyyy-MM-dd")
        Dim fechaConsu2 As String = xfecha2.ToString("yyyy-MM-dd")
        Dim sw As Boolean = False
        ' With nMoneda = 0 the rate is still looked up for code 1, but it is only applied when
        ' nMoneda is above zero.
        Dim MoneyD3x As String = DevMonedaSTR(1)
        If nMoneda > 0 Then
            MoneyD3x = DevMonedaSTR(nMoneda)
        End If

        ' One rate taken at report time is applied to every line, unlike the sales reports, which
        ' use each line's stored rate.
        Dim ValdeCambio1 As Double = DevMonedaValorcambioDeCobroDBL(MoneyD3x)

        Dim nTotalCant As Decimal = 0
        Dim nTotalLoss As Decimal = 0

        Dim FilterAction As String = ""
        ' With -1 no action clause is added. The @accion parameter is bound in every case, but the
        ' SQL only refers to it when this clause is present.
        If nActionFilter <> -1 Then
            FilterAction = " AND ir_code_action = @accion"
        End If

        ' The leading space is needed because the SQL text before it ends at "@fecha2" with no
        ' space.
        Dim TipoProductos As String = " AND ir_lden IN(0,2)"
        If ntipoProdOserv = 1 Then
            TipoProductos = " AND ir_lden IN(1,5) "
        End If

        BorrarAqui()

        Db1.Columns.Clear()
        ' Columnas adaptadas para auditoría
        Dim myrow() As String = {"Código", "Descripción", "Cant. Eliminada", "Valor en " & DevMonedaSTR(nMoneda), "Mesonero", "Fecha/Hora", "Motivo/Acción"}

        For i As Integer = 0 To myrow.Length - 1
            Db1.Columns.Add(i.ToString, myrow(i))
            ' Only the quantity and value columns are right-aligned.
            If i = 2 Or i = 3 Then
                Db1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next

        Try
            Dim My_Builder As New MySqlConnectionStringBuilder
            My_Builder.Server = Ser_localHost
            My_Builder.Database = DBGlobal
            My_Builder.UserID = UserDordaBexRoot
            My_Builder.Password = PassDordaBexRoot
            My_Builder.ConnectionTimeout = TimeOutMainSql

            Using MyConn As New MySqlConnection(My_Builder.ToString())
                MyConn.Open()

                ' Consulta adaptada a itemsremove
                Dim sqlCommand As String = "SELECT ir_lcode, ir_ldescribe, IFNULL(ir_meseonero, 'S/N') as mesonero, ir_date, ir_time, ir_code_action, ir_qty as total_qty, (ir_qty * ir_price) as total_loss " &
                                           "FROM itemsremove " &
                                           "WHERE ir_date BETWEEN @fecha1 AND @fecha2" &
                                           FilterAction & TipoProductos &
                                           " ORDER BY ir_date DESC, ir_time DESC"

                Dim sqlCmdFull As New MySqlCommand(sqlCommand, MyConn)
                sqlCmdFull.Parameters.AddWithValue("@fecha1", fechaConsu1)
                sqlCmdFull.Parameters.AddWithValue("@fecha2", fechaConsu2)
                sqlCmdFull.Parameters.AddWithValue("@accion", nActionFilter.ToString)
                Using MyReader As MySqlDataReader = sqlCmdFull.ExecuteReader
                    While MyReader.Read()
                        Dim nCant As Decimal = MyReader.GetDecimal("total_qty")
                        Dim nLoss As Decimal = MyReader.GetDecimal("total_loss") ' Esto es el monto en Dólar/Base

                        If nMoneda > 0 Then
                            ' Converts the base amount with the single rate fetched above; when
                            ' nMoneda is 0 the base amount is shown as is.
                            nLoss = PriceInDifMoneyDownS(nLoss, ValdeCambio1)
                        End If

                        Dim nActionStr As String = ""
                        ' CByte throws for codes outside 0 to 255, which ends in the error
                        ' message; codes 4 to 255 show as "OTRO".
                        Select Case CByte(MyReader.GetInt32("ir_code_action"))
                            Case 0 : nActionStr = "ELIM (Pre-Cuenta)"
                            Case 1 : nActionStr = "ELIM (Post-Cuenta)"
                            Case 2 : nActionStr = "MOVIDO (Pre-Cuenta)"
                            Case 3 : nActionStr = "MOVIDO (Post-Cuenta)"
                            Case Else : nActionStr = "OTRO"
                        End Select

                        nTotalCant += nCant
                        nTotalLoss += nLoss

                        Db1.Rows.Add(
                            MyReader.Item("ir_lcode"),
                            MyReader.Item("ir_ldescribe"),
                            nCant,
                            My_Formati(nLoss, DecTot, 1),
                            MyReader.Item("mesonero"),
                            CDate(MyReader.Item("ir_date")).ToShortDateString() & " " & MyReader.Item("ir_time").ToString,
                            nActionStr
                        )
                    End While
                End Using
            End Using

            If Db1.RowCount > 0 Then
                sw = True

                lbl1.Text = "Renglones"
                lblp1.Text = Db1.RowCount

                lbl2.Text = "Total Items"
                lblp2.Text = nTotalCant

                lbl3.Text = "Valor Total " & DevMonedaSTR(nMoneda)
                lblp3.Text = My_Formati(nTotalLoss, DecTot, 1)

                lbl4.Text = "Acción Filtro"
                ' Shows only whether a filter was applied, not which action code.
                lblp4.Text = If(nActionFilter = -1, "Todos", "Específico")

                lbl5.Text = "-"
                lblp5.Text = "-"
            Else
                lblp1.Text = "0"
                lblp2.Text = "0"
                lblp3.Text = "0.00"
            End If

            Return sw
        Catch ex As Exception
            MsgBox("Error en Reporte de Auditoría: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class

' Builds a product or service rotation report on the form's grid from the sales lines in the
' docventas table. It also wires the menu items and currency buttons that set the report title,
' print code and currency. Product_TodosMenosoMas_Vendidos_IA opens its own MySQL connection and
' runs one grouped query over a date range. It fills Db1 row by row while summing totals, then
' writes those totals into the lbl/lblp label pairs. InicioKitMonedas fills the currency buttons
' from Mone and Monex1 to Monex3 and hides those without an exchange rate, and the button handlers
' copy the chosen currency to Lblmoneda and set ContenidofueCambiado.
Imports MySql.Data.MySqlClient
Imports System.Data

Partial Public Class RepHistoric
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query produced at least one row, and False when none did or when
    ''' any exception was caught. ntipoProdOserv 1 selects dv_cce 1 or 5, and any other value
    ''' selects 0 or 2. MasMenosOMedio picks highest (0), lowest (1) or middle (2) rotation, each
    ''' limited by Nlimite.
    ''' </summary>
    Friend Function Product_TodosMenosoMas_Vendidos_IA(ByVal xfecha1 As Date, ByVal xfecha2 As Date,
                                            ByVal nMoneda As Byte, ByVal ntipoProdOserv As Byte,
                                            ByVal MasMenosOMedio As Byte, ByVal Nlimite As Integer) As Boolean
        ' Dates are sent as yyyy-MM-dd strings, and BETWEEN includes both ends, so a one-day range
        ' passes the same date twice.
        Dim Fecha1 As String = xfecha1.ToString("yyyy-MM-dd")
        Dim Fecha2 As String = xfecha2.ToString("yyyy-MM-dd")
        Dim ResultadoEsCorrecto As Boolean = False

        Dim Totcantidades As Decimal = 0D
        Dim Totventaneta As Decimal = 0D
        Dim Totcosto As Decimal = 0D
        Dim Totutilidad As Decimal = 0D

        ' Condición para filtrar por tipo de producto o servicio
        Dim CondicionProdSERV As String = If(ntipoProdOserv = 1, "AND dv_cce IN(1,5) ", "AND dv_cce IN(0,2) ")

        ' Ordenar de mayor a menor rotación
        Dim OrdenarMayorMenor As String = "ORDER BY Salidas DESC"
        Dim Limite As String = ""

        ' Any value other than 0, 1 or 2 keeps the default descending order with no LIMIT, so
        ' every grouped item is returned.
        Select Case MasMenosOMedio
            Case 0 ' Mayor rotación
                OrdenarMayorMenor = "ORDER BY Salidas DESC"
                Limite = " LIMIT " & Nlimite
            Case 1 ' Menor rotación
                OrdenarMayorMenor = "ORDER BY Salidas ASC"
                Limite = " LIMIT " & Nlimite
            Case 2 ' Media rotación
                OrdenarMayorMenor = "ORDER BY Salidas DESC"
                ' LIMIT offset,count skips the top Nlimite items and returns the next Nlimite;
                ' with Nlimite 10 this gives ranks 11 to 20 of the descending list.
                Limite = " LIMIT " & Nlimite & "," & Nlimite
        End Select

        ' Limpiar las columnas y preparar la estructura del reporte
        BorrarAqui()
        Db1.Columns.Clear()

        ' Columns are named by their indexes 0 to 9 as strings, and the three total headers carry
        ' the currency label from DevMonedaSTR.
        Dim HeaderDbColumns() As String = {"Código", "Descripción", "Referencia", "Cantidades",
                                           "Total Venta " & DevMonedaSTR(nMoneda), "Tot. Costo " & DevMonedaSTR(nMoneda),
                                           "Tot. Utilidad " & DevMonedaSTR(nMoneda), "P. Venta Uni.", "P. Costo Uni.", "Tasa Prom."}

        For i As Integer = 0 To HeaderDbColumns.Length - 1
            Db1.Columns.Add(i.ToString, HeaderDbColumns(i))
            ' Columns from Cantidades onward hold numbers, so they are right-aligned.
            If i >= 3 Then Db1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        Try
            Dim MyConexionStringBuilder As New MySqlConnectionStringBuilder With {
                .Server = Ser_localHost,
                .Database = DBGlobal,
                .UserID = UserD3xDRoot,
                .Password = PassD3xDRoot,
                .ConnectionTimeout = TimeOutMainSql
            }

            ' The Using block closes the connection even when reading or filling the grid throws,
            ' before the Catch runs.
            Using cnx As New MySqlConnection(MyConexionStringBuilder.ToString)
                cnx.Open()

                ' Consulta SQL para obtener los productos o servicios más o menos vendidos según el límite y orden
                Dim SQLString As String = "SELECT dv_code, dv_ref, dv_details, " &
                "SUM(CASE WHEN dv_freenow = 1 THEN -dv_qty ELSE dv_qty END) AS Salidas, " &
                "SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_priceunit) ELSE (dv_qty * dv_priceunit) END) AS Total_Venta, " &
                "SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_costo) ELSE (dv_qty * dv_costo) END) AS Total_Costo, " &
                "SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_priceunit) ELSE (dv_qty * dv_priceunit) END / IF(dv_tasac1 > 0, dv_tasac1, 1)) AS Venta_Tasa, SUM(CASE WHEN dv_freenow = 1 THEN -(dv_qty * dv_costo) ELSE (dv_qty * dv_costo) END / IF(dv_tasac1 > 0, dv_tasac1, 1)) AS Costo_Tasa, " &
                "AVG(dv_tasac1) AS TasaCambioPromedio " &
                "FROM docventas " &
                "WHERE dv_freenow IN (0, 1, 2) " & CondicionProdSERV &
                "AND dv_dateseals BETWEEN @Fecha1 AND @Fecha2 " &
                "GROUP BY dv_code, dv_ref, dv_details HAVING Salidas <> 0 " & OrdenarMayorMenor & Limite

                ' In the query, rows with dv_freenow 1 are subtracted and rows with 0 or 2 are
                ' added, so Salidas is a net quantity; for example, 5 units with flag 0 and 2 with
                ' flag 1 give 3. Only the dates are parameters, while the filter, order and limit
                ' are built from the numeric arguments above.
                Dim cmd As New MySqlCommand(SQLString, cnx)
                cmd.Parameters.AddWithValue("@Fecha1", Fecha1)
                cmd.Parameters.AddWithValue("@Fecha2", Fecha2)
                Using readerp = cmd.ExecuteReader()
                    While readerp.Read
                        ' Items whose net quantity is zero are left out by HAVING, before the
                        ' SQL LIMIT, so a limited report still shows up to Nlimite rows.
                        Dim cantidades As Decimal = readerp.GetDecimal("Salidas")

                        Dim Ventas As Decimal = readerp.GetDecimal("Total_Venta")
                        Dim Costos As Decimal = readerp.GetDecimal("Total_Costo")
                        ' These columns must not be NULL, because GetDecimal throws on NULL and
                        ' the whole report ends in the Catch. The average rate is only shown;
                        ' each line is converted at its own rate in Venta_Tasa and Costo_Tasa.
                        Dim tasaCambio As Decimal = readerp.GetDecimal("TasaCambioPromedio")

                        ' Conversión de moneda si es necesario
                        If nMoneda > 0 AndAlso PvpEnOtraMOneda Then
                            ' Venta_Tasa and Costo_Tasa divide each line by its own dv_tasac1
                            ' before summing, treating a zero or negative rate as 1; for example,
                            ' 2 units at 10 with rate 5 count as 4. The converted results are
                            ' rounded to DecTot decimals, but the unconverted totals are not
                            ' rounded here.
                            Ventas = Math.Round(readerp.GetDecimal("Venta_Tasa"), DecTot)
                            Costos = Math.Round(readerp.GetDecimal("Costo_Tasa"), DecTot)
                        End If

                        ' Utilidad is taken after any conversion, so profit, sales and cost are
                        ' all in the same currency.
                        Dim Utilidad As Decimal = Ventas - Costos
                        ' Unit values divide by the net quantity, so Ventas 150 over 3 units gives
                        ' 50. The zero guard only matters for rows that HAVING would otherwise let
                        ' through.
                        Dim Ventas1Unit As Decimal = If(cantidades <> 0D, Ventas / cantidades, 0D)
                        Dim Costos1Unit As Decimal = If(cantidades <> 0D, Costos / cantidades, 0D)

                        ' Actualización de totales
                        Totcantidades += cantidades
                        ' Totals add the unformatted Decimal values, so they do not depend on how
                        ' My_Formati formats each cell.
                        Totventaneta += Ventas
                        Totcosto += Costos
                        Totutilidad += Utilidad

                        ' Agregar fila al DataGridView con formato de moneda
                        Dim iR As Integer = Db1.Rows.Add(readerp("dv_code"), readerp("dv_details"), readerp("dv_ref"),
                                                    cantidades, My_Formati(Ventas, DecTot, 1),
                                                    My_Formati(Costos, DecTot, 1), My_Formati(Utilidad, DecTot, 1),
                                                    My_Formati(Ventas1Unit, DecTot, 1), My_Formati(Costos1Unit, DecTot, 1),
                                                    My_Formati(tasaCambio, DecTot, 1))

                        ' Colores para la utilidad y margen
                        If Utilidad < 0D Then
                            ' A loss paints the whole row MistyRose.
                            Db1.Rows(iR).DefaultCellStyle.BackColor = Color.MistyRose
                        ElseIf Ventas > 0D AndAlso (Utilidad / Ventas) > 0.4 Then
                            ' A margin above 40 percent paints the row Honeydew; for example,
                            ' sales 100 and cost 55 give 0.45. Exactly 40 percent, or Ventas at
                            ' zero or below, leaves the default color.
                            Db1.Rows(iR).DefaultCellStyle.BackColor = Color.Honeydew
                        End If
                    End While
                End Using
            End Using

            ' Totales y márgenes en el resumen final
            If Db1.RowCount > 0 Then
                ' With no rows the labels keep whatever they showed before, and the function
                ' returns False.
                ResultadoEsCorrecto = True
                lbl1.Text = "Renglones"
                ' RowCount and Totcantidades are assigned to Text through implicit conversion.
                lblp1.Text = Db1.RowCount

                lbl2.Text = "Total Cantidades"
                lblp2.Text = Totcantidades

                lbl3.Text = "Total Venta Neta " & DevMonedaSTR(nMoneda)
                lblp3.Text = My_Formati(Totventaneta, DecTot, 1)

                lbl4.Text = "Total Costo " & DevMonedaSTR(nMoneda)
                lblp4.Text = My_Formati(Totcosto, DecTot, 1)

                lbl5.Text = "Total Utilidad " & DevMonedaSTR(nMoneda)
                lblp5.Text = My_Formati(Totutilidad, DecTot, 1)

                ' The global margin is profit as a percent of net sales; for example, profit 300
                ' on sales 1200 gives 25, shown with 2 decimals and a % sign.
                Dim MargenGlobal As Decimal = If(Totventaneta <> 0D, (Totutilidad / Totventaneta) * 100, 0D)
                lbl6.Text = "Margen Global " & DevMonedaSTR(nMoneda)
                lblp6.Text = My_Formati(MargenGlobal, 2, 1) & "%"
            End If
        Catch ex As Exception
            ' Any failure, from connecting to reading a NULL column, shows a message and returns
            ' False, and rows already added stay in the grid.
            MsgBox("Error en Reporte: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

        Return ResultadoEsCorrecto
    End Function

    ''' <summary>
    ''' Each of the four currency buttons copies its own text to Lblmoneda and marks the content as
    ''' changed.
    ''' </summary>
    Private Sub Tlmonea_Click(sender As Object, e As EventArgs) Handles tlmonea.Click
        Lblmoneda.Text = tlmonea.Text
        ContenidofueCambiado = True
    End Sub

    Private Sub Tlmoneb_Click(sender As Object, e As EventArgs) Handles tlmoneb.Click
        Lblmoneda.Text = tlmoneb.Text
        ContenidofueCambiado = True
    End Sub

    Private Sub Tlmonec_Click(sender As Object, e As EventArgs) Handles tlmonec.Click
        Lblmoneda.Text = tlmonec.Text
        ContenidofueCambiado = True
    End Sub

    Private Sub Tlmoned_Click(sender As Object, e As EventArgs) Handles tlmoned.Click
        Lblmoneda.Text = tlmoned.Text
        ContenidofueCambiado = True
    End Sub

    ''' <summary>
    ''' Fills the four currency buttons and sets Lblmoneda to Mone, whose button is never hidden
    ''' here.
    ''' </summary>
    Sub InicioKitMonedas()
        tlmonea.Text = Mone.ToString
        Lblmoneda.Text = Mone.ToString
        tlmoneb.Text = Monex1.ToString
        tlmonec.Text = Monex2.ToString
        tlmoned.Text = Monex3.ToString

        ' Or does not short-circuit, so DevMonedaValorcambioDeCobroDBL is called even when the
        ' code is empty. A button stays visible only with a code and a nonzero rate.
        If Monex1.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex1.ToString) = 0D Then
            tlmoneb.Visible = False
        End If
        If Monex2.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex2.ToString) = 0D Then
            tlmonec.Visible = False
        End If
        If Monex3.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex3.ToString) = 0D Then
            tlmoned.Visible = False
        End If

        ' Tlmonsel is disabled when PvpEnOtraMOneda is False, which matches the report: it
        ' converts amounts only when that flag is set.
        If PvpEnOtraMOneda = False Then
            Tlmonsel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Report menu items set only the title and a print code in lblTipePrint. The codes are 0 for
    ''' grouping by department, sub-department, brand or classification, 1 for all, 2 for items
    ''' removed from sales, and 3 for the limited rotation lists.
    ''' </summary>
    Private Sub PorDepartamentosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PorDepartamentosToolStripMenuItem1.Click
        lblReporteTit.Text = "Productos Vendidos por Departamentos"
        lblTipePrint.Text = "0"
    End Sub

    Private Sub PorDepartamentosToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PorDepartamentosToolStripMenuItem2.Click
        lblReporteTit.Text = "Servicios Vendidos por Departamentos"
        lblTipePrint.Text = "0"
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        lblReporteTit.Text = "Productos Vendidos por Sub-departamentos"
        lblTipePrint.Text = "0"
    End Sub

    Private Sub PorMarcasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorMarcasToolStripMenuItem.Click
        lblReporteTit.Text = "Productos Vendidos por Marcas"
        lblTipePrint.Text = "0"
    End Sub

    Private Sub PorExtrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PorExtrasToolStripMenuItem.Click
        lblReporteTit.Text = "Productos Vendidos por Clasificación"
        lblTipePrint.Text = "0"
    End Sub
    Private Sub TodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosToolStripMenuItem.Click
        lblReporteTit.Text = "Productos Vendidos Todos"
        lblTipePrint.Text = "1"
    End Sub

    Private Sub TodosToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TodosToolStripMenuItem1.Click
        lblReporteTit.Text = "Servicios Vendidos Todos"
        lblTipePrint.Text = "1"
    End Sub

    Private Sub TodosToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles TodosToolStripMenuItem2.Click
        lblReporteTit.Text = "Productos Removidos desde Ventas"
        lblTipePrint.Text = "2"
    End Sub
    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        lblReporteTit.Text = "Servicios Removidos desde Ventas"
        lblTipePrint.Text = "2"
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ' Among the code 3 items, the rotation kind, product or service, and the limit of 10, 20
        ' or 50 appear only in the title text.
        lblReporteTit.Text = "Productos Vendidos de Mayor Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        lblReporteTit.Text = "Productos Vendidos de Mayor Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub LimitarA50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LimitarA50ToolStripMenuItem.Click
        lblReporteTit.Text = "Productos Vendidos de Mayor Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        lblReporteTit.Text = "Productos Vendidos de Minima Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        lblReporteTit.Text = "Productos Vendidos de Minima Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        lblReporteTit.Text = "Productos Vendidos de Minima Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        lblReporteTit.Text = "Productos Vendidos de Media Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        lblReporteTit.Text = "Productos Vendidos de Media Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        lblReporteTit.Text = "Productos Vendidos de Media Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        lblReporteTit.Text = "Servicios Vendidos de Mayor Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        lblReporteTit.Text = "Servicios Vendidos de Mayor Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        lblReporteTit.Text = "Servicios Vendidos de Mayor Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        lblReporteTit.Text = "Servicios Vendidos de Minima Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        lblReporteTit.Text = "Servicios Vendidos de Minima Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem19_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem19.Click
        lblReporteTit.Text = "Servicios Vendidos de Minima Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        lblReporteTit.Text = "Servicios Vendidos de Mediana Rotación Limitado a 10"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        lblReporteTit.Text = "Servicios Vendidos de Mediana Rotación Limitado a 20"
        lblTipePrint.Text = "3"
    End Sub
    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        lblReporteTit.Text = "Servicios Vendidos de Mediana Rotación Limitado a 50"
        lblTipePrint.Text = "3"
    End Sub

End Class

' Writes a tab-separated summary file of product outgoings grouped by a key that HP1 selects. It
' first loads the list of group codes and names, then queries each group's product rows with
' psalidasx above zero and prints one totals line per group. For HP1 0 it also appends a line
' totalled from the servicios table and a line built by ObtieneLineaCTRLSDeparta from a per-month
' file. The shared MyCommand, MyAdapter, MyData and CoN are reused throughout: ConectaLe opens CoN
' before each query phase and CN_Close closes it afterwards. ImageFlashInventoryToday only
' forwards to ReportedeInventarios with a prefixed file name.
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports System.Text
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DPFP
Imports System.Math
Imports ZXing
Imports System.Web.Script.Serialization
Imports System.Net.Mail

Partial Module ModMain

    ''' <summary>
    ''' Returns False when a connection fails, the group list is empty or an unexpected error is
    ''' raised, and otherwise returns True after writing the file named from nfile. Each output line
    ''' holds the code, name, summed quantity, summed sales, summed cost and summed tax, separated
    ''' by tabs.
    ''' </summary>
    Friend Function ReportePorDepartamento(ByVal nfile As String, ByVal HP1 As Short) As Boolean
        ' SalicTo, V2, V1 and t1 accumulate quantity, sales, cost and tax for the current group,
        ' while SalTot and CostoLin hold the values of a single row.
        Dim SalicTo, SalTot, CostoLin, V1, V2, t1 As Double
        Dim i1 As Integer
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            ReportePorDepartamento = False
            Exit Function
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim fL As Short = 0
        Dim CampCls, CampAdic As String

        ' HP1 2 lists the groups from proveedores. Any other value lists the mlinea rows whose
        ' ltipolinea comes from fL: HP1 1 maps to 3, 3 maps to 1 and 4 maps to 2, while HP1 0
        ' leaves fL at 0.
        If HP1 = 2 Then
            MyCommand.CommandText = "select sproid, snombre from proveedores order by snombre ASC;"
            CampCls = "sproid"
            CampAdic = "snombre"
        Else
            If HP1 = 1 Then
                fL = 3
            ElseIf HP1 = 3 Then
                fL = 1
            ElseIf HP1 = 4 Then
                fL = 2
            End If
            MyCommand.CommandText = "select lcodigo,llinea from mlinea where ltipolinea=" & fL & " order by llinea ASC;"
            CampCls = "lcodigo"
            CampAdic = "llinea"
        End If
        ' Column 0 holds the group code used in the product query, and column 1 holds the name
        ' printed beside it.
        Dim ClsOp(0, 2) As String
        Dim tcls, i, q As Integer
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                q = Val(MyData.Rows.Count)
                ' ReDim gives rows 0 to q, one more than the data, so slot q is left past the last
                ' loaded group. For example, with 5 groups, indexes 0 to 4 are filled and index 5
                ' is spare.
                ReDim ClsOp(q, 2)
                For i = 0 To MyData.Rows.Count - 1
                    ClsOp(i, 0) = MyData.Rows(i).Item(CampCls).ToString
                    ClsOp(i, 1) = MyData.Rows(i).Item(CampAdic).ToString
                Next
                tcls = q
                ' For HP1 0 the spare slot gets the code "0", so products with pdepaid 0 are
                ' totalled as one more group.
                If HP1 = 0 Then ClsOp(tcls, 0) = "0"
            End If
            CN_Close(CoN)
            ' tcls stays 0 when the query returned no rows, so an empty list ends the report
            ' before any file is created.
            If tcls = 0 Then Return False
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
        ' The file prefix depends on HP1, with 0 and 4 sharing the default prefix. Every variant
        ' is written to the company's Data folder with the .Res extension.
        Dim RutaFl As String = RutaMain.ToString & EmpFolder & "Data\" & "fDD-SA" & nfile & ".Res"
        If HP1 = 1 Then
            RutaFl = RutaMain.ToString & EmpFolder & "Data\" & "fMM-RC" & nfile & ".Res"
        ElseIf HP1 = 2 Then
            RutaFl = RutaMain.ToString & EmpFolder & "Data\" & "fPP-SR" & nfile & ".Res"
        ElseIf HP1 = 3 Then
            RutaFl = RutaMain.ToString & EmpFolder & "Data\" & "fDS-UB" & nfile & ".Res"
        End If
        ' File number 1 is fixed and stays open until the function ends, and every exit path after
        ' this point closes it.
        FileOpen(1, RutaFl, OpenMode.Output)
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            FileClose(1)
            ReportePorDepartamento = False
            Exit Function
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        Try
            ' Runs from 0 to tcls inclusive, reusing q, so the extra slot is visited too.
            ' Accumulators are reset after a group is printed or fails; groups with no sold rows print
            ' nothing.
            For q = 0 To tcls
                ' Only rows with psalidasx above zero are fetched. HP1 values other than 1, 2 and
                ' 3 group the rows by pdepaid.
                If HP1 = 1 Then
                    MyCommand.CommandText = "select pmarid, pmarca, psalidasx, ptotalsalidas, pcosto, piva, pden FROM productos where pmarid=" & Val(ClsOp(q, 0)) & " and psalidasx > 0;"
                ElseIf HP1 = 2 Then
                    MyCommand.CommandText = "select pproid, pproveedor, psalidasx, ptotalsalidas, pcosto, piva, pden FROM productos where pproid=" & Val(ClsOp(q, 0)) & " and psalidasx > 0;"
                ElseIf HP1 = 3 Then
                    MyCommand.CommandText = "select plinid, psublinea, psalidasx, ptotalsalidas, pcosto, piva, pden FROM productos where plinid=" & Val(ClsOp(q, 0)) & " and psalidasx > 0;"
                Else
                    MyCommand.CommandText = "select pdepaid, pdepartamento, psalidasx, ptotalsalidas, pcosto, piva, pden FROM productos where pdepaid=" & Val(ClsOp(q, 0)) & " and psalidasx > 0;"
                End If
                MyAdapter.SelectCommand = MyCommand
                Try
                    Dim tiva As Double = 0

                    ' Fill appends to the same MyData table on every pass, which is why the rows
                    ' are cleared after each group.
                    MyAdapter.Fill(MyData)
                    If MyData.Rows.Count > 0 Then
                        For i1 = 0 To MyData.Rows.Count - 1
                            SalTot = 0
                            CostoLin = 0
                            ' Quantity accumulates across the group's rows only when the field is
                            ' numeric. SalTot and CostoLin are reset for each row, so a
                            ' non-numeric field contributes 0.
                            If IsNumeric(MyData.Rows(i1).Item("psalidasx").ToString) Then SalicTo = SalicTo + CDbl(Reemplazardecimales(MyData.Rows(i1).Item("psalidasx").ToString))
                            If IsNumeric(MyData.Rows(i1).Item("ptotalsalidas").ToString) Then SalTot = CDbl(Reemplazardecimales(MyData.Rows(i1).Item("ptotalsalidas").ToString))
                            If IsNumeric(MyData.Rows(i1).Item("pcosto").ToString) Then
                                ' Line cost is quantity times unit cost, rounded to DecTot places.
                                ' For example, 4 units at 2.50 give 10.00.
                                CostoLin = My_Formati(CDbl(Reemplazardecimales(MyData.Rows(i1).Item("psalidasx").ToString)) * CDbl(Reemplazardecimales(MyData.Rows(i1).Item("pcosto").ToString)), DecTot)
                            End If
                            ' A pden value of 1 forces the line cost to zero, while the row's
                            ' sales and tax still count.
                            If Val(MyData.Rows(i1).Item("pden").ToString) = 1 Then
                                CostoLin = 0.00
                            End If
                            tiva = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(i1).Item("piva").ToString)))
                            V2 = V2 + SalTot
                            V1 = V1 + CostoLin
                            ' Tax is the row's sales times the rate of its tax code, divided by
                            ' 100. For example, sales of 200 at a rate of 16 add 32 to t1. The
                            ' rate passes through Format "00.00" before the multiplication.
                            t1 = t1 + My_Formati(SalTot * Format(tiva, "00.00") / 100, DecTot)
                        Next
                        ' Clearing the rows here keeps the next group's Fill from summing these
                        ' rows again. The accumulators are then zeroed once the line is printed.
                        MyData.Rows.Clear()
                        PrintLine(1, ClsOp(q, 0) & Chr(9) & ClsOp(q, 1) & Chr(9) & My_Formati(SalicTo, 3, 0) & Chr(9) & My_Formati(V2, DecTot) & Chr(9) & My_Formati(V1, DecTot) & Chr(9) & My_Formati(t1, DecTot))
                        SalicTo = 0
                        V2 = 0
                        V1 = 0
                        t1 = 0
                    End If
                Catch ex As Exception
                    ' A failure inside a group, such as a conversion error, discards its partial
                    ' sums and rows. The loop then moves on to the next group, and no line is
                    ' printed for this one.
                    MyData.Rows.Clear()
                    SalicTo = 0
                    V2 = 0
                    V1 = 0
                    t1 = 0
                End Try
            Next q
            CN_Close(CoN)
            ' Only HP1 0 appends the services line and the CTRL+S line after the product groups.
            If HP1 = 0 Then
                If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = True Then
                    MyData = New DataTable
                    MyCommand.Connection = CoN
                    ' All services are summed into a single line with code 0 instead of being
                    ' split by group.
                    MyCommand.CommandText = "select ssalidasx, stotalsalidas, scosto, siva FROM servicios where ssalidasx>0"
                    MyAdapter.SelectCommand = MyCommand
                    SalicTo = 0
                    V2 = 0
                    V1 = 0
                    t1 = 0
                    Try
                        MyAdapter.Fill(MyData)
                        If MyData.Rows.Count > 0 Then
                            For i1 = 0 To MyData.Rows.Count - 1
                                Dim iva As Double = 0
                                Dim costoLinea As Double = 0
                                Dim salidasF As Double = 0
                                Dim Tsales As Double = 0
                                If IsNumeric(MyData.Rows(i1).Item("ssalidasx").ToString) Then
                                    salidasF = CDbl(Reemplazardecimales(MyData.Rows(i1).Item("ssalidasx").ToString))
                                End If
                                If IsNumeric(MyData.Rows(i1).Item("stotalsalidas").ToString) Then
                                    Tsales = CDbl(Reemplazardecimales(MyData.Rows(i1).Item("stotalsalidas").ToString))
                                End If
                                SalicTo = SalicTo + salidasF       '    sumatoria de Salidas Totales
                                ' Unlike product rows, the line cost is not rounded per row, and
                                ' no pden override applies.
                                costoLinea = salidasF * CDbl(Reemplazardecimales(MyData.Rows(i1).Item("scosto").ToString))   'costo
                                iva = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(i1).Item("siva").ToString)))
                                V2 = V2 + Tsales
                                V1 = V1 + costoLinea
                                t1 = t1 + My_Formati(Tsales * Format(iva, "00.00") / 100, DecTot)
                            Next
                            MyData.Rows.Clear()
                            PrintLine(1, 0 & Chr(9) & "Servicios" & Chr(9) & My_Formati(SalicTo, 3, 0) & Chr(9) & My_Formati(V2, DecTot) & Chr(9) & My_Formati(V1, DecTot) & Chr(9) & My_Formati(t1, DecTot))
                            SalicTo = 0
                            V2 = 0
                            V1 = 0
                        End If
                        CN_Close(CoN)
                    Catch ex As Exception
                        CN_Close(CoN)
                    End Try
                End If
                Dim FGn As String = ""
                Dim dtF As String = nfile
                ' The period defaults to the date shown in Main.LblFecaja and is replaced by nfile
                ' when nfile parses as a date. FGn becomes a two-digit month, a dash and the year,
                ' so month 7 gives "07-" followed by the year.
                Dim FF As Date = Main.LblFecaja.Text
                If IsDate(dtF) = True Then FF = nfile
                FGn = Format(FF.Month, "00") & "-" & FF.Year
                ' The call passes no exact date and mode 0, so every line of that month's control
                ' file counts.
                Dim lcs As String = ObtieneLineaCTRLSDeparta(FGn, "", 0)
                If lcs <> "" Then PrintLine(1, lcs)
            End If
            ' True is returned even when the services query failed, because that failure is caught
            ' locally.
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            CN_Close(CoN)
            Errores_locales(Err.Number, ex.Message, "Generando reporte por departamentos")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns "" when the file is missing, when no line passes the filters or when reading fails.
    ''' Otherwise it returns one tab-separated line in the same six-column layout that
    ''' ReportePorDepartamento writes.
    ''' </summary>
    Private Function ObtieneLineaCTRLSDeparta(ByVal nfile As String, ByVal fechaexacta As String, ByVal nentraosale As Short) As String
        Dim filectrls As String = RutaMain.ToString & EmpFolder & "Data\" & "fSCTRLS-IN" & nfile & ".Res"
        If My.Computer.FileSystem.FileExists(filectrls) = False Then Return ""
        ' FreeFile picks an unused file number, so this function can run while the caller still
        ' holds file 1 open.
        Dim archctrls As Short = FreeFile()
        Try
            FileOpen(archctrls, filectrls, OpenMode.Input)
            Dim subtotalctrls(6) As Double
            Dim lineatodas As String = ""
            Dim contreg As Integer = 0
            While EOF(archctrls) = False
                Dim strSplit(8) As String
                Dim inputString As String = LineInput(archctrls)
                ' Each line needs at least nine tab-separated fields, because field 8 is always
                ' read. A shorter line raises an error, and the whole result then becomes "".
                strSplit = Split(inputString, Chr(9))
                Dim versifad As Boolean = True
                ' A non-empty fechaexacta keeps only the lines whose field 0 matches it exactly as
                ' text.
                If fechaexacta <> "" Then
                    If fechaexacta <> strSplit(0) Then versifad = False
                End If
                ' Mode 1 keeps only lines whose field 8 is 0, mode 2 keeps only lines whose field
                ' 8 is 1, and mode 0 keeps every line.
                If versifad = True And nentraosale > 0 Then
                    If nentraosale = 1 Then
                        If Val(strSplit(8)) <> 0 Then versifad = False
                    ElseIf nentraosale = 2 Then
                        If Val(strSplit(8)) <> 1 Then versifad = False
                    End If
                End If
                If versifad = True Then
                    ' A field 8 value of 0 counts the line as a sale. Any other value counts it as
                    ' a return, so its fields 5 to 7 go into the second set of sums.
                    If Val(strSplit(8)) = 0 Then
                        'subtotal de ventas
                        If IsNumeric(strSplit(5)) Then subtotalctrls(0) += CDbl(strSplit(5))
                        If IsNumeric(strSplit(6)) Then subtotalctrls(1) += CDbl(strSplit(6))
                        If IsNumeric(strSplit(7)) Then subtotalctrls(2) += CDbl(strSplit(7))
                    Else
                        'subtotal de devoluciones
                        If IsNumeric(strSplit(5)) Then subtotalctrls(3) += CDbl(strSplit(5))
                        If IsNumeric(strSplit(6)) Then subtotalctrls(4) += CDbl(strSplit(6))
                        If IsNumeric(strSplit(7)) Then subtotalctrls(5) += CDbl(strSplit(7))
                    End If
                    contreg = contreg + 1
                End If
            End While
            ' Each column is the sales total minus the returns total; for example, 10 units sold
            ' and 3 returned give a quantity of 7. The cost column is always 0, and the net of
            ' field 7 fills the tax column.
            If contreg > 0 Then lineatodas = "0" & Chr(9) & "Otros Servicios por CTRL+S" & Chr(9) & My_Formati(subtotalctrls(0) - subtotalctrls(3), 3, 0) &
                Chr(9) & My_Formati(subtotalctrls(1) - subtotalctrls(4), DecTot) & Chr(9) & My_Formati(0, DecTot) & Chr(9) & My_Formati(subtotalctrls(2) - subtotalctrls(5), DecTot)
            FileClose(archctrls)
            Return lineatodas
        Catch ex As Exception
            FileClose(archctrls)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Prefixes nfile with "Dai-imag" and returns whatever ReportedeInventarios returns, passing
    ''' NreporGloblal through unchanged.
    ''' </summary>
    Friend Function ImageFlashInventoryToday(nfile As String, ByVal NreporGloblal As Boolean) As Boolean
        Dim resFL As Boolean = ReportedeInventarios("Dai-imag" & nfile, NreporGloblal)
        Return resFL
    End Function
End Module

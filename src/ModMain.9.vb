' Writes administrative report files as tab-separated text, one line per record, under the
' company's Data folder: a production and inventory report for products, a services report, and a
' daily sales summary grouped by department, line, brand or supplier. Each function connects with
' ConectaLe and fills the shared MyData table through the shared MyCommand and MyAdapter on
' connection CoN. Each then writes through file number 1 with PrintLine. Because all three use
' file number 1 and the same command and table objects, one report has to finish and close its
' file before another starts. Each returns True once its file is written and False when it cannot
' connect or catches an error, and most caught errors are reported through Errores_locales.
#Region "IMPORTS"
Imports System.Text
#End Region

Partial Module ModMain
#Region "DECLARACIONES"
    '*Declaraciones

#End Region

#Region "Reportes Administrativos"

    '10 de febrero de 2023
    Friend Function ReportedeProduccionInventarios(nfile As String) As Boolean
        ' A failed connection returns False before the output file is created.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False

        ' The path is RutaMain, EmpFolder, Data\fPRDcc-IN, the nfile suffix and .Res.
        ' OpenMode.Output replaces any earlier file with that name.
        Dim ArchControl As String = RutaMain.ToString + EmpFolder + "Data\fPRDcc-IN" + nfile + ".Res"
        Dim LineaTexto As New StringBuilder
        Dim Fil As Integer
        Dim Cantd As Double
        Dim CostoN As Double

        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Only products with a quantity to produce, produced or in production are selected, sorted
        ' by description, so products with no production activity never appear in the file.
        MyCommand.CommandText = "select pcode,pmedida,preferencia, pdescribe, pdepaid, pdepartamento, plinid, psublinea, pmarid, pmarca, pproid, pproveedor, piva, pcosto, pexiste, pden, pdeposito1, pdeposito2, pdeposito3, pcomprometido, " +
             "pproduce, pcostoxuniini, pinventarioinicial, pcostoinventi, pentradasx, ptotalentradas, psalidasx, ptotalsalidas, pajustadox, ptotalajustado, pproducido, ptotalproducido, pinproduce, ptotinproduce, pcomision " +
             "FROM productos where pproduce >0 or pproducido >0 or pinproduce >0 order by pdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            ' Opening the file inside the Try means an open failure is caught and logged like a
            ' query error.
            FileOpen(1, ArchControl, OpenMode.Output)
            If MyData.Rows.Count > 0 Then
                For Fil = 0 To MyData.Rows.Count - 1
                    ' Setting Length to 0 empties the one StringBuilder so it can be reused for
                    ' each row.
                    LineaTexto.Length = 0
                    LineaTexto.Append(MyData.Rows(Fil)("pcode").ToString + vbTab + MyData.Rows(Fil)("pdescribe").ToString + vbTab + MyData.Rows(Fil)("pdepaid").ToString + vbTab + MyData.Rows(Fil)("pdepartamento").ToString + vbTab)
                    LineaTexto.Append(MyData.Rows(Fil)("pproid").ToString + vbTab + MyData.Rows(Fil)("pproveedor").ToString + vbTab + DevTaxNameSTR(Val(MyData.Rows(Fil)("piva").ToString)) + vbTab)

                    Dim DMedida As String = MyData.Rows(Fil)("pmedida").ToString
                    Cantd = 0 : CostoN = 0
                    ' The initial unit cost is the initial inventory cost divided by the initial
                    ' quantity. For example, a cost of 500 over 20 units gives 25. A quantity of
                    ' zero or less writes 0 instead of dividing.
                    If Reemplazardecimales(MyData.Rows(Fil)("pinventarioinicial").ToString) > 0 Then
                        Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pcostoinventi").ToString) / Reemplazardecimales(MyData.Rows(Fil)("pinventarioinicial").ToString), DecTot, 0)
                    Else
                        Cantd = 0
                    End If
                    LineaTexto.Append(Reemplazardecimales(MyData.Rows(Fil)("pinventarioinicial").ToString) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pcostoinventi").ToString), DecTot, 0) + vbTab + CStr(Cantd) + vbTab)

                    ' Quantities are rounded to the decimals DevFormatoUnidadINT gives for the
                    ' product's unit of measure. The amount to produce is valued at the current
                    ' pcosto, not at a stored total.
                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pproduce").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("pcosto").ToString) * Cantd
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab)

                    ' The produced and in-production columns, unlike the to-produce column, take
                    ' their amounts from the stored totals.
                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pproducido").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("ptotalproducido").ToString)
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab)

                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pinproduce").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("ptotinproduce").ToString)
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab)

                    ' Entries exclude what came in as in-production, and both quantity and amount
                    ' are floored at zero. For example, 10 entries with 4 in production give 6,
                    ' and 3 entries with 4 in production give 0.
                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pentradasx").ToString) - Reemplazardecimales(MyData.Rows(Fil)("pinproduce").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("ptotalentradas").ToString) - Reemplazardecimales(MyData.Rows(Fil)("ptotinproduce").ToString)
                    If Cantd < 0 Then Cantd = 0
                    If CostoN < 0 Then CostoN = 0
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab)

                    ' Outputs are written three ways: the rounded quantity, the raw quantity times
                    ' the current cost, and the stored ptotalsalidas.
                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("psalidasx").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("psalidasx").ToString) * Reemplazardecimales(MyData.Rows(Fil)("pcosto").ToString)
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab + CStr(CDbl(Reemplazardecimales(MyData.Rows(Fil)("ptotalsalidas").ToString))) + vbTab)

                    Cantd = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("pajustadox").ToString), DevFormatoUnidadINT(DMedida), 0)
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("ptotalajustado").ToString)
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab)

                    ' Stock is the unrounded sum of pexiste, the three deposits, the committed
                    ' quantity and the quantity to produce, valued at pcosto. For example,
                    ' 5+2+0+0+1+2 = 10 units at a cost of 3 gives 30.
                    Cantd = CDbl(Reemplazardecimales(MyData.Rows(Fil)("pexiste").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(Fil)("pdeposito1").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(Fil)("pdeposito2").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(Fil)("pdeposito3").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(Fil)("pcomprometido").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(Fil)("pproduce").ToString))
                    CostoN = Reemplazardecimales(MyData.Rows(Fil)("pcosto").ToString) * Cantd
                    LineaTexto.Append(CStr(Cantd) + vbTab + My_Formati(CostoN, DecTot, 0) + vbTab + CStr(Val(MyData.Rows(Fil)("pden").ToString)) + vbTab +
                                      MyData.Rows(Fil)("plinid").ToString + vbTab + MyData.Rows(Fil)("psublinea").ToString + vbTab + MyData.Rows(Fil)("pmarid").ToString + vbTab + MyData.Rows(Fil)("pmarca").ToString + vbTab + MyData.Rows(Fil)("preferencia").ToString + vbTab + CStr(CDbl(Reemplazardecimales(MyData.Rows(Fil)("pcomision").ToString))))

                    ' Each product yields exactly one line, and a query with no rows leaves an
                    ' empty file.
                    PrintLine(1, LineaTexto.ToString)
                Next
            End If

            CN_Close(CoN)
            FileClose(1)
            Return True
        Catch Ex As Exception
            CN_Close(CoN)
            FileClose(1)
            ' The error is logged with the context text, and False tells the caller the file may
            ' be incomplete.
            Errores_locales(Err.Number, Ex.Message, "Generando reporte de inventario")
            Return False
        Finally
            ' Finally also runs after both Return statements, so file 1 and the connection are
            ' released whichever path is taken.
            CN_Close(CoN)
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' Writes one line per service, ordered by description, to Data\fS-IN plus nfile plus .Res.
    ''' </summary>
    Friend Function ReportedeServicios(nfile As String) As Boolean
        Dim ArchControl As String = RutaMain.ToString + EmpFolder + "Data\fS-IN" + nfile + ".Res"
        Dim LineaTexto As New StringBuilder, Fil As Integer
        Dim GVentas As Double, Iimp As Double

        ' Exit Function returns the default False, and no file is created.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode, sdescribe, sextras, scosto, ssalidasx, stotalsalidas, scomision, siva, smoneydif FROM servicios order by sdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        ' This Fill runs outside the main Try, so a query error reaches the caller instead of
        ' Errores_locales.
        Try
            MyAdapter.Fill(MyData)
        Catch
            CN_Close(CoN)
            ' The connection is closed before the rethrow, and at this point no file has been
            ' opened.
            Throw
        End Try
        Try
            FileOpen(1, ArchControl, OpenMode.Output)
            If MyData.Rows.Count > 0 Then
                For Fil = 0 To MyData.Rows.Count - 1
                    LineaTexto.Length = 0

                    ' GVentas is the stored sales total of the service rounded to DecTot, and the
                    ' tax is computed from it.
                    GVentas = My_Formati(Reemplazardecimales(MyData.Rows(Fil)("stotalsalidas").ToString), DecTot, 0)
                    ' The tax rate is found in two steps: the siva code maps to a tax name, and
                    ' that name maps to its current rate.
                    Dim TasaI = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(Fil)("siva").ToString)))
                    ' The rate is formatted to two decimals and then multiplied as a number. For
                    ' example, sales of 250 at a rate of 16 give 250*16/100 = 40.
                    Iimp = My_Formati((GVentas * Format(TasaI, "00.00")) / 100, DecTot, 0)

                    ' The columns are code, description, extras, cost, quantity (three decimals),
                    ' cost times quantity, sales, tax and smoneydif.
                    LineaTexto.Append(MyData.Rows(Fil)("scode").ToString + vbTab + MyData.Rows(Fil)("sdescribe").ToString + vbTab +
                                      MyData.Rows(Fil)("sextras").ToString + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(Fil)("scosto").ToString), DecTot, 0) + vbTab +
                                      My_Formati(Reemplazardecimales(MyData.Rows(Fil)("ssalidasx").ToString), 3, 0) + vbTab +
                                      My_Formati(Reemplazardecimales(MyData.Rows(Fil)("scosto").ToString) * Reemplazardecimales(MyData.Rows(Fil)("ssalidasx").ToString), DecTot, 0) + vbTab +
                                      CStr(GVentas) + vbTab + CStr(Iimp) + vbTab + CStr(Val(MyData.Rows(Fil)("smoneydif").ToString)))

                    PrintLine(1, LineaTexto.ToString())
                Next
            End If
            CN_Close(CoN)
            FileClose(1)
            Return True
        Catch Ex As Exception
            CN_Close(CoN)
            FileClose(1)
            Errores_locales(Err.Number, Ex.Message, "Generando reporte de Servicios")
            Return False
        Finally
            CN_Close(CoN)
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' hp1 selects the grouping. 2 groups by supplier. The others list mlinea rows of a given type,
    ''' and each list row becomes one output line with quantity, sales, cost and tax of today's
    ''' product sales.
    ''' </summary>
    Friend Function ReportePorDepartDiario(nfile As String, hp1 As Short) As Boolean
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        'Listado de lineas
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim JF As Short = 0
        Dim hparaml As String, bparaml As String
        ' ltipolinea is 3 for hp1 1, 1 for hp1 3 and 2 for hp1 4. Any other hp1, including 0,
        ' leaves JF at 0.
        If hp1 = 2 Then
            MyCommand.CommandText = "select sproid, snombre from proveedores order by snombre ASC;"
            hparaml = "sproid" : bparaml = "snombre"
        Else
            If hp1 = 1 Then
                JF = 3
            Else
                If hp1 = 3 Then
                    JF = 1
                Else
                    If hp1 = 4 Then JF = 2
                End If
            End If
            MyCommand.CommandText = "select lcodigo,llinea from mlinea where ltipolinea=" + CStr(JF) + " order by llinea ASC;"
            hparaml = "lcodigo" : bparaml = "llinea"
        End If
        Dim EMatrix(0, 2) As String
        Dim TotalLineas As Integer

        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Dim Cantlin As Integer = Val(MyData.Rows.Count)
                ' The upper bound Cantlin gives Cantlin+1 rows, so one slot past the listed groups
                ' is left at the end.
                ReDim EMatrix(Cantlin, 2)
                For J As Integer = 0 To MyData.Rows.Count - 1
                    EMatrix(J, 0) = MyData.Rows(J)(hparaml).ToString
                    EMatrix(J, 1) = MyData.Rows(J)(bparaml).ToString
                Next
                TotalLineas = Cantlin
                ' Only in mode 0 does the extra slot get code "0", so products with pdepaid 0 are
                ' also totalled. Its description stays Nothing and prints empty.
                If hp1 = 0 Then EMatrix(TotalLineas, 0) = "0"
            End If
            CN_Close(CoN)
            ' An empty group list returns False before the output file is created.
            If TotalLineas = 0 Then Return False
        Catch ex As Exception
            CN_Close(CoN)
            ' Errors while loading the group list return False without being logged.
            Return False
        End Try

        'Inicio Archivo
        Dim ArchControl As String
        Dim Vm, Cn, Vmm, Gs1, iVA, Vms, Gs As Double
        Dim KD, fgd As String, ffth As DateTime

        ' The file prefix is fMMM-RCX for hp1 1, fPPP-SRX for 2 and fDDS-UBX for 3. Any other
        ' value uses fDDD-SAX.
        ArchControl = RutaMain.ToString + EmpFolder + "Data\fDDD-SAX" + nfile + ".Res"
        If hp1 = 1 Then
            ArchControl = RutaMain.ToString + EmpFolder + "Data\fMMM-RCX" + nfile + ".Res"
        ElseIf hp1 = 2 Then
            ArchControl = RutaMain.ToString + EmpFolder + "Data\fPPP-SRX" + nfile + ".Res"
        ElseIf hp1 = 3 Then
            ArchControl = RutaMain.ToString + EmpFolder + "Data\fDDS-UBX" + nfile + ".Res"
        End If
        ' The file is created here, so a connection failure just below returns False and leaves it
        ' empty.
        FileOpen(1, ArchControl, OpenMode.Output)

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then FileClose(1) : Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        Try
            ' The loop runs to TotalLineas so that the extra slot is included.
            For J As Integer = 0 To TotalLineas
                ' The filter column follows hp1: pmarid for 1, pproid for 2, plinid for 3 and
                ' pdepaid otherwise. Only products with phoy greater than 0 count.
                If hp1 = 1 Then
                    MyCommand.CommandText = "select phoy, ptotalhoy, pcosto, piva, pden FROM productos where pmarid=@codigo and phoy > 0;"
                Else
                    If hp1 = 2 Then
                        MyCommand.CommandText = "select phoy, ptotalhoy, pcosto, piva, pden FROM productos where pproid=@codigo and phoy > 0;"
                    Else
                        If hp1 = 3 Then
                            MyCommand.CommandText = "select phoy, ptotalhoy, pcosto, piva, pden FROM productos where plinid=@codigo and phoy > 0;"
                        Else
                            MyCommand.CommandText = "select phoy, ptotalhoy, pcosto, piva, pden FROM productos where pdepaid=@codigo and phoy > 0;"
                        End If
                    End If
                End If
                MyCommand.Parameters.Clear()
                ' Parameters are cleared first so only one @codigo exists. In modes other than 0
                ' the extra slot holds Nothing and is sent as an empty string.
                MyCommand.Parameters.AddWithValue("@codigo", If(EMatrix(J, 0), ""))
                MyAdapter.SelectCommand = MyCommand
                Try
                    ' Fill adds to the rows already in MyData, which is why the table is cleared
                    ' after each group.
                    MyAdapter.Fill(MyData)
                    If MyData.Rows.Count > 0 Then
                        Dim stIVA As String = ""
                        For Fila As Integer = 0 To MyData.Rows.Count - 1
                            ' Vmm and Gs1 are reset for each row, so a non-numeric sales or cost
                            ' value counts as zero.
                            Vmm = 0 : Gs1 = 0
                            If IsNumeric(MyData.Rows(Fila)("phoy").ToString) Then Cn += My_Formati(Reemplazardecimales(MyData.Rows(Fila)("phoy").ToString), DecTot, 0)
                            If IsNumeric(MyData.Rows(Fila)("ptotalhoy").ToString) Then Vmm = My_Formati(Reemplazardecimales(MyData.Rows(Fila)("ptotalhoy").ToString), DecTot, 0)
                            If IsNumeric(MyData.Rows(Fila)("pcosto").ToString) Then Gs1 = My_Formati(Reemplazardecimales(MyData.Rows(Fila)("phoy").ToString) * Reemplazardecimales(MyData.Rows(Fila)("pcosto").ToString), DecTot, 0)
                            ' Products with pden equal to 1 add nothing to cost but still add to
                            ' quantity, sales and tax.
                            If Val(MyData.Rows(Fila)("pden").ToString) = 1 Then Gs1 = 0
                            Dim TasaI = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(Fila)("piva").ToString)))
                            Vm += Vmm
                            Gs += Gs1
                            ' For example, phoy 2, ptotalhoy 100, pcosto 30 and a rate of 16 add 2
                            ' to Cn, 100 to Vm, 60 to Gs and 16 to iVA.
                            iVA += My_Formati((Vmm * (Format(TasaI, "00.00"))) / 100, DecTot, 0)
                        Next
                        MyData.Rows.Clear()
                        ' Groups with no products sold today print no line. The columns are code,
                        ' name, quantity (three decimals), sales, cost and tax.
                        PrintLine(1, EMatrix(J, 0) + vbTab + EMatrix(J, 1) + vbTab + My_Formati(Cn, 3, 0) + vbTab + My_Formati(Vm, DecTot, 0) + vbTab + My_Formati(Gs, DecTot, 0) + vbTab + My_Formati(iVA, DecTot, 0))
                        ' The accumulators reset after a line is printed, or after a failed group. iVA is only added
                        ' to inside this branch, so it is already zero after the loop.
                        Cn = 0 : Vm = 0 : Gs = 0 : iVA = 0
                    End If
                Catch ex As Exception
                    ' A group whose query fails is skipped, and the loop continues with the next
                    ' code.
                    MyData.Rows.Clear()
                    Cn = 0 : Vm = 0 : Gs = 0 : iVA = 0
                End Try
            Next
            ' Clearing the parameters keeps @codigo off the later services query, which reuses
            ' MyCommand.
            MyCommand.Parameters.Clear()
            CN_Close(CoN)

            ' The services block starts from zero totals, and iVA is already zero, as the earlier
            ' comment explains.
            Cn = 0 : Vm = 0 : Gs = 0
            If hp1 = 0 Then
                'Imprimir los servicios como una linea "Servicios"
                If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = True Then
                    MyData = New DataTable
                    MyCommand.Connection = CoN
                    MyCommand.CommandText = "select shoy, stotalhoy, scosto, siva FROM servicios where shoy > 0;"
                    MyAdapter.SelectCommand = MyCommand
                    Try
                        MyAdapter.Fill(MyData)
                        If MyData.Rows.Count > 0 Then
                            For Fila As Integer = 0 To MyData.Rows.Count - 1
                                If IsNumeric(MyData.Rows(Fila)("shoy").ToString) Then Cn += My_Formati(Reemplazardecimales(MyData.Rows(Fila)("shoy").ToString), DecTot, 0)
                                If IsNumeric(MyData.Rows(Fila)("stotalhoy").ToString) Then Vms = My_Formati(Reemplazardecimales(MyData.Rows(Fila)("stotalhoy").ToString), DecTot, 0)
                                Vm += Vms
                                ' Service cost is shoy times scosto, with no pden exclusion.
                                If IsNumeric(MyData.Rows(Fila)("scosto").ToString) Then Gs += My_Formati(Reemplazardecimales(MyData.Rows(Fila)("shoy").ToString) * Reemplazardecimales(MyData.Rows(Fila)("scosto").ToString), DecTot, 0)
                                Dim TasaI = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(Fila)("siva").ToString)))
                                iVA += My_Formati((Vms * (Format(TasaI, "00.00"))) / 100, DecTot, 0)
                            Next
                            MyData.Rows.Clear()
                            ' All services are summed into a single line with code 0 and the name
                            ' Servicios.
                            PrintLine(1, CStr(0) + vbTab + "Servicios" + vbTab + My_Formati(Cn, 3, 0) + vbTab + My_Formati(Vm, DecTot, 0) + vbTab + My_Formati(Gs, DecTot, 0) + vbTab + My_Formati(iVA, DecTot, 0))
                            Cn = 0 : Vm = 0 : Gs = 0
                        End If
                        CN_Close(CoN)
                    Catch ex As Exception
                        CN_Close(CoN)
                    End Try
                End If

                'Añadiendo las cuentas de control por departamento
                Dim ffta As String = ""
                KD = nfile
                ' The report date defaults to the text of the main form's LblFecaja label,
                ' converted to a DateTime.
                ffth = My.Forms.Main.LblFecaja.Text
                ' When nfile itself is a valid date, it overrides the label date.
                If IsDate(KD) Then ffth = nfile
                ' ffta is the two-digit month, a hyphen and the four-digit year. KD becomes
                ' day/month/year with two-digit day and month.
                ffta = Format(ffth.Month, "00") + "-" + CStr(ffth.Year)
                KD = Format(ffth.Day, "00") + "/" + Format(ffth.Month, "00") + "/" + CStr(ffth.Year)
                fgd = ObtieneLineaCTRLSDeparta(ffta, KD, 0)
                ' The control-accounts line from ObtieneLineaCTRLSDeparta is appended only when it
                ' is not empty, and only in mode 0.
                If fgd <> "" Then PrintLine(1, fgd)

            End If

            FileClose(1)
            ' True is returned even when some groups or the services block failed and were
            ' skipped.
            Return True
        Catch ex As Exception
            ' Parameters are cleared so @codigo does not stay on the shared command. The file and
            ' connection are then released before the error is logged.
            MyCommand.Parameters.Clear()
            FileClose(1)
            CN_Close(CoN)
            Errores_locales(Err.Number, ex.Message, "Generando reporte por departamentos diarios")
            Return False
        End Try

    End Function

#End Region

End Module

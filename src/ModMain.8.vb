' Builds inventory and transfer report files from the database, and can record a summary of
' inventory totals. ReportedeInventarios reads every product row and writes one tab-separated line
' per product to a ".Res" file built from RutaMain, EmpFolder and the nfile argument. While it
' writes, it keeps running totals; when asked for statistics it either returns them as a
' pipe-joined string in DFactureAnswerSTR (for "Itempo") or passes them to
' CrearEstadisticaInventDiaria, which inserts one row into iestainvent. ReportedeTrasladosRecibido
' writes one pipe-separated line per received transfer. Both report functions share the
' module-level CoN, MyCommand, MyAdapter and MyData objects and file number 1, and each one
' replaces the command text before filling.
Imports Gym.TfhkaNet.IF
Imports TfhkaNet.IF.VE
Imports System.IO.File
Imports System.Text
Imports System.Data
Imports System.Drawing

Imports System.Web.Script
Imports System.Web.Script.Serialization


Partial Module ModMain

    '==============================================================================================================================
    '
    ' REPORTES COMPUTARIZADOS DE INVENTARIO Y TRASLADOS.
    '
    '==============================================================================================================================

    '------------------------------------
    'Lo usa reporte ITEMPO
    '------------------------------------


#Region "DECLARACION VARIABLES"

    '=========================================================================================================================
    ' DECLARACIONES DE CONFIGURACION
    '=========================================================================================================================

    '=========================================================================================================================
    ' FIN DECLARACIONES DE CONFIGURACION
    '=========================================================================================================================


    'Declaraciones para impresora fiscal TheFactory HKA

#End Region


    ''
    '' MODULO PARA GENERAR REPORTE DE INVENTARIO
    ''
    Friend Function ReportedeInventarios(ByVal nfile As String, Optional ByVal Nestadictica As Boolean = False) As Boolean

        ' If the connection cannot be opened, the function returns False before any file is
        ' created or touched.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False

        '
        Dim fileSTARTreport As String
        ' The output path is RutaMain, then EmpFolder, then "Data\fR-IN", then nfile, then ".Res",
        ' so the nfile argument becomes part of the report file name.
        fileSTARTreport = RutaMain.ToString & EmpFolder & "Data\" & "fR-IN" & nfile & ".Res"
        Dim halfrowItem As System.Text.StringBuilder = New System.Text.StringBuilder

        ' A fresh DataTable is used so that rows from an earlier report are not mixed into this
        ' one.
        MyData = New DataTable
        MyCommand.Connection = CoN
        '

        ' Filtering items
        Dim extrasql As String = ""

        ' Val("9") always evaluates to 9, so this case matches and the line, sub-line, brand,
        ' reference, reservation and commission columns are always added to the query.
        Select Case Val("9")

            Case 0, 5, 9

                extrasql = ",preferencia,plinid,psublinea,pmarid,pmarca,papartado,pcomision"

        End Select

        '

        MyCommand.CommandText = "select " _
            & "pcode,pdescribe,pdepaid,pdepartamento,pden,pproid,pproveedor,piva,pmedida,pcosto," _
            & "pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pcomprometido,pproduce," _
            & "pcostoxuniini,pinventarioinicial,pcostoinventi," _
            & "pentradasx,ptotalentradas," _
            & "psalidasx,ptotalsalidas," _
            & "pajustadox,ptotalajustado," _
            & "pcostosalen,ptrasladoenviado," _
            & "ptrasladorecibido,pproducido,ptotalproducido,pinproduce,ptotinproduce,pventa1,pmoneydif" & extrasql _
            & " FROM productos order by pdescribe ASC"
        ' The shared adapter runs whatever command text was set last, so the SELECT must be
        ' assigned before Fill is called.
        MyAdapter.SelectCommand = MyCommand

        ''
        ''
        '' VARIABLES PARA TOTALIZAR

        Dim totalwq As Double
        ' These accumulators start at 0 and each one gathers a single column across all rows. They
        ' are later passed by position to the statistics output, so their order there decides
        ' which iestainvent column each one fills.
        Dim totalqcosto As Double
        Dim totalqinv As Double
        Dim totalwinv As Double
        Dim totalOutV As Double
        Dim totalOutcostoV As Double
        Dim totalOutAj As Double
        Dim totaloutcostoAj As Double
        Dim totalinprod As Double
        Dim totaloutprod As Double
        Dim totalinprodcosto As Double
        Dim totalinproduce As Double
        Dim totalinproducecosto As Double
        Dim totalsendsucqty As Double
        Dim totalsendsuccost As Double

        ' Holds the sum of the per-row existence totals, including every deposit, and is sent as
        ' the final inventory quantity.
        Dim mTotalExist As Double
        ''
        ''

        Dim t, jj As Integer

        Dim stringforamount As String

        ' Any conversion error in a row, such as a non-numeric or empty field being converted to
        ' Double, lands in the Catch block, so the whole report returns False.
        Try

            MyAdapter.Fill(MyData)
            ' OpenMode.Output replaces an existing file of the same name. Because the file is
            ' opened before rows are checked, an empty product table still leaves an empty report
            ' file.
            FileOpen(1, fileSTARTreport, OpenMode.Output)

            If MyData.Rows.Count > 0 Then

                ' Products come in ascending description order, so the file lines follow that
                ' order.
                For t = 0 To MyData.Rows.Count - 1

                    Dim mmedida As String = MyData.Rows(t).Item("pmedida").ToString

                    ' Setting Length to 0 empties the shared builder, so each product line starts
                    ' clean without creating a new builder.
                    halfrowItem.Length = 0
                    ' The column order below is the file layout, with every field followed by a
                    ' tab. Reordering these appends changes what a reader of the file finds in
                    ' each column.
                    halfrowItem.Append(MyData.Rows(t).Item("pcode").ToString & vbTab & _
                                       MyData.Rows(t).Item("pdescribe").ToString & vbTab & _
                                       MyData.Rows(t).Item("pdepaid").ToString & vbTab & _
                                       MyData.Rows(t).Item("pdepartamento").ToString & vbTab)

                    halfrowItem.Append(MyData.Rows(t).Item("pproid").ToString & vbTab & _
                                    MyData.Rows(t).Item("pproveedor").ToString & vbTab & _
                                    DevTaxNameSTR(Val(MyData.Rows(t).Item("piva").ToString())) & vbTab)


                    ' inventario inicial 

                    Dim xcostoini As Double
                    Dim xinvinicial As Double

                    ' The value is converted implicitly from a string. An empty or non-numeric
                    ' initial inventory throws here and ends the report through the Catch block.
                    xinvinicial = MyData.Rows(t).Item("pinventarioinicial").ToString
                    xcostoini = 0

                    ' Initial cost is checked with IsNumeric, so a blank or non-numeric cost
                    ' becomes 0 instead of throwing.
                    If IsNumeric(MyData.Rows(t).Item("pcostoinventi").ToString()) Then
                        xcostoini = MyData.Rows(t).Item("pcostoinventi").ToString()

                    End If

                    Dim xunicostoini As Double
                    xunicostoini = 0
                    ' The unit initial cost is taken only when the total initial cost is positive.
                    ' For example, a cost of 250 over 50 units gives 5.
                    If xcostoini > 0 Then xunicostoini = xcostoini / xinvinicial

                    ' The quantity is formatted with the unit-of-measure precision, and the cost
                    ' with DecTot. The unit cost is appended raw, without formatting.
                    halfrowItem.Append(My_Formati(xinvinicial, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                                       My_Formati(xcostoini, DecTot, 1) & vbTab & _
                                       xunicostoini & vbTab)

                    ' General Data
                    totalinprodcosto += xcostoini
                    ' Initial cost and quantity feed the starting-inventory figures that are later
                    ' passed as istarinv and istarinv_qty.
                    totalwinv += xinvinicial

                    '---------- 
                    '' CALCULOS

                    Dim mapartado As Double

                    mapartado = 0

                    ' With the selector fixed at 9, Case 0 is not taken and mapartado stays 0 in
                    ' the existence sum.
                    Select Case Val("9")
                        Case 0
                            mapartado = MyData.Rows(t).Item("papartado").ToString
                    End Select

                    Dim xwinq As Double
                    Dim xwoutq As Double
                    Dim xwajusq As Double
                    Dim xwqtyExist As Double

                    xwinq = MyData.Rows(t).Item("pentradasx").ToString

                    xwoutq = MyData.Rows(t).Item("psalidasx").ToString

                    xwajusq = MyData.Rows(t).Item("pajustadox").ToString

                    ' Existence is the main stock plus deposits 1 to 10, committed stock, the
                    ' reserved amount and pproduce. CDbl on an empty field throws, so every one of
                    ' these columns needs a numeric value.
                    xwqtyExist = CDbl(MyData.Rows(t).Item("pexiste").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito1").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito2").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito3").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito4").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito5").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito6").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito7").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito8").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito9").ToString) + _
                    CDbl(MyData.Rows(t).Item("pdeposito10").ToString) + _
                    CDbl(MyData.Rows(t).Item("pcomprometido").ToString) + mapartado + _
                    CDbl(MyData.Rows(t).Item("pproduce").ToString)  '' IMPORTANTE: PARA PRODUE NUEVO

                    ' Entries, exits, adjustments and total existence are all formatted with the
                    ' unit-of-measure precision of this product.
                    halfrowItem.Append(My_Formati(xwinq, DevFormatoUnidadINT(mmedida), 1) & vbTab & My_Formati(xwoutq, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                                        My_Formati(xwajusq, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                                        My_Formati(xwqtyExist, DevFormatoUnidadINT(mmedida), 1) & vbTab)

                    ' General Data 
                    totalwq += xwinq
                    totalOutV += xwoutq
                    totalOutAj += xwajusq
                    mTotalExist += xwqtyExist

                    'Extract Cost 
                    Dim costo As Double

                    ' Cost defaults to 0 when pcostosalen is not numeric, which makes both valued
                    ' figures below 0 for that product.
                    costo = 0

                    If IsNumeric(MyData.Rows(t).Item("pcostosalen").ToString()) Then  '' pcostosalen
                        costo = MyData.Rows(t).Item("pcostosalen").ToString()

                    End If

                    Dim ExistValorizado As Double

                    ' Example: with a cost of 3 and 40 units out, the valued exits are 120. This
                    ' feeds totalqcosto.
                    ExistValorizado = costo * xwoutq ' salidas/ventas valorizado 

                    ' Example: with a cost of 3 and 100 units in existence, the valued existence
                    ' is 300. This feeds totaloutcostoV, which becomes ifinalinv.
                    Dim hgginv As Double = costo * xwqtyExist ' existencia acttual valorizado


                    ' 
                    ' Calculo de ventas
                    '
                    ' Obtenemos iva actual

                    '' ' CALCULO 
                    ' Determinamos iva y totales

                    Dim VentasTotales As Double = 0
                    Dim ivaneto As Double = 0

                    ' Sales stay at 0 unless ptotalsalidas is numeric, and with zero sales no tax
                    ' is calculated for the row.
                    If IsNumeric(MyData.Rows(t).Item("ptotalsalidas").ToString()) Then  '' ventas detal
                        VentasTotales = MyData.Rows(t).Item("ptotalsalidas").ToString()
                    End If

                    ' The tax rate is looked up through the tax name derived from piva, so both
                    ' the name column and the rate come from the same code.
                    Dim mtaxnow As Double = DevTaxNowValorDbl(DevTaxNameSTR(Val(MyData.Rows(t).Item("piva").ToString())))

                    ' When yesIva is false, the total is treated as tax-free and tax is added on
                    ' top. For example, 500 at 12 gives ivaneto 60.
                    If VentasTotales > 0 Then
                        If yesIva Then
                            ' This removes tax from a tax-inclusive total. Example: 1160 / 1.16 =
                            ' 1000, then tax = 1000 * 16 / 100 = 160.
                            VentasTotales = My_Formati(VentasTotales / (1 + mtaxnow / 100), DecTot, 0)
                        End If
                        ' Siempre y cuadno sean precios exentos
                        ivaneto = My_Formati((VentasTotales * Format(mtaxnow, "00.00")) / 100, DecTot, 0)
                    End If

                    ' FIN CALCULO


                    Dim wttinq As Double
                    Dim wttajustq As Double

                    ' Entry and adjustment totals are converted implicitly and throw on
                    ' non-numeric text, unlike the IsNumeric-guarded cost fields above.
                    wttinq = MyData.Rows(t).Item("ptotalentradas").ToString
                    wttajustq = MyData.Rows(t).Item("ptotalajustado").ToString

                    ' general data
                    totalqcosto += ExistValorizado
                    ' Entry totals feed iininv, and valued existence feeds ifinalinv, through the
                    ' positional arguments further down.
                    totalqinv += wttinq
                    totaloutcostoV += hgginv
                    totaloutcostoAj += wttajustq


                    Dim rrefgroup As String = ""

                    Select Case Val("9")

                        ' Because the selector is 9, this group block is always built. It ends
                        ' with its own tab and slots in between the pden and ivaneto columns.
                        Case 0, 5, 9

                            rrefgroup = MyData.Rows(t).Item("plinid").ToString & vbTab & _
                                                                              MyData.Rows(t).Item("psublinea").ToString & vbTab & _
                                                                              MyData.Rows(t).Item("pmarid").ToString & vbTab & _
                                                                              MyData.Rows(t).Item("pmarca").ToString & vbTab & _
                                                                              MyData.Rows(t).Item("preferencia").ToString & vbTab & _
                                                                                  CDbl(MyData.Rows(t).Item("pcomision").ToString) & vbTab

                    End Select

                    Dim xwtrasenv As Double
                    Dim xwtrasrec As Double


                    ' Sent and received transfer values are read as plain doubles from the product
                    ' row.
                    xwtrasenv = MyData.Rows(t).Item("ptrasladoenviado").ToString
                    xwtrasrec = MyData.Rows(t).Item("ptrasladorecibido").ToString

                    ' The received column feeds totalsendsucqty, and the sent column feeds
                    ' totalsendsuccost. Those two totals are passed as isendsuc and isendsuc_qty.
                    totalsendsucqty += xwtrasrec
                    totalsendsuccost += xwtrasenv


                    Dim xwproduce As Double
                    Dim xwtotproduce As Double

                    ' Produced quantity and produced total accumulate into totalinprod and
                    ' totaloutprod, which are passed as ioutprodinv_qty and ioutprodinv.
                    xwproduce = MyData.Rows(t).Item("pproducido").ToString
                    xwtotproduce = MyData.Rows(t).Item("ptotalproducido").ToString

                    totalinprod += xwproduce
                    totaloutprod += xwtotproduce


                    Dim xwinprodq As Double
                    Dim xwinprodq_tot As Double

                    ' In-production quantity and total feed totalinproduce and
                    ' totalinproducecosto, which are passed as iinprodinv_qty and iinprodinv.
                    xwinprodq = MyData.Rows(t).Item("pinproduce").ToString
                    xwinprodq_tot = MyData.Rows(t).Item("ptotinproduce").ToString

                    totalinproduce += xwinprodq
                    totalinproducecosto += xwinprodq_tot

                    ' This closes the line. Each quantity uses the unit precision and each money
                    ' value uses DecTot, and the last field, pcosto, has no trailing tab.
                    halfrowItem.Append(My_Formati(wttinq, DecTot, 1) & vbTab & _
                    My_Formati(VentasTotales, DecTot, 1) & vbTab & _
                    My_Formati(ExistValorizado, DecTot, 1) & vbTab & _
                    My_Formati(wttajustq, DecTot, 1) & vbTab & _
                    My_Formati(hgginv, DecTot, 1) & vbTab & _
                    My_Formati(xwtrasenv, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                    My_Formati(xwtrasrec, DecTot, 1) & vbTab & _
                    Val(MyData.Rows(t).Item("pden").ToString) & vbTab & _
                    rrefgroup & _
                    ivaneto & vbTab & _
                    My_Formati(xwproduce, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                    My_Formati(xwtotproduce, DecTot, 1) & vbTab & _
                    My_Formati(xwinprodq, DevFormatoUnidadINT(mmedida), 1) & vbTab & _
                    My_Formati(xwinprodq_tot, DecTot, 1) & vbTab & _
                    My_Formati(CDbl(MyData.Rows(t).Item("pventa1").ToString), DecTot, 1) & vbTab & _
                    Val(MyData.Rows(t).Item("pmoneydif").ToString) & vbTab & _
                    My_Formati(CDbl(MyData.Rows(t).Item("pcosto").ToString), DecTot, 1))


                    ' CALCULO Y DATOS A PREPARAR
                    PrintLine(1, halfrowItem.ToString)


                Next ' END FOR DATASET


            End If

            ' The connection and the file are closed before statistics are written, so the
            ' iestainvent insert happens after the report file is complete.
            CN_Close(CoN)
            FileClose(1)

            '
            ' REPORTE ESTADISTICO 

            If Nestadictica Then

                ' The "Itempo" report does not write to the database. Its totals go into the
                ' shared DFactureAnswerSTR for the caller to read.
                If nfile = "Itempo" Then

                    ' The shared builder is emptied first so that an answer left from an earlier
                    ' call is not prefixed.
                    DFactureAnswerSTR.Length = 0

                    ' There are seventeen pipe-separated values, in the same order as the
                    ' CrearEstadisticaInventDiaria parameters, with the converted currency value
                    ' last.
                    DFactureAnswerSTR.Append(totalinprodcosto & "|" & totalwinv & "|" & totaloutcostoV & "|" & _
                                       mTotalExist & "|" & totalqinv & "|" & totalwq & "|" & totalqcosto & "|" & _
                                       totalOutV & "|" & totaloutcostoAj & "|" & totalOutAj & "|" & totalinproducecosto & "|" & _
                                       totalinproduce & "|" & totaloutprod & "|" & totalinprod & "|" & _
                                       totalsendsucqty & "|" & totalsendsuccost & "|" & DevMonedaValorcambioInternaDBL(Monex1.ToString()))

                Else
                    ' In this call nfile doubles as the date source. CrearEstadisticaInventDiaria
                    ' must be able to parse it as "dd-MM-yyyy" after removing "Dai-imag", or an
                    ' exception reaches the Catch block and the function returns False.
                    CrearEstadisticaInventDiaria(nfile, totalinprodcosto, totalwinv, totaloutcostoV, _
                                       mTotalExist, totalqinv, totalwq, totalqcosto, _
                                       totalOutV, totaloutcostoAj, totalOutAj, totalinproducecosto, _
                                       totalinproduce, totaloutprod, totalinprod, _
                                       totalsendsucqty, totalsendsuccost, CDbl(DevMonedaValorcambioInternaDBL(Monex1.ToString())))

                End If  '' fin resumen
            End If  '' fin estadistica


            ' True means the file was written and, when requested, the statistics step finished
            ' without throwing.
            Return True

        Catch ex As Exception

            ' The cleanup repeats here because the error can happen before or after the normal
            ' close calls.
            CN_Close(CoN)
            FileClose(1)

            ' The error is passed to Errores_locales with a context label, and the caller only
            ' receives False.
            Errores_locales(Err.Number, ex.Message, "Generando reporte de inventario")


            Return False

        End Try 'try mayor

    End Function


    ''' <summary>
    ''' Inserts one row of daily inventory statistics into iestainvent. Every "_qty" parameter holds
    ''' a quantity and its partner holds a value, and itasacambio is stored last. idate has every
    ''' "Dai-imag" removed (Replace with a start of 1 and the default count) and must then match
    ''' "dd-MM-yyyy" exactly, or ParseExact throws a FormatException. The date is written as
    ''' "yyyy-MM-dd", and each number goes through PrepararMontosDBLparaDB after CStr, in the same
    ''' order as the column list. The result of CrearVarios is returned as is.
    ''' </summary>
    Public Function CrearEstadisticaInventDiaria(ByVal idate As String, ByVal istarinv As Double, ByVal istarinv_qty As Double,
                                                 ByVal ifinalinv As Double, ByVal ifinalinv_qty As Double, ByVal iininv As Double, ByVal iininv_qty As Double,
                                                 ByVal ioutvinv As Double, ByVal ioutvinv_qty As Double, ByVal ioutajinv As Double, ByVal ioutajinv_qty As Double,
                                                 ByVal iinprodinv As Double, ByVal iinprodinv_qty As Double, ByVal ioutprodinv As Double, ByVal ioutprodinv_qty As Double,
                                                 ByVal isendsuc As Double, ByVal isendsuc_qty As Double, ByVal itasacambio As Double) As Boolean

        '
        ' Vamos a crear tabla para almacenar estadisticas de inventario
        '

        idate = Microsoft.VisualBasic.Replace(idate, "Dai-imag", "", 1) ''
        Dim sonsolve As String = "INSERT INTO iestainvent(idate,istarinv,istarinv_qty," & vbCrLf & _
                                 "ifinalinv,ifinalinv_qty," & vbCrLf & _
                                 "iininv,iininv_qty," & vbCrLf & _
                                 "ioutvinv,ioutvinv_qty," & vbCrLf & _
                                 "ioutajinv,ioutajinv_qty," & vbCrLf & _
                                 "iinprodinv,iinprodinv_qty," & vbCrLf & _
                                 "ioutprodinv,ioutprodinv_qty," & vbCrLf & _
                                 "isendsuc,isendsuc_qty,itasacambio) values(" & _
                                 "'" & Date.ParseExact(idate, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "'," & PrepararMontosDBLparaDB(CStr(istarinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(istarinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(ifinalinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(ifinalinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(iininv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(iininv_qty)) & "," & PrepararMontosDBLparaDB(CStr(ioutvinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(ioutvinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(ioutajinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(ioutajinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(iinprodinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(iinprodinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(ioutprodinv)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(ioutprodinv_qty)) & "," & PrepararMontosDBLparaDB(CStr(isendsuc)) & "," & _
                                 PrepararMontosDBLparaDB(CStr(isendsuc_qty)) & "," & PrepararMontosDBLparaDB(CStr(itasacambio)) & ")"

        ' The Boolean from CrearVarios becomes the result of this function without any change.
        If CrearVarios(sonsolve, 1) Then Return True Else Return False

    End Function


    ''' <summary>
    ''' Writes one pipe-separated line per row in trasladomain with ts_tipotras = 1, in ascending
    ''' ts_idorder order, to a ".Res" file named from "RTRRFS-IN" and nfile.
    ''' </summary>
    Friend Function ReportedeTrasladosRecibido(ByVal nfile As String) As Boolean

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False

        '
        Dim fileSTARTreport As String
        ' The file name follows the same pattern as the inventory report, but with the "RTRRFS-IN"
        ' prefix.
        fileSTARTreport = RutaMain.ToString & EmpFolder & "Data\" & "RTRRFS-IN" & nfile & ".Res"

        ''

        MyData = New DataTable
        MyCommand.Connection = CoN

        '
        ' Filtering items
        MyCommand.CommandText = "select " _
            & "* from trasladomain where ts_tipotras=1 order by ts_idorder Asc"

        ' The same shared adapter and command are reused here, now pointing at the transfer query.
        MyAdapter.SelectCommand = MyCommand
        ''

        ''
        Dim nn, i As Integer

        Try

            MyAdapter.Fill(MyData)

            ' The file is opened only when rows exist. With no matching transfers, no file is
            ' written and any existing file keeps its old content.
            If MyData.Rows.Count > 0 Then
                '
                FileOpen(1, fileSTARTreport, OpenMode.Output)
                ' One builder is reused for every row and emptied through Length before each line
                ' is built.
                Dim halfrowItem As System.Text.StringBuilder = New System.Text.StringBuilder
                For i = 0 To MyData.Rows.Count - 1
                    '
                    Dim mranktras As Short = Val(MyData.Rows(i).Item("ts_tipotras").ToString)
                    Dim tipodoc As Short = Val(MyData.Rows(i).Item("ts_tipodoc").ToString)

                    ' Quantity and failed quantity are converted implicitly, so non-numeric text
                    ' throws and the Catch block returns False.
                    Dim wquant As Double = MyData.Rows(i).Item("ts_quanty").ToString
                    Dim wquantFail As Double = MyData.Rows(i).Item("ts_fail").ToString

                    halfrowItem.Length = 0
                    ' The field order is the file layout. The row total is ts_costofull times the
                    ' quantity, so 2.5 times 4 gives 10. The "tipodoc & "|" & "|"" sequence leaves
                    ' an empty field before the lot number. The failed quantity and the ts_d0 to
                    ' ts_d10 fields are formatted with tipodoc in the position where other calls
                    ' pass DecTot.
                    halfrowItem.Append(Val(MyData.Rows(i).Item("ts_idorder").ToString) & "|" & _
                                       FechaFormatedCustomFromYMD(MyData.Rows(i).Item("ts_dateorder").ToString) & "|" & _
                                       mranktras & "|" & MyData.Rows(i).Item("ts_code").ToString & "|" & _
                                       MyData.Rows(i).Item("ts_describe").ToString & "|" & _
                                       wquant & "|" & _
                                        My_Formati(MyData.Rows(i).Item("ts_costofct").ToString, DecTot, 1) & "|" & _
                                        My_Formati(MyData.Rows(i).Item("ts_costofull").ToString, DecTot, 1) & "|" & _
                                        My_Formati((MyData.Rows(i).Item("ts_costofull").ToString) * wquant, DecTot, 1) & "|" & _
                                        DevGlobalUbicationSTR(Val(MyData.Rows(i).Item("ts_ubicfrom").ToString)) & "|" & _
                                        DevGlobalUbicationSTR(Val(MyData.Rows(i).Item("ts_ubiclocal").ToString)) & "|" & _
                                        tipodoc & "|" & _
                                       "|" & Val(MyData.Rows(i).Item("ts_lotes").ToString) & "|" & _
                                       MyData.Rows(i).Item("ts_fechalote").ToString & "|" & _
                                       Val(MyData.Rows(i).Item("ts_talla").ToString) & "|" & _
                                       Val(MyData.Rows(i).Item("ts_color").ToString) & "|" & _
                                       MyData.Rows(i).Item("ts_userfrom").ToString & "|" & _
                                       MyData.Rows(i).Item("ts_pcfrom").ToString & "|" & _
                                       MyData.Rows(i).Item("ts_userlocal").ToString & "|" & _
                                       MyData.Rows(i).Item("ts_pclocal").ToString & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_costodirecto").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_costoindirecto").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pv1").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pr1").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pv2").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pr2").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pv3").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pr3").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pv4").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pr4").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pv5").ToString, DecTot, 1) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_pr5").ToString, DecTot, 1) & "|" & _
                                       FechaFormatedCustomFromYMD(MyData.Rows(i).Item("ts_dateprocess").ToString) & "|" & _
                                       My_Formati(wquantFail, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d0").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d1").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d2").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d3").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d4").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d5").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d6").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d7").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d8").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d9").ToString, tipodoc, 0) & "|" & _
                                       My_Formati(MyData.Rows(i).Item("ts_d10").ToString, tipodoc, 0) & "|" & _
                                       Val(MyData.Rows(i).Item("ts_moneda").ToString))

                    ' CALCULO Y DATOS A PREPARAR
                    PrintLine(1, halfrowItem.ToString)
                Next

                ' The file is closed inside the row check, which matches the only place it was
                ' opened.
                FileClose(1)

            End If

            ' Success returns True whether or not any transfer rows were found.
            CN_Close(CoN)
            Return True

        Catch ex As Exception

            CN_Close(CoN)
            ' The file is closed again in the error path so that file number 1 is released for the
            ' next report.
            FileClose(1)

            Errores_locales(Err.Number, ex.Message, "Generando reporte de traslados reibidos de sucursales")


            ' Callers only get False, while the details go through Errores_locales with a label
            ' for received branch transfers.
            Return False

        End Try

    End Function

End Module

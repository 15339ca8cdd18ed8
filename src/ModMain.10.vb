Imports System.Media
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization
Imports System.Web
Imports Gym.PrintClass
Imports System.Drawing.Printing
Imports Gym.RetailPOSPrinter
Imports TfhkaNet.IF
Imports Gym.AlertasClass

Partial Module ModMain

    ''' <summary>
    ''' Writes the day's sales and returns of products and services to tab-separated ".Res" text
    ''' files, one line per table row, and resets the counters those reports read. Each report calls
    ''' ConectaLe first, then fills the shared MyData table through the shared MyCommand, MyAdapter
    ''' and CoN, and writes through VB file number 1, so only one report can run at a time. Products
    ''' and services files share one 19-column layout, with services writing 0 or empty placeholders
    ''' in the product-only columns. The reset functions zero the phoy/pehoy columns the reports
    ''' filter on, so a report run after them finds no rows and writes nothing. EncryptStr and
    ''' UnEncryptStr are a matched pair of keyed character-shift functions.
    ''' </summary>
    Friend Function ReportedeProductosVendidosDiario(ByVal nfile As String) As Boolean
        ' The path is RutaMain + EmpFolder + "Data\fP-IN" + nfile + ".Res"; OpenMode.Output below
        ' replaces any earlier file of that name.
        Dim nomfile As String = RutaMain.ToString() + (EmpFolder + "Data\fP-IN" + nfile + ".Res")
        Dim StrT As New System.Text.StringBuilder
        ' A failed connection leaves through Exit Function, which returns the Boolean default of
        ' False without touching the file.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' Only products with phoy > 0 are read, so a day with no product sales gives zero rows and
        ' no file.
        MyCommand.CommandText = "select pcode, preferencia, pdescribe, pdepaid, pdepartamento, plinid, psublinea, pmarid, pmarca, pproid, pproveedor, pcosto, pexiste, pdeposito1, pdeposito2, pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10, phoy, piva, ptotalhoy, pden, pcomision,pmedida,pmoneydif,ptasac FROM productos where phoy > 0 order by pdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        ' Fill runs outside the Try, so a query error here is not logged by Errores_locales and
        ' reaches the caller.
        MyAdapter.Fill(MyData)
        Try
            Dim bExit As Boolean = False
            Dim existe As Double
            Dim I As Integer
            Dim porcentivat As Double
            Dim imptax As Double
            Dim CosUniProveedorinDif As Double
            Dim moneda As String
            Dim TasaCambio As Double
            Dim stasa As Double
            If MyData.Rows.Count > 0 Then
                FileOpen(1, nomfile, OpenMode.Output, OpenAccess.Write)
                For I = 0 To MyData.Rows.Count - 1
                    StrT.Length = 0
                    StrT.Append(MyData.Rows(I).Item("pcode").ToString + vbTab + MyData.Rows(I).Item("pdescribe").ToString + vbTab + MyData.Rows(I).Item("pdepaid").ToString + vbTab + MyData.Rows(I).Item("pdepartamento").ToString + vbTab)
                    StrT.Append(MyData.Rows(I).Item("pproid").ToString + vbTab + MyData.Rows(I).Item("pproveedor").ToString + vbTab + DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("piva").ToString))) + vbTab)
                    porcentivat = DevTaxNowValorDbl(DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("piva").ToString))))

                    ' The tax is taken on the rounded day total: with ptotalhoy 100 and a 16 rate,
                    ' 100 × 16.00 / 100 gives 16. Format turns the rate into a string, which VB
                    ' converts back to a number for the multiplication.
                    imptax = My_Formati(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("ptotalhoy").ToString), DecTot, 0) * Format(porcentivat, "00.00") / 100, DecTot, 0)

                    ' The unit cost starts in its stored currency and is converted below only when
                    ' pmoneydif names another one.
                    CosUniProveedorinDif = Reemplazardecimales(MyData.Rows(I).Item("pcosto").ToString)
                    Dim MoneyDif As Int16 = Val(MyData.Rows(I).Item("pmoneydif").ToString)
                    If MoneyDif > 0 Then
                        moneda = DevMonedaSTR(MoneyDif)
                        TasaCambio = DevMonedaValorcambioInternaDBL(moneda)
                        stasa = 0
                        ' ptasac is used only when it reads as a number; otherwise stasa stays 0
                        ' and the currency's internal rate is kept.
                        If IsNumeric(MyData.Rows(I).Item("ptasac").ToString) = True Then stasa = MyData.Rows(I).Item("ptasac").ToString
                        ' The per-product rate replaces the currency rate only when
                        ' SiTasaCambioxprod is on and ptasac is positive, e.g. a ptasac of 0 keeps
                        ' the rate from DevMonedaValorcambioInternaDBL.
                        If SiTasaCambioxprod = True And stasa > 0 Then
                            TasaCambio = stasa
                        End If
                        CosUniProveedorinDif = PriceInDifMoneyUPS(CosUniProveedorinDif, TasaCambio)
                    End If
                    ' Products with pden = 1 report no cost, so their cost column below is 0
                    ' whatever pcosto holds.
                    If Val(MyData.Rows(I).Item("pden").ToString) = 1 Then CosUniProveedorinDif = 0
                    ' Stock on hand is pexiste plus all ten deposits; CDbl throws on a value it
                    ' cannot parse, which lands in the Catch.
                    existe = CDbl(Reemplazardecimales(MyData.Rows(I).Item("pexiste").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito1").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito2").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito3").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito4").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito5").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito6").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito7").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito8").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito9").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito10").ToString))
                    ' Column order: quantity sold, sales total, quantity × unit cost, pden, stock
                    ' formatted by the unit type from pmedida, line id, subline, brand id, brand,
                    ' reference, commission, tax.
                    StrT.Append(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("phoy").ToString), 3, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("ptotalhoy").ToString), DecTot, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("phoy").ToString) * CosUniProveedorinDif, DecTot, 0) + vbTab + MyData.Rows(I).Item("pden").ToString + vbTab + My_Formati(existe, DevFormatoUnidadINT(MyData.Rows(I).Item("pmedida").ToString), 0) + vbTab + MyData.Rows(I).Item("plinid").ToString + vbTab + MyData.Rows(I).Item("psublinea").ToString + vbTab + MyData.Rows(I).Item("pmarid").ToString + vbTab + MyData.Rows(I).Item("pmarca").ToString + vbTab + MyData.Rows(I).Item("preferencia").ToString + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("pcomision").ToString), DecTot, 0) + vbTab + My_Formati(imptax, DecTot, 0))
                    PrintLine(1, StrT.ToString)
                Next
                ' bExit becomes True only when at least one line was written; an empty result
                ' returns False with no file.
                bExit = True
                FileClose(1)
            End If
            CN_Close(CoN)
            Return bExit
        Catch ex As Exception
            CN_Close(CoN)
            ' Closes file number 1 in case the failure came while it was open, so the next report
            ' can reuse that number.
            FileClose(1)
            Errores_locales(Err.Number, ex.Message, "Generando reporte de inventario de vendido hoy")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the product sales report, but reads servicios and writes to "fSP-IN"; Fill is
    ''' inside the Try, so query errors are logged and return False.
    ''' </summary>
    Friend Function ReportedeServiciosVendidosDiario(ByVal nfile As String) As Boolean
        Dim nomfile As String = RutaMain.ToString() + (EmpFolder + "Data\fSP-IN" + nfile + ".Res")
        Dim StrSer As New System.Text.StringBuilder
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode, sdescribe, sdepartamento, sextras, scosto, stotalhoy, shoy, stotalsalidas, scomision, siva FROM servicios where shoy > 0 order by sdescribe ASC"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim bExit As Boolean = False
            Dim I As Integer
            Dim imptax As Double
            Dim porcentivat As Double
            If MyData.Rows.Count > 0 Then
                FileOpen(1, nomfile, OpenMode.Output, OpenAccess.Write)
                For I = 0 To MyData.Rows.Count - 1
                    StrSer.Length = 0
                    ' Department id, supplier id and supplier name do not exist for services, so
                    ' 0, 0 and an empty field fill those columns to keep the product layout.
                    StrSer.Append(MyData.Rows(I).Item("scode").ToString + vbTab + MyData.Rows(I).Item("sdescribe").ToString + vbTab + CStr(0) + vbTab + MyData.Rows(I).Item("sdepartamento").ToString + vbTab)
                    StrSer.Append(CStr(0) + vbTab + vbTab + DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("siva").ToString))) + vbTab)
                    porcentivat = DevTaxNowValorDbl(DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("siva").ToString))))
                    imptax = My_Formati(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("stotalhoy").ToString), DecTot, 0) * Format(porcentivat, "00.00") / 100, DecTot, 0)
                    ' After the cost column come 0 for pden, 0 for stock, and five empty fields
                    ' for line, subline, brand id, brand and reference, so the commission and tax
                    ' land in the same columns as in the product file.
                    StrSer.Append(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("shoy").ToString), 3, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("stotalhoy").ToString), DecTot, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("shoy").ToString) * Reemplazardecimales(MyData.Rows(I).Item("scosto").ToString), DecTot, 0) + vbTab + CStr(0) + vbTab + CStr(0) + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("scomision").ToString), DecTot, 0) + vbTab + My_Formati(imptax, DecTot, 0))
                    PrintLine(1, StrSer.ToString)
                Next
                bExit = True
            End If
            CN_Close(CoN)
            ' FileClose runs whether or not rows were found, since the file is opened only inside
            ' the row-count check.
            FileClose(1)
            Return bExit
        Catch ex As Exception
            CN_Close(CoN)
            FileClose(1)
            Errores_locales(Err.Number, ex.Message, "Generando reporte de servicios de vendido hoy")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the day's product returns (pehoy, petotalhoy) to "fP-EN" in the same 19-column layout
    ''' as the sales file.
    ''' </summary>
    Friend Function ReporteDevueltos_ProductosVendidosDiario(ByVal nfile As String) As Boolean
        Dim nomfile As String = RutaMain.ToString() + (EmpFolder + "Data\fP-EN" + nfile + ".Res")
        Dim stmkt As New System.Text.StringBuilder
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select pcode, preferencia, pdescribe, pdepaid, pdepartamento, plinid, psublinea, pmarid, pmarca, pproid, pproveedor, pcosto, pexiste, pdeposito1, pdeposito2, pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10, pcomprometido, pehoy, piva, petotalhoy, pden, pcomision,pmoneydif,ptasac FROM productos where pehoy > 0 order by pdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        MyAdapter.Fill(MyData)
        Try
            Dim I As Integer
            Dim porcentivat As Double
            Dim imptax As Double
            If MyData.Rows.Count > 0 Then
                ' Opened with OpenShare.Shared, unlike the sales reports, so other readers can
                ' open the file while it is written.
                FileOpen(1, nomfile, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
                For I = 0 To MyData.Rows.Count - 1
                    stmkt.Length = 0
                    stmkt.Append(MyData.Rows(I).Item("pcode").ToString + vbTab + MyData.Rows(I).Item("pdescribe").ToString + vbTab + MyData.Rows(I).Item("pdepaid").ToString + vbTab + MyData.Rows(I).Item("pdepartamento").ToString + vbTab)
                    stmkt.Append(MyData.Rows(I).Item("pproid").ToString + vbTab + MyData.Rows(I).Item("pproveedor").ToString + vbTab + DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("piva").ToString))) + vbTab)
                    porcentivat = DevTaxNowValorDbl(DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("piva").ToString))))
                    imptax = My_Formati(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("petotalhoy").ToString), DecTot, 0) * Format(porcentivat, "00.00") / 100, DecTot, 0)
                    Dim CosteoUni As Double
                    CosteoUni = Reemplazardecimales(MyData.Rows(I).Item("pcosto").ToString)
                    ' A cost kept in another currency is converted as in the sales report (a rate of 0 leaves it).
                    CosteoUni = PriceInDifMoneyUPS(CosteoUni, LocB_Tasa(MyData.Rows(I).Item("pmoneydif"), MyData.Rows(I).Item("ptasac")))
                    ' As in the sales report, pden = 1 forces the cost column to 0.
                    If Val(MyData.Rows(I).Item("pden").ToString) = 1 Then CosteoUni = 0
                    ' Unlike the sales report, the summed stock is always formatted with 3, not
                    ' with the unit type from pmedida.
                    stmkt.Append(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("pehoy").ToString), 3, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("petotalhoy").ToString), DecTot, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("pehoy").ToString) * CosteoUni, DecTot, 0) + vbTab + MyData.Rows(I).Item("pden").ToString + vbTab + My_Formati(CDbl(Reemplazardecimales(MyData.Rows(I).Item("pexiste").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito1").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito2").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito3").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito4").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito5").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito6").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito7").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito8").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito9").ToString)) + CDbl(Reemplazardecimales(MyData.Rows(I).Item("pdeposito10").ToString)), 3, 0) + vbTab + MyData.Rows(I).Item("plinid").ToString + vbTab + MyData.Rows(I).Item("psublinea").ToString + vbTab + MyData.Rows(I).Item("pmarid").ToString + vbTab + MyData.Rows(I).Item("pmarca").ToString + vbTab + MyData.Rows(I).Item("preferencia").ToString + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("pcomision").ToString), DecTot, 0) + vbTab + My_Formati(imptax, DecTot, 0))
                    PrintLine(1, stmkt.ToString)
                Next
                CN_Close(CoN)
                FileClose(1)
                Return True
            End If
            CN_Close(CoN)
            Return False
        Catch ex As Exception
            CN_Close(CoN)
            Errores_locales(Err.Number, ex.Message, "Generando reporte de inventario de vendido hoy")
            Return False
        Finally
            CN_Close(CoN)
            FileClose(1)
        End Try
    End Function

    ''' <summary>
    ''' Returns counterpart for services, written to "fSP-EN" with the same placeholder columns as
    ''' the services sales file.
    ''' </summary>
    Friend Function ReporteDevueltos_ServiciosVendidosDiario(ByVal nfile As String) As Boolean
        Dim nomfile As String = RutaMain.ToString() + (EmpFolder + "Data\fSP-EN" + nfile + ".Res")
        Dim StrSer As System.Text.StringBuilder = New System.Text.StringBuilder
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Function
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select scode, sdescribe, sdepartamento, sextras, scosto, setotalhoy, sehoy, scomision, siva FROM servicios where sehoy > 0 order by sdescribe ASC"
        MyAdapter.SelectCommand = MyCommand
        ' Fill sits outside the Try, so a failing query here reaches the caller rather than
        ' Errores_locales.
        MyAdapter.Fill(MyData)
        Try
            Dim I As Integer
            Dim imptax As Double
            Dim porcentivat As Double
            If MyData.Rows.Count > 0 Then
                FileOpen(1, nomfile, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
                For I = 0 To MyData.Rows.Count - 1
                    StrSer.Length = 0
                    StrSer.Append(MyData.Rows(I).Item("scode").ToString + vbTab + MyData.Rows(I).Item("sdescribe").ToString + vbTab + CStr(0) + vbTab + MyData.Rows(I).Item("sdepartamento").ToString + vbTab)
                    StrSer.Append(CStr(0) + vbTab + vbTab + DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("siva").ToString))) + vbTab)
                    porcentivat = DevTaxNowValorDbl(DevTaxNameSTR(CInt(Val(MyData.Rows(I).Item("siva").ToString))))
                    ' The tax is computed from the returned total setotalhoy, in the same way as
                    ' for sales.
                    imptax = My_Formati(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("setotalhoy").ToString), DecTot, 0) * Format(porcentivat, "00.00") / 100, DecTot, 0)
                    StrSer.Append(My_Formati(Reemplazardecimales(MyData.Rows(I).Item("sehoy").ToString), 3, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("setotalhoy").ToString), DecTot, 0) + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("sehoy").ToString) * Reemplazardecimales(MyData.Rows(I).Item("scosto").ToString), DecTot, 0) + vbTab + CStr(0) + vbTab + CStr(0) + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + My_Formati(Reemplazardecimales(MyData.Rows(I).Item("scomision").ToString), DecTot, 0) + vbTab + My_Formati(imptax, DecTot, 0))
                    PrintLine(1, StrSer.ToString)
                Next
                CN_Close(CoN)
                FileClose(1)
                Return True
            End If
            CN_Close(CoN)
            Return False
        Catch ex As Exception
            CN_Close(CoN)
            Errores_locales(Err.Number, ex.Message, "Generando reporte de servicios de vendido hoy")
            Return False
        Finally
            CN_Close(CoN)
            FileClose(1)
        End Try
    End Function

    ''' <summary>
    ''' Starts a new day by zeroing the sold and returned quantities and totals that the four
    ''' reports above read.
    ''' </summary>
    Public Function IniciarProductosyServiciosHoy() As Boolean
        ' Everything else depends on the product reset; if it fails, nothing else runs and False
        ' is returned.
        If CrearVarios("UPDATE productos SET phoy=0, ptotalhoy=0, pehoy=0, petotalhoy=0;", 1) Then
            ' The result of the services reset is not checked, so True is still returned if only
            ' this update fails.
            CrearVarios("UPDATE servicios SET shoy=0, stotalhoy=0, sehoy=0, setotalhoy=0;", 1)
            ' Moveproducts is cleared only after Hist_MoveSaves reports success, so its rows stay
            ' when saving to history fails.
            If Hist_MoveSaves() Then CrearVarios("DELETE FROM Moveproducts;", 1)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Removes only transfer records with ts_tipotras = 1 and reports whether CrearVarios
    ''' succeeded.
    ''' </summary>
    Public Function IniciarTrasladosRecibidosMensual() As Boolean
        If CrearVarios("delete from trasladomain where ts_tipotras=1", 1) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Starts a new month: each product's current stock and cost become its opening figures, then
    ''' the month's movement counters restart at zero.
    ''' </summary>
    Public Function IniciarInventarioyServiciosMensual() As Boolean
        ' Total units counted are stock, all ten deposits, committed and in-production units; e.g.
        ' 5 on hand, 3 in pdeposito1 and 2 committed give 10.
        Dim stotal As String = "(pexiste+pdeposito1+pdeposito2+pdeposito3+pdeposito4+pdeposito5+pdeposito6+pdeposito7+pdeposito8+pdeposito9+pdeposito10+pcomprometido+pproduce)"
        ' The opening value is that total times pcostosalen and the opening unit cost is copied
        ' from pchistoric; in MySQL the SET list runs left to right, and no column in stotal is
        ' reset here, so both read the unchanged stock.
        If CrearVarios("UPDATE productos SET pcostoxuniini=pchistoric,pinventarioinicial=" + stotal + ",pcostoinventi=" + stotal + "*pcostosalen,pentradasx=0,ptotalentradas=0,psalidasx=0,ptotalsalidas=0,pajustadox=0,ptotalajustado=0,ptrasladoenviado=0,ptrasladorecibido=0,pproducido=0,ptotalproducido=0,pinproduce=0,ptotinproduce=0;", 1) Then
            ' The services update is not checked and is called with 0 rather than 1 as its second
            ' argument.
            CrearVarios("UPDATE servicios SET ssalidasx=0, stotalsalidas=0;", 0)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Shifts each character of S by the code of a key character plus 64, wrapping past 255; an
    ''' empty key returns S unchanged and an empty S returns "".
    ''' </summary>
    Friend Function EncryptStr(ByVal S As String, ByVal p As String) As String
        Dim K As Integer
        Dim i As Integer
        Dim j As Integer
        Dim r As String = ""
        If Len(p) > 0 Then
            For K = 1 To Len(S)
                i = Asc(Mid(S, K, 1))
                ' Beyond the key's length the index is K Mod Len(p) + 1, so with a 3-character key
                ' positions 4, 5, 6 use key characters 2, 3, 1; UnEncryptStr uses the same
                ' formula, which keeps the two in step.
                If K > Len(p) Then
                    j = Asc(Mid(p, K Mod Len(p) + 1, 1))
                Else
                    j = Asc(Mid(p, K, 1))
                End If
                ' Example: "A" (65) with key "B" (66) gives 65 + 66 + 64 = 195.
                i = i + j + 64
                ' Only one wrap is applied: "z" (122) with key "z" gives 308, reduced to 52.
                If i > 255 Then i = i - 256
                r = r & Chr(i)
            Next K
        Else
            r = S
        End If
        EncryptStr = r
    End Function
    ''' <summary>
    ''' Reverses EncryptStr when given the same key, subtracting the key code and 64 for each
    ''' character position.
    ''' </summary>
    Friend Function UnEncryptStr(ByVal S As String, ByVal p As String) As String
        Dim K As Integer
        Dim i As Integer
        Dim j As Integer
        Dim r As String = ""
        If Len(p) > 0 Then
            For K = 1 To Len(S)
                i = Asc(Mid(S, K, 1))
                If K > Len(p) Then
                    j = Asc(Mid(p, K Mod Len(p) + 1, 1))
                Else
                    j = Asc(Mid(p, K, 1))
                End If
                ' Undoing the wrap example: 52 − 122 − 64 = −134, which the next step brings back
                ' to 122.
                i = i - j - 64
                ' A negative value means EncryptStr wrapped past 255, so 256 is added back; 195 −
                ' 66 − 64 = 65 needs no correction.
                If Math.Sign(i) = -1 Then
                    i = 256 + i
                End If
                r = r & Chr(i)
            Next K
        Else
            ' With an empty key the text is returned as given, matching EncryptStr.
            r = S
        End If
        UnEncryptStr = r
    End Function
End Module

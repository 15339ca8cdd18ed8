' Fiscal printer wrapper: picks the port from the station settings, sends the document lines to the printer and
' reads back its serial, date and document numbers into the globals the callers read next.
Public Class Fiscales
    ''' <summary>
    ''' Shared by every instance: the connection that is kept open between calls and reused by
    ''' Conectar while it is still open and for the same model.
    ''' </summary>
    Private Shared Abierta As FiscalPrinterStandIn
    ''' <summary>
    ''' Per-line and per-document ceilings that GET_Restricci_Money checks amounts against.
    ''' </summary>
    Private Const MaxLinea As Double = 99999999.99
    Private Const MaxTotal As Double = 9999999999.99

    ''' <summary>
    ''' Returns an open printer or Nothing. On success by either path, it also rewrites
    ''' SerialMaquinaN with that printer's serial. The shared connection is reused only when it is
    ''' open and its model matches exactly; otherwise a new one is opened.
    ''' </summary>
    Private Function Conectar(ByVal model As String) As FiscalPrinterStandIn
        If Abierta IsNot Nothing AndAlso Abierta.Abierto AndAlso Abierta.Modelo = model Then SerialMaquinaN.Length = 0 : SerialMaquinaN.Append(Abierta.Serial) : Return Abierta
        ' The alternate port settings apply only when model is non-empty, equals the alternate
        ' printer setting and differs from the main printer setting; when both settings name the
        ' same model, the main ports are used.
        Dim Alterna As Boolean = model <> "" And model = ImpFactAlternative.ToString And model <> ImpFact.ToString
        ' The port comes from the first non-empty value, in this order: the network setting, then
        ' the serial port setting, then COM1.
        Dim Pto As String = If(Alterna, NdataPrintIPFollowAlterna.ToString, NdataPrintIPFollow.ToString)
        If Pto = "" Then Pto = If(Alterna, PFpuertoAlterno.ToString, PFpuerto.ToString)
        If Pto = "" Then Pto = "COM1"
        Dim pf As New FiscalPrinterStandIn(model, Pto)
        ' PFNerror is set on every new open attempt, so callers can read it after receiving
        ' Nothing; a reused connection leaves it as it was.
        PFNerror = Not pf.Abrir()
        If PFNerror Then Return Nothing
        SerialMaquinaN.Length = 0 : SerialMaquinaN.Append(pf.Serial)
        ' With KeepPortFPOpen set, the new connection becomes the shared one, so Soltar leaves it
        ' open and the next call for the same model reuses it.
        If KeepPortFPOpen Then Abierta = pf
        Return pf
    End Function

    ''' <summary>
    ''' Closes only connections that are not the shared one, so a port kept open survives every
    ''' Enviar, Set_CierreZ and read call.
    ''' </summary>
    Private Sub Soltar(ByVal pf As FiscalPrinterStandIn)
        If pf IsNot Nothing AndAlso pf IsNot Abierta Then pf.Cerrar()
    End Sub

    ''' <summary>
    ''' Connects, prints and releases in a single call. It returns the number Imprimir gives back,
    ''' or 0 when no connection could be made, which is why callers test n &gt; 0. Copia is passed
    ''' straight to Imprimir.
    ''' </summary>
    Private Function Enviar(ByVal model As String, ByVal Tipo As String, ByVal Lineas As List(Of String), Optional ByVal Copia As Integer = 0) As Integer
        Dim pf As FiscalPrinterStandIn = Conectar(model)
        If pf Is Nothing Then Return 0
        Dim n As Integer = pf.Imprimir(Tipo, Lineas, Copia)
        Soltar(pf)
        Return n
    End Function

    ''' <summary>
    ''' Loads the fiscal settings before connecting, then stores the connection as the shared one
    ''' even when KeepPortFPOpen is off. Get_fechayhoraPF then reuses that open connection and does
    ''' not close it.
    ''' </summary>
    Friend Function Set_IniciaPF(ByVal model As String) As Boolean
        OpenFiscalIconf()
        Dim pf As FiscalPrinterStandIn = Conectar(model)
        If pf Is Nothing Then Return False
        Abierta = pf
        Return Get_fechayhoraPF(model)
    End Function

    ''' <summary>
    ''' Closes and forgets the shared connection so the next Conectar opens a fresh one; model is
    ''' not used.
    ''' </summary>
    Friend Sub Set_CerrarPuertos(ByVal model As String)
        If Abierta IsNot Nothing Then Abierta.Cerrar()
        Abierta = Nothing
    End Sub

    ''' <summary>
    ''' Success means CierreZ returned a positive value; the connection is released either way.
    ''' </summary>
    Friend Function Set_CierreZ(ByVal model As String) As Boolean
        Dim pf As FiscalPrinterStandIn = Conectar(model)
        If pf Is Nothing Then Return False
        Dim n As Integer = pf.CierreZ()
        Soltar(pf)
        Return n > 0
    End Function

    ' tipo 0 invoice, 1 credit note, 2 debit note: reads the serial and the last number of that document.
    Friend Function Get_FuncionesPF(ByVal model As String, ByVal tipo As Integer) As Boolean
        ' The serial is cleared first, so a failed connection leaves it empty rather than holding
        ' the previous printer's value.
        SerialMaquinaN.Length = 0
        Dim pf As FiscalPrinterStandIn = Conectar(model)
        If pf Is Nothing Then Return False
        ' Any tipo other than 0, 1 or 2 reads no number but still returns True once connected.
        Select Case tipo
            Case 0 : NFacturaGeneral = CStr(pf.Ultimo("FAC"))
            Case 1 : NCreditoGeneral = CStr(pf.Ultimo("NCR"))
            Case 2 : NDebitogeneral = CStr(pf.Ultimo("NDB"))
        End Select
        Soltar(pf)
        Return True
    End Function

    Friend Function Get_fechayhoraPF(ByVal model As String) As Boolean
        Dim pf As FiscalPrinterStandIn = Conectar(model)
        If pf Is Nothing Then Return False
        Dim d As Date = pf.FechaHora()
        ' Date and time go to separate buffers, each cleared first, as day/month/year and as
        ' 24-hour hours:minutes:seconds.
        Pfdate.Length = 0 : Pfdate.Append(Format(d, "dd/MM/yyyy"))
        pftime.Length = 0 : pftime.Append(Format(d, "HH:mm:ss"))
        Soltar(pf)
        Return True
    End Function

    ' 0 checks one line amount, 1 the document total; returns how much the amount passes the printer's limit.
    Friend Function GET_Restricci_Money(ByVal model As String, ByVal Monto As Double, ByVal tipo As Integer) As Double
        ' Any tipo other than 0 is checked against the document limit.
        Dim Limite As Double = If(tipo = 0, MaxLinea, MaxTotal)
        ' Uses the absolute value, so negative amounts are held to the same limit; a line of
        ' -100000000.00 is over 99999999.99 by 0.01, and any amount within the limit gives 0.
        If Math.Abs(Monto) > Limite Then Return Math.Abs(Monto) - Limite
        Return 0.0
    End Function

    ''' <summary>
    ''' Printed amounts use the decimal count held in DecTot.
    ''' </summary>
    Private Function M(ByVal v As Double) As String
        Return My_Formati(v, DecTot, 1)
    End Function

    ''' <summary>
    ''' Empty or non-numeric cells read as 0 instead of throwing, so a blank grid cell prints as 0.
    ''' </summary>
    Private Function N(ByVal o As Object) As Double
        If o IsNot Nothing AndAlso IsNumeric(o) Then Return CDbl(o)
        Return 0
    End Function

    ''' <summary>
    ''' Builds the printed lines for each fiscal document in a fixed order: header with customer and
    ''' terms, the caller's Extra lines, transport, grid items, adjustments, total, payments, then
    ''' messages. Optional lines appear only when their value is non-empty or non-zero.
    ''' </summary>
    Private Function Documento(ByVal Titulo As String, ByVal Extra As List(Of String), ByVal det_Pago As String, ByVal Obji As Object, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
                               ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
                               ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double,
                               ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal CuponDesc As String, ByVal IGTF As Double) As List(Of String)
        Dim L As New List(Of String) From {Titulo, IDpais.ToString & ": " & cii, "RAZON SOCIAL: " & clinti, "DIRECCION: " & diri, "TELEFONO: " & tili,
            "FECHA: " & FechaEmite & "  VENCE: " & FechaVence, "PEDIDO: " & PedNum & "  VENDEDOR: " & vendedor, "CONDICION: " & If(Cond_pago, "CONTADO", "CREDITO")}
        L.AddRange(Extra)
        ' Written when either transport field has text; the other may be empty.
        If transporte <> "" Or cajasBul <> "" Then L.Add("TRANSPORTE: " & transporte & "  " & cajasBul)
        Dim g As DataGridView = TryCast(Obji, DataGridView)
        If g IsNot Nothing Then
            For Each r As DataGridViewRow In g.Rows
                If r.IsNewRow Then Continue For
                ' Each row prints as cell 0 with three decimals, "x", cell 3, the cell 2 text, the
                ' cell 5 tax value in parentheses with "%", and then cell 4. The new-row
                ' placeholder is skipped.
                L.Add(Format(N(r.Cells(0).Value), "0.000") & " x " & M(N(r.Cells(3).Value)) & "  " & r.Cells(2).Value & "  (" & DevTaxNowValorDbl(r.Cells(5).Value) & "%)  " & M(N(r.Cells(4).Value)))
            Next
        End If
        ' A discount prints with a minus sign before the amount; a surcharge prints without one.
        If Tot_Desc <> 0 Then L.Add("DESCUENTO " & prdes & "%  -" & M(Tot_Desc))
        If Tot_Recargo <> 0 Then L.Add("RECARGO " & prRec & "%  " & M(Tot_Recargo))
        If IGTF <> 0 Then L.Add("IGTF  " & M(IGTF))
        L.Add("TOTAL  " & M(total))
        If MontosPagados IsNot Nothing Then
            For i As Integer = 0 To UBound(MontosPagados)
                ' Descriptions have "|" replaced by spaces and are trimmed. When a description is
                ' missing, the word PAGO is used, and zero amounts are skipped.
                If MontosPagados(i) <> 0 Then L.Add(If(MontosPagadosDet IsNot Nothing AndAlso i <= UBound(MontosPagadosDet), Trim(Replace(MontosPagadosDet(i), "|", " ")), "PAGO") & "  " & M(MontosPagados(i)))
            Next
        End If
        If TotalPagado <> 0 Then L.Add("TOTAL PAGADO  " & M(TotalPagado))
        If det_Pago <> "" Then L.Add(det_Pago)
        If CuponDesc <> "" Then L.Add("CUPON: " & CuponDesc)
        If mensaje <> "" Then L.Add(mensaje)
        ' The station-wide fiscal message is always added last when it is set.
        If MensajeInAlldocsFiscales.ToString <> "" Then L.Add(MensajeInAlldocsFiscales.ToString)
        Return L
    End Function

    ''' <summary>
    ''' Prints five bases and three tax amounts on two lines, separated by " / "; only the reprint
    ''' methods add these lines.
    ''' </summary>
    Private Function Bases(ByVal b0 As Double, ByVal b1 As Double, ByVal b2 As Double, ByVal b3 As Double, ByVal b4 As Double, ByVal t0 As Double, ByVal t1 As Double, ByVal t2 As Double) As List(Of String)
        Return New List(Of String) From {"BASES: " & M(b0) & " / " & M(b1) & " / " & M(b2) & " / " & M(b3) & " / " & M(b4), "IMPUESTOS: " & M(t0) & " / " & M(t1) & " / " & M(t2)}
    End Function

    ''' <summary>
    ''' One reference line to the original document, placed in Extra for credit and debit notes.
    ''' </summary>
    Private Function Afecta(ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String) As List(Of String)
        Return New List(Of String) From {"AFECTA A FACTURA: " & NdocAfecta & "  FECHA: " & NfechaAfecta & "  SERIAL: " & ElSerialprt}
    End Function

    Friend Function Set_FacturarPF(ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                   ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal FechaVence As String,
                                   ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double,
                                   ByVal mensaje As String, ByVal PedNum As Integer, ByVal CuponDesc As String, ByVal IGTF As Double) As Boolean
        ' A new invoice gets an empty Extra list. The printer's number is stored only when
        ' positive, so a failed print keeps the previous NFacturaGeneral.
        Dim n As Integer = Enviar(model, "FAC", Documento("FACTURA", New List(Of String), det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, CuponDesc, IGTF))
        If n > 0 Then NFacturaGeneral = CStr(n)
        Return n > 0
    End Function

    Friend Function Set_NotaCreditoPF(ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                      ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal FechaVence As String,
                                      ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double,
                                      ByVal mensaje As String, ByVal PedNum As Integer, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String, ByVal CuponDesc As String, ByVal IGTF As Double) As Boolean
        ' A credit note carries the affected-document line in Extra; on failure NCreditoGeneral is
        ' left unchanged.
        Dim n As Integer = Enviar(model, "NCR", Documento("NOTA DE CREDITO", Afecta(NdocAfecta, NfechaAfecta, ElSerialprt), det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, CuponDesc, IGTF))
        If n > 0 Then NCreditoGeneral = CStr(n)
        Return n > 0
    End Function

    Friend Function Set_NotaDebitoPF(ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                     ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal FechaVence As String,
                                     ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double,
                                     ByVal mensaje As String, ByVal PedNum As Integer, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String, ByVal CuponDesc As String, ByVal IGTF As Double) As Boolean
        ' Same flow as the credit note, using the NDB type and storing the number in
        ' NDebitogeneral.
        Dim n As Integer = Enviar(model, "NDB", Documento("NOTA DE DEBITO", Afecta(NdocAfecta, NfechaAfecta, ElSerialprt), det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, CuponDesc, IGTF))
        If n > 0 Then NDebitogeneral = CStr(n)
        Return n > 0
    End Function

    Friend Function Set_Reimprimefactura(ByVal nrft As String, ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
                                         ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
                                         ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double,
                                         ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal b0 As Double, ByVal b1 As Double, ByVal b2 As Double,
                                         ByVal b3 As Double, ByVal b4 As Double, ByVal t0 As Double, ByVal t1 As Double, ByVal t2 As Double, ByVal IGTF As Double) As Boolean
        ' Reprints pass the original number as Copia and update no global number. Val reads only
        ' leading digits, so "123A" gives 123 and non-numeric text gives 0. The coupon text is
        ' always empty here.
        Return Enviar(model, "FAC", Documento("COPIA DE FACTURA " & nrft & "  SUBTOTAL " & M(SubTotal), Bases(b0, b1, b2, b3, b4, t0, t1, t2), det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, "", IGTF), CInt(Val(nrft))) > 0
    End Function

    Friend Function Set_ReimprimeNotaCREDITO(ByVal nrft As String, ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
                                             ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
                                             ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double,
                                             ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal b0 As Double, ByVal b1 As Double, ByVal b2 As Double,
                                             ByVal b3 As Double, ByVal b4 As Double, ByVal t0 As Double, ByVal t1 As Double, ByVal t2 As Double, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String, ByVal IGTF As Double) As Boolean
        ' The reference line comes first, then the bases and taxes, ahead of the
        ' customer-independent items that Documento adds.
        Dim X As List(Of String) = Afecta(NdocAfecta, NfechaAfecta, ElSerialprt) : X.AddRange(Bases(b0, b1, b2, b3, b4, t0, t1, t2))
        Return Enviar(model, "NCR", Documento("COPIA DE NOTA DE CREDITO " & nrft & "  SUBTOTAL " & M(SubTotal), X, det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, "", IGTF), CInt(Val(nrft))) > 0
    End Function

    Friend Function Set_ReimprimeNotaDebito(ByVal nrft As String, ByVal model As String, ByVal det_Pago As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
                                            ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
                                            ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double,
                                            ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal b0 As Double, ByVal b1 As Double, ByVal b2 As Double,
                                            ByVal b3 As Double, ByVal b4 As Double, ByVal t0 As Double, ByVal t1 As Double, ByVal t2 As Double, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String, ByVal IGTF As Double) As Boolean
        Dim X As List(Of String) = Afecta(NdocAfecta, NfechaAfecta, ElSerialprt) : X.AddRange(Bases(b0, b1, b2, b3, b4, t0, t1, t2))
        Return Enviar(model, "NDB", Documento("COPIA DE NOTA DE DEBITO " & nrft & "  SUBTOTAL " & M(SubTotal), X, det_Pago, Obji, total, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, "", IGTF), CInt(Val(nrft))) > 0
    End Function

    ' Non-fiscal receipt: alldata is a grid, a list of lines or text split by "|" or new lines. Returns the document number, "" on failure.
    Friend Function Set_ReciboAll(ByVal model As String, ByVal NroRecibo As Integer, ByVal alldata As Object) As String
        ' Uses the general message rather than the fiscal one, and sends the lines as type NOF,
        ' with no grid items or totals added here.
        Dim L As New List(Of String) From {"RECIBO NRO. " & NroRecibo, NombreEmpresa.ToString, IDpais.ToString & " " & RifEmpresa.ToString}
        L.AddRange(Facturacion.LineasDe(alldata))
        If MensajeINAlldocs.ToString <> "" Then L.Add(MensajeINAlldocs.ToString)
        Dim n As Integer = Enviar(model, "NOF", L)
        Return If(n > 0, CStr(n), "")
    End Function

    Friend Function Set_RecibosPOS(ByVal model As String, ByVal Ruta As String) As Boolean
        ' A missing file returns False without connecting; otherwise each line of the file is
        ' printed as one line.
        If Not IO.File.Exists(Ruta) Then Return False
        Return Enviar(model, "NOF", New List(Of String)(IO.File.ReadAllLines(Ruta))) > 0
    End Function

    Friend Function Set_CuponSorteo(ByVal nrfct As String, ByVal model As String, ByVal total As Double, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal serial As String) As Boolean
        ' The coupon prints only the values passed in plus the company name; success means the
        ' printer returned a positive number.
        Return Enviar(model, "NOF", New List(Of String) From {"CUPON PARA SORTEO", NombreEmpresa.ToString, "FACTURA: " & nrfct & "  SERIAL: " & serial, "FECHA: " & FechaEmite, "MONTO: " & M(total),
                                                              IDpais.ToString & ": " & cii, "NOMBRE: " & clinti, "DIRECCION: " & diri, "TELEFONO: " & tili}) > 0
    End Function
End Class

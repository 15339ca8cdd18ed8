' Digital invoicing: sends the document to the digital-invoice service and keeps the number it assigns.
Public Class FctDigital
    ''' <summary>
    ''' Formats with two fixed and up to two optional decimals, so 12.5 becomes "12.50" and 3.14159
    ''' becomes "3.1416"; Format follows the current culture's decimal separator.
    ''' </summary>
    Private Function M(ByVal v As Double) As String
        Return Format(v, "0.00##")
    End Function

    ''' <summary>
    ''' Passes each value through M and joins the results with ";", so {1, 2.5} gives "1.00;2.50"; a
    ''' Nothing array yields an empty field instead of failing.
    ''' </summary>
    Private Function Lista(ByVal v() As Double) As String
        If v Is Nothing Then Return ""
        Return String.Join(";", v.Select(Function(d) M(d)))
    End Function

    ' tipoDoc: 0 invoice, 1 credit note, 2 debit note, 3 delivery note.
    Friend Function FacturarcDig(ByVal model As String, ByVal tipoDoc As Integer, ByVal nrft As String, ByVal NdocAfecta As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object,
                                 ByVal SubTotal As Double, ByVal total As Double, ByVal totalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                                 ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal clintiTerceros As String,
                                 ByVal ciiTerceros As String, ByVal itipocon As String, ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal DatosExtraCustomer As String, ByVal FechaEmite As String,
                                 ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String,
                                 ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As String, ByVal BasesImpo() As Double, ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double,
                                 ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal retIva As Double, ByVal retIslr As Double, ByVal Coduuid As String, ByVal NfechaAfecta As String,
                                 ByVal Elmotivo As String, ByVal NroCtrlDev As String, ByVal IGTF As Double, ByVal MoneTCambio As Double, ByVal montoDevolver As Double) As Boolean
        ' The payload is pipe-separated text with one record per line, each led by a tag; the
        ' service reads fields by position, so inserting or reordering a field shifts every later
        ' one in that record.
        Dim D As New Text.StringBuilder
        D.AppendLine(Join({"DOC", CStr(tipoDoc), nrft, Nserie, FechaEmite, FechaVence, If(Cond_pago, "CONTADO", "CREDITO"), PedNum, vendedor, MoneD, M(MoneTCambio), NroCtrlDev}, "|"))
        D.AppendLine(Join({"EMISOR", IDpais.ToString, RifEmpresa.ToString, NombreEmpresa.ToString, DirEmpresa.ToString, TelEmpresa.ToString}, "|"))
        D.AppendLine(Join({"CLIENTE", iIdentifica, cii, clinti, diri, tili, icorreo, itipocon, iTipoPer, DatosExtraCustomer}, "|"))
        ' The third-party record is written only when a third-party name is given, and it carries
        ' its own bases and tax lists apart from the main ones.
        If clintiTerceros <> "" Then D.AppendLine(Join({"TERCERO", ciiTerceros, clintiTerceros, M(totalThirds), Lista(BasesImpoThrids), Lista(TaxAmountThirds)}, "|"))
        ' The affected-document record appears only when a referenced document number is given,
        ' and it carries the amount to return.
        If NdocAfecta <> "" Then D.AppendLine(Join({"AFECTA", NdocAfecta, NfechaAfecta, Coduuid, Elmotivo, M(montoDevolver)}, "|"))
        ' Items come only from a DataGridView; any other Obji sends a document with no ITEM
        ' records. Appending "" turns Nothing cells into empty fields.
        Dim g As DataGridView = TryCast(Obji, DataGridView)
        If g IsNot Nothing Then
            For Each r As DataGridViewRow In g.Rows
                If Not r.IsNewRow Then D.AppendLine(Join({"ITEM", r.Cells(0).Value & "", r.Cells(1).Value & "", r.Cells(2).Value & "", r.Cells(3).Value & "", r.Cells(4).Value & "", CStr(DevTaxNowValorDbl(r.Cells(5).Value))}, "|"))
            Next
        End If
        D.AppendLine(Join({"TOTALES", M(SubTotal), M(prdes), M(Tot_Desc), M(prRec), M(Tot_Recargo), Lista(BasesImpo), Lista(TaxAmount), M(retIva), M(retIslr), M(IGTF), M(total)}, "|"))
        ' Zero amounts are skipped. The description is taken from the same index of
        ' MontosPagadosDet, or left blank when that array is Nothing or shorter, so amounts {10,
        ' 0, 5} with descriptions {"A"} give PAGO|A|10.00 and PAGO||5.00.
        If MontosPagados IsNot Nothing Then
            For i As Integer = 0 To UBound(MontosPagados)
                If MontosPagados(i) <> 0 Then D.AppendLine(Join({"PAGO", If(MontosPagadosDet IsNot Nothing AndAlso i <= UBound(MontosPagadosDet), MontosPagadosDet(i), ""), M(MontosPagados(i))}, "|"))
            Next
        End If
        D.AppendLine(Join({"PIE", M(TotalPagado), det_Pago, transporte, cajasBul, mensaje}, "|"))

        ' The reply is split on "|" and must start with "OK"; on success the second field is the
        ' number the service assigned.
        Dim Resp As String = New DigitalInvoiceServiceStandIn().Emitir(tipoDoc, nrft, D.ToString)
        Dim Rs() As String = Split(Resp, "|")
        If Rs(0) <> "OK" Then
            ' Shows the second field of the reply when there is one, otherwise the whole reply
            ' text.
            MsgBox("¡El servicio de facturación digital rechazó el documento!" & vbCrLf & If(UBound(Rs) > 0, Rs(1), Resp), MsgBoxStyle.Critical, "Factura Digital")
            Return False
        End If
        ' The assigned number goes to the global for this document kind; any other tipoDoc stores
        ' no number but still returns True.
        Select Case tipoDoc
            Case 0 : NFacturaGeneral = Rs(1)
            Case 1 : NCreditoGeneral = Rs(1)
            Case 2 : NDebitogeneral = Rs(1)
            Case 3 : NNotadeEntrega = Rs(1)
        End Select
        ' Clears the buffer before storing the full reply so no earlier answer remains.
        DFactureAnswerSTR.Length = 0 : DFactureAnswerSTR.Append(Resp)
        ' The local print after a digital issue uses the station's remote model, or this model when none is set.
        If LTipoFactuRemoto.ToString = "" Then LTipoFactuRemoto.Append(model)
        Return True
    End Function
End Class

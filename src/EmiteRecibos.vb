''' <summary>
''' When shown, puts lblconcepto's Tag into its text. It lists in DbPagos the ispagos rows for the
''' internal order in lblPedidoInterno and the payment document type of Lbltiporecibo.
''' </summary>
Public Class EmiteRecibos

    Private Sub EmiteRecibos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Appending "" turns a Nothing tag into an empty text.
        lblconcepto.Text = lblconcepto.Tag & ""
        ' The payments of the receipt are those ispagos rows linked to its order and document type.
        DbPagos.Columns.Clear()
        For Each h As String In {"Forma", "Moneda", "Monto", "Tasa", "Total " & Mone.ToString, "Referencia"}
            DbPagos.Columns.Add(h, h)
        Next
        Dim dt As DataTable = LeerTabla("select sdeta,smoneda,smontoa,stcambio,smontob,sref from ispagos where sidped=@p0 and stipodoc=@p1", Val(lblPedidoInterno.Text), DevTipoDocumentoSoloPagosByte(Lbltiporecibo.Text))
        For Each r As DataRow In dt.Rows
            ' Non-numeric amounts show as 0; the exchange rate is shown as stored.
            DbPagos.Rows.Add(r("sdeta").ToString, DevMonedaSTR(Val(r("smoneda").ToString)), My_Formati(If(IsNumeric(r("smontoa")), CDbl(r("smontoa")), 0), DecTot, 1), r("stcambio").ToString, My_Formati(If(IsNumeric(r("smontob")), CDbl(r("smontob")), 0), DecTot, 1), r("sref").ToString)
        Next
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

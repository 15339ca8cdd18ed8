Public Class UsoPropio

    ' Label2 holds the authorising user and Label3 the sale total, set by ventas.
    Private Sub btnprocesar_Click(sender As Object, e As EventArgs) Handles btnprocesar.Click
        If txtnombrecaja.Text.Trim = "" Or txtmotivoconsumo.Text.Trim = "" Then
            MsgBox("¡Indique quién consume y el motivo del consumo!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If ventas.ProcesarUnAutoconsumoPorLaTotalidad(txtnombrecaja.Text.Trim, txtmotivoconsumo.Text.Trim, Label2.Text) Then
            Me.Close()
        Else
            MsgBox("¡No se pudo procesar el consumo propio!", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub
End Class

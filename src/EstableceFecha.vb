''' <summary>
''' Sets a client's cut-off date: the chosen date is written to the clientes row whose id is in
''' LblIdCliente, and on success the Clientes form reloads that client before this form closes.
''' </summary>
Public Class EstableceFecha

    Private Sub Tlexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tlexit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub TlAddVentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlAddVentas.Click
        Dim aquery As String
        ' Val yields 0 for a non-numeric id label.
        aquery = "Update clientes Set cdatecorte='" & FechaFormatedYMD(Txtdate1.Value) & "' where cid=" & Val(LblIdCliente.Text)

        If CrearVarios(aquery, 0) Then
            MsgBox("¡Fecha de corte de cliente Modificado satisfactoriamente!", 64, "Fecha de Corte establecida")

            Clientes.FindCliente(LblIdCliente.Text, 0)
            Me.Close()
            Me.Dispose()

        Else
            MsgBox("¡No se pudo modificar la fecha en el Cliente!", 48, "proceso fallido")

        End If
    End Sub
End Class

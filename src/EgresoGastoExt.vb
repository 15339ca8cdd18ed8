''' <summary>
''' SetDatosIniciales titles the window "Reporte de Egresos" followed by the given currency name.
''' </summary>
Public Class EgresoGastoExt

    Friend Sub SetDatosIniciales(ByVal lreporte As Boolean, ByVal ncodigo As String, ByVal nnombre As String, ByVal nfecha As String, ByVal nmoneda As String)
        Me.Text = "Reporte de Egresos - " & nmoneda
    End Sub

End Class

''' <summary>
''' Asks for a piece count; a positive number goes into ventas.ntqtyPiezas and closes the form.
''' </summary>
Public Class QtyPiezas

    ' ntipo 0: the count goes to ventas.ntqtyPiezas for the line being added.
    Friend Sub LocalINicia(ByVal ntipo As Integer, ByVal nproducto As String)
        lblproducto.Text = nproducto
        txtpiezas.Text = ""
    End Sub

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        ' A comma reads as a decimal point, so "2,5" gives 2.5; any text Val cannot read gives 0
        ' and is refused.
        Dim n As Double = Val(Replace(txtpiezas.Text, ",", "."))
        If n <= 0 Then MsgBox("¡Indique el número de piezas!", MsgBoxStyle.Exclamation, Me.Text) : txtpiezas.Focus() : Exit Sub
        ventas.ntqtyPiezas = n
        Me.Close()
    End Sub
End Class

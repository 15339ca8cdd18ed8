''' <summary>
''' Lets the user type a discount percentage, shows the discounted price as it changes and, on
''' apply, checks the range and hands the value back. PrepareDescRecarg must run first, because it
''' sets the type, the maximum that apply checks against and the base price that Calcular works
''' from.
''' </summary>
Public Class FrmDesc

    Private TipoDesc As Short
    Private MaxPorc As Double

    ''' <summary>
    ''' ntipo 2 is the discount of the item being loaded in ventas, in percent up to nmax; the
    ''' result goes back to ventas.lbldcto_prod.
    ''' </summary>
    Friend Sub PrepareDescRecarg(ByVal ntipo As Short, ByVal nmax As Double, ByVal nactual As String, ByVal nmoneda As Byte, ByVal nprecio As String, ByVal nextra As Double)
        TipoDesc = ntipo
        MaxPorc = nmax
        lblmaximo.Text = "Máx. " & My_Formati(nmax, 2, 0) & " %"
        ' Val reads only "." as a decimal mark, so "12,5" becomes "12.5" and is read as 12.5
        ' rather than 12.
        txtporc.Text = CStr(Val(Replace(nactual, ",", ".")))
        lblbasecalculo.Text = nprecio
        Calcular()
    End Sub

    Private Function Porcentaje() As Double
        Return Val(Replace(txtporc.Text, ",", "."))
    End Function

    Private Sub Calcular()
        Dim base As Double = 0
        If IsNumeric(lblbasecalculo.Text) Then base = CDbl(lblbasecalculo.Text)
        ' A base of 200 with 15 gives 200 - 200*15/100 = 170; a base that is not numeric counts as
        ' 0.
        lblresultado.Text = My_Formati(base - base * Porcentaje() / 100, DecTot, 1)
    End Sub

    Private Sub txtporc_TextChanged(sender As Object, e As EventArgs) Handles txtporc.TextChanged, lblbasecalculo.TextChanged
        Calcular()
    End Sub

    Private Sub btnaplicar_Click(sender As Object, e As EventArgs) Handles btnaplicar.Click
        Dim p As Double = Porcentaje()
        If p < 0 Or p > MaxPorc Then
            MsgBox("¡El descuento debe estar entre 0 y " & My_Formati(MaxPorc, 2, 0) & " %!", MsgBoxStyle.Exclamation, Me.Text)
            txtporc.Focus()
            Exit Sub
        End If
        ' Only type 2 writes the value back; any other type just closes.
        If TipoDesc = 2 Then ventas.lbldcto_prod.Text = My_Formati(p, 2, 0)
        Me.Close()
    End Sub
End Class

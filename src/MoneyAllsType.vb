Public Class MoneyAllsType

    ''' <summary>Action 0 loads the five currencies with their collection (a) and internal (b) rates.</summary>
    Friend Sub SeriedeAcciLocales(ByVal nAccion As Integer)
        ReCargarTasasdeCambio()
        Db1.Columns.Clear()
        Db1.Columns.Add("0", "Moneda")
        Db1.Columns.Add("1", "Tasa Cobro " & Mone.ToString)
        Db1.Columns.Add("2", "Tasa Interna " & Mone.ToString)
        Db1.Columns(0).ReadOnly = True
        Db1.Rows.Clear()
        Db1.Rows.Add(Monex1.ToString, Vmonexa1, Vmonexb1)
        Db1.Rows.Add(Monex2.ToString, Vmonexa2, Vmonexb2)
        Db1.Rows.Add(Monex3.ToString, Vmonexa3, Vmonexb3)
        Db1.Rows.Add(Monex4.ToString, Vmonexa4, Vmonexb4)
        Db1.Rows.Add(Monex5.ToString, Vmonexa5, Vmonexb5)
        For i As Integer = 0 To 4
            Db1.Rows(i).Visible = Db1.Item(0, i).Value & "" <> ""
        Next
    End Sub

    Private Sub cmdguardar_Click(sender As Object, e As EventArgs) Handles cmdguardar.Click
        Dim t(9) As Double
        For i As Integer = 0 To 4
            For k As Integer = 0 To 1
                If IsNumeric(Db1.Item(k + 1, i).Value) Then t(i * 2 + k) = CDbl(Db1.Item(k + 1, i).Value)
            Next
        Next
        If DefinirTasaCambioAllMonedas(t(0), t(1), t(2), t(3), t(4), t(5), t(6), t(7), t(8), t(9), If(chkproductos.Checked, 1, 0)) Then
            MsgBox("¡Tasas de cambio guardadas!", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Else
            MsgBox("¡No se pudieron guardar las tasas de cambio!", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

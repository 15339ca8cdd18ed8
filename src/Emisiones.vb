''' <summary>
''' Tax summary of a document. AutosumaEmisiones groups the lines of db1 by tax name into Db2, then
''' fills the subtotal, tax and total labels.
''' </summary>
Public Class Emisiones

    ''' <summary>Totals the lines in db1 (filled by AbrirVentaNews) per tax into Db2 and the total labels.</summary>
    Public Sub AutosumaEmisiones()
        ' Columns are made on the first call only; rows are rebuilt on every call.
        If Db2.ColumnCount = 0 Then
            Db2.Columns.Add("0", "Impuesto")
            Db2.Columns.Add("1", "Base")
            Db2.Columns.Add("2", "Monto")
        End If
        Db2.Rows.Clear()
        Dim bases As New Dictionary(Of String, Double)
        Dim tasas As New Dictionary(Of String, Double)
        For i As Integer = 0 To db1.Rows.Count - 1
            Dim cant As Double = If(IsNumeric(db1.Item(0, i).Value), CDbl(db1.Item(0, i).Value), 0)
            Dim precio As Double = If(IsNumeric(db1.Item(3, i).Value), CDbl(db1.Item(3, i).Value), 0)
            Dim dsc As Double = If(IsNumeric(db1.Item(16, i).Value), CDbl(db1.Item(16, i).Value), 0)
            Dim imp As String = db1.Item(5, i).Value & ""
            ' The line amount is rounded twice: price 10 with 15% off is 8.50, and times quantity
            ' 3 it gives 25.50.
            Dim linea As Double = CDbl(My_Formati(CDbl(My_Formati(precio - precio * dsc / 100, DecTot, 0)) * cant, DecTot, 0))
            If Not bases.ContainsKey(imp) Then
                bases(imp) = 0
                ' Each tax's rate comes from its first line: column 25 when numeric, else
                ' DevTaxNowValorDbl.
                tasas(imp) = If(IsNumeric(db1.Item(25, i).Value), CDbl(db1.Item(25, i).Value), DevTaxNowValorDbl(imp))
            End If
            bases(imp) += linea
        Next
        Dim pdesc As Double = If(IsNumeric(lblPorcenDescGlogalFCT.Text), CDbl(lblPorcenDescGlogalFCT.Text), 0)
        Dim prec As Double = If(IsNumeric(lblprr.Text), CDbl(lblprr.Text), 0)
        Dim sub1, tax As Double
        For Each k As String In bases.Keys
            ' The global discount applies before the surcharge. Base 100 with 10% off and a 5%
            ' surcharge gives 94.50, and at 16% the tax is 15.12.
            Dim b As Double = bases(k) - bases(k) * pdesc / 100
            b = CDbl(My_Formati(b + b * prec / 100, DecTot, 0))
            Dim t As Double = CDbl(My_Formati(b * tasas(k) / 100, DecTot, 0))
            sub1 += b
            tax += t
            Db2.Rows.Add(k, My_Formati(b, DecTot, 1), My_Formati(t, DecTot, 1))
        Next
        Dim igtf As Double = If(IsNumeric(lbligtf.Text), CDbl(lbligtf.Text), 0)
        lblsubtotal.Text = My_Formati(sub1, DecTot, 1)
        lblimpuesto.Text = My_Formati(tax, DecTot, 1)
        ' IGTF is added to the total but to no base or tax.
        lbltotal.Text = My_Formati(sub1 + tax + igtf, DecTot, 1)
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

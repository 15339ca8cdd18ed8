''' <summary>
''' A two-value dialog that adjusts a client's debt document or sets the debt exchange rate shown on
''' Clientes. SetInfoData must run before the dialog is shown, because it stores the mode and
''' document id that the accept button later reads. On accept, mode 4 only writes the first value
''' back to Clientes.LblTasaCambioDeuda. Every other mode reads the stored rate for the document and
''' passes both values to Inst_AjustarSaldoDeudaClientexDocs.
''' </summary>
Public Class TdeudaAjuste
    Private nModo As Integer
    Private nIdDoc As Integer

    ''' <summary>Mode 0 adjusts debt and paid amount of document lyo IdDoc; mode 4 sets Clientes' collection rate.</summary>
    Friend Sub SetInfoData(ByVal Modo As Integer, ByVal IdDoc As Integer, ByVal Titulo As String, ByVal Titulo1 As String, ByVal Titulo2 As String, ByVal Moneda As String,
                           ByVal Valor1 As Double, ByVal Valor2 As Double, Optional ByVal Edita2 As Boolean = True, Optional ByVal Edita1 As Boolean = True, Optional ByVal Tasa As Double = 0)
        nModo = Modo
        nIdDoc = IdDoc
        Me.Text = Titulo
        LblTitulo1.Text = Titulo1
        LblTitulo2.Text = Titulo2
        lblmoneda.Text = Moneda
        txtvalor1.Text = Valor1
        txtvalor2.Text = Valor2
        txtvalor1.Enabled = Edita1
        txtvalor2.Enabled = Edita2
        ' In mode 4 a zero first value is replaced by a default rate: Tasa when it is positive,
        ' otherwise the rate Clientes is showing now. For example, Valor1 0 and Tasa 0 copy the
        ' label's current text.
        If Modo = 4 And Valor1 = 0 Then txtvalor1.Text = If(Tasa > 0, Tasa.ToString, Clientes.LblTasaCambioDeuda.Text)
    End Sub

    Private Sub cmdaceptar_Click(sender As Object, e As EventArgs) Handles cmdaceptar.Click
        ' Or evaluates both sides, so both boxes must hold numbers even in mode 4, which uses only
        ' the first.
        If Not IsNumeric(txtvalor1.Text) Or Not IsNumeric(txtvalor2.Text) Then
            MsgBox("¡Indique valores numéricos!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If nModo = 4 Then
            Clientes.LblTasaCambioDeuda.Text = CDbl(txtvalor1.Text)
        Else
            Dim dt As DataTable = LeerTabla("select ltasacambio from deudacustomerlist where lyo=@p0", nIdDoc)
            Dim tasa As Double = 0
            ' The rate stays 0 when the document has no row or its rate is not numeric.
            If dt.Rows.Count > 0 AndAlso IsNumeric(dt.Rows(0)(0).ToString) Then tasa = CDbl(dt.Rows(0)(0).ToString)
            If Inst_AjustarSaldoDeudaClientexDocs(nIdDoc, CDbl(txtvalor1.Text), CDbl(txtvalor2.Text), tasa, DevMonedaID(lblmoneda.Text)) Then
                MsgBox("¡Documento ajustado satisfactoriamente!", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("¡No se pudo ajustar el documento!", MsgBoxStyle.Exclamation, Me.Text)
                ' On failure the dialog stays open, so the user can correct the values and try
                ' again.
                Exit Sub
            End If
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdcancelar_Click(sender As Object, e As EventArgs) Handles cmdcancelar.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class

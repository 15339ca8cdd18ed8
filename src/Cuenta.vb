''' <summary>
''' Lists pending or paid debts of clients or suppliers. PreparaEntornodeCuentas stores the debt
''' type, the party id and the state, sets the caption and search text, and runs Buscar. The search
''' button and Enter in the box rerun Buscar with those stored filters. Buscar rebuilds the grid
''' from deudacustomerlist or deudasupplierlist joined to the party's name and ID. It totals the
''' balances in the local currency into lbltotal, which cmdexportar writes under the exported grid.
''' </summary>
Public Class Cuenta
    ''' <summary>
    ''' Before PreparaEntornodeCuentas runs, all three are 0, which means pending client receivables
    ''' of every client.
    ''' </summary>
    Private nTipoCuenta, nIdCuenta, nEstadoCuenta As Integer

    ''' <summary>nTipo 0 client receivables, 1 client payables, 2 supplier payables; nId 0 = all; nEstado 0 pending, 1 paid.</summary>
    Friend Sub PreparaEntornodeCuentas(ByVal nTipo As Integer, ByVal nId As Integer, ByVal sFiltro As String, ByVal nMoneda As Integer, ByVal nEstado As Integer)
        nTipoCuenta = nTipo
        nIdCuenta = nId
        nEstadoCuenta = nEstado
        Me.Text = If(nTipo = 0, "Cuentas por cobrar a clientes", If(nTipo = 1, "Cuentas por pagar a clientes", "Cuentas por pagar a proveedores"))
        txtbuscar.Text = sFiltro
        Buscar()
    End Sub

    Private Sub Buscar()
        ' Clearing the columns also drops every row, so each search starts empty.
        Db1.Columns.Clear()
        For Each h As String In {"Nombre", "RIF/CI", "N. Doc.", "Tipo", "F.Emite", "F.Vence", "Moneda", "Total", "Pagado", "Saldo"}
            Db1.Columns.Add(h, h)
        Next
        For c As Integer = 7 To 9
            Db1.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        Dim sql As String = If(nTipoCuenta = 2, "select p.snombre as nom,p.srif as rif,d.* from deudasupplierlist d left join proveedores p on p.sproid=d.lidcliente",
                               "select c.cnombre as nom,c.crif as rif,d.* from deudacustomerlist d left join clientes c on c.cid=d.lidcliente")
        ' @p1 = 0 turns the party filter off. Paid and pending are compared at two decimals, so
        ' 99.996 paid against 100.00 owed counts as paid.
        sql &= " where d.lidtipodeuda=@p0 and (@p1=0 or d.lidcliente=@p1) and " & If(nEstadoCuenta = 1, "ROUND(d.ltotalpagado,2) >= ROUND(d.ltotaldeuda,2)", "ROUND(d.ltotalpagado,2) < ROUND(d.ltotaldeuda,2)")
        If txtbuscar.Text <> "" Then sql &= If(nTipoCuenta = 2, " and (p.snombre like @p2 or p.srif like @p2)", " and (c.cnombre like @p2 or c.crif like @p2)")
        sql &= " order by d.lfecha"
        ' @p0 is 1 only for client payables (type 1) and 0 otherwise. The search pattern is always
        ' passed but is used only when the box has text.
        Dim dt As DataTable = LeerTabla(sql, If(nTipoCuenta = 1, 1, 0), nIdCuenta, "%" & txtbuscar.Text & "%")
        Dim tot As Double = 0
        For Each r As DataRow In dt.Rows
            Dim mon As Integer = Val(r("lmonedeuda").ToString)
            ' Non-numeric amounts count as 0.
            Dim deuda As Double = If(IsNumeric(r("ltotaldeuda")), CDbl(r("ltotaldeuda")), 0)
            Dim pago As Double = If(IsNumeric(r("ltotalpagado")), CDbl(r("ltotalpagado")), 0)
            Db1.Rows.Add(r("nom").ToString, r("rif").ToString, r("ldocnumber").ToString, DevTipoDocsOficialSTR(Val(r("ltipodoc").ToString)), FechaFormatedCustomFromYMD(r("lfecha").ToString),
                         FechaFormatedCustomFromYMD(r("lfechavence").ToString), DevMonedaSTR(mon), My_Formati(deuda, DecTot, 1), My_Formati(pago, DecTot, 1), My_Formati(deuda - pago, DecTot, 1))
            ' Each balance is converted at its currency's collection rate before adding, so
            ' documents in several currencies sum into one local amount.
            tot += PriceInDifMoneyUPS(deuda - pago, DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(mon)))
        Next
        lbltotal.Text = Mone.ToString & " " & My_Formati(tot, DecTot, 1)
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        Buscar()
    End Sub

    Private Sub txtbuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtbuscar.KeyPress
        If e.KeyChar = Chr(13) Then Buscar()
    End Sub

    Private Sub cmdexportar_Click(sender As Object, e As EventArgs) Handles cmdexportar.Click
        If Db1.RowCount = 0 Then Exit Sub
        Dim ComDlg As New SaveFileDialog
        ComDlg.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        If ComDlg.ShowDialog = DialogResult.OK Then
            If ExportarReporteS(Db1, Me.Text, ComDlg.FileName, "Total Saldo " & lbltotal.Text, vbTab, False) Then
                MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
            End If
        End If
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

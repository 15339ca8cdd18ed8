Imports MySql.Data.MySqlClient
' Prepares the report lists shown by the Lreports form.
Public Class ReportsAll
    ' Lista: 0 all clients, 1 with debt, 2 with credit in favour, 3 with both. False when there is nothing to show.
    ' The debt is what the client's receivables (deudacustomerlist) still owe, in Mone; the credit in favour
    ' adds the one kept in Monex1 and Monex2 (ciafavor1, ciafavor2) at their collection rate.
    Friend Function Rep_ClientesAll_List(ByVal Lista As Integer) As Boolean
        Dim Filtro As String = ""
        Select Case Lista
            Case 1 : Filtro = " HAVING cdeuda>0"
            Case 2 : Filtro = " HAVING ciafavor>0 OR ciafavor1>0 OR ciafavor2>0"
            Case 3 : Filtro = " HAVING cdeuda>0 AND (ciafavor>0 OR ciafavor1>0 OR ciafavor2>0)"
        End Select
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return False
        Dim Dt As New DataTable
        Try
            Dim Ad As New MySqlDataAdapter(New MySqlCommand("SELECT cid,crif,cnombre,ctelefono,ccorreo,(SELECT IFNULL(SUM(IF(lmonedeuda=0,1,ltasacambio)*(ltotaldeuda-ltotalpagado)),0) FROM deudacustomerlist WHERE lidcliente=cid AND lidtipodeuda=0 AND lstatus=0) AS cdeuda,ciafavor,ciafavor1,ciafavor2 FROM clientes" & Filtro & " ORDER BY cnombre", CoN))
            Ad.Fill(Dt)
        Catch ex As Exception
        End Try
        CN_Close(CoN)
        If Dt.Rows.Count = 0 Then Return False
        Dim Mon As String = DevMonedaSTR(CuentasEnDivisasShort)
        ReportPreparing.Show()
        ReportPreparing.PreparaEntornoBar(Dt.Rows.Count, "Listado de Clientes")
        With Lreports.dbhResult
            .Rows.Clear()
            .Columns.Clear()
            For Each t As String In {"ID", IDpais.ToString, "Nombre", "Teléfono", "Correo", "Deuda " & Mon, "Saldo a Favor " & Mon}
                .Columns.Add("c" & .Columns.Count, t)
            Next
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            For i As Integer = 0 To Dt.Rows.Count - 1
                Dim r As DataRow = Dt.Rows(i)
                .Rows.Add(r("cid").ToString, r("crif").ToString, r("cnombre").ToString, r("ctelefono").ToString, r("ccorreo").ToString,
                          My_Formati(Reemplazardecimales(r("cdeuda").ToString), DecTot, 1), My_Formati(CDbl(r("ciafavor")) + CDbl(r("ciafavor1")) * DevMonedaValorcambioDeCobroDBL(Monex1.ToString) + CDbl(r("ciafavor2")) * DevMonedaValorcambioDeCobroDBL(Monex2.ToString), DecTot, 1))
                ReportPreparing.ProgresoBar(i + 1)
            Next
        End With
        ReportPreparing.Terminar()
        Return True
    End Function
End Class

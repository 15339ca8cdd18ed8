Imports MySql.Data.MySqlClient
' Special reports: the day summary e-mail and the notices and alerts shown at start-up or on demand.
Public Class Espreports
    ''' <summary>
    ''' Takes the value's text through Reemplazardecimales, then formats it with the local decimals.
    ''' </summary>
    Private Function M(ByVal o As Object) As String
        Return My_Formati(Reemplazardecimales(o.ToString), DecTot, 1)
    End Function

    ' The digits of ParamEmailSends (fijos.hmil, the setup boxes) pick the parts: 1st the day's sales, 4th products out of stock, 6th overdue receivables.
    Friend Function PrepararElCorreoaEnviar(ByVal Mostrar As Boolean) As Boolean
        ' Padded on the left to ten digits, so positions count from the left of the padded text.
        ' For example, 1001010000 turns on sales, stock and overdue.
        Dim P As String = ParamEmailSends.ToString.PadLeft(10, "0"c)
        Dim C As New Text.StringBuilder
        C.AppendLine(NombreEmpresa.ToString & "  " & IDpais.ToString & " " & RifEmpresa.ToString)
        C.AppendLine("Resumen del día " & Format(Today, "dd/MM/yyyy") & vbNewLine)
        If Mid(P, 1, 1) = "1" Then
            C.AppendLine("Ventas del día:")
            ' Today here is the computer's date. The report gets one line per document type, with
            ' its count and total.
            For Each r As DataRow In LeerTabla("SELECT ftipo,COUNT(*) AS n,SUM(ftotal) AS t FROM ventas WHERE fdate=@p0 GROUP BY ftipo", Today.Date).Rows
                C.AppendLine("  " & r("ftipo").ToString & ": " & r("n").ToString & " documentos, total " & M(r("t")) & " " & Mone.ToString)
            Next
        End If
        If Mid(P, 4, 1) = "1" Then
            ' COUNT always returns one row, so Rows(0) exists.
            C.AppendLine("Productos agotados: " & LeerTabla("SELECT COUNT(*) AS n FROM productos WHERE pexiste<=0").Rows(0)("n").ToString)
        End If
        If Mid(P, 6, 1) = "1" Then
            ' Overdue means due before today and not fully paid. IFNULL makes the sum 0 when no
            ' row matches.
            Dim D As DataTable = LeerTabla("SELECT COUNT(*) AS n,IFNULL(SUM(ltotaldeuda-ltotalpagado),0) AS t FROM deudacustomerlist WHERE lfechavence<@p0 AND ltotaldeuda>ltotalpagado", Today.Date)
            If D.Rows.Count > 0 Then C.AppendLine("Cuentas por cobrar vencidas: " & D.Rows(0)("n").ToString & ", por " & M(D.Rows(0)("t")))
        End If
        ' The title goes in the first box, the second box is cleared, and the summary goes in the
        ' third.
        enviarcorreo.TextBox1.Text = "Resumen del día " & Format(Today, "dd/MM/yyyy") & " - " & NombreEmpresa.ToString
        enviarcorreo.TextBox2.Text = ""
        enviarcorreo.TextBox3.Text = C.ToString
        ' With Mostrar False the mail form is only filled; the result is always True.
        If Mostrar Then enviarcorreo.ShowDialog()
        Return True
    End Function

    Friend Sub RepNoticiasfind()
        Dim L As New List(Of String)
        ' BETWEEN includes both ends, so cut dates from today through five days ahead count.
        Dim D As DataTable = LeerTabla("SELECT COUNT(*) AS n FROM clientes WHERE cdatecorte BETWEEN @p0 AND @p1", Today.Date, Today.Date.AddDays(5))
        If D.Rows.Count > 0 AndAlso Val(D.Rows(0)("n").ToString) > 0 Then L.Add("Clientes con membresía por vencer en 5 días: " & D.Rows(0)("n").ToString)
        D = LeerTabla("SELECT COUNT(*) AS n,IFNULL(SUM(ltotaldeuda-ltotalpagado),0) AS t FROM deudacustomerlist WHERE lfechavence<@p0 AND ltotaldeuda>ltotalpagado", Today.Date)
        If D.Rows.Count > 0 AndAlso Val(D.Rows(0)("n").ToString) > 0 Then L.Add("Cuentas por cobrar vencidas: " & D.Rows(0)("n").ToString & " por " & M(D.Rows(0)("t")))
        D = LeerTabla("SELECT COUNT(*) AS n FROM productos WHERE pexiste<=0")
        If D.Rows.Count > 0 AndAlso Val(D.Rows(0)("n").ToString) > 0 Then L.Add("Productos agotados: " & D.Rows(0)("n").ToString)
        ' Only nonzero counts become alert lines; when there are none, the information message is
        ' shown.
        If L.Count = 0 Then
            MsgBox("No existen notificaciones ni alertas pendientes", MsgBoxStyle.Information, "Notificaciones y Alertas")
        Else
            MsgBox(String.Join(vbNewLine, L), MsgBoxStyle.Exclamation, "Notificaciones y Alertas")
        End If
    End Sub
End Class

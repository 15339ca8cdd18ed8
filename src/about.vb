''' <summary>
''' Each time the dialog becomes visible, it refreshes the company name, the RIF and the licence
''' caption. Ltrue takes precedence over LdemoX being 2.
''' </summary>
Public Class about

    Private Sub about_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        lblempresa.Text = NombreEmpresa.ToString & vbNewLine & RifEmpresa.ToString
        If Ltrue Then
            lbllicencia.Text = "Licencia Activada"
        ElseIf LdemoX = 2 Then
            lbllicencia.Text = "Versión Emprendedor"
        Else
            lbllicencia.Text = "Versión Demostrativa"
        End If
    End Sub
End Class

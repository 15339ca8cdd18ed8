''' <summary>
''' A client finder that searches by name or RIF and sends the chosen cid to Clientes or to the
''' sales screen. The destination depends on chkopcion's caption and checked state, and on whether
''' Clientes is already open. PonerEnVentas is shared, so it can fill ventas from a delimited client
''' string without this form.
''' </summary>
Public Class listaClientes

    ''' <summary>Puts a client (ObtenerDatosdeClientes string: cid|name|rif|dir|tel|mail|...) into the sale.</summary>
    Friend Shared Sub PonerEnVentas(ByVal datos As String)
        Dim f() As String = Split(datos, "|")
        ' At least six fields (UBound 5) are required. "12|ANA|V1|dir|tel" has UBound 4, so the
        ' sale is left untouched.
        If UBound(f) < 5 Then Exit Sub
        ventas.lblidcl.Text = f(0)
        ventas.LblNcliente.Text = f(1)
        ventas.TxtRif.Text = f(2)
        ventas.TxtDirv.Text = f(3)
        ventas.TxtTelV.Text = f(4)
        ventas.LblEmail.Text = f(5)
    End Sub

    Private Sub listaClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The option is checked only when the caller has replaced the default caption. With
        ' "Listado de clientes" it stays unchecked and the pick goes to Clientes.
        chkopcion.Checked = chkopcion.Text <> "Listado de clientes"
        Buscar()
    End Sub

    Private Sub Buscar()
        ' Dashes and dots are stripped from both the term and crif, so "V-12.345" matches a stored
        ' "V12345". The same stripped term is also matched against the name, and at most 500 rows
        ' are returned.
        Db1.DataSource = LeerTabla("select cid as ID,crif as `RIF/CI`,cnombre as Nombre,ctelefono as Telefono,ccorreo as Correo,cdireccion as Direccion from clientes where cnombre like @p0 or replace(replace(crif,'-',''),'.','') like @p0 order by cnombre limit 500",
                                               "%" & Replace(Replace(TextBox1.Text.Trim, "-", ""), ".", "") & "%")
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' The search runs only when Enter is pressed, not on every keystroke.
        If e.KeyChar = Chr(13) Then Buscar()
    End Sub

    Private Sub Db1_DoubleClick(sender As Object, e As EventArgs) Handles Db1.DoubleClick
        cmdaceptar.PerformClick()
    End Sub

    Private Sub cmdaceptar_Click(sender As Object, e As EventArgs) Handles cmdaceptar.Click
        If Db1.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is cid, aliased ID in the query.
        Dim cid As String = Db1.CurrentRow.Cells(0).Value.ToString
        ' chkopcion's caption tells where the pick goes.
        If chkopcion.Checked And chkopcion.Text.Contains("Clientes") Then
            Clientes.FindCliente(cid, 0)
        ElseIf chkopcion.Checked And chkopcion.Text.Contains("Ventas") Then
            PonerEnVentas(ObtenerDatosdeClientes(cid, 0))
        ElseIf FormIsOpenYet("Clientes") Then
            Clientes.FindCliente(cid, 0)
        Else
            Clientes.Tag = Val(cid)
            Clientes.MdiParent = Main
            Clientes.Show()
        End If
        Me.Close()
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Lists the gruposcl groups by name and adds new ones. When it is shown modally, it hands the
''' chosen group's id and name back to the Clientes text boxes. Listar reloads the grid after every
''' insert attempt.
''' </summary>
Public Class grupos

    Private Sub grupos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Picking a group is only meaningful when Clientes opened this list modally.
        cmdaceptar.Visible = Me.Modal
        Listar()
    End Sub

    Private Sub Listar()
        Db1.DataSource = LeerTabla("select * from gruposcl order by gnombre")
    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        If txtnombre.Text.Trim = "" Then Exit Sub
        ' The name is cut to 100 characters and stored active (gestado 1) with the cash date from
        ' Main. The box is cleared only when a row was actually inserted.
        If EjecutaSQL("insert into gruposcl(gnombre,gestado,gdate) values(@p0,1,@p1)", Strings.Left(txtnombre.Text.Trim, 100), FechaFormatedYMD(Main.LblFecaja.Text)) > 0 Then txtnombre.Clear()
        Listar()
    End Sub

    Private Sub Db1_DoubleClick(sender As Object, e As EventArgs) Handles Db1.DoubleClick
        ' A double-click selects a group only in modal use, where the accept button is visible.
        If cmdaceptar.Visible Then cmdaceptar.PerformClick()
    End Sub

    Private Sub cmdaceptar_Click(sender As Object, e As EventArgs) Handles cmdaceptar.Click
        If Db1.CurrentRow Is Nothing Then Exit Sub
        ' The first column of gruposcl is its id.
        Clientes.txtidgrupo.Text = Db1.CurrentRow.Cells(0).Value.ToString
        Clientes.txtgrupo.Text = Db1.CurrentRow.Cells("gnombre").Value.ToString
        Me.Close()
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Searches services whose code or description contains the typed text and returns at most 300
''' rows, sorted by description. The chosen code goes to Busqueda.PasarAVentas. Shown runs the first
''' search. Enter in the text box searches again and Down moves to the grid. A double click, the
''' button, or Enter while the grid has focus adds the row, and Escape closes.
''' </summary>
Public Class ListadoServicios

    Private Sub Buscar()
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Sub
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select scode as `Código`, sdescribe as `Descripción`, sdepartamento as Departamento, sventa1 as Precio from servicios where scode like @b or sdescribe like @b order by sdescribe limit 300"
            ' Empty text gives "%%", which matches every service, so the first load lists up to
            ' 300 rows.
            MyCommand.Parameters.AddWithValue("@b", "%" & TextBox1.Text.Trim & "%")
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            ' On failure the grid keeps its earlier rows.
            dbb.DataSource = MyData
        Catch ex As Exception
            CN_Close(CoN)
        End Try
    End Sub

    Private Sub Agregar()
        ' Cells(0) is the Código column of the query.
        If Not btnadd.Enabled Or dbb.CurrentRow Is Nothing Then Exit Sub
        Dim ncode As String = dbb.CurrentRow.Cells(0).Value.ToString
        ' The form closes before the code is handed on.
        Me.Close()
        Busqueda.PasarAVentas(ncode, True)
    End Sub

    Private Sub ListadoServicios_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Buscar()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Buscar() : e.SuppressKeyPress = True
        If e.KeyCode = Keys.Down Then dbb.Focus()
    End Sub

    Private Sub dbb_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbb.CellDoubleClick
        If e.RowIndex >= 0 Then Agregar()
    End Sub

    Private Sub ListadoServicios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter And dbb.Focused Then Agregar() : e.SuppressKeyPress = True
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        Agregar()
    End Sub
End Class

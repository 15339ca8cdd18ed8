''' <summary>
''' Product lookup that feeds the sales window. Buscar fills the grid dbb with up to 300 products
''' whose code, reference or description contains the typed text, ordered by description. It runs
''' once when the window is shown. A row is chosen by double-click, by Enter while the grid has
''' focus, or by TlAdd. Agregar then closes this window and passes the row's code to PasarAVentas,
''' which loads it into ventas and moves to its next field.
''' </summary>
Public Class Busqueda

    Private Sub Buscar()
        ' A failed connection returns silently and leaves the grid as it was.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Sub
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select pcode as `Código`, preferencia as Referencia, pdescribe as `Descripción`, pventa1 as Precio, pexiste as Existencia from productos where pcode like @b or preferencia like @b or pdescribe like @b order by pdescribe limit 300"
            ' The same @b parameter serves all three conditions. The % on both sides matches the
            ' text anywhere, so an empty box lists every product up to the limit.
            MyCommand.Parameters.AddWithValue("@b", "%" & TextBox1.Text.Trim & "%")
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            dbb.DataSource = MyData
        Catch ex As Exception
            ' Any error closes the connection and keeps the previous grid contents.
            CN_Close(CoN)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the picked code into ventas as its search box does on Enter, then moves on to price,
    ''' package or quantity, or adds the line when none of them is enabled.
    ''' </summary>
    Friend Shared Sub PasarAVentas(ByVal ncode As String, ByVal EsServicio As Boolean)
        If Not FormIsOpenYet("ventas") Then MsgBox("¡La ventana de Ventas no está abierta!", MsgBoxStyle.Exclamation, "Ventas") : Exit Sub
        ventas.Activate()
        ventas.lbltipe1.Text = If(EsServicio, "Servicios", "Productos")
        ventas.txtsearch.Text = ncode
        If EsServicio Then
            ' A code that the ventas lookup rejects stops here, before any focus change.
            If Not ventas.BuscaPorinServicios(ncode) Then Exit Sub
        ElseIf Not ventas.BuscaPorProductos(ncode, 0) Then
            Exit Sub
        End If
        ' Focus goes to the first enabled field among price, package (products only) and quantity.
        ' When none is enabled, the line is added with quantity 1.
        If ventas.txtprecio.Enabled Then
            ventas.txtprecio.Focus()
        ElseIf Not EsServicio AndAlso ventas.cmbempaque.Enabled Then
            ventas.cmbempaque.Focus()
        ElseIf ventas.txtcant.Enabled Then
            ventas.txtcant.Focus()
        Else
            ventas.txtcant.Text = "1"
            ventas.ProMaked(True)
        End If
    End Sub

    Private Sub Agregar()
        If Not TlAdd.Enabled Or dbb.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is the Código alias, which is the product's pcode.
        Dim ncode As String = dbb.CurrentRow.Cells(0).Value.ToString
        Me.Close()
        PasarAVentas(ncode, False)
    End Sub

    Private Sub Busqueda_Shown(sender As Object, e As EventArgs) Handles Me.Shown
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

    Private Sub Busqueda_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Enter adds only while the grid has focus; in the search box the same key runs a search
        ' instead.
        If e.KeyCode = Keys.Enter And dbb.Focused Then Agregar() : e.SuppressKeyPress = True
    End Sub

    Private Sub TlAdd_Click(sender As Object, e As EventArgs) Handles TlAdd.Click
        Agregar()
    End Sub

    Private Sub TlSalir_Click(sender As Object, e As EventArgs) Handles TlSalir.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Loads a pick list by type and writes the chosen first-column value back to ventas. Only type 18
''' (sellers) loads anything; the caller uses the returned boolean to decide whether to show the
''' list.
''' </summary>
Public Class Listasimple

    Private TipoLista As Integer

    ''' <summary>
    ''' Loads the list named by ntipo (18: sellers for the current sale line). True when it has rows.
    ''' </summary>
    Friend Function PrepararListados(ByVal ntipo As Integer) As Boolean
        TipoLista = ntipo
        ' TipoLista is already set, so accepting with another type just closes.
        If ntipo <> 18 Then Return False
        Me.Text = "Vendedores"
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select vidvende as ID, vnombre as Vendedor from vendedores order by vnombre"
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            CN_Close(CoN)
            dbl.DataSource = MyData
            ' Returns False for an empty seller table, as it does on errors or a failed
            ' connection.
            Return MyData.Rows.Count > 0
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If dbl.CurrentRow Is Nothing Then Exit Sub
        If TipoLista = 18 Then ventas.lblmultiseller.Text = dbl.CurrentRow.Cells(0).Value.ToString
        Me.Close()
    End Sub

    Private Sub dbl_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbl.CellDoubleClick
        If e.RowIndex >= 0 Then btnaceptar.PerformClick()
    End Sub
End Class

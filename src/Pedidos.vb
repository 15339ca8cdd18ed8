''' <summary>
''' Lists saved orders and loads the chosen one into ventas. When shown, it fills the grid from
''' listadopedidos. Opening requires ventas to be open and empty; it marks the picked order in use,
''' returns the order ventas held to saved status, copies client and discount fields, loads the
''' items and recomputes totals. A double click works like the open button.
''' </summary>
Public Class Pedidos

    ' Saved orders (jtipo 0, jstatus 0); the columns after jtotal are hidden and only fill ventas.
    Private Sub Pedidos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Exit Sub
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            ' Orders with a total of 0 are left out, and the newest come first.
            MyCommand.CommandText = "select jid as Pedido, jfecha as Fecha, jncliente as Cliente, jrif1 as Rif, jtotal as Total, jequipo as Equipo, jdesc, jrec, jidcliente, jdireccion, jtelefono, jmensaje from listadopedidos where jtipo=0 and jstatus=0 and jtotal>0 order by jid desc"
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            CN_Close(CoN)
            dbp.DataSource = MyData
            ' Indexes 0 to 5 (Pedido to Equipo) stay visible.
            For i As Integer = 6 To dbp.Columns.Count - 1
                dbp.Columns(i).Visible = False
            Next
        Catch ex As Exception
            CN_Close(CoN)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the picked order in ventas (opening ventas through its menu when needed), the same way
    ''' ventas reloads its own order on load; an empty order ventas held is released.
    ''' </summary>
    Private Sub btnabrir_Click(sender As Object, e As EventArgs) Handles btnabrir.Click
        If dbp.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(dbp.CurrentRow.DataBoundItem, DataRowView)
        Dim njid As Integer = CInt(Val(r("Pedido").ToString))
        If Not FormIsOpenYet("ventas") Then Main.mnuvender.PerformClick()
        ' Stops when the menu click did not open ventas.
        If Not FormIsOpenYet("ventas") Then Exit Sub
        ' Opening is refused while ventas has lines, so they are not overwritten.
        If ventas.db1.Rows.Count > 0 Then
            MsgBox("¡Existen productos en el pedido actual!" & vbNewLine & "¡No se puede abrir un pedido hasta cerrar el actual!", vbExclamation, "Abrir pedido Guardado")
            Exit Sub
        End If
        Dim anterior As Integer = CInt(Val(ventas.lblpedido.Text))
        ' If the order cannot be marked in use, ventas is left unchanged.
        If Not MarcarPedidoEnUso(njid) Then Exit Sub
        ' The order ventas held before goes back to jstatus 0 so it reappears in this list;
        ' nothing happens when there was none or it is the same order, and update errors are
        ' ignored.
        If anterior > 0 And anterior <> njid Then
            If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
                Try
                    MyCommand.Connection = CoN
                    MyCommand.Parameters.Clear()
                    MyCommand.CommandText = "UPDATE listadopedidos SET jstatus=0 where jid=@jid"
                    MyCommand.Parameters.AddWithValue("@jid", anterior)
                    MyCommand.ExecuteNonQuery()
                    MyCommand.Parameters.Clear()
                Catch ex As Exception
                End Try
                CN_Close(CoN)
            End If
        End If
        ventas.lblpedido.Text = njid
        ventas.lbldpor.Text = CDbl(Val(r("jdesc").ToString))
        ventas.lblprr.Text = CDbl(Val(r("jrec").ToString))
        ventas.lblidcl.Text = r("jidcliente").ToString
        ventas.TxtRif.Text = r("Rif").ToString.ToUpper
        ventas.LblNcliente.Text = r("Cliente").ToString.ToUpper
        ventas.TxtDirv.Text = r("jdireccion").ToString.ToUpper
        ventas.TxtTelV.Text = r("jtelefono").ToString.ToUpper
        ventas.LblMensaje.Text = r("jmensaje").ToString.ToUpper
        ' Items load after the header fields, and AutosumaFac then totals them.
        CargarSuPedido(njid, ventas.db1)
        ventas.AutosumaFac()
        Me.Close()
        ventas.Activate()
    End Sub

    Private Sub dbp_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbp.CellDoubleClick
        If e.RowIndex >= 0 Then btnabrir.PerformClick()
    End Sub

    Private Sub btnsalir_Click(sender As Object, e As EventArgs) Handles btnsalir.Click
        Me.Close()
    End Sub
End Class

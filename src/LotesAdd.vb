''' <summary>
''' Lots with stock (lotesprod) of the product being sold; the pick goes back to ventas.lblnlote
''' (its stock in the Tag) and lblfechalote.
''' </summary>
Public Class LotesAdd

    ''' <summary>
    ''' Lists lots of the product at the given location that still have stock, earliest expiry
    ''' first, so the first row offered is the lot that expires soonest. Returns False on a failed
    ''' connection, an error or no lots.
    ''' </summary>
    Friend Function PrepararEntornosLoad(ByVal ntipo As Integer, ByVal ncode As String, ByVal ndescribe As String, ByVal nmoneda As Byte, ByVal nmonedaprod As Integer, ByVal nubica As Short) As Boolean
        lblproducto.Text = ncode & " - " & ndescribe
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select lt_lote as Lote, lt_fecha as Vence, lt_qty as Existencia from lotesprod where lt_code=@code and lt_ubica=@ubica and lt_qty>0 order by lt_fecha"
            MyCommand.Parameters.AddWithValue("@code", ncode)
            MyCommand.Parameters.AddWithValue("@ubica", nubica)
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            dbl.DataSource = MyData
            Return MyData.Rows.Count > 0
        Catch ex As Exception
            ' Parameters are cleared on both paths so the shared MyCommand carries no @code or
            ' @ubica into later queries.
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            Return False
        End Try
    End Function

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If dbl.CurrentRow Is Nothing Then Exit Sub
        ' Columns are read by name through the bound row, not by cell position.
        Dim r As DataRowView = CType(dbl.CurrentRow.DataBoundItem, DataRowView)
        ventas.lblnlote.Text = r("Lote").ToString
        ' The lot's stock travels in the Tag.
        ventas.lblnlote.Tag = r("Existencia").ToString
        ' A null expiry gives empty text. Otherwise the date goes through yyyy-MM-dd text into
        ' FechaFormatedCustomFromYMD.
        ventas.lblfechalote.Text = If(IsDBNull(r("Vence")), "", FechaFormatedCustomFromYMD(CDate(r("Vence")).ToString("yyyy-MM-dd")))
        Me.Close()
    End Sub

    Private Sub dbl_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbl.CellDoubleClick
        If e.RowIndex >= 0 Then btnaceptar.PerformClick()
    End Sub
End Class

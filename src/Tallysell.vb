''' <summary>
''' Sizes and colours with stock (tallacolorprod) of the product being sold; ntip 1 both, 2 sizes,
''' 3 colours. The pick goes back to ventas.lbllatalla and lblelcolor.
''' </summary>
Public Class Tallysell

    ''' <summary>
    ''' ntip is kept here so that DataBindingComplete can choose the visible columns after binding.
    ''' </summary>
    Private TipoVista As Short

    Private Sub dbl_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dbl.DataBindingComplete
        ' The guard skips binding events that fire before the query's five columns exist.
        If dbl.Columns.Count < 4 Then Exit Sub
        dbl.Columns(0).Visible = False
        dbl.Columns(1).Visible = False
        ' The two id columns are always hidden; size shows unless ntip is 3 and colour unless it
        ' is 2, so ntip 2 shows Talla and Existencia.
        dbl.Columns(2).Visible = (TipoVista <> 3)
        dbl.Columns(3).Visible = (TipoVista <> 2)
    End Sub

    Friend Function PrepararAmbiente(ByVal ntipo As Integer, ByVal ntip As Short, ByVal ncode As String, ByVal ndescribe As String, ByVal nexiste As Double, ByVal nubica As Integer) As Boolean
        lblproducto.Text = ncode & " - " & ndescribe
        TipoVista = ntip
        ' A failed connection returns False, the same as a product with no stock in sizes or
        ' colours.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Try
            Dim filtro As String = ""
            ' ntip 2 lists only rows that have a size id, ntip 3 only rows that have a colour id,
            ' and ntip 1 lists every row.
            If ntip = 2 Then filtro = " and tc_talla>0"
            If ntip = 3 Then filtro = " and tc_color>0"
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            ' The left joins keep rows whose size or colour id has no name; only positive
            ' quantities at the given location are listed.
            MyCommand.CommandText = "select tc_talla, tc_color, t.tatipo as Talla, c.catipo as Color, tc_qty as Existencia from tallacolorprod left join tyctallvinc t on t.taid=tc_talla left join tyccolorvinc c on c.caid=tc_color where tc_code=@code and tc_ubica=@ubica and tc_qty>0" & filtro & " order by t.tatipo, c.catipo"
            MyCommand.Parameters.AddWithValue("@code", ncode)
            MyCommand.Parameters.AddWithValue("@ubica", nubica)
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            ' Binding raises DataBindingComplete, which applies TipoVista to the new columns.
            dbl.DataSource = MyData
            Return MyData.Rows.Count > 0
        Catch ex As Exception
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            Return False
        End Try
    End Function

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If dbl.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(dbl.CurrentRow.DataBoundItem, DataRowView)
        ' The ids go back through Val, so an empty or NULL id becomes 0.
        ventas.lbllatalla.Text = Val(r("tc_talla").ToString)
        ventas.lblelcolor.Text = Val(r("tc_color").ToString)
        Me.Close()
    End Sub

    Private Sub dbl_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbl.CellDoubleClick
        ' A double-click on the header (row −1) is ignored; any data row accepts the pick.
        If e.RowIndex >= 0 Then btnaceptar.PerformClick()
    End Sub
End Class

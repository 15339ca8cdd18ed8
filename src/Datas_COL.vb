''' <summary>ID types for Colombia (and Ecuador), in cidentifica code order (see Prod_listados.ListaIdentifica).</summary>
Public Class Datas_COL
    Public Sub Listar_Identificacion(ByVal cbo As ComboBox)
        cbo.Items.Clear()
        cbo.Items.AddRange(Prod_listados.ListaIdentifica())
    End Sub
End Class

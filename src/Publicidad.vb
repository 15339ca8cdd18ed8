''' <summary>
''' Customer screen: EscribeInVisorPublicity fills the client, the items of the sale and the totals.
''' </summary>
Public Class Publicidad

    Private Sub Publicidad_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The second monitor, when there is one, faces the customer.
        Dim pantallas() As Screen = Screen.AllScreens
        If pantallas.Length > 1 Then
            Dim otra As Screen = pantallas.First(Function(s) Not s.Primary)
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = otra.Bounds.Location
        End If
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ' Quantity and price take what they need; the description fills the rest of the item column.
    Friend Sub ReOrdenarColumnas()
        DbCuenta.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DbCuenta.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DbCuenta.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DbCuenta.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DbCuenta.ClearSelection()
    End Sub

    Private Sub Publicidad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class

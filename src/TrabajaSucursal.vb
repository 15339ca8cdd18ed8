''' <summary>
''' Replays a change on every branch of the sucursal table. lblaqui is the kind of change (6: a new
''' client, whose RIF is in lblparametros; any other: the statement in lblsentencias).
''' </summary>
Public Class TrabajaSucursal

    ' INSERT for the branch copy of the local client with this RIF, under the same cid so that later
    ' edits replayed by cid reach it (its fingerprint stays local); its values go into Valores, as @p0, @p1, ...
    Private Function SentenciaClienteNuevo(ByVal nrif As String, ByVal Valores As List(Of Object)) As String
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return ""
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "select * from clientes where crif=@crif limit 1"
            MyCommand.Parameters.AddWithValue("@crif", nrif)
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            If MyData.Rows.Count = 0 Then Return ""
            Dim cols As New List(Of String), vals As New List(Of String)
            For Each c As DataColumn In MyData.Columns
                If c.ColumnName = "chuella" Then Continue For
                cols.Add(c.ColumnName)
                vals.Add("@p" & Valores.Count)
                Valores.Add(MyData.Rows(0)(c))
            Next
            Return "INSERT INTO clientes(" & String.Join(",", cols) & ") VALUES(" & String.Join(",", vals) & ")"
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function

    ' The dialog is shown again for each change, so the work starts every time it becomes visible.
    Private Sub TrabajaSucursal_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then BeginInvoke(New MethodInvoker(AddressOf Replicar))
    End Sub

    Private Sub Replicar()
        btncerrar.Enabled = False
        lstlog.Items.Clear()
        Application.DoEvents()
        Dim sentencia As String = lblsentencias.Text
        Dim valores As New List(Of Object)
        If Val(lblaqui.Text) = 6 Then sentencia = SentenciaClienteNuevo(lblparametros.Text, valores)
        Dim sucursales As New DataTable
        If sentencia <> "" AndAlso ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then
            Try
                MyCommand.Connection = CoN
                MyCommand.Parameters.Clear()
                MyCommand.CommandText = "select suc_ip, suc_equipo from sucursal"
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(sucursales)
            Catch ex As Exception
            End Try
            CN_Close(CoN)
        End If
        If sentencia = "" Then lstlog.Items.Add("No hay datos que enviar")
        For Each r As DataRow In sucursales.Rows
            Dim ip As String = r("suc_ip").ToString
            If ip = "" Then Continue For
            lstlog.Items.Add(r("suc_equipo").ToString & " (" & ip & ")...")
            Application.DoEvents()
            Dim ok As Boolean = CrearVariosSuc(ip, UserDordaBexRoot, PassDordaBexRoot, DBGlobal, sentencia, 1, valores.ToArray)
            lstlog.Items(lstlog.Items.Count - 1) = r("suc_equipo").ToString & " (" & ip & "): " & If(ok, "Actualizada", "Sin conexión")
            Application.DoEvents()
        Next
        btncerrar.Enabled = True
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' A small browser window: Back and Forward step wbro1 through its history, Close closes the form,
''' and EsconderBarra hides or shows the Barra strip.
''' </summary>
Public Class web1

    ' True hides the navigation bar.
    Friend Sub EsconderBarra(ByVal Esconder As Boolean)
        Barra.Visible = Not Esconder
    End Sub

    Private Sub btnatras_Click(sender As Object, e As EventArgs) Handles btnatras.Click
        wbro1.GoBack()
    End Sub

    Private Sub btnadelante_Click(sender As Object, e As EventArgs) Handles btnadelante.Click
        wbro1.GoForward()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class

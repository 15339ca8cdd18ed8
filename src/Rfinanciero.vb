''' <summary>
''' Takes a report's starting data but shows only the given title, as the window caption.
''' </summary>
Public Class Rfinanciero

    Friend Sub SetDatosIniciales(ByVal ncodigo As String, ByVal nnombre As String, ByVal fdesde As String, ByVal fhasta As String, ByVal ntitulo As String, ByVal n1 As Integer, ByVal n2 As Integer, ByVal n3 As Integer, ByVal l1 As Boolean, ByVal l2 As Boolean)
        Me.Text = ntitulo
    End Sub

End Class

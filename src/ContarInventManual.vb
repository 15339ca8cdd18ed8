''' <summary>
''' SetDatosIniciales sets the window caption to the title it receives.
''' </summary>
Public Class ContarInventManual

    Friend Sub SetDatosIniciales(ByVal ntipo As Integer, ByVal ntitulo As String, ByVal fdesde As String, ByVal fhasta As String)
        Me.Text = ntitulo
    End Sub

End Class

''' <summary>
''' IniciaLocal shows the given call number as the lblllamada label's text.
''' </summary>
Public Class Departamentos

    Friend Sub IniciaLocal(ByVal nllamada As Integer)
        lblllamada.Text = nllamada
    End Sub

End Class

Public Class ComprasAnalist

    ' Receives the supplier and the periods of the analysis; the analysis itself is outside this commit.
    Friend Sub PreparaEntonro(ByVal idprov As Integer, ByVal idmoneda As Integer, ByVal nprov As String, ByVal ndias As Integer, ByVal ndiasref As Integer)
        Me.Text = "Recomendaciones en compras - " & nprov
    End Sub

End Class

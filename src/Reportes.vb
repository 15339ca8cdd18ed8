''' <summary>
''' Titles the window with the historical reports caption and the given period.
''' </summary>
Public Class Reportes

    Friend Sub PrepararEntorno(ByVal ntipo As Integer, ByVal fdesde As String, ByVal fhasta As String, ByVal nperiodo As String)
        Me.Text = "Históricos Reportes - " & nperiodo
    End Sub

End Class

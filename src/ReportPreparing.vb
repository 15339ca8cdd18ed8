''' <summary>
''' Shows progress while a report is built. PreparaEntornoBar resets the bar and sets its maximum
''' and caption, ProgresoBar moves it and repaints, and Terminar fills the bar, then closes and
''' disposes the form.
''' </summary>
Public Class ReportPreparing

    Friend Sub PreparaEntornoBar(ByVal Nocu As Integer, ByVal Ninforme As String)

        pb1.Value = 0
        pb1.Maximum = Nocu
        LblCaption.Text = Ninforme
    End Sub

    Friend Sub ProgresoBar(ByVal Nocu As Integer)
        pb1.Value = Nocu
        Me.Refresh()
    End Sub

    Friend Sub Terminar()
        pb1.Value = pb1.Maximum
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ReportPreparing_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Refresh()
    End Sub

End Class

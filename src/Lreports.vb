''' <summary>
''' Exports the result grid, titled with lbltitulor, to a file the user chooses, and closes on
''' request.
''' </summary>
Public Class Lreports

    Private Sub cmdexportar_Click(sender As Object, e As EventArgs) Handles cmdexportar.Click
        If dbhResult.RowCount = 0 Then Exit Sub
        Dim ComDlg As New SaveFileDialog
        ComDlg.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        If ComDlg.ShowDialog = DialogResult.OK Then
            ' Tab is the delimiter for both filter choices, so a .csv file is also tab-separated.
            If ExportarReporteS(dbhResult, lbltitulor.Text, ComDlg.FileName, "", vbTab, False) Then
                MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information, "Exportar")
            End If
        End If
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

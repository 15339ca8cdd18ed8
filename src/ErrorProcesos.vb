''' <summary>
''' Retries the server connection once the form is shown: up to ten attempts, four seconds apart,
''' stopping early when one succeeds, and only then enabling Button1 so the user can close it. The
''' counter field is shared between the retry loop and the success check.
''' </summary>
Public Class ErrorProcesos
    Private nqueso As Byte = 0

    Friend Sub DibujarProceso(ByVal oopp As Byte, ByVal nqueso As String)

        If oopp = 0 Then 'caso de no hay red de servidor
            Label1.Text = "Ha ocurrido un error tratando de conectar con el servidor de base de datos, no se procesó el ultimo documento, revise la carpeta de errores en la ruta local"
            nqueso = 0
        End If

    End Sub


    Public Sub Sumbar()
        While nqueso < 10
            Me.Text = "Haciendo pruebas " & (nqueso + 1)
            ' Waits four seconds while pumping messages, so the form repaints and shows the
            ' attempt number during the wait.
            Dim espera As Date = Date.Now.AddMilliseconds(4000)
            While Date.Now < espera
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While

            ' On success the counter jumps to 10 and the increment below makes it 11, ending the
            ' loop; for example, success on attempt 3 goes 2, 10, 11.
            If RecoenctarConservidor() = 10 Then
                nqueso = 10
            End If

            nqueso += 1
        End While
        Button1.Enabled = True

    End Sub
#Region "CONEXION CON SERVIDOR"
    Private Function RecoenctarConservidor() As Byte
        Dim retorno As Byte

        retorno = 10

        If Not CargarSetupValues() Then
            'si falla retornar 0
            Me.Refresh()
            Return 0
        End If

        Return (10)

    End Function
#End Region

    Private Sub ErrorProcesos_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Sumbar()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class

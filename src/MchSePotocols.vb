' Card terminal (Merchant VPOS) start-up on this station: prepares the voucher folder and loads the terminal settings.
Public Class MchSePotocols
    Friend Function Iniciar_Configuraciones(ByVal ModoVpos As Integer) As Boolean
        If ModoVpos <= 0 Then Return False
        Try
            IO.Directory.CreateDirectory(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "vc_i1"))
        Catch ex As Exception
            Return False
        End Try
        Return New cryptomonedas().AbreConfInicial()
    End Function
End Class

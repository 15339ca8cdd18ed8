Public Class FuncionesGymTests
    ' StationCheck turns a member's plan and grace codes into days through these pairs.
    <Fact>
    Public Sub PlanAndGraceLabelsTurnIntoTheirDays()
        Dim f As New Gym.Funciones_Gym
        Assert.Equal(60, f.ConvertirTarifasPlaninDays(f.TarifasPlanINT("60 días")))
        Assert.Equal(90, f.ConvertirTarifasPlaninDays(f.TarifasPlanINT(f.TarifasPlanSTR(7))))
        Assert.Equal(0, f.ConvertirTarifasPlaninDays(f.TarifasPlanINT("No definido")))
        Assert.Equal(1, f.ConvertirGraceDaysInDays(f.GraceDaysINT(f.GraceDaysSTR(3))))
        Assert.Equal(0, f.ConvertirGraceDaysInDays(f.GraceDaysINT("1 día")))
    End Sub
End Class

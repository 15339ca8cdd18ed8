Imports System.Globalization

''' <summary>
''' The licence probe. Sets Ltrue (licensed, plan 1) or LdemoX (1 demo from its registration date to 30 days later, 2 monthly
''' "emprendedor" plan) from this copy's registration. An activated licence counts only once the
''' activation server confirms it (SoloLocal False); SoloLocal True reuses that session's answer.
''' </summary>
Public Class ParamOnlyDordaBex
    Private Shared Confirmado As String = ""

    Public Function YesIniciarParamDataD3All(ByVal rif As String, ByVal SoloLocal As Boolean) As Boolean
        Ltrue = False
        LdemoX = 0
        Dim r As String() = ParamOnlyD3xD.LeerRegistro()
        If r Is Nothing OrElse r.Length < 4 Then Return False
        Dim x As New ParamOnlyD3xD
        If Not String.Equals(r(1), rif, StringComparison.OrdinalIgnoreCase) OrElse r(3) <> x.GetHardCode() Then Return False
        If r(0) = "DEMO" Then
            Dim d As Date
            If Date.TryParseExact(r(2), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) AndAlso Today >= d AndAlso Today < d.AddDays(ParamOnlyD3xD.DiasDemo) Then LdemoX = 1
            Return False
        End If
        If r(0) <> "LIC" OrElse r.Length < 9 Then Return False
        If Not SoloLocal Then
            Dim resp As String() = Split(x.PrepararDataAndEnviar(1, 0, CByte(Val(r(5))), r(3), r(7), r(8), rif, NombreEmpresa.ToString, CodigoCountryMain, "", "",
                                                                  DirEmpresa.ToString, "", TelEmpresa.ToString, "", x.GetIpLocal(), r(3), "1.0.10", YoSoy), "|")
            Confirmado = If(resp(0) = "201", rif.ToUpper, "")
        End If
        If Confirmado = "" Or Confirmado <> rif.ToUpper Then Return False
        If Val(r(6)) = 1 Then Ltrue = True Else LdemoX = 2
        Return True
    End Function
End Class

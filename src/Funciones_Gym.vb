''' <summary>
''' Translates between integer codes and the Spanish labels shown for gender, identification type,
''' plan length and grace period. It also turns plan and grace codes into day counts. Each category
''' has a STR function (code to label) and an INT function (label to code), so a choice can be
''' stored as a number and shown again. The day converters take the same codes as the plan and grace
''' label functions.
''' </summary>
Public Class Funciones_Gym
    Function TipoGeneroSTR(ilol As Integer) As String
        ' Only 0 gives "Masculino"; every other code, negative ones included, gives "Femenino".
        Select Case ilol
            Case 0
                Return "Masculino"
            Case Else
                Return "Femenino"
        End Select
    End Function

    Function TipoGeneroINT(ilol As String) As Integer
        ' Any text other than exactly "Masculino", including an empty string or different casing,
        ' becomes 1, which TipoGeneroSTR turns into "Femenino".
        Select Case ilol
            Case "Masculino"
                Return 0
            Case Else
                Return 1
        End Select
    End Function

    Function TiposIdentificaSTR(ilol As Integer) As String
        ' Codes 1 to 4 are the known types; 0 and any unknown code give "No Aplica", which
        ' TiposIdentificaINT maps back to 0.
        Select Case ilol
            Case 1
                Return "Cédula"
            Case 2
                Return "Pasaporte"
            Case 3
                Return "Acta Nacimiento"
            Case 4
                Return "Otro documento"
            Case Else
                Return "No Aplica"
        End Select
    End Function

    Function TiposIdentificaINT(ilol As String) As Integer
        Select Case ilol
            Case "Cédula"
                Return 1
            Case "Pasaporte"
                Return 2
            Case "Acta Nacimiento"
                Return 3
            Case "Otro documento"
                Return 4
            Case Else
                Return 0
        End Select
    End Function

    Friend Function TarifasPlanSTR(ine As Integer) As String
        ' Codes are not in day order: 1 is 30 days, while the longer 60 and 90 day plans are codes
        ' 6 and 7.
        Select Case ine
            Case 1
                Return "30 días"
            Case 2
                Return "15 días"
            Case 3
                Return "7 días"
            Case 4
                Return "5 días"
            Case 5
                Return "1 día"
            Case 6
                Return "60 días"
            Case 7
                Return "90 días"
            Case Else
                Return "No definido"
        End Select
    End Function

    Friend Function TarifasPlanINT(ine As String) As Integer
        Select Case ine
            Case "30 días"
                Return 1
            Case "15 días"
                Return 2
            Case "7 días"
                Return 3
            Case "5 días"
                Return 4
            Case "1 día"
                Return 5
            Case "60 días"
                Return 6
            Case "90 días"
                Return 7
            Case Else
                Return 0
        End Select
    End Function


    Friend Function ConvertirTarifasPlaninDays(ine As Integer) As Integer
        ' Uses the same codes as TarifasPlanSTR, e.g. code 2 is "15 días" there and 15 here;
        ' unknown codes give 0 days.
        Select Case ine
            Case 1
                Return 30
            Case 2
                Return 15
            Case 3
                Return 7
            Case 4
                Return 5
            Case 5
                Return 1
            Case 6
                Return 60
            Case 7
                Return 90
            Case Else
                Return 0
        End Select
    End Function


    Friend Function GraceDaysSTR(ine As Integer) As String
        ' Code 1 is the longest grace period (5 days) and 3 the shortest, and each label must
        ' match GraceDaysINT exactly for the round trip.
        Select Case ine
            Case 1
                Return "5 días"
            Case 2
                Return "3 días"
            Case 3
                Return "1 días"
            Case Else
                Return "No definido"
        End Select
    End Function

    Friend Function GraceDaysINT(ine As String) As Integer
        Select Case ine
            Case "5 días"
                Return 1
            Case "3 días"
                Return 2
            Case "1 días"
                Return 3
            Case Else
                Return 0
        End Select
    End Function


    Friend Function ConvertirGraceDaysInDays(ine As Integer) As Integer
        ' Same codes as GraceDaysSTR, e.g. code 2 gives 3 days and any other code gives 0.
        Select Case ine
            Case 1
                Return 5
            Case 2
                Return 3
            Case 3
                Return 1
            Case Else
                Return 0
        End Select
    End Function

End Class

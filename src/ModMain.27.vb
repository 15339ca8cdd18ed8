Imports System.Globalization

Partial Module ModMain

    ''' <summary>
    ''' An amount as SQL text with "." as decimal point and no grouping. Text is read in the current
    ''' culture ("1.234,50" in es-VE gives "1234.5"); empty or non-numeric text gives "0".
    ''' </summary>
    Friend Function PrepararMontosDBLparaDB(ByVal nmonto As Object) As String
        Dim valor As Double
        If nmonto Is Nothing OrElse IsDBNull(nmonto) Then Return "0"
        If TypeOf nmonto Is String Then
            If Not Double.TryParse(CStr(nmonto).Trim, NumberStyles.Number Or NumberStyles.AllowExponent, CultureInfo.CurrentCulture, valor) Then Return "0"
        Else
            valor = CDbl(nmonto)
        End If
        Return valor.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Number text read from the database, with "." or "," as decimal mark, in the local form: "12.5"
    ''' gives "12,5" where the culture writes commas. Empty text gives "0".
    ''' </summary>
    Friend Function Reemplazardecimales(ByVal ncifra As String) As String
        If ncifra Is Nothing OrElse ncifra.Trim = "" Then Return "0"
        Dim sep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Return ncifra.Trim.Replace(".", sep).Replace(",", sep)
    End Function

    ' Tecla "." o "," -> codigo del separador decimal local
    Friend Function Cambiadecimales(ByVal ntecla As Char) As Integer
        Return AscW(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.Chars(0))
    End Function

    ''' <summary>
    ''' 0 is the main currency Mone, 1 to 5 are Monex1 to Monex5; any other id gives Mone.
    ''' </summary>
    Friend Function DevMonedaSTR(ByVal idmoneda As Integer) As String
        Select Case idmoneda
            Case 1 : Return Monex1.ToString
            Case 2 : Return Monex2.ToString
            Case 3 : Return Monex3.ToString
            Case 4 : Return Monex4.ToString
            Case 5 : Return Monex5.ToString
        End Select
        Return Mone.ToString
    End Function

    Friend Function DevMonedaID(ByVal nmoneda As String) As Integer
        Select Case nmoneda
            Case "", Mone.ToString : Return 0
            Case Monex1.ToString : Return 1
            Case Monex2.ToString : Return 2
            Case Monex3.ToString : Return 3
            Case Monex4.ToString : Return 4
            Case Monex5.ToString : Return 5
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Collection rate (otrmoney vcambioa) of a currency name; 1 for the main currency, 0 when unknown
    ''' or not configured.
    ''' </summary>
    Friend Function DevMonedaValorcambioDeCobroDBL(ByVal nmoneda As String) As Double
        If nmoneda = Mone.ToString Then Return 1
        Select Case DevMonedaID(nmoneda)
            Case 1 : Return Vmonexa1
            Case 2 : Return Vmonexa2
            Case 3 : Return Vmonexa3
            Case 4 : Return Vmonexa4
            Case 5 : Return Vmonexa5
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Internal rate (otrmoney vcambiob, the one copied to products) of a currency name; 1 for the main
    ''' currency, 0 when unknown or not configured.
    ''' </summary>
    Friend Function DevMonedaValorcambioInternaDBL(ByVal nmoneda As String) As Double
        If nmoneda = Mone.ToString Then Return 1
        Select Case DevMonedaID(nmoneda)
            Case 1 : Return Vmonexb1
            Case 2 : Return Vmonexb2
            Case 3 : Return Vmonexb3
            Case 4 : Return Vmonexb4
            Case 5 : Return Vmonexb5
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Tax slot names: 0 exempt, 1 to 3 are Iva1 to Iva3, 4 and 5 carry no rate. Order must match
    ''' DevTaxNameINT.
    ''' </summary>
    Friend Function DevTaxNameSTR(ByVal ntax As Integer) As String
        Select Case ntax
            Case 1 : Return "GENERAL"
            Case 2 : Return "REDUCIDO"
            Case 3 : Return "ADICIONAL"
            Case 4 : Return "PERCIBIDO"
            Case 5 : Return "OTROS"
        End Select
        Return "EXENTO"
    End Function

    Friend Function DevTaxNameINT(ByVal ename As String) As Integer
        Select Case UCase(Trim(ename))
            Case "GENERAL" : Return 1
            Case "REDUCIDO" : Return 2
            Case "ADICIONAL" : Return 3
            Case "PERCIBIDO" : Return 4
            Case "OTROS" : Return 5
        End Select
        Return 0
    End Function

    ' Tasa actual en porcentaje (16 = 16%) del impuesto por nombre
    Friend Function DevTaxNowValorDbl(ByVal ename As Object) As Double
        Select Case DevTaxNameINT(Convert.ToString(ename))
            Case 1 : Return Iva1
            Case 2 : Return Iva2
            Case 3 : Return Iva3
        End Select
        Return 0
    End Function

    ' Codigo de cidentifica / cjuridic: posicion en las listas de Prod_listados (0 si no esta)
    Friend Function DevIdentificaINT(ByVal nidentifica As String) As Integer
        Return Math.Max(0, Array.IndexOf(Prod_listados.ListaIdentifica(), nidentifica))
    End Function

    Friend Function DevjuridicoINT(ByVal njuridico As String) As Integer
        Return Math.Max(0, Array.IndexOf(Prod_listados.ListaJuridico, njuridico))
    End Function

    ''' <summary>
    ''' Loads the country's tax-id name, tax name, country name and currency symbol from
    ''' CodigoCountryMain.
    ''' </summary>
    Friend Sub PrepararFormatosdePaises()
        Dim iProdLibr As New Prod_listados
        Dim pais As DataCountryIntegred = iProdLibr.Dev_Data_Integrated_Countries(CodigoCountryMain)
        MyCodeCountry = CodigoCountryMain
        IDpais.Length = 0
        IDpais.Append(pais.nombreIdentificaPaisRifNitSTR)
        IVApais.Length = 0
        IVApais.Append(pais.nombreIMpuestoSTR)
        NombrePais.Length = 0
        NombrePais.Append(pais.nombrPaisSTR)
        MoneSimb.Length = 0
        MoneSimb.Append(pais.monedaSimboloCortoPaisSTR)
    End Sub

    ''' <summary>
    ''' True when this machine writes dates month first, i.e. the probe (a day above 12 first, as
    ''' "28/01/2013") is not a valid date here.
    ''' </summary>
    Friend Function EF_fechas(ByVal nprueba As String) As Boolean
        Return Not IsDate(nprueba)
    End Function

    ''' <summary>
    ''' Date of a program date text (LblFecaja form, dd/MM/yyyy or MM/dd/yyyy as EF_fechas says, or
    ''' yyyy-MM-dd); other text goes through CDate.
    ''' </summary>
    Friend Function EformatTime(ByVal nfecha As String) As Date
        Dim dFecha As Date
        Dim Formato As String = If(EF_fechas("28/01/2013"), "M/d/yyyy", "d/M/yyyy")
        If Date.TryParseExact(Trim(nfecha), {Formato, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, dFecha) Then Return dFecha.Date
        Return CDate(nfecha).Date
    End Function

    ' Hora del reloj del programa ("hh:mm tt") en 24 horas HH:mm:ss; si no se puede leer, la hora actual
    Friend Function PrepararFormatoTimeFree(ByVal nhora As String) As String
        Dim dHora As Date
        If Date.TryParse(nhora, dHora) Then Return Format(dHora, "HH:mm:ss")
        Return Format(Now, "HH:mm:ss")
    End Function

    Friend Function Dev_Mes(ByVal nmes As Integer) As String
        Dim Meses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}
        If nmes < 1 Or nmes > 12 Then Return ""
        Return Meses(nmes - 1)
    End Function

    ' Quita separadores de campo y caracteres no validos en nombres de archivo
    Friend Function ReemP(ByVal ntexto As String) As String
        If ntexto Is Nothing Then Return ""
        For Each c As String In {"|", "{", "}", "\", "/", ":", "*", "?", """", "<", ">", vbTab}
            ntexto = ntexto.Replace(c, "")
        Next
        Return ntexto
    End Function

    ' hcolormain guarda el color ARGB principal; 0 deja el predeterminado
    Friend Sub Definecolor(ByVal ncolor As Integer)
        If ncolor <> 0 Then MyColorDordaBex = Color.FromArgb(255, Color.FromArgb(ncolor))
    End Sub

End Module

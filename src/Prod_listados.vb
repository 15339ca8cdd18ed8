Imports System.Globalization

''' <summary>
''' Fixed lists of the program: integrated countries (ISO numeric code, currency, tax-id name),
''' client ID types, person types and card-payment operators.
''' </summary>
Public Class Prod_listados
    ' Code, country, tax, short/long currency symbol, tax-id name, ISO alpha-3/alpha-2, tax base, decimal point
    Private Shared ReadOnly Paises As String()() = {
        New String() {"32", "Argentina", "IVA", "$", "ARS", "CUIT", "ARG", "AR", "Base Imponible", "0"},
        New String() {"68", "Bolivia", "IVA", "Bs", "BOB", "NIT", "BOL", "BO", "Base Imponible", "0"},
        New String() {"76", "Brasil", "ICMS", "R$", "BRL", "CNPJ", "BRA", "BR", "Base de Cálculo", "0"},
        New String() {"152", "Chile", "IVA", "$", "CLP", "RUT", "CHL", "CL", "Base Imponible", "0"},
        New String() {"170", "Colombia", "IVA", "$", "COP", "NIT", "COL", "CO", "Base Gravable", "0"},
        New String() {"188", "Costa Rica", "IVA", "C", "CRC", "Cédula Jurídica", "CRI", "CR", "Base Imponible", "0"},
        New String() {"218", "Ecuador", "IVA", "$", "USD", "RUC", "ECU", "EC", "Base Imponible", "0"},
        New String() {"222", "El Salvador", "IVA", "$", "USD", "NIT", "SLV", "SV", "Base Imponible", "1"},
        New String() {"724", "España", "IVA", "€", "EUR", "NIF", "ESP", "ES", "Base Imponible", "0"},
        New String() {"840", "Estados Unidos", "Sales Tax", "$", "USD", "EIN", "USA", "US", "Taxable Amount", "1"},
        New String() {"320", "Guatemala", "IVA", "Q", "GTQ", "NIT", "GTM", "GT", "Base Imponible", "1"},
        New String() {"340", "Honduras", "ISV", "L", "HNL", "RTN", "HND", "HN", "Base Imponible", "1"},
        New String() {"484", "México", "IVA", "$", "MXN", "RFC", "MEX", "MX", "Base Gravable", "1"},
        New String() {"558", "Nicaragua", "IVA", "C$", "NIO", "RUC", "NIC", "NI", "Base Imponible", "1"},
        New String() {"591", "Panamá", "ITBMS", "B/.", "PAB", "RUC", "PAN", "PA", "Base Imponible", "1"},
        New String() {"600", "Paraguay", "IVA", "Gs", "PYG", "RUC", "PRY", "PY", "Base Imponible", "0"},
        New String() {"604", "Perú", "IGV", "S/", "PEN", "RUC", "PER", "PE", "Base Imponible", "1"},
        New String() {"214", "República Dominicana", "ITBIS", "RD$", "DOP", "RNC", "DOM", "DO", "Base Imponible", "1"},
        New String() {"858", "Uruguay", "IVA", "$", "UYU", "RUT", "URY", "UY", "Base Imponible", "0"},
        New String() {"862", "Venezuela", "IVA", "Bs.", "VES", "RIF", "VEN", "VE", "Base Imponible", "0"}}

    ''' <summary>Person types by cjuridic code; DevjuridicoINT is the index here.</summary>
    Friend Shared ReadOnly ListaJuridico As String() = {"Persona Natural", "Persona Jurídica"}

    ''' <summary>
    ''' ID types by cidentifica code; DevIdentificaINT is the index here. Code 1 is the country's tax id
    ''' (IDpais); codes 0-2 are the general list, 3 and up are the extra types of Datas_COL.
    ''' </summary>
    Friend Shared Function ListaIdentifica() As String()
        Return {"Cédula", IDpais.ToString, "Pasaporte", "Cédula de Extranjería", "Tarjeta de Identidad",
                "Tarjeta de Extranjería", "Registro Civil", "Documento Extranjero", "NIT de otro país", "PEP"}
    End Function

    Private Shared ReadOnly Operadores As String() = {"OPERADOR BANCARIO", "VISA", "MASTERCARD", "MAESTRO",
        "AMERICAN EXPRESS", "DINERS CLUB", "DISCOVER", "JCB"}

    Public Sub Country_list_integred(ByVal cbo As ComboBox)
        cbo.Items.Clear()
        For Each p As String() In Paises
            cbo.Items.Add(p(1))
        Next
    End Sub

    ''' <summary>ISO numeric code of a country name (case and accents ignored); 0 when unknown.</summary>
    Public Function Dev_Code_Countries_IntegratedINT(ByVal npais As String) As Integer
        If npais Is Nothing Then Return 0
        Dim cmp As CompareInfo = CultureInfo.InvariantCulture.CompareInfo
        For Each p As String() In Paises
            If cmp.Compare(p(1), npais.Trim, CompareOptions.IgnoreCase Or CompareOptions.IgnoreNonSpace) = 0 Then Return CInt(p(0))
        Next
        Return 0
    End Function

    ''' <summary>A country's data by code; an unknown code gives a blank country.</summary>
    Friend Function Dev_Data_Integrated_Countries(ByVal ncode As Integer) As DataCountryIntegred
        For Each p As String() In Paises
            If CInt(p(0)) = ncode Then
                Return New DataCountryIntegred(p(0), p(1), "Cliente", p(2), p(3), p(4), p(5), p(6), p(7), "FACTURA", p(8),
                                               "¡Fecha con formato incorrecto!", "¡Monto con formato incorrecto!", p(9) = "1")
            End If
        Next
        Return New DataCountryIntegred("0", "", "Cliente", "Impuesto", "", "", "ID Fiscal", "", "", "FACTURA", "Base Imponible",
                                       "¡Fecha con formato incorrecto!", "¡Monto con formato incorrecto!", False)
    End Function

    Public Function DevJuridicoSTR(ByVal ncode As Integer) As String
        If ncode < 0 Or ncode >= ListaJuridico.Length Then ncode = 0
        Return ListaJuridico(ncode)
    End Function

    Public Function DevIdentificaSTR(ByVal ncode As Integer) As String
        Dim l As String() = ListaIdentifica()
        If ncode < 0 Or ncode >= l.Length Then ncode = 0
        Return l(ncode)
    End Function

    Public Function DevOperadorBanciorSTR(ByVal ncode As Integer) As String
        If ncode < 0 Or ncode >= Operadores.Length Then ncode = 0
        Return Operadores(ncode)
    End Function
End Class

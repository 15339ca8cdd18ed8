''' <summary>
''' Holds one country's settings as read-write text properties plus one Boolean flag, all filled
''' positionally by the single constructor; nothing here validates, formats or reads the values
''' back.
''' </summary>
Friend Class DataCountryIntegred

    'DATA DEL PAIS
    Property codigoNumPaisSTR As String
    Property nombreClienteSTR As String
    Property nombrPaisSTR As String
    Property nombreIMpuestoSTR As String
    Property monedaSimboloCortoPaisSTR As String
    Property monedaSimboloLargoPaisSTR As String
    Property nombreIdentificaPaisRifNitSTR As String
    Property codigoLargoStrPaisSTR As String
    Property codigoCortoStrPaisSTR As String
    Property tituloInviceDocSTR As String
    Property nombreBaseTaxSTR As String
    Property fechaIncorrectaFormatSTR As String
    Property montoValorFormatoIncorrectoSTR As String
    ''' <summary>
    ''' The only non-string setting, taken from the constructor's last argument.
    ''' </summary>
    Property decimalesconPunto As Boolean


    ''' <summary>
    ''' Every argument but the last is a String, so two swapped arguments still compile and silently
    ''' land in the wrong property.
    ''' </summary>
    Sub New(xcodigoPais As String,
            xnombrePais As String,
            xnombreCliente As String,
            xnombreImpuesto As String,
            xmonedaCortoSimboloSTR As String,
            xmonedaLargoSimboloPaisSTR As String,
            xnombreIdentificaPaisRifNitSTR As String,
            xcodigoLargoStrPaisSTR As String,
            xcodigoCortoStrPaisSTR As String,
            xtituloInviceDocSTR As String,
            xnombreBaseTaxSTR As String,
            xfechaIncorrectaFormatSTR As String,
            xmontoValorFormatoIncorrectoSTR As String,
            xdecimalesconPunto As Boolean)
        codigoNumPaisSTR = xcodigoPais
        ' The constructor takes the country name second and the client name third, the reverse of
        ' the property declaration order above, so match arguments to these assignments rather
        ' than to the property list.
        nombrPaisSTR = xnombrePais
        nombreClienteSTR = xnombreCliente
        nombreIMpuestoSTR = xnombreImpuesto
        monedaSimboloCortoPaisSTR = xmonedaCortoSimboloSTR
        monedaSimboloLargoPaisSTR = xmonedaLargoSimboloPaisSTR
        nombreIdentificaPaisRifNitSTR = xnombreIdentificaPaisRifNitSTR
        codigoLargoStrPaisSTR = xcodigoLargoStrPaisSTR
        codigoCortoStrPaisSTR = xcodigoCortoStrPaisSTR
        tituloInviceDocSTR = xtituloInviceDocSTR
        nombreBaseTaxSTR = xnombreBaseTaxSTR
        fechaIncorrectaFormatSTR = xfechaIncorrectaFormatSTR
        montoValorFormatoIncorrectoSTR = xmontoValorFormatoIncorrectoSTR
        decimalesconPunto = xdecimalesconPunto

    End Sub

End Class

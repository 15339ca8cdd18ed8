''' <summary>
''' Holds one transaction result as a flat set of read-write String auto-properties with no logic,
''' validation or defaults, so each field is Nothing until assigned.
''' </summary>
Class MyMegaSoftJson
    Public Property codRespuesta As String
    Public Property mensajeRespuesta As String
    Public Property nombreVoucher As String
    Public Property numSeq As String
    Public Property numeroTarjeta As String
    Public Property cedula As String
    ''' <summary>
    ''' Amounts are held as text, so no decimal separator, scale or sign is enforced here and
    ''' callers must parse them before doing arithmetic.
    ''' </summary>
    Public Property montoTransaccion As String
    Public Property montoAvance As String
    Public Property montoServicios As String
    Public Property montoServiciosAprobado As String
    Public Property montoDonativo As String
    Public Property tipoCuenta As String
    Public Property tipoTarjeta As String
    ''' <summary>
    ''' Dates and times are also plain strings, with no format checked by this class.
    ''' </summary>
    Public Property fechaExpiracion As String
    ''' <summary>
    ''' This flag is a String rather than a Boolean, as is flagImpresion, so callers compare text
    ''' values.
    ''' </summary>
    Public Property existeCopiaVoucher As String
    Public Property fechaTransaccion As String
    Public Property horaTransaccion As String
    Public Property terminalVirtual As String
    Public Property tipoTransaccion As String
    Public Property numeroAutorizacion As String
    Public Property codigoAfiliacion As String
    Public Property tid As String
    Public Property numeroReferencia As String
    Public Property nombreAutorizador As String
    Public Property codigoAdquiriente As String
    Public Property numeroLote As String
'nuevas
    Public Property tipoProducto As String 'OPCIONAL
    Public Property bancoEmisorCheque As String 'OPCIONAL
    Public Property numeroCuenta As String 'OPCIONAL
    Public Property numeroCheque As String 'OPCIONAL
    Public Property tipoMonedaFiat As String 'OPCIONAL
    Public Property descrMonedaFiat As String 'OPCIONAL
    Public Property montoCriptomoneda As String 'OPCIONAL
    Public Property tipoCriptomoneda As String 'OPCIONAL
    Public Property descrCriptomoneda As String 'OPCIONAL
'anteriores
    Public Property tipoMoneda As String
    Public Property montoDivisa As String
    Public Property descrMoneda As String
    Public Property archivoCierre As String
    Public Property flagImpresion As String
    Public Property medioPago As String
    Public Property voucherServicios As String
    ''' <summary>
    ''' These list-like values are each stored as a single unparsed String.
    ''' </summary>
    Public Property listaTransServiciosOLB As String
    Public Property numeroTarjetaEnmascarado As String
    Public Property listaSaldosPrepago As String
    Public Property saldoDisponible As String
    Public Property numSeqOrden As String
    Public Property idOrden As String
    ''' <summary>
    ''' Like the other amounts, these optional values stay as text and may be Nothing.
    ''' </summary>
    Public Property montoTransaccionDolares As String 'OPCIONAL
    Public Property montoFinanciado As String 'OPCIONAL
    Public Property montoFinanciadoDolares As String 'OPCIONAL

End Class

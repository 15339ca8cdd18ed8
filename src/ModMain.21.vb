' Sends an invoice, credit note, debit note (Etipol 0, 1, 2) or a type-3 document to one of three
' back ends, chosen by how the print-model string starts. Models beginning "Impresora Fiscal" use
' a Fiscales object. New documents whose model begins "Factura Digital" use FctDigital. Everything
' else uses Facturacion. After a successful digital issue, module-level state carries the result
' into the Facturacion step: the document number becomes NFacturaGeneral, NCreditoGeneral or
' NDebitogeneral, and the model becomes LTipoFactuRemoto, while MyCodeCountry 170 decides whether
' that step runs at all. The fiscal path needs Get_FuncionesPF to fill SerialMaquinaN before any
' document call. StarOrdenEntregaService has no fiscal path and writes no audit or trace entries.
Partial Module ModMain

    ''' <summary> AREA DE FACTURAS Y DOCUMENTOS DEL SISTEMA
    ''' [OBJI=TODA EL AREA DETALLADA/OBJI=  ]
    ''' [TOT_DESC=TOTAL DE DESCUENTO/TOT_DESC=  ]
    ''' [TOT_RECARGO=TOTAL DE RECARGO/TOT_RECARGO=  ]
    ''' [CII= CEDULA IDENTIFICACION DEL CLIENTE/CII=  ]
    ''' [DIRI= DIRECCION RELACIONADA A LA FACTURA /DIRI=  ]
    ''' [TILI= TELEFONO DEL CLIENTE /TILI=  ]
    ''' [FECHAEMITE= FECHA DE EMISION /FECHAEMITE=  ]
    ''' [FECHAVENCE= FECHA DE VENCIMIENTO/FECHAVENCE=  ]
    ''' [LACAJASBUL= SALIDA PARA CAJA Y BULTOS/LACAJASBUL=  ]
    ''' </summary>
    ''' <param name="nrft">se carga NUMETODOCUM</param>
    ''' <param name="ModelodeImpresionDoc">MODELO DE IMPRESION FACTURACION</param>
    ''' <param name="Nserie">NSERIE DE FACTURA</param>
    Friend Function StarInvoiceService(ByVal Etipol As Integer, ByVal ModelodeImpresionDoc As String, ByVal nrft As String, ByVal ImpresoraAsignada As String, ByVal det_Pago As String,
                                  ByVal Nserie As String, ByVal Obji As Object, ByVal ElSubTotal As Double, ByVal MontoTotalPropio As Double, ByVal MontoTotalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
                                  ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
                                  ByVal icorreo As String, ByVal codigoCliente As Integer, ByVal clintiTerceros As String, ByVal ciiTerceros As String,
                                  ByVal itipocon As String, ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal DatosExtraCustomer As String,
                                        ByVal FechaEmite As String, ByVal FechaVence As String, ByVal HoraEmite As String,
                                        ByVal Elvendedor As String, ByVal ElTransporte As String, ByVal LaCajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal ElmensajeExtra As String, ByVal PedNum As Integer,
                                            ByVal BasesImpo() As Double, ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double, ByVal retencionIva As Double, ByVal retencionislr As Double, ByVal CuponDesc As String, ByVal NroCtrlDev As String, ByVal Coduuid As String, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal ElSerialprt As String, ByVal Elmotivo As String,
                                            ByVal Nmontofctadevolver As Double, ByVal NmontoIGTF As Double, ByVal nqtyPiezas As Double, ByVal VeroImprimir As Boolean) As Boolean
        ' "0" marks a new document; any other value is the number of a document to reprint.
        ' Opening and closing trace and audit entries are only written when this is "0" on entry.
        Dim EsDocNuevo As Boolean = (nrft = "0")
        ' Only new documents open a trace entry. The amount is formatted by My_Formati with
        ' ModMain.DecTot, and the closing entry repeats the same text so the two can be matched.
        If nrft = "0" Then
            TrazasLogs("Inicio de Proceso " & Etipol & "|Pedido " & PedNum & "|" & ModelodeImpresionDoc & " " & ImpresoraAsignada & " x " & My_Formati(MontoTotalPropio, ModMain.DecTot, 1))
        End If
        ' 0 means Facturacion, 1 means Fiscales and 2 means FctDigital; it is set once from the
        ' model prefix and read by every Etipol branch below.
        Dim ElTipodeImpresor As Integer = 0

        Dim WResulty As Boolean = False

        ''''''''''''''''''''''  CALCULA SI ES IMPRESORA FISCAL O FACTURA DIGITAL
        '''''''''''''''''''''''''''''''''      PREPARA MODELOS
        If Microsoft.VisualBasic.Left(ModelodeImpresionDoc, 16) = "Impresora Fiscal" Then
            ElTipodeImpresor = 1
        Else
            If Microsoft.VisualBasic.Left(ModelodeImpresionDoc, 15) = "Factura Digital" Then
                ' The digital type is only taken for new documents. For example, model "Factura
                ' Digital X" with nrft "1234" yields 0, so the reprint goes straight to
                ' Facturacion with the model string unchanged.
                If nrft = "0" Then
                    ElTipodeImpresor = 2
                Else
                    ElTipodeImpresor = 0
                End If

            Else
                ElTipodeImpresor = 0
            End If
        End If

        ' The opening audit entry always carries True; the closing entry at the end carries the
        ' real result in WResulty.
        If nrft = "0" Then AuditoriadeFacturacionredactar("Inicio Proceso", Etipol, PedNum, True)

        ' Etipol selects the document kind. A value other than 0, 1 or 2 matches no case, so
        ' nothing is issued and False is returned, though the audit and trace entries are still
        ' written for a new document.
        Select Case Etipol
            Case 0
                If ElTipodeImpresor = 1 Then
                    Dim FuncionSF As New Fiscales
                    ' PFNerror is cleared before probing so that an earlier error cannot decide
                    ' this call. In each branch the second argument of Get_FuncionesPF equals
                    ' Etipol.
                    PFNerror = False
                    FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 0)
                    ' An empty SerialMaquinaN after the probe counts as no connection; the probe
                    ' is retried exactly once before PFNerror is set.
                    If SerialMaquinaN.ToString = "" Then
                        FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 0)
                        If SerialMaquinaN.ToString = "" Then PFNerror = True
                    End If
                    ' Returning here leaves before the closing audit and trace entries, so a new
                    ' document logged as started gets no matching end entry.
                    If PFNerror Then
                        MsgBox("No hay comunicación con la Impresora", MsgBoxStyle.Critical, "Impresora Fiscal")
                        Return False
                    End If

                    ' A new document goes to the fiscal issuing call; any other nrft is passed as
                    ' the number to reprint.
                    If nrft = "0" Then
                        If FuncionSF.Set_FacturarPF(ModelodeImpresionDoc, det_Pago, Obji, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, CuponDesc, NmontoIGTF) = True Then WResulty = True
                    Else
                        ' The reprint reads BasesImpo(0) to BasesImpo(4) and TaxAmount(0) to
                        ' TaxAmount(2) one by one. These arrays must hold at least five and three
                        ' elements, or an IndexOutOfRangeException is thrown.
                        If FuncionSF.Set_Reimprimefactura(nrft, ModelodeImpresionDoc, det_Pago, Obji, ElSubTotal, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo(0), BasesImpo(1), BasesImpo(2), BasesImpo(3), BasesImpo(4), TaxAmount(0), TaxAmount(1), TaxAmount(2), NmontoIGTF) = True Then WResulty = True
                    End If

                Else
                    ' ModiModii is the model handed to Facturacion. It stays as passed unless a
                    ' successful digital issue replaces it with LTipoFactuRemoto.
                    Dim ModiModii As String = ModelodeImpresionDoc
                    ' CortaCorriente decides whether the Facturacion step runs: always for type 0,
                    ' and for type 2 only as set below.
                    Dim CortaCorriente As Boolean = True
                    If ElTipodeImpresor = 2 Then
                        ''FACTURACION DIGITAL
                        CortaCorriente = False


                        If nrft = "0" Then
                            Dim RFactur As New FctDigital
                            ' For an invoice, the slots that carry NdocAfecta, NfechaAfecta,
                            ' Elmotivo and Nmontofctadevolver in the note branches are blank or 0.
                            ' The shared NFacturaGeneral and LTipoFactuRemoto are read only when
                            ' this call returns True.
                            If RFactur.FacturarcDig(ModelodeImpresionDoc, Etipol, nrft, "", det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, DatosExtraCustomer, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, CStr(PedNum), BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, retencionIva, retencionislr, Coduuid, "", "", NroCtrlDev, NmontoIGTF, MoneTCambio, 0) = True Then
                                ' With MyCodeCountry 170, a successful digital issue is followed
                                ' by FCTMake; elsewhere the digital result alone decides. With
                                ' country 170 and digital True, WResulty stays True even if
                                ' FCTMake then fails. With digital False, CortaCorriente stays
                                ' False and the result is False.
                                If MyCodeCountry = 170 Then
                                    CortaCorriente = True
                                End If
                                ' nrft now carries the issued number into FCTMake. This is why the
                                ' closing entries test EsDocNuevo instead of nrft.
                                nrft = NFacturaGeneral
                                WResulty = True
                                ModiModii = LTipoFactuRemoto.ToString
                            End If
                        Else
                            'reimpresion - Modelodeimpresiondoc queda intacta
                            CortaCorriente = True
                        End If
                    End If
                    ' Reached for type 0 always, and for type 2 only after a successful digital
                    ' issue with country 170. FCTMake also receives the shared DFactureAnswerSTR
                    ' as text and VeroImprimir unchanged.
                    If CortaCorriente Then
                        Dim ClasedeFactura As New Facturacion()
                        If ClasedeFactura.FCTMake(nrft, ModiModii, ImpresoraAsignada, det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, MoneTCambio, retencionIva, retencionislr, CuponDesc, NroCtrlDev, HoraEmite, NmontoIGTF, DFactureAnswerSTR.ToString, VeroImprimir) = True Then
                            WResulty = True
                        End If
                    End If
                End If
            ' Etipol 1 follows case 0 step for step, using Set_NotaCreditoPF,
            ' Set_ReimprimeNotaCREDITO, NCreditoGeneral and NCDMake, and also passes NdocAfecta,
            ' NfechaAfecta and ElSerialprt through.
            Case 1
                If ElTipodeImpresor = 1 Then
                    Dim FuncionSF As New Fiscales
                    PFNerror = False
                    FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 1)
                    If SerialMaquinaN.ToString = "" Then
                        FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 1)
                        If SerialMaquinaN.ToString = "" Then PFNerror = True
                    End If
                    If PFNerror Then
                        MsgBox("No hay comunicación con la Impresora", MsgBoxStyle.Critical, "Impresora Fiscal")
                        Return False
                    End If

                    If nrft = "0" Then
                        ' Compared with the invoice call, this one also passes NdocAfecta,
                        ' NfechaAfecta and ElSerialprt before CuponDesc.
                        If FuncionSF.Set_NotaCreditoPF(ModelodeImpresionDoc, det_Pago, Obji, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, NdocAfecta, NfechaAfecta, ElSerialprt, CuponDesc, NmontoIGTF) = True Then WResulty = True
                    Else
                        'reimpresion - Modelodeimpresiondoc queda intacta
                        If FuncionSF.Set_ReimprimeNotaCREDITO(nrft, ModelodeImpresionDoc, det_Pago, Obji, ElSubTotal, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo(0), BasesImpo(1), BasesImpo(2), BasesImpo(3), BasesImpo(4), TaxAmount(0), TaxAmount(1), TaxAmount(2), NdocAfecta, NfechaAfecta, ElSerialprt, NmontoIGTF) = True Then WResulty = True
                    End If

                Else
                    Dim CortaCorriente As Boolean = True
                    Dim ModiModii As String = ModelodeImpresionDoc
                    If ElTipodeImpresor = 2 Then
                        ''FACTURACION DIGITAL
                        CortaCorriente = False
                        If nrft = "0" Then
                            Dim RFactur As New FctDigital
                            ' Unlike the invoice branch, this passes NdocAfecta, NfechaAfecta,
                            ' Elmotivo and Nmontofctadevolver to FacturarcDig.
                            If RFactur.FacturarcDig(ModelodeImpresionDoc, Etipol, nrft, NdocAfecta, det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, DatosExtraCustomer, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, CStr(PedNum), BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, retencionIva, retencionislr, Coduuid, NfechaAfecta, Elmotivo, NroCtrlDev, NmontoIGTF, MoneTCambio, Nmontofctadevolver) = True Then
                                ' The same country rule as in case 0 applies: only MyCodeCountry
                                ' 170 continues to NCDMake after a successful digital issue.
                                If MyCodeCountry = 170 Then
                                    CortaCorriente = True
                                End If
                                ' After a successful digital issue, NCDMake receives
                                ' NCreditoGeneral as its document number.
                                nrft = NCreditoGeneral
                                WResulty = True
                                ModiModii = LTipoFactuRemoto.ToString
                            End If
                        Else
                            'reimpresion - Modelodeimpresiondoc queda intacta
                            CortaCorriente = True
                        End If
                    End If
                    ' NCDMake takes Coduuid, NdocAfecta, NfechaAfecta and Elmotivo where FCTMake
                    ' takes CuponDesc.
                    If CortaCorriente Then
                        Dim ClasedeFactura As New Facturacion()
                        If ClasedeFactura.NCDMake(nrft, ModiModii, ImpresoraAsignada, det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, MoneTCambio, retencionIva, retencionislr, Coduuid, NdocAfecta, NfechaAfecta, Elmotivo, NroCtrlDev, HoraEmite, NmontoIGTF, DFactureAnswerSTR.ToString, VeroImprimir) = True Then
                            WResulty = True
                        End If
                    End If
                End If
            ' Etipol 2 repeats the same structure with Set_NotaDebitoPF, Set_ReimprimeNotaDebito,
            ' NDebitogeneral and NDBMake.
            Case 2
                If ElTipodeImpresor = 1 Then
                    Dim FuncionSF As New Fiscales
                    PFNerror = False
                    FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 2)
                    If SerialMaquinaN.ToString = "" Then
                        FuncionSF.Get_FuncionesPF(ModelodeImpresionDoc, 2)
                        If SerialMaquinaN.ToString = "" Then PFNerror = True
                    End If
                    If PFNerror Then
                        MsgBox("No hay comunicación con la Impresora", MsgBoxStyle.Critical, "Impresora Fiscal")
                        Return False
                    End If

                    If nrft = "0" Then
                        If FuncionSF.Set_NotaDebitoPF(ModelodeImpresionDoc, det_Pago, Obji, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, NdocAfecta, NfechaAfecta, ElSerialprt, CuponDesc, NmontoIGTF) = True Then WResulty = True
                    Else
                        ' As in the invoice reprint, BasesImpo needs at least five elements and
                        ' TaxAmount at least three.
                        If FuncionSF.Set_ReimprimeNotaDebito(nrft, ModelodeImpresionDoc, det_Pago, Obji, ElSubTotal, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo(0), BasesImpo(1), BasesImpo(2), BasesImpo(3), BasesImpo(4), TaxAmount(0), TaxAmount(1), TaxAmount(2), NdocAfecta, NfechaAfecta, ElSerialprt, NmontoIGTF) = True Then WResulty = True
                    End If
                Else
                    Dim CortaCorriente As Boolean = True
                    Dim ModiModii As String = ModelodeImpresionDoc
                    If ElTipodeImpresor = 2 Then
                        'FACTURACION DIGITAL
                        CortaCorriente = False


                        If nrft = "0" Then
                            Dim RFactur As New FctDigital
                            ' The arguments match the credit-note branch, so FacturarcDig tells
                            ' the two apart only by Etipol.
                            If RFactur.FacturarcDig(ModelodeImpresionDoc, Etipol, nrft, NdocAfecta, det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, DatosExtraCustomer, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, CStr(PedNum), BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, retencionIva, retencionislr, Coduuid, NfechaAfecta, Elmotivo, NroCtrlDev, NmontoIGTF, MoneTCambio, Nmontofctadevolver) = True Then
                                If MyCodeCountry = 170 Then
                                    CortaCorriente = True
                                End If
                                ' After a successful digital issue, NDBMake receives
                                ' NDebitogeneral as its document number.
                                nrft = NDebitogeneral
                                WResulty = True
                                ModiModii = LTipoFactuRemoto.ToString
                            End If
                        Else
                            'reimpresion - Modelodeimpresiondoc queda intacta
                            CortaCorriente = True
                        End If
                    End If
                    If CortaCorriente Then
                        Dim ClasedeFactura As New Facturacion()
                        If ClasedeFactura.NDBMake(nrft, ModiModii, ImpresoraAsignada, det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, itipocon, iTipoPer, iIdentifica, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, MoneTCambio, retencionIva, retencionislr, Coduuid, NdocAfecta, NfechaAfecta, Elmotivo, NroCtrlDev, HoraEmite, NmontoIGTF, DFactureAnswerSTR.ToString, VeroImprimir) = True Then
                            WResulty = True
                        End If
                    End If
                End If
        End Select

        ' EsDocNuevo is tested because a digital issue may have replaced nrft with the issued
        ' number, which would otherwise skip the closing entries.
        If EsDocNuevo Then
            AuditoriadeFacturacionredactar("Fin del Proceso", Etipol, PedNum, WResulty)
            TrazasLogs("Fin de Proceso " & Etipol & "|Pedido " & PedNum & "|" & ModelodeImpresionDoc & " " & ImpresoraAsignada & " x " & My_Formati(MontoTotalPropio, ModMain.DecTot, 1))
        End If

        ' True only when a back-end call in the chosen branch reported success.
        Return WResulty


    End Function

    Friend Function StarOrdenEntregaService(ByVal ModelodeImpresionDoc As String, ByVal nrft As String, ByVal ImpresoraAsignada As String, ByVal det_Pago As String, ByVal Nserie As String,
    ByVal Obji As Object, ByVal ElSubTotal As Double, ByVal MontoTotalPropio As Double, ByVal MontoTotalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double,
    ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String,
    ByVal icorreo As String,
    ByVal itipocon As String, ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal DatosExtra As String,
    ByVal FechaEmite As String, ByVal FechaVence As String, ByVal HoraEmite As String,
    ByVal Elvendedor As String, ByVal ElTransporte As String, ByVal LaCajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal ElmensajeExtra As String, ByVal PedNum As Integer,
        ByVal BasesImpo() As Double, ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double, ByVal retencionIva As Double, ByVal retencionislr As Double, ByVal CuponDesc As String, ByVal NroCtrlDev As String, ByVal Coduuid As String, ByVal NmontoIGTF As Double, ByVal VeroImprimir As Boolean) As Boolean

        ' There is no fiscal path here: any model that does not start with "Factura Digital" goes
        ' to NTEMake.
        Dim WResultY As Boolean = False

        ' Unlike StarInvoiceService, this test ignores nrft, so a non-"0" number with a digital
        ' model is also sent to FacturarcDig.
        If Microsoft.VisualBasic.Left(ModelodeImpresionDoc, 15) = "Factura Digital" Then
            Dim RDocum As New FctDigital
            Dim TypeElDocumento As Integer = 3
            ' FacturarcDig gets document type 3, blank third-party name and id, blank note-only
            ' arguments and 0 as the amount to return.
            WResultY = RDocum.FacturarcDig(ModelodeImpresionDoc, TypeElDocumento, nrft, "", det_Pago, Nserie, Obji, ElSubTotal, MontoTotalPropio, MontoTotalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, "", "", itipocon, iTipoPer, iIdentifica, DatosExtra, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, MontosPagados, MontosPagadosDet, TotalPagado, ElmensajeExtra, CStr(PedNum), BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, retencionIva, retencionislr, Coduuid, "", "", NroCtrlDev, NmontoIGTF, MoneTCambio, 0)
            ' The digital result alone decides; no Facturacion step follows, even on success.
            If WResultY = False Then
                Return False
            Else
                nrft = NNotadeEntrega
            End If
        Else
            Dim ClasedeFactura As New Facturacion()
            ' NTEMake gets a shorter argument list: a blank Nserie, no third-party amounts, tax
            ' arrays or payment arrays, and DatosExtra after LaCajasBul.
            WResultY = ClasedeFactura.NTEMake(nrft, ModelodeImpresionDoc, ImpresoraAsignada, det_Pago, "", Obji, ElSubTotal, MontoTotalPropio, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, FechaEmite, FechaVence, Elvendedor, ElTransporte, LaCajasBul, DatosExtra, TotalPagado, ElmensajeExtra, PedNum, MoneD, HoraEmite, MoneTCambio, VeroImprimir)
        End If
        ' Returns NTEMake's result, or True after a successful digital issue.
        Return WResultY
    End Function

End Module

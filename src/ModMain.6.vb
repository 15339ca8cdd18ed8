' Loads a stored sale document from the ventas table into one of two forms, and saves the rows of
' a sale grid as product lines. MostrarMyDocumento builds a filtered query and copies the first
' matching row's header into the Emisiones labels. It then calls AbrirVentaNews with the order id,
' document type, date and rate, and totals the form if that call succeeds. MostrarReciboHistorico
' fills EmiteRecibos from a row matched by order and type. Both share the module-level CoN,
' MyCommand, MyAdapter and MyData, so parameters are cleared around each query and the connection
' is closed before returning. GuardaVenta_New sends each grid row to Inst_Add_ProdVentas.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Text


Partial Module ModMain

#Disable Warning IDE1006 ' Estilos de nombres
#Enable Warning IDE1006 ' Estilos de nombres

    ''' <summary>
    ''' Returns True only when a row was found and its header was copied into Emisiones; a failed
    ''' connection, no match or any exception returns False.
    ''' </summary>
    Friend Function MostrarMyDocumento(npedido As String, ndoc As String, eltipo As String, FechaSearch As String, PorPedido As Boolean) As Boolean
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.Parameters.Clear()
        ' Builds the WHERE text from the non-empty, non-"0" filters. For example, npedido "15",
        ' ndoc "0", eltipo "FCT" and an empty date give "select * from ventas where fpedid
        ' =@fpedid and ftipo =@ftipo;".
        Dim Filtrado As String = ""

        If npedido.Length > 0 Then
            If npedido <> "0" Then Filtrado = "fpedid =@fpedid"
        End If
        If ndoc.Length > 0 Then
            If ndoc <> "0" Then
                ' A length above 6 means the order filter was already set, so the document number
                ' is joined with "and" instead of starting the clause.
                If Filtrado.Length > 6 Then
                    Filtrado &= " and fnumero =@fnumero"
                Else
                    Filtrado = "fnumero =@fnumero"
                End If
            End If
        End If

        ' The type condition is appended after whatever filters were built above.
        Filtrado &= " and ftipo =@ftipo"
        ' All three parameters are bound whether or not their condition appears in the command
        ' text.
        MyCommand.Parameters.AddWithValue("@fpedid", npedido)
        MyCommand.Parameters.AddWithValue("@fnumero", ndoc)
        MyCommand.Parameters.AddWithValue("@ftipo", eltipo)

        Dim FechaSearch1 As String = ""

        If Not FechaSearch = "" Then
            FechaSearch1 = " and fdate=@fdate"
            ' The caller's date string is converted with FechaFormatedYMD before it is bound to
            ' @fdate.
            MyCommand.Parameters.AddWithValue("@fdate", FechaFormatedYMD(FechaSearch))
        End If

        MyCommand.CommandText = "select * from ventas where " & Filtrado & FechaSearch1 & ";"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            Dim idpedido As String = ""
            Dim iscargado As Boolean = False
            Dim Farchivo As String = "FCT"
            ' Only the first returned row is read; any further matches are ignored.
            If MyData.Rows.Count > 0 Then
                With Emisiones
                    .lfecha.Text = FechaFormatedCustomFromYMD(MyData.Rows(0)("fdate").ToString)
                    .lvence.Text = MyData.Rows(0)("fvencimiento").ToString
                    .lhora.Text = MyData.Rows(0)("fhora").ToString
                    .lequipo.Text = MyData.Rows(0)("fequipo").ToString
                    .ltipo.Text = MyData.Rows(0)("ftipo").ToString
                    .lblpedido.Text = MyData.Rows(0)("fpedid").ToString
                    idpedido = MyData.Rows(0)("fpedid").ToString
                    .ldoc.Text = MyData.Rows(0)("fnumero").ToString
                    .lcondicion.Text = MyData.Rows(0)("fcondicion").ToString

                    .lusuario.Text = MyData.Rows(0)("fuser").ToString
                    .lblidcliente.Text = MyData.Rows(0)("fclienteid").ToString
                    .lblcliente.Text = MyData.Rows(0)("fclienten").ToString
                    .lctrl.Text = MyData.Rows(0)("fnfact2").ToString
                    .lserial.Text = MyData.Rows(0)("ffctcontrol").ToString
                    .lblrif.Text = MyData.Rows(0)("fclienterif").ToString
                    .lbldir.Text = MyData.Rows(0)("fclientedir").ToString
                    .lbltel.Text = MyData.Rows(0)("fclientetele").ToString

                    ' The Tag keeps a second copy of the phone text alongside the label.
                    .lbltel.Tag = .lbltel.Text
                    .lblidvende.Text = Val(MyData.Rows(0)("fidvende").ToString)
                    .lblvendedor.Text = MyData.Rows(0)("fvende").ToString
                    .lblmensaje.Text = MyData.Rows(0)("fmensaje").ToString
                    .lbltransporte.Text = MyData.Rows(0)("ftransporte").ToString
                    .lblbultos.Text = MyData.Rows(0)("fcajas").ToString
                    .lblprr.Text = Reemplazardecimales(MyData.Rows(0)("fprec").ToString)
                    .lblPorcenDescGlogalFCT.Text = Reemplazardecimales(MyData.Rows(0)("fpdesc").ToString)
                    .lbligtf.Text = Reemplazardecimales(MyData.Rows(0)("fespec").ToString)
                    .lbleuuid.Text = MyData.Rows(0)("fuuid").ToString
                    .lblcheckpos.Text = Val(MyData.Rows(0)("fcheckpos").ToString)
                    .lblidterceros.Text = Val(MyData.Rows(0)("idnamethirds").ToString)
                    .lblmoneda.Text = MyData.Rows(0)("fmoneda").ToString
                    .lbltasacambio1.Text = Reemplazardecimales(MyData.Rows(0)("fameri").ToString)
                    ' An empty stored currency falls back to the module's Mone value.
                    If MyData.Rows(0)("fmoneda").ToString = "" Then
                        .lblmoneda.Text = Mone.ToString
                    End If
                    If Not IsNumeric(.lbltasacambio1.Text) Then .lbltasacambio1.Text = 0
                    ' A Monex1 document keeps the rate text as read. Any other currency passes it
                    ' through CDbl, so the text is rewritten as a number in the current culture.
                    ' The check below forces 0 if the result is not numeric.
                    If .lblmoneda.Text = Monex1.ToString() Then
                        .lblvtasaCambioX.Text = .lbltasacambio1.Text
                    Else
                        .lblvtasaCambioX.Text = CDbl(.lbltasacambio1.Text)
                    End If
                    If Not IsNumeric(.lblvtasaCambioX.Text) Then .lblvtasaCambioX.Text = 0
                    ' For NCD, NDB and NTE, the affected-document labels take fnafec and
                    ' fvencimiento, while FCT clears them. Any other type keeps the "FCT" default
                    ' for Farchivo and leaves the tab title unchanged.
                    If MyData.Rows(0)("ftipo").ToString = "FCT" Then
                        .TabPage1.Text = "Detalles de Factura"
                        .lafec.Text = ""
                        .ldateafec.Text = ""
                        Farchivo = "FCT"
                    ElseIf MyData.Rows(0)("ftipo").ToString = "NCD" Then
                        .TabPage1.Text = "Detalles de Nota de Credito"
                        .ldateafec.Text = MyData.Rows(0)("fvencimiento").ToString
                        .lafec.Text = MyData.Rows(0)("fnafec").ToString
                        Farchivo = "NCD"
                    ElseIf MyData.Rows(0)("ftipo").ToString = "NDB" Then
                        .TabPage1.Text = "Detalles de Nota de Debito"
                        .ldateafec.Text = MyData.Rows(0)("fvencimiento").ToString
                        .lafec.Text = MyData.Rows(0)("fnafec").ToString
                        Farchivo = "NDB"
                    ElseIf MyData.Rows(0)("ftipo").ToString = "NTE" Then
                        .TabPage1.Text = "Detalles de Nota de Entrega"
                        .ldateafec.Text = MyData.Rows(0)("fvencimiento").ToString
                        .lafec.Text = MyData.Rows(0)("fnafec").ToString
                        Farchivo = "NTE"
                    End If
                    iscargado = True
                End With
            End If
            ' The shared connection is closed before the detail lines are loaded by
            ' AbrirVentaNews.
            CN_Close(CoN)
            If iscargado Then
                ' The rate label is converted with CDbl here, which is why it was forced to a
                ' numeric value above.
                Dim conlista As Boolean = AbrirVentaNews(idpedido, Farchivo, Emisiones.lfecha.Text, CDbl(Emisiones.lblvtasaCambioX.Text))
                If conlista Then
                    ' Totals are recalculated only when the detail load reports success, but the
                    ' function still returns True for a loaded header even if it does not.
                    Emisiones.AutosumaEmisiones()
                End If
            Else
                Return False
            End If

            Return iscargado
        Catch ex As Exception
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches on order id and type only. Returns True when a row was copied into EmiteRecibos,
    ''' otherwise False.
    ''' </summary>
    Friend Function MostrarReciboHistorico(npedido As String, ndoc As String, eltipo As String, NuevoFormato As Byte) As Boolean
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.Parameters.Clear()

        Dim Filtrado As String = "fpedid=@fpedid and ftipo=@ftipo"
        MyCommand.Parameters.AddWithValue("@fpedid", npedido)
        MyCommand.Parameters.AddWithValue("@ftipo", eltipo)

        MyCommand.CommandText = "select * from ventas where " & Filtrado & ""
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            Dim idpedido As String = ""
            Dim iscargado As Boolean = False
            Dim Farchivo As String = ""
            If MyData.Rows.Count > 0 Then
                Farchivo = MyData.Rows(0)("ftipo").ToString

                EmiteRecibos.Lbltiporecibo.Text = Farchivo

                idpedido = MyData.Rows(0)("fpedid").ToString
                EmiteRecibos.lblPedidoInterno.Text = idpedido
                EmiteRecibos.LblFechaEmite.Text = FechaFormatedCustomFromYMD(MyData.Rows(0)("fdate").ToString)
                EmiteRecibos.LblHora.Text = MyData.Rows(0)("fhora").ToString
                EmiteRecibos.LblEquipo.Text = MyData.Rows(0)("fequipo").ToString

                EmiteRecibos.LblUsuario.Text = MyData.Rows(0)("fuser").ToString

                ' The stored message is kept in the concept label's Tag, not in its visible text.
                EmiteRecibos.lblconcepto.Tag = MyData.Rows(0)("fmensaje").ToString

                EmiteRecibos.LblRifCliente.Text = MyData.Rows(0)("fclienterif").ToString
                EmiteRecibos.LblNClientes.Text = MyData.Rows(0)("fclienten").ToString
                EmiteRecibos.LblNroDoc.Text = MyData.Rows(0)("fnumero").ToString 'NRO FACTURA
                EmiteRecibos.LblIdCliente.Text = Val(MyData.Rows(0)("fclienteid").ToString)

                ' CDbl throws on an empty or non-numeric total, which sends control to the catch
                ' and returns False.
                Dim xTotal As Double = CDbl(MyData.Rows(0)("ftotal").ToString)

                ' The absolute value is shown, so a stored total of -120.5 is displayed as 120.5
                ' formatted to DecTot decimals.
                EmiteRecibos.LblTotalRecibo.Text = My_Formati(Math.Abs(xTotal), DecTot, 1)
                EmiteRecibos.LblMoneda.Text = MyData.Rows(0)("fmoneda").ToString

                ' CDbl throws on a non-numeric rate before the IsNumeric check below can reset it,
                ' so such a row also ends in the catch.
                EmiteRecibos.LblTasaCambio.Text = CDbl(MyData.Rows(0)("fameri").ToString)
                If EmiteRecibos.LblMoneda.Text = "" Then
                    EmiteRecibos.LblMoneda.Text = Mone.ToString
                End If
                EmiteRecibos.LblTasaCambio.Text = CDbl(MyData.Rows(0)("fameri").ToString)
                If Not IsNumeric(EmiteRecibos.LblTasaCambio.Text) Then EmiteRecibos.LblTasaCambio.Text = 0
                ' The rate label is rewritten with DecTot decimals through My_Formati.
                EmiteRecibos.LblTasaCambio.Text = My_Formati(CDbl(EmiteRecibos.LblTasaCambio.Text), DecTot, 1)
                iscargado = True
            End If
            CN_Close(CoN)
            Return iscargado
        Catch ex As Exception
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' obji must be a DataGridView. The cast sits outside the Try, so any other object raises to
    ''' the caller instead of returning False.
    ''' </summary>
    Friend Function GuardaVenta_New(obji As Object, Npedido As Integer, Ante As String, Ndate As String, LGlobalPorcentDesc As Double, LTasa1 As Double) As Boolean
        Dim mydatagrid As DataGridView = DirectCast(obji, DataGridView)

        ' The document type code is resolved once from Ante and reused for every row.
        Dim mNewTipo As Integer = DevTipoDocumentoSoloPagosByte(Ante)
        Dim Inserta As Integer = 0

        Try
            Dim FilMax As Integer = mydatagrid.Rows.Count - 1
            For c As Integer = 0 To FilMax
                ' Column 25 is overwritten with the tax value derived from the column 5 entry
                ' before the row is copied, so any earlier value there is lost.
                mydatagrid.Item(25, c).Value = DevTaxNowValorDbl(mydatagrid.Item(5, c).Value)
                ' The buffer has 39 slots (indexes 0 to 38). A grid with more columns overflows
                ' it, and that error is logged and returns False.
                Dim arreglo_Ventas(38) As String
                Dim ColMax As Integer = mydatagrid.ColumnCount - 1
                For f As Integer = 0 To ColMax
                    arreglo_Ventas(f) = mydatagrid.Item(f, c).Value
                Next
                Dim mIndexTAXID As Integer = 0
                ' The tax, unit, department and category columns accept either a numeric id or a
                ' name. A name is turned into its id by the matching lookup.
                If IsNumeric(arreglo_Ventas(5)) Then mIndexTAXID = CInt(arreglo_Ventas(5)) Else mIndexTAXID = DevTaxNameINT(arreglo_Ventas(5))

                Dim mIndexUnidMedid As Integer = 0
                If IsNumeric(arreglo_Ventas(6)) Then mIndexUnidMedid = CInt(arreglo_Ventas(6)) Else mIndexUnidMedid = DevUniMedidaInt(arreglo_Ventas(6))

                Dim mIndexDeptID As Integer = 0
                If IsNumeric(arreglo_Ventas(8)) Then mIndexDeptID = CInt(arreglo_Ventas(8)) Else mIndexDeptID = DevolverDepartayMarcaINT(0, arreglo_Ventas(8))

                ' Non-numeric amounts default to 0 and invalid dates default to "01/01/2001", so
                ' the CDbl and CDate calls below do not fail on them.
                If Not IsNumeric(arreglo_Ventas(11)) Then arreglo_Ventas(11) = 0
                If Not IsDate(arreglo_Ventas(14)) Then arreglo_Ventas(14) = "01/01/2001"

                If Not IsNumeric(arreglo_Ventas(16)) Then arreglo_Ventas(16) = 0
                If Not IsNumeric(arreglo_Ventas(17)) Then arreglo_Ventas(17) = 0

                If Not IsDate(arreglo_Ventas(19)) Then arreglo_Ventas(19) = "01/01/2001"

                If Not IsNumeric(arreglo_Ventas(25)) Then arreglo_Ventas(25) = 0
                If Not IsNumeric(arreglo_Ventas(27)) Then arreglo_Ventas(27) = 0 'Precio de costo Unitario

                Dim mIndexCategoryID As Integer = 0
                If IsNumeric(arreglo_Ventas(29)) Then mIndexCategoryID = CInt(arreglo_Ventas(29)) Else mIndexCategoryID = DevolverDepartayMarcaINT(1, arreglo_Ventas(29))

                If Not IsNumeric(arreglo_Ventas(30)) Then arreglo_Ventas(30) = 0 'Igtf $
                If Not IsNumeric(arreglo_Ventas(31)) Then arreglo_Ventas(31) = 0 'Descunto igtf
                If Not IsNumeric(arreglo_Ventas(32)) Then arreglo_Ventas(32) = 0 'Punto

                ' Each row waits 50 ms before its insert, so a 20-row grid adds about one second.
                Threading.Thread.Sleep(50)

                If Not IsNumeric(arreglo_Ventas(38)) Then arreglo_Ventas(38) = 0

                ' Ndate is applied to every line, and the same global discount percentage and rate
                ' are passed for all rows.
                If Inst_Add_ProdVentas(Npedido, arreglo_Ventas(1), arreglo_Ventas(28), CDbl(arreglo_Ventas(0)), arreglo_Ventas(2), CDbl(arreglo_Ventas(3)), mIndexTAXID, mIndexUnidMedid, arreglo_Ventas(7), arreglo_Ventas(9), mIndexDeptID, mIndexCategoryID, arreglo_Ventas(10), CDbl(arreglo_Ventas(11)), Val(arreglo_Ventas(12)), Val(arreglo_Ventas(13)), CDate(arreglo_Ventas(14)), Val(arreglo_Ventas(15)), CDbl(arreglo_Ventas(16)), CDbl(arreglo_Ventas(17)), arreglo_Ventas(18), CDate(arreglo_Ventas(19)), Val(arreglo_Ventas(20)), Val(arreglo_Ventas(21)), arreglo_Ventas(22), CDbl(arreglo_Ventas(23)), arreglo_Ventas(24), CDbl(arreglo_Ventas(25)), Val(arreglo_Ventas(26)), CDbl(arreglo_Ventas(27)), CDbl(arreglo_Ventas(30)), CDate(Ndate), CDbl(arreglo_Ventas(31)), Val(arreglo_Ventas(32)), arreglo_Ventas(33), 0, mNewTipo, LGlobalPorcentDesc, LTasa1, DevTipoDocsOficialByte(Ante), CDbl(arreglo_Ventas(38))) Then
                    Inserta += 1
                End If
            Next
            ' Succeeds if at least one row was inserted, so rows that fail are not reported. An
            ' empty grid returns False.
            If Inserta > 0 Then Return True
            Return False
        Catch ex As Exception
            ' An error stops the loop, so any rows inserted before it stay saved while the
            ' function returns False.
            Errores_locales(Err.Number, ex.Message, "Guardando lista de productos en Ventas " & Ante)
            Return False
        End Try
    End Function

End Module

' Writes sales-document lines, inventory movements and customer and supplier debt records to a
' MySQL database by building SQL text from parameters and running it. Sales lines and inventory
' movements open their own connection from a connection-string builder filled with module-level
' server and credential values. The debt create, edit, adjust and payment methods pass their
' finished statement to CrearVarios and return its result. Debt rows in deudacustomerlist and
' deudasupplierlist are keyed by lyo: an id of 0 means insert, and any other value updates that
' row. Two lookups find an existing debt row, one through the module's shared MyCommand,
' MyAdapter, MyData and CoN after ConectaLe succeeds, the other through its own connection and
' reader.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Text

Partial Module ModMain

#Region "Doc Ventas / Pedidos"
    ''' <summary>
    ''' Inserts one line of a sales document or order into docventas and returns True when the
    ''' insert ran. Text arguments have single quotes stripped, are cut to a column-sized length
    ''' with Left and are escaped with MySqlHelper.EscapeString. Numbers go through
    ''' PrepararMontosDBLparaDB and dates through FechaFormatedYMD before being concatenated. A
    ''' failed insert is retried once after a one-second pause.
    ''' </summary>
    Public Function Inst_Add_ProdVentas(ByVal dv_idpedido As Integer, ByVal dv_code As String, ByVal dv_ref As String,
                                        ByVal dv_qty As Double, ByVal dv_details As String, ByVal dv_priceunit As Double,
                                        ByVal dv_taxid As Integer, ByVal dv_medida As Integer, ByVal dv_garantia As String,
                                        ByVal dv_extras As String, ByVal dv_iddeparta As Integer, ByVal dv_idsupdep As Integer,
                                        ByVal dv_seriales As String, ByVal dv_costo As Double, ByVal dv_obliga As Integer,
                                        ByVal dv_cce As Integer, ByVal dv_vencelote As Date, ByVal dv_ubica As Integer,
                                        ByVal dv_dctos As Double, ByVal dv_comision As Double, ByVal dv_lotes As String, ByVal dv_fechalote As Date,
                                        ByVal dv_talla As Integer, ByVal dv_color As Integer, ByVal dv_empaque As String, ByVal dv_qtyemp As Double,
                                        ByVal dv_utcode As String, ByVal dv_taxvalue As Double, dv_msellers As Integer, dv_thirds As Double,
                                        dv_Devueltos As Double,
                                        ByVal dv_dateseals As Date, ByVal dv_litros As Double, ByVal dv_grados As Integer, ByVal dv_especie As String,
                                        ByVal dv_moneda As Integer, dv_freenow As Integer, dv_globaldesc As Double, dv_tasac1 As Double,
                                        ByVal dv_ndocstyle As Integer, ByVal dv_qtypiezas As Double) As Boolean

        ' dv_tasac2 is not a parameter, so every inserted row gets 0 in that column.
        Dim dv_tasac2 As Double = 0
        ' For most fields quote removal runs before truncation, so a dv_code of "AB'CD" is stored
        ' as "ABCD", and up to 15 characters survive. dv_details is cut to 200 first and has its
        ' quotes removed afterwards, while dv_empaque is only cut to 5 and escaped. The statement
        ' is built once, and the retry reuses it unchanged.
        Dim addProdUnit As String = "INSERT INTO docventas(dv_idpedido,dv_code,dv_ref,dv_qty,dv_details,dv_priceunit,dv_taxid,dv_medida," &
                        "dv_garantia,dv_extras,dv_iddeparta,dv_idsupdep,dv_seriales,dv_costo,dv_obliga,dv_cce,dv_vencelote,dv_ubica," &
                        "dv_dctos,dv_comision,dv_lotes,dv_fechalote,dv_talla,dv_color,dv_empaque,dv_qtyemp,dv_utcode,dv_taxvalue,dv_msellers,dv_thirds,dv_devueltos,dv_dateseals,dv_litros,dv_grados,dv_especie,dv_moneda," & vbCrLf &
                        "                       dv_freenow,dv_globaldesc,dv_tasac1,dv_tasac2,dv_ndocstyle,dv_qtypiezas) " &
                        "VALUES(" & dv_idpedido & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_code, "'", ""), 15)) & "','" &
                        MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_ref, "'", ""), 15)) & "'," & PrepararMontosDBLparaDB(dv_qty) &
                        ",'" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(dv_details, 200), "'", "") & "") & "'," & PrepararMontosDBLparaDB(dv_priceunit) & "," & dv_taxid & "," & dv_medida & ",'" &
                        MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_garantia, "'", ""), 70)) & "','" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_extras, "'", ""), 70)) & "'," & dv_iddeparta & "," &
                        dv_idsupdep & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_seriales, "'", ""), 1500)) & "'," & PrepararMontosDBLparaDB(dv_costo) & "," & dv_obliga & "," &
                        dv_cce & ",'" & FechaFormatedYMD(dv_vencelote) & "'," & dv_ubica & "," & PrepararMontosDBLparaDB(dv_dctos) & "," & PrepararMontosDBLparaDB(dv_comision) &
                        ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_lotes, "'", ""), 20)) & "','" & FechaFormatedYMD(dv_fechalote) & "'," & dv_talla & "," & dv_color & ",'" &
                        MySqlHelper.EscapeString(Left(dv_empaque, 5)) & "'," & PrepararMontosDBLparaDB(dv_qtyemp) & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_utcode, "'", ""), 18)) & "'," & PrepararMontosDBLparaDB(dv_taxvalue) & "," & dv_msellers & "," & PrepararMontosDBLparaDB(dv_thirds) & "," & PrepararMontosDBLparaDB(dv_Devueltos) & ",'" & FechaFormatedYMD(dv_dateseals) & "'," &
                        PrepararMontosDBLparaDB(dv_litros) & "," & dv_grados & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(Replace(dv_especie, "'", ""), 20)) & "'," & dv_moneda & "," &
                        dv_freenow & "," & PrepararMontosDBLparaDB(dv_globaldesc) & "," & PrepararMontosDBLparaDB(dv_tasac1) & "," & PrepararMontosDBLparaDB(dv_tasac2) & "," & dv_ndocstyle & "," & PrepararMontosDBLparaDB(dv_qtypiezas) & ")"
        ' Assigning Nothing to a Boolean result gives False, which is what the caller gets if both
        ' attempts fail.
        Inst_Add_ProdVentas = Nothing

        ' Counts failed attempts and decides whether control jumps back to collando.
        Dim siErrr As Byte = 0

        Dim myconectler As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder With {
            .Server = Ser_localHost,
            .Database = DBGlobal,
            .UserID = UserD3xDRoot,
            .Password = PassD3xDRoot,
            .ConnectionTimeout = TimeOutMainSql
        }

        Dim ReintentarInsercion As Boolean

' Retry target. The connection is rebuilt from the same builder on each pass.
collando:
        ' Reset at the top of each attempt so that a previous pass cannot leave it True. Despite
        ' its name, True here means the insert succeeded.
        ReintentarInsercion = False

        Try
            Using connectionAddProdVenta As New MySqlConnection(myconectler.ToString())
                connectionAddProdVenta.Open()
                Dim commandUpdate As New MySqlCommand(addProdUnit, connectionAddProdVenta)
                commandUpdate.ExecuteNonQuery()
                connectionAddProdVenta.Close()
                ' Set only after ExecuteNonQuery returns without throwing.
                ReintentarInsercion = True
            End Using
        Catch ex As Exception
            siErrr += 1
            ' Each failure appends the exception message and the full SQL text to a log file. The
            ' file name combines RutaLocal, EmpFolder, an Errores folder, RifEmpresa and the text
            ' of Main.LblFecaja from its fourth character on, with slashes removed.
            GuardarCualquierDato_Append(RutaLocal.ToString & EmpFolder & "Errores\LOCAL_Cath" & RifEmpresa.ToString & Replace(Mid(Main.LblFecaja.Text, 4), "/", "") & ".txt", ex.Message & vbNewLine & addProdUnit)
        End Try

        ' Success on either attempt returns True here.
        If ReintentarInsercion Then Return ReintentarInsercion

        ' Only the first failure retries. After a second failure siErrr is 2, so control falls
        ' through to End Function and the result stays False.
        If siErrr = 1 Then

            Threading.Thread.Sleep(1000)
            GoTo collando

        End If


    End Function

#End Region

#Region "Deudas"

#Region "Creditos Clientes"

    ''' <summary>
    ''' Adds one inventory movement row to inproducts and returns True only if the insert ran. Any
    ''' connection or SQL exception is caught silently and gives False.
    ''' </summary>
    Public Function Inst_Ingresso_itemsINOut(icode As String, idate As String, idescribe As String, iqty As Double, idoc_pedido As Integer) As Boolean
        ' A Nothing icode becomes an empty string through If(), but Replace is called on idescribe
        ' directly, so idescribe must not be Nothing. This line runs before the Try, so that
        ' exception reaches the caller.
        Dim addProdUnit As String = "INSERT INTO inproducts(icode,idate,idescribe,iqty,idoc_pedido) VALUES('" &
                        MySqlHelper.EscapeString(If(icode, "")) & "','" & FechaFormatedYMD(idate) & "','" & MySqlHelper.EscapeString(idescribe.Replace("'", "")) & "'," & PrepararMontosDBLparaDB(iqty) & "," & idoc_pedido & ")"
        Inst_Ingresso_itemsINOut = False

        Dim myconectler As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder With {
            .Server = Ser_localHost,
            .Database = DBGlobal,
            .UserID = UserD3xDRoot,
            .Password = PassD3xDRoot,
            .ConnectionTimeout = TimeOutMainSql
        }

        Try
            Using connectionAddProdVenta As New MySqlConnection(myconectler.ToString())
                connectionAddProdVenta.Open()
                Dim commandUpdate As New MySqlCommand(addProdUnit, connectionAddProdVenta)
                commandUpdate.ExecuteNonQuery()
                connectionAddProdVenta.Close()
                Inst_Ingresso_itemsINOut = True
            End Using
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Creates or edits a customer debt row in deudacustomerlist. An idCuenta of 0 produces an
    ''' INSERT, and any other value updates the row whose lyo equals it, overwriting every listed
    ''' column. The result comes from CrearVarios.
    ''' </summary>
    Public Function Inst_CrearEditarDeudaClientexDocs(ByVal idCuenta As Integer, ByVal tipoDeuda As Byte, ByVal idCliente As Integer, ByVal pedidoNro As Integer,
                                                      ByVal itipodoc As Byte, ByVal nroDoc As String, ByVal fechaEmite As String, ByVal fechaVence As String,
                                                      ByVal monedaDeuda As Byte, ByVal TotalDeuda As Double, ByVal TotalPagado As Double,
                                                      ByVal TasaCambioV As Double, ByVal lstatus As Byte, ByVal idvendedor As Integer, ByVal fechaUltimoPago As String,
                                                      ByVal idCaja As Integer, ByVal NombreOperador As String, ByVal CampoVacioINt As Integer, ByVal observacionesDetalle As String) As Boolean
        ' Empty date strings are replaced before formatting. fechaVence falls back to fechaEmite
        ' after fechaEmite has itself been defaulted, so if both are empty, both get DateDefault.
        If fechaEmite = "" Then fechaEmite = DateDefault
        If fechaVence = "" Then fechaVence = fechaEmite
        If fechaUltimoPago = "" Then fechaUltimoPago = DateDefault
        Dim infSQL As String = ""

        ' In VB, comparing a String to Nothing also matches an empty string. Either way
        ' NombreOperador becomes "", so the Replace below does not run on Nothing. nroDoc and
        ' observacionesDetalle have no such guard and must not be Nothing.
        If NombreOperador = Nothing Then NombreOperador = ""

        If idCuenta = 0 Then

            ' CampoVacioINt is stored in lvinculo. After quote removal, the document number and
            ' operator are cut to 50 characters and the observations to 30.
            infSQL = "INSERT INTO deudacustomerlist(lidtipodeuda,lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence," &
                        "lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio,lstatus,lidvendedor,lfechapagoultima,lidcaja," &
                        "loperador,lobservaciones,lvinculo) VALUES(" &
                        tipoDeuda & "," & idCliente & "," & pedidoNro & "," & itipodoc & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(nroDoc.Replace("'", ""), 50)) & "','" &
                        FechaFormatedYMD(fechaEmite) & "','" & FechaFormatedYMD(fechaVence) & "'," & monedaDeuda & "," &
                        PrepararMontosDBLparaDB(TotalDeuda) & "," & PrepararMontosDBLparaDB(TotalPagado) & "," &
                        PrepararMontosDBLparaDB(TasaCambioV) & "," & lstatus & "," & idvendedor & ",'" &
                        FechaFormatedYMD(fechaUltimoPago) & "'," & idCaja & ",'" &
                        MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(NombreOperador.Replace("'", ""), 50)) & "','" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(observacionesDetalle.Replace("'", ""), 30)) & "'," & CampoVacioINt & ")"
        Else
            infSQL = "UPDATE deudacustomerlist " &
                "Set lidtipodeuda=" & tipoDeuda & ",lidcliente=" & idCliente &
                ",lpedidodoc=" & pedidoNro & ",ltipodoc=" & itipodoc & ",ldocnumber='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(nroDoc.Replace("'", ""), 50)) &
                "',lfecha='" & FechaFormatedYMD(fechaEmite) & "',lfechavence='" & FechaFormatedYMD(fechaVence) &
                "',lmonedeuda=" & monedaDeuda & ",ltotaldeuda=" & PrepararMontosDBLparaDB(TotalDeuda) & ",ltotalpagado=" & PrepararMontosDBLparaDB(TotalPagado) &
                ",ltasacambio=" & PrepararMontosDBLparaDB(TasaCambioV) &
                ",lstatus=" & lstatus & ",lidvendedor=" & idvendedor &
                ",lfechapagoultima='" & FechaFormatedYMD(fechaUltimoPago) & "',lidcaja=" & idCaja &
                ",loperador='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(NombreOperador.Replace("'", ""), 50)) & "',lobservaciones='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(observacionesDetalle.Replace("'", ""), 30)) & "'" &
                ",lvinculo=" & CampoVacioINt &
                " WHERE lyo=" & idCuenta
        End If

        Inst_CrearEditarDeudaClientexDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Overwrites the currency, total debt, paid total and exchange rate of one customer debt row;
    ''' all other columns stay as they are.
    ''' </summary>
    Public Function Inst_AjustarSaldoDeudaClientexDocs(ByVal idCuenta As Integer, ByVal TotalDeuda As Double, ByVal TotalPagado As Double,
                                                       ByVal TasaCambiov As Double, ByVal LmonedaDeuda As Byte) As Boolean
        Dim infSQL As String = "UPDATE deudacustomerlist Set lmonedeuda=" & LmonedaDeuda &
                ",ltotaldeuda=" & PrepararMontosDBLparaDB(TotalDeuda) &
                ",ltotalpagado=" & PrepararMontosDBLparaDB(TotalPagado) &
                ",ltasacambio=" & PrepararMontosDBLparaDB(TasaCambiov) &
                " WHERE lyo=" & idCuenta
        Inst_AjustarSaldoDeudaClientexDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Adds a payment to, or subtracts it from, the customer debt's paid total. It also records the
    ''' payment date and resets lstatus to 0 in either direction.
    ''' </summary>
    Public Function Inst_AbonarDevolverDeudaClientexDocs(ByVal idCuenta As Integer, ByVal TotalAbonado As Double, ByVal fechaUltimoPago As String, ByVal nhacer As Boolean) As Boolean
        If fechaUltimoPago = "" Then fechaUltimoPago = DateDefault
        ' nhacer True adds and False subtracts.
        Dim simb As Char = "+"
        If nhacer = False Then simb = "-"

        ' The arithmetic happens in the database, against the stored value rounded to 2 decimals.
        ' With ltotalpagado at 100.456 and TotalAbonado at 20, a subtraction stores 80.46 and an
        ' addition stores 120.46.
        Dim infSQL As String = "UPDATE deudacustomerlist " &
                 "Set ltotalpagado=round(ltotalpagado,2)" & simb & PrepararMontosDBLparaDB(TotalAbonado) &
                 ",lfechapagoultima='" & FechaFormatedYMD(fechaUltimoPago) & "',lstatus=0" &
                 " WHERE lyo=" & idCuenta
        Inst_AbonarDevolverDeudaClientexDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Returns the lyo of the customer debt row that matches the client and document number. It
    ''' returns 0 when the client id is 0, ConectaLe fails, no row matches or the query throws. It
    ''' uses the module-wide MyData, MyCommand, MyAdapter and CoN, so it replaces whatever MyData
    ''' and command text another caller had set.
    ''' </summary>
    Friend Function DevDocumentoIDCreditoClientes(ByVal idcliente As Integer, ByVal ndoc As String, ByVal nfecha As String) As Integer

        If idcliente = 0 Then Return 0

        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return 0

        ' A Nothing ndoc is matched as an empty document number.
        Dim fxdocnumber As String = " and ldocnumber='" & MySqlHelper.EscapeString(If(ndoc, "")) & "'"
        Dim encontrado As Integer
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select lyo from deudacustomerlist where lidcliente=" & idcliente & fxdocnumber
        MyAdapter.SelectCommand = MyCommand

        Try
            MyAdapter.Fill(MyData)
            ' Only the first returned row is used, and its lyo text is converted implicitly to
            ' Integer. With no rows, encontrado keeps its default of 0.
            If MyData.Rows.Count > 0 Then encontrado = MyData.Rows(0)("lyo").ToString

            ' CN_Close is called on both the success path and the exception path.
            CN_Close(CoN)
            Return encontrado
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try

    End Function

#End Region

#Region "Credito Suppliers"
    ''' <summary>
    ''' Supplier counterpart of the customer create-or-edit, working on deudasupplierlist. It keeps
    ''' the same rule that an idCuenta of 0 inserts, the same date defaults and the same field
    ''' lengths. The reference id is stored in lidreferencia where the customer version stores a
    ''' seller id.
    ''' </summary>
    Public Function Inst_CrearEditarDeudaSupplierxDocs(ByVal idCuenta As Integer, ByVal tipoDeuda As Byte, ByVal idCliente As Integer, ByVal pedidoNro As Integer,
                                                       ByVal itipodoc As Byte, ByVal nroDoc As String, ByVal fechaEmite As String, ByVal fechaVence As String,
                                                       ByVal monedaDeuda As Byte, ByVal TotalDeuda As Double, ByVal TotalPagado As Double,
                                                       ByVal TasaCambioV As Double, ByVal lstatus As Byte, ByVal idReferenciaCompraVenta As Integer, ByVal fechaUltimoPago As String,
                                                       ByVal idCaja As Integer, ByVal NombreOperador As String, ByVal CampoVacioINt As Integer, ByVal observacionesDetalle As String) As Boolean
        If fechaEmite = "" Then fechaEmite = DateDefault
        If fechaVence = "" Then fechaVence = fechaEmite
        If fechaUltimoPago = "" Then fechaUltimoPago = DateDefault
        Dim infSQL As String = ""

        If NombreOperador = Nothing Then NombreOperador = ""

        If idCuenta = 0 Then
            infSQL = "INSERT INTO deudasupplierlist(lidtipodeuda,lidcliente,lpedidodoc,ltipodoc,ldocnumber,lfecha,lfechavence," &
                        "lmonedeuda,ltotaldeuda,ltotalpagado,ltasacambio,lstatus,lidreferencia,lfechapagoultima,lidcaja," &
                        "loperador,lobservaciones,lvinculo) VALUES(" &
                        tipoDeuda & "," & idCliente & "," & pedidoNro & "," & itipodoc & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(nroDoc.Replace("'", ""), 50)) & "','" &
                        FechaFormatedYMD(fechaEmite) & "','" & FechaFormatedYMD(fechaVence) & "'," & monedaDeuda & "," &
                        PrepararMontosDBLparaDB(TotalDeuda) & "," & PrepararMontosDBLparaDB(TotalPagado) & "," &
                        PrepararMontosDBLparaDB(TasaCambioV) & "," & lstatus & "," & idReferenciaCompraVenta & ",'" &
                        FechaFormatedYMD(fechaUltimoPago) & "'," & idCaja & ",'" &
                        MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(NombreOperador.Replace("'", ""), 50)) & "','" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(observacionesDetalle.Replace("'", ""), 30)) & "'," & CampoVacioINt & ")"
        Else
            ' The UPDATE branch writes no ltotalpagado, so an existing paid total is kept and only
            ' the INSERT stores TotalPagado. Paid totals on existing rows change through the
            ' adjust and payment methods below.
            infSQL = "UPDATE deudasupplierlist " &
                "Set lidtipodeuda=" & tipoDeuda & ",lidcliente=" & idCliente &
                ",lpedidodoc=" & pedidoNro & ",ltipodoc=" & itipodoc & ",ldocnumber='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(nroDoc.Replace("'", ""), 50)) &
                "',lfecha='" & FechaFormatedYMD(fechaEmite) & "',lfechavence='" & FechaFormatedYMD(fechaVence) &
                "',lmonedeuda=" & monedaDeuda & ",ltotaldeuda=" & PrepararMontosDBLparaDB(TotalDeuda) &
                ",ltasacambio=" & PrepararMontosDBLparaDB(TasaCambioV) &
                ",lstatus=" & lstatus & ",lidreferencia=" & idReferenciaCompraVenta &
                ",lfechapagoultima='" & FechaFormatedYMD(fechaUltimoPago) & "',lidcaja=" & idCaja &
                ",loperador='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(NombreOperador.Replace("'", ""), 50)) & "',lobservaciones='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(observacionesDetalle.Replace("'", ""), 30)) & "'" &
                ",lvinculo=" & CampoVacioINt &
                " WHERE lyo=" & idCuenta
        End If

        Inst_CrearEditarDeudaSupplierxDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Overwrites the currency, total debt, paid total and exchange rate of one supplier debt row,
    ''' selected by lyo.
    ''' </summary>
    Public Function Inst_AjustarSaldoDeudaSupplierxDocs(ByVal idCuenta As Integer, ByVal TotalDeuda As Double, ByVal TotalPagado As Double,
                                                        ByVal TasaCambiov As Double, ByVal LmonedaDeuda As Byte) As Boolean
        Dim infSQL As String = "UPDATE deudasupplierlist Set lmonedeuda=" & LmonedaDeuda &
                ",ltotaldeuda=" & PrepararMontosDBLparaDB(TotalDeuda) &
                ",ltotalpagado=" & PrepararMontosDBLparaDB(TotalPagado) &
                ",ltasacambio=" & PrepararMontosDBLparaDB(TasaCambiov) &
                " WHERE lyo=" & idCuenta
        Inst_AjustarSaldoDeudaSupplierxDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Supplier version of the payment adjustment. With TruePagaFalseResta True it adds
    ''' TotalAbonado to the rounded paid total, with False it subtracts it, and it resets lstatus to
    ''' 0 either way.
    ''' </summary>
    Public Function Inst_AbonarDevolverDeudaSupplierDocs(ByVal idCuenta As Integer, ByVal TotalAbonado As Double, ByVal fechaUltimoPago As String, ByVal TruePagaFalseResta As Boolean) As Boolean
        If fechaUltimoPago = "" Then fechaUltimoPago = DateDefault
        Dim simb As Char = "+"
        If TruePagaFalseResta = False Then simb = "-"

        Dim infSQL As String = "UPDATE deudasupplierlist " &
                 "Set ltotalpagado=round(ltotalpagado,2)" & simb & PrepararMontosDBLparaDB(TotalAbonado) &
                 ",lfechapagoultima='" & FechaFormatedYMD(fechaUltimoPago) & "',lstatus=0" &
                 " WHERE lyo=" & idCuenta
        Inst_AbonarDevolverDeudaSupplierDocs = CrearVarios(infSQL, 1)
    End Function

    ''' <summary>
    ''' Looks up a supplier debt by supplier id and purchase reference and returns a two-element
    ''' array: index 0 holds lyo and index 1 holds lmonedeuda. Both are 0 when nothing matches or
    ''' any exception occurs.
    ''' </summary>
    Friend Function DevIDCreditoSupplierAndMoneda(ByVal idSupplier As Integer, ByVal NroReferencia As Integer) As Integer()
        Try

            Dim myConnectionString As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder With {
                .Server = Ser_localHost,
                .Database = DBGlobal,
                .UserID = UserD3xDRoot,
                .Password = PassD3xDRoot,
                .ConnectionTimeout = TimeOutMainSql
            }

            ' VB array bounds are inclusive, so (1) gives two elements, both starting at 0.
            Dim idcuentaMoneda(1) As Integer

            Using sqlConexion As New MySqlConnection(myConnectionString.ToString)

                sqlConexion.Open()

                Dim fxreferencia As String = " and lidreferencia=" & NroReferencia
                Dim sSQL As String = "select lyo,lmonedeuda from deudasupplierlist where lidcliente=" & idSupplier & fxreferencia
                Dim sqlComando As New MySqlCommand(sSQL, sqlConexion)

                Using MigeerDataReader As MySqlDataReader = sqlComando.ExecuteReader()

                    ' Each row read overwrites the array, so when several rows match, the last one
                    ' wins.
                    While MigeerDataReader.Read()
                        idcuentaMoneda(0) = MigeerDataReader.GetInt32("lyo")
                        idcuentaMoneda(1) = MigeerDataReader.GetInt32("lmonedeuda")
                    End While

                    sqlConexion.Close()

                End Using

            End Using

            Return idcuentaMoneda

        Catch ex As Exception
            ' A fresh zeroed array is returned on failure, so callers can test index 0 for 0
            ' instead of catching exceptions.
            Dim idcuentaMoneda(1) As Integer
            Return idcuentaMoneda
        End Try
    End Function

#End Region

#End Region

End Module

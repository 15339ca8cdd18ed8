' Gathers helper routines for sales, purchases and branch setup. Most are short database lookups:
' each opens a connection through ConectaLe, runs one query on the module-level MyCommand,
' MyAdapter and MyData, and reads the rows. Each lookup closes the connection through CN_Close on
' both the success and the exception path, and returns 0, False or an empty string when the
' connection cannot be opened. Because the command, adapter and table are shared, each call
' replaces the table and command text the previous call left behind, and the parameterised queries
' clear the old parameters first. The rest builds folder trees for a business type, checks branch
' folders, appends to a change file, prints raffle coupons for large sales, trims zero decimals
' and computes a 3% levy.
Imports System.Text
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime
Imports System.Data.OleDb
Imports System.Math

Imports TfhkaNet.IF

Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Web.Script.Serialization
Imports System.Net.Mail
Imports System.Threading
Imports iTextSharp.text


Imports System.Media
Imports DPFP
Imports DPFP.Capture
Imports DPFP.Verification
Imports DPFP.Processing

Partial Module ModMain


    ''' <summary>
    ''' Returns the exchange rate stored on a purchase (tipol1 = 0) or on an expense (tipol1 = 1),
    ''' looking only at records whose define column equals 2. It returns 0 when there is no matching
    ''' row, the connection fails or the query throws. Any other tipol1 keeps the purchase query but
    ''' then reads the gtasacambio column, which the purchase query does not select, so the lookup
    ''' throws and returns 0.
    ''' </summary>
    Friend Function ObtenerTasaDeGastoOCompra(ByVal tipol1 As Int16, ByVal idgasto As String) As Double   '' 0 para compra 1 para gasto
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then

            Try
                MyData = New DataTable
                MyCommand.Connection = CoN
                Dim Sql As String
                ' The purchase query is the default, and only tipol1 = 1 swaps it for the expense
                ' query.
                Sql = "select buy_tasacambio from lista_compras where buy_codigo=@idgasto and buy_define=2;"
                If tipol1 = 1 Then
                    Sql = "select gtasacambio from lista_gastos where gref=@idgasto and gdefine=2;"
                End If
                MyCommand.CommandText = Sql
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@idgasto", idgasto)
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                Dim Ntc As Double = 0
                If MyData.Rows.Count > 0 Then
                    If tipol1 = 0 Then
                        ' The stored text goes through Reemplazardecimales before it becomes the
                        ' Double result. Only row 0 is read if several records share the code.
                        Ntc = Reemplazardecimales(MyData.Rows(0)("buy_tasacambio").ToString)
                    Else
                        Ntc = Reemplazardecimales(MyData.Rows(0)("gtasacambio").ToString)
                    End If

                End If
                ' The connection is closed before returning so the next lookup that reuses CoN
                ' starts from a closed connection.
                CN_Close(CoN)

                Return Ntc
            Catch ex As Exception
                CN_Close(CoN)

                Return 0

            End Try
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' For branch rows whose suc_ip is NULL, moves each value one column over. suc_equipo goes into
    ''' suc_ip, suc_folder goes into suc_equipo, suc_folder is emptied and suc_anun is reset to 0.
    ''' Rows that already have suc_ip set are not touched. The function returns whatever success
    ''' flag CrearVarios reports.
    ''' </summary>
    Friend Function RepararSucursalesNuevas() As Boolean
        If CrearVarios("UPDATE sucursal SET suc_ip=suc_equipo,suc_equipo=suc_folder,suc_folder='',suc_anun=0 where suc_ip is NULL;", 0) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' True only on a branch install whose EmpFolder is something other than the literal "Suc\" and
    ''' whose folder RutaMain &amp; EmpFolder exists on disk. Every other case returns False.
    ''' </summary>
    Friend Function CheckRutaMainInSucursales() As Boolean
        Dim Resul As Boolean = False
        If Soy_Sucursal Then
            If EmpFolder <> "Suc\" Then
                If My.Computer.FileSystem.DirectoryExists(RutaMain.ToString & EmpFolder) Then
                    Resul = True
                End If
            End If
        End If
        Return Resul
    End Function
    ''' <summary>
    ''' Same folder-existence test as the branch check, but gated by WhereIam and without excluding
    ''' "Suc\".
    ''' </summary>
    Friend Function CheckRutaMaininRemote() As Boolean
        Dim Resul As Boolean = False
        If WhereIam Then
            If My.Computer.FileSystem.DirectoryExists(RutaMain.ToString & EmpFolder) Then
                Resul = True
            End If

        End If
        Return Resul
    End Function

    ''' <summary>
    ''' Prints one raffle coupon for each whole MaximoMontSorteo contained in the sale total. It
    ''' returns False when the total is below the threshold and True when at least one coupon
    ''' printed.
    ''' </summary>
    Friend Function PromotionarSorteo(ByVal ModelodeImpresionDoc As String, ByVal nrfct As String, ByVal ImpresoraAsignada As String, ByVal ElGranTotal As Double, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal ElSerialprt As String) As Boolean
        Dim NewGranTotal As Double = ElGranTotal
        ' SorteoPromo 1 or 2 converts the total with the exchange rate of Monex1 or Monex2 before
        ' comparing it. Any other value compares the total as given.
        If SorteoPromo = 1 Then
            NewGranTotal = PriceInDifMoneyDownS(ElGranTotal, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
        ElseIf SorteoPromo = 2 Then
            NewGranTotal = PriceInDifMoneyDownS(ElGranTotal, DevMonedaValorcambioDeCobroDBL(Monex2.ToString))
        End If
        If NewGranTotal < MaximoMontSorteo Then
            Return False
        End If
        Dim PromtotNum As Integer = 0
        Dim residuo As Double = NewGranTotal
        ' Repeated subtraction counts the whole thresholds. With a threshold of 50 and a converted
        ' total of 175, the loop runs three times and leaves 25, giving PromtotNum = 3.
        While residuo >= MaximoMontSorteo
            If residuo >= MaximoMontSorteo Then
                PromtotNum += 1
                residuo = residuo - MaximoMontSorteo
            End If
        End While

        Dim bandera As Integer = 0
        Dim ContSort As Integer = 0
        ' A print model whose first 16 characters are "Impresora Fiscal" sends every coupon
        ' through the fiscal printer path. Any other model uses the assigned regular printer.
        If Microsoft.VisualBasic.Left(ModelodeImpresionDoc, 16) = "Impresora Fiscal" Then
            bandera = 1
        End If
        For i As Integer = 0 To PromtotNum - 1
            If bandera = 1 Then 'fiscal
                Dim prtfisc As New Gym.Fiscales
                ' Consecutive fiscal coupons are spaced at least 2.2 seconds apart, which blocks
                ' the calling thread for that time per coupon. Each coupon receives the original
                ' ElGranTotal, not the converted amount.
                System.Threading.Thread.Sleep(2200)
                If prtfisc.Set_CuponSorteo(nrfct, ModelodeImpresionDoc, ElGranTotal, clinti, cii, diri, tili, FechaEmite, ElSerialprt) Then
                    ContSort += 1
                End If
            Else    '   no es fiscal
                Dim PRN As New Gym.Facturacion
                If PRN.CuponSorteo(nrfct, ImpresoraAsignada, ElGranTotal, clinti, cii, diri, tili, FechaEmite, ElSerialprt) Then
                    ContSort += 1
                End If

            End If
        Next
        ' A partial run where only some coupons printed still reports True.
        If ContSort > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Removes the decimal part of an amount when it is exactly "000" or missing, using "." when
    ''' EDec is set and "," otherwise. Any other decimal part is kept unchanged.
    ''' </summary>
    Friend Function FormatearTotalesenCantidades(ByVal Anmonto As String) As String
        Dim XE As String = ","
        Dim XX As String = ""
        If EDec Then
            XE = "."
        End If
        Try
            ' Appending the separator guarantees that index 1 exists. With ",", "12,000" becomes
            ' "12,000," and splits into "12","000","", which returns "12". "12" splits into
            ' "12","" and also returns "12". "12,50" stays "12,50", because only "000" is dropped.
            Dim Separadordcmal As String() = Split(Anmonto & XE, XE)
            Dim decimales As String = Separadordcmal(1)
            If decimales = "000" OrElse decimales = "" Then
                XX = Separadordcmal(0)
            Else
                XX = Separadordcmal(0) & XE & decimales
            End If
            Return XX
        Catch ex As Exception
            Return Anmonto
        End Try
    End Function
    ''' <summary>
    ''' Computes 3% of the given amount and rounds it through My_Formati to DecTot decimals. For
    ''' example, 200 gives 6.
    ''' </summary>
    Public Function DevCalculoTotalIGTF(ByVal Ntaxaigtf As Double) As Double
        Dim Resul As Double = 0.0
        Resul = Ntaxaigtf * 3 / 100
        Return My_Formati(Resul, DecTot, 0)
    End Function

    ''' <summary>
    ''' Appends one line to Servicios\vstmainProdChange.inf under the company folder and returns
    ''' False on any I/O error. Append mode adds to the end of the file.
    ''' </summary>
    Friend Function GuardarCambiosForVirtualStore_Append(ByVal XCosaTosave As String) As Boolean
        Dim ruta As String = RutaMain.ToString & EmpFolder & "Servicios\vstmainProdChange.inf"
        Try
            ' File number 1 is fixed, so the handle is also closed in the Catch branch to leave
            ' that number free for the next call.
            FileOpen(1, ruta, OpenMode.Append)
            PrintLine(1, XCosaTosave)
            FileClose(1)

            Return True
        Catch ex As Exception
            FileClose(1)

            Return False
        End Try

    End Function

    Friend Function LimpiarINjection(ByVal Ndato As String) As String
        Dim ValueClear As String = Replace(Ndato, "'", "")
        ValueClear = Replace(ValueClear, "=", "")
        ValueClear = Replace(ValueClear, ";", "")
        ValueClear = Replace(ValueClear, "--", "")
        ValueClear = Replace(ValueClear, "SELECT", "")
        ValueClear = Replace(ValueClear, "DELETE", "")
        ValueClear = Replace(ValueClear, "DROP", "")
        ValueClear = Replace(ValueClear, "/*", "")
        ValueClear = Replace(ValueClear, "#", "")
        ValueClear = Replace(ValueClear, "\", "-")
        Return ValueClear

    End Function

    ''' <summary>
    ''' Fills the DataGridView passed as Obju with the line items of one sales document. The
    ''' document is matched by order number, by the type byte DevTipoDocumentoSoloPagosByte derives
    ''' from Ante, and by date. The function returns True only when at least one row was added. When
    ''' nothing matches, the grid keeps its previous rows.
    ''' </summary>
    Friend Function Find_ItemsHereOnDocuments(ByVal Nfile As String, ByVal Ante As String, ByVal Ndate As String, ByVal Obju As Object) As Boolean
        Dim ValAprox As String = ""
        Dim Centinela As Byte = DevTipoDocumentoSoloPagosByte(Ante)
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            ' Nfile goes through Val, so text that is not numeric matches order 0. The date is
            ' reformatted to year-month-day to match dv_dateseals.
            MyCommand.CommandText = "select * from docventas where dv_idpedido=" & Val(Nfile) & " and dv_freenow=" & Centinela & " and dv_dateseals='" & FechaFormatedYMD(Ndate) & "'"
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim Anombre As String = ""
                Dim cont As Integer = 0
                If MyData.Rows.Count > 0 Then
                    ' Obju must be a DataGridView. Any other object makes the cast throw, and the
                    ' Catch branch returns False.
                    Dim DatagD As DataGridView = Obju
                    DatagD.Rows.Clear()
                    For i As Integer = 0 To MyData.Rows.Count - 1
                        ' Filita(33) holds 34 cells, and the grid's column order must follow the
                        ' index assignments below.
                        Dim Filita(33) As String ' arreglo
                        Dim Canti As Double = Reemplazardecimales(MyData.Rows(i)("dv_qty").ToString)
                        Filita(0) = ValAprox & Canti      'cantidad
                        Filita(1) = MyData.Rows(i)("dv_code").ToString ' codigo
                        Filita(2) = MyData.Rows(i)("dv_details").ToString  '    detalles
                        Dim Precio As Double = ValAprox & Reemplazardecimales(MyData.Rows(i)("dv_priceunit").ToString)  'pu
                        ' The subtotal is unit price times quantity, rounded to DecTot. For
                        ' example, 2.5 × 4 gives 10. Price, subtotal and cost are then shown
                        ' through My_Formati with mode 1.
                        Dim Suptot As Double = ValAprox & My_Formati(Precio * Canti, DecTot, 0) 'stot
                        Filita(3) = My_Formati(Precio, DecTot, 1)
                        Filita(4) = My_Formati(Suptot, DecTot, 1)
                        Dim lataxid As Integer = Val(MyData.Rows(i)("dv_taxid").ToString)
                        Dim lamedid As Integer = Val(MyData.Rows(i)("dv_medida").ToString)
                        Dim Depa As Integer = Val(MyData.Rows(i)("dv_iddeparta").ToString)
                        Filita(5) = DevTaxNameSTR(lataxid)
                        Filita(6) = DevUniMedidaStr(lamedid)
                        Filita(7) = MyData.Rows(i)("dv_garantia").ToString
                        Filita(8) = Depa
                        Filita(9) = MyData.Rows(i)("dv_extras").ToString 'seria la marca
                        Filita(10) = MyData.Rows(i)("dv_seriales").ToString 'seria modelo
                        Dim Costo As Double = Reemplazardecimales(MyData.Rows(i)("dv_costo").ToString) 'Costo
                        Filita(11) = ValAprox & My_Formati(Costo, DecTot, 1)
                        Filita(12) = Val(MyData.Rows(i)("dv_obliga").ToString) 'clasificado 1-ITEM*   2-servicioonormal  3-combo 4- servicio plan mensual
                        Filita(13) = Val(MyData.Rows(i)("dv_cce").ToString) ' Marca  0- tildado como acompañante   mayor a cero no esta ligado a otro item
                        ' Lot expiry and lot date are stored year-month-day and converted to the
                        ' display date format.
                        Filita(14) = FechaFormatedCustomFromYMD(MyData.Rows(i)("dv_vencelote").ToString)
                        Filita(15) = Val(MyData.Rows(i)("dv_ubica").ToString)
                        Filita(16) = Reemplazardecimales(MyData.Rows(i)("dv_dctos").ToString)
                        Filita(17) = Reemplazardecimales(MyData.Rows(i)("dv_comision").ToString)
                        Filita(18) = MyData.Rows(i)("dv_lotes").ToString
                        Filita(19) = FechaFormatedCustomFromYMD(MyData.Rows(i)("dv_fechalote").ToString)
                        Filita(20) = Val(MyData.Rows(i)("dv_talla").ToString)
                        Filita(21) = Val(MyData.Rows(i)("dv_color").ToString)
                        Filita(22) = MyData.Rows(i)("dv_empaque").ToString
                        Filita(23) = Reemplazardecimales(MyData.Rows(i)("dv_qtyemp").ToString)
                        Filita(24) = MyData.Rows(i)("dv_utcode").ToString
                        Filita(25) = Reemplazardecimales(MyData.Rows(i)("dv_taxvalue").ToString)
                        Filita(26) = Val(MyData.Rows(i)("dv_msellers").ToString)
                        Filita(27) = Reemplazardecimales(MyData.Rows(i)("dv_thirds").ToString)
                        Filita(28) = MyData.Rows(i)("dv_ref").ToString
                        Dim Depaxid As Integer = Val(MyData.Rows(i)("dv_idsupdep").ToString)
                        Filita(29) = Depaxid
                        Filita(30) = Reemplazardecimales(MyData.Rows(i)("dv_devueltos").ToString)
                        Filita(31) = Reemplazardecimales(MyData.Rows(i)("dv_litros").ToString)
                        Filita(32) = Val(MyData.Rows(i)("dv_grados").ToString)
                        Filita(33) = MyData.Rows(i)("dv_especie").ToString
                        DatagD.Rows.Add(Filita)
                        cont += 1
                    Next


                End If
                CN_Close(CoN)
                If cont > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                CN_Close(CoN)
                Return False
            End Try

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Shows an information balloon with Lmsg over the given control for Ntime milliseconds. The
    ''' previous balloon held in TopTextTip is disposed first, so only the newest one stays alive.
    ''' Display errors are swallowed.
    ''' </summary>
    Friend Sub MensajeEmergenteTopText(ByVal Lmsg As String, ByVal Nobjet As Object, ByVal Ntime As Integer)
        Dim Objet As Object = Nobjet
        Dim itemHint As New ToolTip
        If TopTextTip IsNot Nothing Then TopTextTip.Dispose()
        TopTextTip = itemHint
        Try
            itemHint.IsBalloon = True
            itemHint.ToolTipIcon = ToolTipIcon.Info
            itemHint.Show(Lmsg, Objet, Ntime)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the highest value of the named column in the named table, both inserted directly
    ''' into the SQL. An empty table gives a NULL maximum, whose empty text Val turns into 0.
    ''' </summary>
    Friend Function ObtenerUltimoIDdeloqueSEACreado(ByVal ncampot As String, ByVal ntablat As String) As Integer
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            Dim SQL As String = "select max(" & ncampot & ") as id from " & ntablat & ";"
            MyCommand.CommandText = SQL
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim vale As Integer
                If MyData.Rows.Count > 0 Then
                    vale = Val(MyData.Rows(0)(0).ToString)
                Else
                    vale = 0
                End If
                CN_Close(CoN)
                Return vale
            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try

        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Updates a member's dates. Nclave 10 sets both the affiliation date and the cut-off date to
    ''' the cash-register date shown in Main.LblFecaja, and Nclave 11 sets only the cut-off date to
    ''' NdateNext. A zero id or key returns False without touching the database.
    ''' </summary>
    Friend Function GymInscribeOMensualidad(ByVal Nid As Integer, ByVal Nclave As Integer, ByVal NdateNext As String) As Boolean
        If Nid = 0 Or Nclave = 0 Then
            Return False
        End If
        Dim Sqlst As String = ""
        If Nclave = 10 Then
            Sqlst = "Update clientes Set cdateafiliado='" & FechaFormatedYMD(Main.LblFecaja.Text) & "',cdatecorte='" & FechaFormatedYMD(Main.LblFecaja.Text) & "' where cid=" & Nid & ";"
        ElseIf Nclave = 11 Then
            Sqlst = "Update clientes Set cdatecorte='" & FechaFormatedYMD(NdateNext) & "' where cid=" & Nid & ";"
        End If
        ' For any other non-zero key, Sqlst stays empty, and the result is whatever CrearVarios
        ' returns for an empty statement.
        If CrearVarios(Sqlst, 0) Then
            Return True
        Else
            Return False
        End If

    End Function
    'Audio de inicio del sistema
    Friend Sub PlayBackgroundSoundFile(ByVal nopt1 As Int16)
        ' Audio.Play with WaitToComplete blocks the caller until the sound ends. nopt1 = 0 picks
        ' the second file and any other value picks the first.
        Dim Bandera1 As String = "C:\Waterfall.wav"
        If nopt1 = 0 Then
            Bandera1 = "C:\Waterfall1.wav"
        End If
        My.Computer.Audio.Play(Bandera1, AudioPlayMode.WaitToComplete)
    End Sub

    ''' <summary>
    ''' True when pseudoprod has at least one row whose pcodeasoc equals Bfind.
    ''' </summary>
    Friend Function GetPseudoCod(ByVal Bfind As String) As Boolean
        ' An empty Bfind reaches the end of the function without a Return, so it yields the
        ' default False.
        If Bfind = "" Then

        Else
            If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
                MyData = New DataTable
                MyCommand.Connection = CoN
                MyCommand.CommandText = "select * from pseudoprod where pcodeasoc=@pcodeasoc"
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@pcodeasoc", Bfind)
                MyAdapter.SelectCommand = MyCommand

                Try
                    MyAdapter.Fill(MyData)
                    Dim Responde As Boolean = False

                    If MyData.Rows.Count > 0 Then
                        Responde = True
                    End If
                    CN_Close(CoN)

                    Return Responde
                Catch ex As Exception
                    CN_Close(CoN)

                    Return False
                End Try

            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Creates the root, Data and Servicios folders, then a set of subfolders chosen by the
    ''' business type Entfic. Values outside 0 to 9 get only the three common folders.
    ''' CreateDirectory also creates missing parents and does not fail when a folder already exists.
    ''' </summary>
    Friend Function MakeFoldersVersion(ByVal Nrutal As String) As Boolean
        My.Computer.FileSystem.CreateDirectory(Nrutal)
        My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data")
        My.Computer.FileSystem.CreateDirectory(Nrutal & "\Servicios")

        If Entfic = 0 Then
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
        ElseIf Entfic = 1 Then  ' GYM
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\Fotos")
        ElseIf Entfic = 2 Then  ' NAUTICA
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Engines")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Serv")
        ElseIf Entfic = 3 Then  ' inh
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\RCust")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\RCust\Icount")
        ElseIf Entfic = 4 Then  'rest
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Resources")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\Imports")
        ElseIf Entfic = 5 Then  'venta directa
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
        ElseIf Entfic = 6 Then   '   RESTAURANT
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Resources")
        ElseIf Entfic = 7 Then
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\RCust")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\RCust\Icount")
        ElseIf Entfic = 8 Then
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
        ElseIf Entfic = 9 Then 'Varios
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Clientes")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Cuentas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Ventas")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Presupuestos")
            My.Computer.FileSystem.CreateDirectory(Nrutal & "\Data\inh")
        End If
        ' After a fixed two-second pause, only the root folder is checked. A True result does not
        ' prove that the subfolders were created.
        System.Threading.Thread.Sleep(2000)
        If My.Computer.FileSystem.DirectoryExists(Nrutal) Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Returns "id-name" for the seller, for example "7-" followed by the seller's name for id 7. A
    ''' missing seller returns Nothing, while a failed connection or query returns "".
    ''' </summary>
    Friend Function RellenarVendedorSTR(ByVal idvende As Integer) As String     '' este lo hace llenado de compra
        Dim cont As Integer
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select vidvende, vnombre from vendedores where vidvende=" & idvende
            MyAdapter.SelectCommand = MyCommand
            Try
                Dim LaSTRING As String = Nothing

                MyAdapter.Fill(MyData)

                If MyData.Rows.Count > 0 Then
                    ' cont is never assigned, so it is always 0 and the first row is read.
                    LaSTRING = MyData.Rows(cont)("vidvende").ToString & "-" & MyData.Rows(cont)("vnombre").ToString
                End If
                CN_Close(CoN)
                Return LaSTRING
            Catch ex As Exception
                CN_Close(CoN)
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns a product's cost in the internal currency. pcosto is rounded to DecTot and, when
    ''' pmoneydif names a currency (greater than 0), converted with that currency's internal
    ''' exchange rate. An unknown code leaves Res at 0.
    ''' </summary>
    Friend Function DevPcostoProducto(ByVal laidenti As String) As Double
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select pcosto,pmoneydif FROM productos where pcode=@pcode"
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@pcode", laidenti)
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim Res As Double

                If MyData.Rows.Count > 0 Then
                    ' The cost text converts implicitly to Double. Text that does not parse, or a
                    ' pmoneydif above 255 assigned to the Byte, throws and returns 0.
                    Dim costo As Double = MyData.Rows(0)("pcosto").ToString
                    Dim costo1 As Byte = Val(MyData.Rows(0)("pmoneydif").ToString)
                    Res = My_Formati(costo, DecTot, 0)
                    If costo1 > 0 Then
                        Res = PriceInDifMoneyUPS(Res, DevMonedaValorcambioInternaDBL(DevMonedaSTR(costo1)))
                    End If
                End If
                CN_Close(CoN)
                Return Res
            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try

        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns one of the five sale prices (pventa1 to pventa5) of a product, converted the same
    ''' way as the cost when pmoneydif is set.
    ''' </summary>
    Friend Function DevPrecioPVP_Producto(ByVal laidenti As String, ByVal NprecioCual As Int16) As Double
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            ' The price level is clamped: 0 becomes 1 and anything above 5 becomes 5. A negative
            ' level is left as is and builds a column name such as "pventa-1", which makes the
            ' query fail and return 0.
            If NprecioCual = 0 Then
                NprecioCual = 1
            End If
            If NprecioCual > 5 Then
                NprecioCual = 5
            End If
            Dim EL_pvp As String = "pventa" & NprecioCual
            MyCommand.CommandText = "select " & EL_pvp & ",pmoneydif FROM productos where pcode=@pcode"
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@pcode", laidenti)
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim Res As Double

                If MyData.Rows.Count > 0 Then
                    ' The selected price column is read by the same name built for the query, so
                    ' the clamp also decides which column is read.
                    Dim costo As Double = MyData.Rows(0)(EL_pvp).ToString
                    Dim costo1 As Byte = Val(MyData.Rows(0)("pmoneydif").ToString)
                    Res = My_Formati(costo, DecTot, 0)
                    If costo1 > 0 Then
                        Res = PriceInDifMoneyUPS(Res, DevMonedaValorcambioInternaDBL(DevMonedaSTR(costo1)))
                    End If
                End If
                CN_Close(CoN)
                Return Res
            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try

        Else
            Return 0
        End If
    End Function

End Module

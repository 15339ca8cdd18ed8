' Sends commands to a serial-port device, sets which main-form menus are visible or enabled, and
' loads order or sales-document lines into grids. The menu code reads one flag per line from a
' per-company file and applies the flags to menus by position. The two loaders share the
' module-level connection CoN, MyCommand, MyAdapter and MyData. Each loader must get true from
' ConectaLe before it uses them, and each closes CoN on success and on failure. Both loaders build
' rows of 38 values in the column order that ELocal_inicia sets up. When PvpEnOtraMOneda is set,
' both also fill a converted price and total.
Imports System.IO.Ports
Imports PrtFiscal_DevPrSeInst
Imports System.Drawing.Printing
Imports System.Text
Imports ZXing
Imports System.Drawing.Color
Imports System.Math
Imports System.Web.Mail
Imports System.Data.OleDb

Partial Module ModMain

    ''' <summary>
    ''' Opens Main.VFreePort on the given port, writes to it and closes it again. Nothing is sent if
    ''' the port is already open. For the exact type "Relex Standar" the caller's command is written
    ''' twice. Any other type gets a fixed control sequence, and Ncmdstorn is then ignored. Errors
    ''' are swallowed, so the caller never learns whether anything was sent.
    ''' </summary>
    Private Sub TorniqueOpenAcces(ByVal Ntipejotorn As String, ByVal Nporttorn As String, ByVal Ncmdstorn As String)
        Try
            ' SerialPort does not allow PortName to change while the port is open, so an open port
            ' is left alone and this call does nothing.
            If Not Main.VFreePort.IsOpen Then
                Main.VFreePort.PortName = Nporttorn
                Main.VFreePort.Open()
                If Ntipejotorn = "Relex Standar" Then
                    Main.VFreePort.WriteLine(Ncmdstorn)
                    ' The 100 ms pause between the two identical writes blocks the calling thread.
                    System.Threading.Thread.Sleep(100)
                    Main.VFreePort.WriteLine(Ncmdstorn)
                Else
                    ' This sequence is fixed here and does not depend on the command string the
                    ' caller passes.
                    Main.VFreePort.WriteLine(Chr(27) & "p" & Chr(0) & Chr(25) & Chr(250))
                End If
                ' The port is closed right after writing so the next call's IsOpen check passes
                ' and can open it again.
                Main.VFreePort.Close()
            End If
        Catch ex As Exception
            ' The port is closed on failure too; a port left open would make every later call skip
            ' its work.
            If Main.VFreePort.IsOpen Then Main.VFreePort.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the flag to HideLMenus; True hides every menu that HideLMenus handles, whatever the
    ''' file says.
    ''' </summary>
    Friend Sub DeteneryBloquear(chicha As Boolean)
        HideLMenus(chicha)
    End Sub

    ''' <summary>
    ''' Reads nfopt.dat into MyBlockAc, one value per line in file order, then sets menu visibility
    ''' by slot. A nonzero slot shows its menu and zero hides it. If the file is missing, every slot
    ''' becomes 1. If llocl is True, every slot becomes 0, even when the file is missing.
    ''' </summary>
    Friend Sub HideLMenus(Optional llocl As Boolean = False)

        Dim Nom_ar As String = RutaLocal.ToString & EmpFolder & "Data\nfopt.dat"
        ' The array has 102 slots (0–101). Slots beyond the last line read stay 0, so those menus
        ' are hidden.
        Dim MyBlockAc(101) As Short
        Dim Miarchivo As Short
        Miarchivo = FreeFile()
        Dim ActAll As Boolean = True
        Dim oups As Integer
        ' ActAll stays True only when the file is absent. An existing but empty file leaves all
        ' slots 0 and hides everything.
        If My.Computer.FileSystem.FileExists(Nom_ar) Then
            ActAll = False
            Try
                FileOpen(Miarchivo, Nom_ar, OpenMode.Input)
                Dim i As Integer
                While Not EOF(Miarchivo)
                    ' The first character of each line is dropped and Val reads the number that
                    ' follows. For example, "A1" gives 1 (shown), while "A0" or non-numeric text
                    ' gives 0 (hidden).
                    MyBlockAc(i) = Val(Mid(LineInput(Miarchivo), 2))
                    i = i + 1
                End While
                FileClose(Miarchivo)
            Catch ex As Exception
                FileClose(Miarchivo)
            End Try
        End If
        oups = 0
        ' llocl is tested after ActAll, so hiding wins. myval is 1 only when the file is missing
        ' and llocl is False.
        If llocl Or ActAll Then
            Dim myval As Byte
            myval = 0
            If ActAll Then myval = 1
            If llocl Then myval = 0
            Dim myc As Integer
            Dim myb As Integer
            myb = UBound(MyBlockAc)
            For myc = 0 To myb
                MyBlockAc(myc) = myval
            Next
        End If
        ' Slot 0 drives both the open and close menus. Each following statement reads the next
        ' slot, so the order of these statements is what ties each file line to its menu.
        Main.mnuabrir.Visible = (MyBlockAc(oups) <> 0)
        Main.mnucerrar.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuinfo.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.CajaChicaValoresAcumuladosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuopenbox.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuvender.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.MnuModext1.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.PedidosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        ' The second increment skips slot 7, so the eighth file line affects no menu; mnucotiza
        ' reads slot 8.
        oups = oups + 1
        Main.mnucotiza.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnudevolverventa.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnubuscaproductos.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnubuscarservicios.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnubuscaclientes.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuclientesctas.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuproveectas.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.FichaDeClientesToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnufiscal.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.ProductosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.DepartamentosYMarcasToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1

        Main.InventariosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.ComprasToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.OrdenesDeCompraToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.RecepciónDeMercancíaToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuajustarinv.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnutrasladar.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.InventariosDeServiciosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.OrdenesDeServicioToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.EquiposYMobiliarioToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuprovee.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnucomisiones.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.EmpleadosToolStripMenuItem1.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.RetenMnuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.LibroResumenDeIvaToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.UsuariosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.SelecciónDeEmpresaToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.SucursalesToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnusavedcopy.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.DatosDelServidorToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnudatabase.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.DefinirTasaDeCambioDeMonedasToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.TiendaVirtualToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        ' As above, this skips slot 43, and mnudetalles reads slot 44.
        oups = oups + 1
        Main.mnudetalles.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.BalanceAdministrativoToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuRepEmpresas.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnucalculadora.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnucheqdep.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnupriceconsulter.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnusendcorreo.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuetiquetas22.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.ColocarUnMensajeDeRecordatorioToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.NotificacionesYAlertasToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.PublicidadAleatoriaToolStripMenuItem.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        Main.mnuotrasintegrad.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
        ' mnuvpos reads slot 56, the last slot used. Slots 57–101 are filled but never applied to
        ' any menu.
        Main.mnuvpos.Visible = (MyBlockAc(oups) <> 0)
        oups = oups + 1
    End Sub

    ''' <summary>
    ''' Disables a fixed set of menus and hides two toolbar buttons. Unlike HideLMenus it uses
    ''' Enabled, so these menus stay visible but greyed out. The llocl parameter is not read, and
    ''' nothing here sets the items back to enabled.
    ''' </summary>
    Friend Sub LimitedLMenus(Optional llocl As Boolean = False)
        Main.CajaChicaValoresAcumuladosToolStripMenuItem.Enabled = False
        Main.mnuopenbox.Enabled = False
        Main.MnuModext1.Enabled = False
        Main.mnuctas.Enabled = False
        Main.ClientesPorGruposToolStripMenuItem.Enabled = False
        Main.mnufiscal.Enabled = False
        Main.ComprasToolStripMenuItem.Enabled = False
        Main.OrdenesDeCompraToolStripMenuItem.Enabled = False
        Main.RecepciónDeMercancíaToolStripMenuItem.Enabled = False
        Main.mnutrasladar.Enabled = False
        Main.ComprasGastosServiciosOProductosQueNoAfectanElInventarioToolStripMenuItem.Enabled = False
        Main.OrdenesDeServicioToolStripMenuItem.Enabled = False
        Main.mnucompranalizar.Enabled = False
        Main.FormularioDeProveedorToolStripMenuItem.Enabled = False
        Main.EquiposYMobiliarioToolStripMenuItem.Enabled = False
        Main.mnuprovee.Enabled = False
        Main.mnucomisiones.Enabled = False
        Main.EmpleadosToolStripMenuItem1.Enabled = False
        Main.RetenMnuItem.Enabled = False
        Main.LibroResumenDeIvaToolStripMenuItem.Enabled = False
        Main.SelecciónDeEmpresaToolStripMenuItem.Enabled = False
        Main.SucursalesToolStripMenuItem.Enabled = False
        Main.mnudatabase.Enabled = False
        Main.ImportarBaseDeDatosAPartirDeArchivosToolStripMenuItem.Enabled = False
        Main.TiendaVirtualToolStripMenuItem.Enabled = False
        Main.mnudetalles.Enabled = False
        Main.BalanceAdministrativoToolStripMenuItem.Enabled = False
        Main.mnuRepEmpresas.Enabled = False
        Main.mnucheqdep.Enabled = False
        Main.mnupriceconsulter.Enabled = False
        Main.mnusendcorreo.Enabled = False
        Main.ColocarUnMensajeDeRecordatorioToolStripMenuItem.Enabled = False
        Main.NotificacionesYAlertasToolStripMenuItem.Enabled = False
        Main.PublicidadAleatoriaToolStripMenuItem.Enabled = False
        Main.mnuotrasintegrad.Enabled = False
        Main.mnuvpos.Enabled = False
        Main.ToolStripButton1.Visible = False
        Main.ToolStripButton3.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the given grid with the lines of order eNumeroP from the pedidos table. It returns
    ''' False when the connection fails or any step throws. It returns True once the query has run,
    ''' even with zero rows, so an empty order and a loaded order give the same result; only the
    ''' grid's row count tells them apart.
    ''' </summary>
    Friend Function CargarSuPedido(ByVal eNumeroP As Integer, ByVal enquelugar As Object) As Boolean
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            Exit Function
        End If
        ' MyData, MyCommand, MyAdapter and CoN are shared module state, and each call replaces
        ' MyData with a new table.
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from pedidos where jid=" & eNumeroP & ";"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim raya As Boolean = True
            Dim Midata As New DataGridView
            ' enquelugar must be a DataGridView. Any other object throws here, the Catch closes
            ' CoN and the call returns False. The grid created on the line above is replaced at
            ' once.
            Midata = enquelugar
            Midata.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                ' Columns are built only when the grid has fewer than 2. The values added below
                ' are placed by position, so they rely on the layout ELocal_inicia produces.
                If Midata.ColumnCount < 2 Then
                    ELocal_inicia(Midata)
                End If
                Dim i As Integer
                For i = 0 To MyData.Rows.Count - 1
                    Dim Mycant As Double
                    Mycant = Reemplazardecimales(MyData.Rows(i).Item("jcant").ToString)
                    Dim mymedid As String
                    mymedid = MyData.Rows(i).Item("jmedida").ToString
                    Dim Mypre As Double
                    Mypre = CDbl(MyData.Rows(i).Item("jprecio").ToString)
                    Dim nettt As Double
                    ' The base line total is unit price times quantity; for example, 2.5 units at
                    ' 4.00 gives 10.00.
                    nettt = Mypre * Mycant
                    Dim myivastr As String
                    myivastr = DevTaxNameSTR(Val(MyData.Rows(i).Item("jiva").ToString))
                    Dim MyNewpreu As Double = Mypre
                    Dim MyNewcalu As Double = nettt
                    ' The last price and total columns hold the price converted with the exchange
                    ' value for Monex1. When yesIva is set, that converted price includes tax.
                    ' Without PvpEnOtraMOneda, those columns repeat the base price and total.
                    If PvpEnOtraMOneda Then
                        MyNewpreu = PriceInDifMoneyDownS(MyNewpreu, DevMonedaValorcambioDeCobroDBL(Monex1.ToString))
                        If yesIva Then
                            ' Builds the tax factor from the rate: 16 gives 1.16 and 8 gives 1.08.
                            MyNewpreu = My_Formati(CDbl(MyNewpreu * (1 + DevTaxNowValorDbl(myivastr) / 100)), DecTot, 0)
                        End If
                        ' The converted total is built from the converted unit price, not by
                        ' converting nettt. For example, a tax-inclusive unit price of 11.60 for 3
                        ' units gives 34.80.
                        MyNewcalu = MyNewpreu * Mycant
                    End If
                    Dim av As String
                    av = MyData.Rows(i).Item("jqtypiezas").ToString
                    Dim avDbl As Double = 0.0
                    ' A blank or non-numeric jqtypiezas becomes 0, so the last column always gets
                    ' a number.
                    If IsNumeric(av) Then
                        avDbl = CDbl(av)
                    End If
                    ' The 38 values follow the grid's column order, with empty strings and zeros
                    ' filling columns this table does not supply. If a conversion such as CBool on
                    ' joblig throws, the Catch returns False, and any rows already added stay in
                    ' the grid.
                    Midata.Rows.Add(My_Formati(Mycant, DevFormatoUnidadINT(mymedid), 0), MyData.Rows(i).Item("jcode").ToString, MyData.Rows(i).Item("jdescribe").ToString, My_Formati(Mypre, DecTot, 1), My_Formati(nettt, DecTot, 1), myivastr, mymedid, MyData.Rows(i).Item("jgarantia").ToString, MyData.Rows(i).Item("jdepartamento").ToString, MyData.Rows(i).Item("jextras").ToString, MyData.Rows(i).Item("jseriales").ToString, CDbl(Reemplazardecimales(MyData.Rows(i).Item("jcosto").ToString)), CBool(MyData.Rows(i).Item("joblig").ToString), MyData.Rows(i).Item("jidtipo").ToString, "", Val(MyData.Rows(i).Item("jubica").ToString), CDbl(Reemplazardecimales(MyData.Rows(i).Item("jdesc1").ToString)), CDbl(Reemplazardecimales(MyData.Rows(i).Item("jcomision").ToString)), MyData.Rows(i).Item("jlote").ToString, MyData.Rows(i).Item("jvacio2").ToString, Val(MyData.Rows(i).Item("jtalla").ToString), Val(MyData.Rows(i).Item("jcolor").ToString), MyData.Rows(i).Item("jmedempaque").ToString, CDbl(Reemplazardecimales(MyData.Rows(i).Item("jempaque").ToString)), MyData.Rows(i).Item("jcodeut").ToString, "", MyData.Rows(i).Item("jmsellers").ToString, 0, MyData.Rows(i).Item("jref").ToString, MyData.Rows(i).Item("jsubdepart").ToString, 0, CDbl(Reemplazardecimales(MyData.Rows(i).Item("jlitros").ToString)), MyData.Rows(i).Item("jgrados").ToString, MyData.Rows(i).Item("jespecie").ToString, My_Formati(MyNewpreu, DecTot, 1), My_Formati(MyNewcalu, DecTot, 1), MyData.Rows(i).Item("jiditem").ToString, avDbl)
                Next
            End If
            ' CoN is closed on both the success path and the exception path, so the shared
            ' connection is not left open.
            CN_Close(CoN)
            Return raya
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the sales-document lines that match the order number, the document-type code derived
    ''' from Ante, and the date into Emisiones.db1, after clearing db1 and Db2. Unlike
    ''' CargarSuPedido, it returns True only when at least one row was added. It uses the caller's
    ''' rate Ntasa for conversion.
    ''' </summary>
    Friend Function AbrirVentaNews(ByVal Npedido As Integer, Ante As String, ByVal Ndate As String, ByVal Ntasa As Double) As Boolean
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            Return False
        End If
        Dim Paguito As Integer
        Paguito = DevTipoDocumentoSoloPagosByte(Ante)
        MyData = New DataTable
        MyCommand.Connection = CoN
        ' All three conditions must match. The date is turned into year-month-day text to compare
        ' with dv_dateseals.
        MyCommand.CommandText = "select * from docventas where dv_idpedido=" & Npedido & " and dv_freenow=" & Paguito & " and dv_dateseals='" & FechaFormatedYMD(Ndate) & "'"
        MyAdapter.SelectCommand = MyCommand
        Try
            ' Both grids are cleared before the query runs, so a failed Fill leaves them empty
            ' rather than holding a previous document.
            ELocal_inicia(Emisiones.db1)
            Emisiones.db1.Rows.Clear()
            Emisiones.Db2.Rows.Clear()
            MyAdapter.Fill(MyData)
            Dim doig As String = ""
            Dim YsoyRaya As Boolean = False
            If MyData.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To MyData.Rows.Count - 1
                    ' One string per grid column, indices 0–37. The numbers assigned below are
                    ' converted to text implicitly.
                    Dim Midocu(37) As String
                    Dim mycantidadYes As Double = Reemplazardecimales(MyData.Rows(i).Item("dv_qty").ToString)
                    Midocu(0) = mycantidadYes
                    Midocu(1) = MyData.Rows(i).Item("dv_code").ToString
                    Midocu(2) = MyData.Rows(i).Item("dv_details").ToString
                    Dim Mypricel As Double = Reemplazardecimales(MyData.Rows(i).Item("dv_priceunit").ToString)
                    ' The product is passed through My_Formati (mode 0) and back to Double. The
                    ' stored net is therefore that formatted value, and later totals are built
                    ' from it.
                    Dim Mynettol As Double = CDbl(My_Formati((Mypricel * mycantidadYes), DecTot, 0))
                    Midocu(3) = My_Formati(Mypricel, DecTot, 1)
                    Midocu(4) = My_Formati(Mynettol, DecTot, 1)
                    ' Val turns an empty or non-numeric id into 0 before the lookups below turn
                    ' the ids into names.
                    Dim Myiddeiva As Integer = Val(MyData.Rows(i).Item("dv_taxid").ToString)
                    Dim Myidmeddeif As Integer = Val(MyData.Rows(i).Item("dv_medida").ToString)
                    Dim Myiddeifdepartaries As Integer = Val(MyData.Rows(i).Item("dv_iddeparta").ToString)
                    Midocu(5) = DevTaxNameSTR(Myiddeiva)
                    Midocu(6) = DevUniMedidaStr(Myidmeddeif)
                    Midocu(7) = MyData.Rows(i).Item("dv_garantia").ToString
                    Midocu(8) = Myiddeifdepartaries
                    Midocu(9) = MyData.Rows(i).Item("dv_extras").ToString
                    Midocu(10) = MyData.Rows(i).Item("dv_seriales").ToString
                    Dim Myiafd As Double = CDbl(Reemplazardecimales(MyData.Rows(i).Item("dv_costo").ToString))
                    Midocu(11) = My_Formati(Myiafd, DecTot, 1)
                    Midocu(12) = Val(MyData.Rows(i).Item("dv_obliga").ToString)
                    Midocu(13) = Val(MyData.Rows(i).Item("dv_cce").ToString)
                    ' Lot dates are stored as year-month-day text and changed here into the
                    ' display format.
                    Midocu(14) = FechaFormatedCustomFromYMD(MyData.Rows(i).Item("dv_vencelote").ToString)
                    Midocu(15) = Val(MyData.Rows(i).Item("dv_ubica").ToString)
                    Midocu(16) = Reemplazardecimales(MyData.Rows(i).Item("dv_dctos").ToString)
                    Midocu(17) = Reemplazardecimales(MyData.Rows(i).Item("dv_comision").ToString)
                    Midocu(18) = MyData.Rows(i).Item("dv_lotes").ToString
                    Midocu(19) = FechaFormatedCustomFromYMD(MyData.Rows(i).Item("dv_fechalote").ToString)
                    Midocu(20) = Val(MyData.Rows(i).Item("dv_talla").ToString)
                    Midocu(21) = Val(MyData.Rows(i).Item("dv_color").ToString)
                    Midocu(22) = MyData.Rows(i).Item("dv_empaque").ToString
                    Midocu(23) = Reemplazardecimales(MyData.Rows(i).Item("dv_qtyemp").ToString)
                    Midocu(24) = MyData.Rows(i).Item("dv_utcode").ToString
                    Midocu(25) = Reemplazardecimales(MyData.Rows(i).Item("dv_taxvalue").ToString)
                    Midocu(26) = Val(MyData.Rows(i).Item("dv_msellers").ToString)
                    Midocu(27) = Reemplazardecimales(MyData.Rows(i).Item("dv_thirds").ToString)
                    Midocu(28) = MyData.Rows(i).Item("dv_ref").ToString
                    Dim Myidsupdep As Integer = Val(MyData.Rows(i).Item("dv_idsupdep").ToString)
                    Midocu(29) = Myidsupdep
                    Midocu(30) = Reemplazardecimales(MyData.Rows(i).Item("dv_devueltos").ToString)
                    Midocu(31) = Reemplazardecimales(MyData.Rows(i).Item("dv_litros").ToString)
                    Midocu(32) = Val(MyData.Rows(i).Item("dv_grados").ToString)
                    Midocu(33) = MyData.Rows(i).Item("dv_especie").ToString
                    Dim MyNewpreu As Double = Mypricel
                    Dim MyNewcalu As Double = Mynettol
                    ' This uses the caller's Ntasa rather than looking up a rate. The tax rate is
                    ' found by the tax name already placed in Midocu(5).
                    If PvpEnOtraMOneda Then
                        MyNewpreu = PriceInDifMoneyDownS(MyNewpreu, Ntasa)
                        If yesIva Then
                            MyNewpreu = My_Formati(CDbl(MyNewpreu * (1 + DevTaxNowValorDbl(Midocu(5)) / 100)), DecTot, 0)
                        End If
                        ' As in CargarSuPedido, the converted total is the per-unit converted
                        ' price times the quantity.
                        MyNewcalu = MyNewpreu * mycantidadYes
                    End If
                    Midocu(34) = My_Formati(MyNewpreu, DecTot, 1)
                    Midocu(35) = My_Formati(MyNewcalu, DecTot, 1)
                    Dim qytype As Double = 0.0
                    If IsNumeric(MyData.Rows(i).Item("dv_qtypiezas").ToString) Then qytype = CDbl(MyData.Rows(i).Item("dv_qtypiezas").ToString)
                    Midocu(36) = ""
                    Midocu(37) = qytype
                    Emisiones.db1.Rows.Add(Midocu)
                    ' This is set only after a row has been added, so a query with no rows returns
                    ' False.
                    YsoyRaya = True
                Next
            End If
            CN_Close(CoN)
            Return YsoyRaya
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Marks the order row in listadopedidos as in use by setting jstatus to 1 and storing YoSoy in
    ''' upper case, cut to its first 70 characters. It returns whatever CrearVarios reports.
    ''' </summary>
    Public Function MarcarPedidoEnUso(ByVal lpedido As Integer) As Boolean
        If CrearVarios("UPDATE listadopedidos SET jstatus=1,jequipo='" & Left(YoSoy.ToUpper, 70) & "' where jid=" & lpedido & ";", 0) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Makes the first cell of the last row current so the grid scrolls to show it. An empty grid
    ''' exits early, because there is no last row to index. Errors, such as a non-grid argument, are
    ''' swallowed.
    ''' </summary>
    Friend Sub Grid_Autoscrolling(dataPull As Object)
        Try
            Dim campo As DataGridView
            campo = DirectCast(dataPull, DataGridView)
            If campo.RowCount = 0 Then Exit Sub
            ' Setting CurrentCell can select that cell, so the selection is cleared both before
            ' and after; the grid scrolls down without a visible highlight.
            campo.ClearSelection()
            campo.CurrentCell = campo.Rows(campo.Rows.Count - 1).Cells(0)
            campo.ClearSelection()
        Catch ex As Exception
        End Try
    End Sub

End Module

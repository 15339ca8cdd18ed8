Partial Class ventas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer: builds the menus, toolbar, grid and the labels the code reads.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        '--- Archivo
        Me.ProcesarVentaFacturarToolStripMenuItem = New ToolStripMenuItem("Procesar venta (Facturar)")
        Me.AbrirPedidoToolStripMenuItem = New ToolStripMenuItem("Abrir Pedido")
        Me.GuardarPedidoToolStripMenuItem = New ToolStripMenuItem("Guardar Pedido")
        Me.EnMonedaActualToolStripMenuItem = New ToolStripMenuItem("En Moneda Actual") With {.Checked = True}
        Me.EnMonedaAToolStripMenuItem = New ToolStripMenuItem("En Moneda A")
        Me.EnMonedaBToolStripMenuItem = New ToolStripMenuItem("En Moneda B")
        Me.ImprimirToolStripMenuItem = New ToolStripMenuItem("Imprimir")
        Me.ImprimirComoPedidoToolStripMenuItem = New ToolStripMenuItem("Imprimir como Pedido")
        Me.ExportarDatosDelPedidoToolStripMenuItem = New ToolStripMenuItem("Exportar Datos del Pedido")
        Me.MoverItemsAUnNuevoPedidoToolStripMenuItem = New ToolStripMenuItem("Mover Items a un nuevo Pedido")
        Me.ActualizarTodosLosPreciosDelPedidoTarjetaToolStripMenuItem = New ToolStripMenuItem("Actualizar todos los Precios del Pedido (Tarjeta)")
        Me.ProcesarUnAutoconsumoPorLaTotalidadToolStripMenuItem = New ToolStripMenuItem("Procesar un Autoconsumo por la Totalidad")
        Me.EliminarEstaPosibleVentaToolStripMenuItem = New ToolStripMenuItem("Eliminar esta posible Venta")
        Me.SalirToolStripMenuItem = New ToolStripMenuItem("Salir")
        Me.ArchivoToolStripMenuItem = New ToolStripMenuItem("&Archivo")
        '--- Opciones
        Me.RepetirUltimoCódigoToolStripMenuItem = New ToolStripMenuItem("Repetir Último Código")
        Me.BuscarToolStripMenuItem = New ToolStripMenuItem("Buscar")
        Me.mnubuscardeparta = New ToolStripMenuItem("Buscar por Departamento")
        Me.CambiarDeProductosToolStripMenuItem = New ToolStripMenuItem("Cambiar de Productos a Servicios")
        Me.AgregarClienteToolStripMenuItem = New ToolStripMenuItem("Agregar Cliente")
        Me.AgregarServicioToolStripMenuItem = New ToolStripMenuItem("Agregar Servicio")
        Me.AplicarDescuentoAProductoToolStripMenuItem = New ToolStripMenuItem("Aplicar Descuento a Producto")
        Me.EditarPrecioManualmenteToolStripMenuItem = New ToolStripMenuItem("Editar Precio Manualmente")
        Me.EscogerCantidadToolStripMenuItem = New ToolStripMenuItem("Escoger Cantidad")
        Me.SelecionarPreciosToolStripMenuItem = New ToolStripMenuItem("Selecionar Precios")
        Me.PredefinirBusquedaPorReferenciaToolStripMenuItem = New ToolStripMenuItem("Predefinir Búsqueda por Referencia")
        Me.predefinirPrServicio = New ToolStripMenuItem("Predefinir Servicios")
        Me.PredefinirPagosMultiplesToolStripMenuItem = New ToolStripMenuItem("Predefinir Pagos Múltiples")
        Me.mnushowmsgothers = New ToolStripMenuItem("Mostrar Precios en otras Monedas")
        Me.mnumoneda1 = New ToolStripMenuItem("En Moneda Actual") With {.Checked = True}
        Me.mnumoneda2 = New ToolStripMenuItem("En Moneda A")
        Me.mnumoneda3 = New ToolStripMenuItem("En Moneda B")
        Me.EscogerMonedaParaFacturarToolStripMenuItem = New ToolStripMenuItem("Escoger Moneda para Facturar")
        Me.mnuConsult1 = New ToolStripMenuItem("En Moneda Actual") With {.Checked = True}
        Me.MnuConsult2 = New ToolStripMenuItem("En Moneda A")
        Me.MnuConsult3 = New ToolStripMenuItem("En Moneda B")
        Me.ToolStripMenuItem1 = New ToolStripMenuItem("Moneda de Consulta")
        Me.ExistenciaLocalToolStripMenuItem = New ToolStripMenuItem("Existencia Local") With {.Checked = True}
        Me.mnudep1 = New ToolStripMenuItem("Deposito 1") : Me.mnudep2 = New ToolStripMenuItem("Deposito 2")
        Me.mnudep3 = New ToolStripMenuItem("Deposito 3") : Me.mnudep4 = New ToolStripMenuItem("Deposito 4")
        Me.mnudep5 = New ToolStripMenuItem("Deposito 5") : Me.mnudep6 = New ToolStripMenuItem("Deposito 6")
        Me.mnudep7 = New ToolStripMenuItem("Deposito 7") : Me.mnudep8 = New ToolStripMenuItem("Deposito 8")
        Me.mnudep9 = New ToolStripMenuItem("Deposito 9") : Me.mnudep10 = New ToolStripMenuItem("Deposito 10")
        Me.mnuselubicacion = New ToolStripMenuItem("Seleccionar Ubicación")
        Me.IniciarPruebasDeRobotToolStripMenuItem = New ToolStripMenuItem("Iniciar Pruebas de Robot")
        Me.OpcionesToolStripMenuItem = New ToolStripMenuItem("&Opciones")
        '--- Módulos especiales
        Me.ParkingControlToolStripMenuItem = New ToolStripMenuItem("Parking Control") With {.Visible = False}
        Me.IncluirPagoDeAfiliadoToolStripMenuItem = New ToolStripMenuItem("Incluir Pago de Afiliado")
        Me.ModulosEspecialesToolStripMenuItem = New ToolStripMenuItem("Módulos Especiales")
        '--- Context menu of db1
        Me.DevolverToolStripMenuItem = New ToolStripMenuItem("Devolver")
        Me.RemoverElUltimoItemToolStripMenuItem = New ToolStripMenuItem("Remover el Último Item")
        Me.DevolverTodosToolStripMenuItem = New ToolStripMenuItem("Devolver Todos")
        Me.VerPrecioAlCambioToolStripMenuItem = New ToolStripMenuItem("Ver Precio al Cambio")
        Me.ModificarProductoToolStripMenuItem = New ToolStripMenuItem("Modificar Producto")
        Me.ToolStripSeparator1 = New ToolStripSeparator : Me.ToolStripSeparator2 = New ToolStripSeparator
        Me.ToolStripSeparator3 = New ToolStripSeparator : Me.ToolStripSeparator4 = New ToolStripSeparator
        Me.ToolStripSeparator5 = New ToolStripSeparator : Me.ToolStripSeparator6 = New ToolStripSeparator
        Me.ToolStripSeparator7 = New ToolStripSeparator : Me.ToolStripSeparator8 = New ToolStripSeparator
        Me.ToolStripSeparator9 = New ToolStripSeparator : Me.ToolStripSeparator10 = New ToolStripSeparator
        Me.ToolStripSeparator11 = New ToolStripSeparator : Me.ToolStripSeparator12 = New ToolStripSeparator
        Me.ToolStripSeparator13 = New ToolStripSeparator : Me.ToolStripSeparator14 = New ToolStripSeparator
        Me.ToolStripSeparator16 = New ToolStripSeparator

        Me.ImprimirComoPedidoToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.EnMonedaActualToolStripMenuItem, Me.EnMonedaAToolStripMenuItem, Me.EnMonedaBToolStripMenuItem, Me.ToolStripSeparator11, Me.ImprimirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.ProcesarVentaFacturarToolStripMenuItem, Me.ToolStripSeparator1, Me.AbrirPedidoToolStripMenuItem, Me.GuardarPedidoToolStripMenuItem, Me.ImprimirComoPedidoToolStripMenuItem, Me.ExportarDatosDelPedidoToolStripMenuItem, Me.ToolStripSeparator9, Me.MoverItemsAUnNuevoPedidoToolStripMenuItem, Me.ActualizarTodosLosPreciosDelPedidoTarjetaToolStripMenuItem, Me.ProcesarUnAutoconsumoPorLaTotalidadToolStripMenuItem, Me.EliminarEstaPosibleVentaToolStripMenuItem, Me.ToolStripSeparator10, Me.SalirToolStripMenuItem})
        Me.EscogerMonedaParaFacturarToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.mnumoneda1, Me.mnumoneda2, Me.mnumoneda3})
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {Me.mnuConsult1, Me.MnuConsult2, Me.MnuConsult3})
        Me.mnuselubicacion.DropDownItems.AddRange(New ToolStripItem() {Me.ExistenciaLocalToolStripMenuItem, Me.ToolStripSeparator16, Me.mnudep1, Me.mnudep2, Me.mnudep3, Me.mnudep4, Me.mnudep5, Me.mnudep6, Me.mnudep7, Me.mnudep8, Me.mnudep9, Me.mnudep10})
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.RepetirUltimoCódigoToolStripMenuItem, Me.BuscarToolStripMenuItem, Me.mnubuscardeparta, Me.CambiarDeProductosToolStripMenuItem, Me.AgregarClienteToolStripMenuItem, Me.AgregarServicioToolStripMenuItem, Me.ToolStripSeparator3, Me.AplicarDescuentoAProductoToolStripMenuItem, Me.EditarPrecioManualmenteToolStripMenuItem, Me.ToolStripSeparator4, Me.EscogerCantidadToolStripMenuItem, Me.SelecionarPreciosToolStripMenuItem, Me.PredefinirBusquedaPorReferenciaToolStripMenuItem, Me.predefinirPrServicio, Me.PredefinirPagosMultiplesToolStripMenuItem, Me.mnushowmsgothers, Me.ToolStripSeparator12, Me.EscogerMonedaParaFacturarToolStripMenuItem, Me.ToolStripMenuItem1, Me.mnuselubicacion, Me.ToolStripSeparator13, Me.IniciarPruebasDeRobotToolStripMenuItem})
        Me.ModulosEspecialesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.ParkingControlToolStripMenuItem, Me.ToolStripSeparator2, Me.IncluirPagoDeAfiliadoToolStripMenuItem})
        Me.MenuStrip1 = New MenuStrip
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.ArchivoToolStripMenuItem, Me.OpcionesToolStripMenuItem, Me.ModulosEspecialesToolStripMenuItem})
        Me.mc1 = New ContextMenuStrip(Me.components)
        Me.mc1.Items.AddRange(New ToolStripItem() {Me.DevolverToolStripMenuItem, Me.RemoverElUltimoItemToolStripMenuItem, Me.DevolverTodosToolStripMenuItem, Me.ToolStripSeparator14, Me.VerPrecioAlCambioToolStripMenuItem, Me.ModificarProductoToolStripMenuItem})

        '--- ToolStrip1 (text-only buttons; ToolStripButton2-5/11-13 are toolbar twins of menu items)
        Me.tlopenpedido = New ToolStripButton("Abrir Pedido")
        Me.tlsavepedido = New ToolStripButton("Guardar Pedido")
        Me.TlPrint = New ToolStripButton("Imprimir")
        Me.cmdfacturar = New ToolStripButton("Facturar")
        Me.tladdcustom = New ToolStripButton("Cliente")
        Me.ToolStripButton6 = New ToolStripButton("Buscar")
        Me.ToolStripButton1 = New ToolStripButton("Departamentos")
        Me.Tleditprod = New ToolStripButton("Editar Producto")
        Me.Tldevol1 = New ToolStripButton("Devolver") With {.Enabled = False}
        Me.TlPagoAfiliados = New ToolStripButton("Pago Afiliado")
        Me.ToolStripButton2 = New ToolStripButton("Salir")
        Me.ToolStripButton3 = New ToolStripButton("Agregar Servicio")
        Me.ToolStripButton4 = New ToolStripButton("Productos/Servicios")
        Me.ToolStripButton5 = New ToolStripButton("Descuento")
        Me.ToolStripButton11 = New ToolStripButton("Devolver Todos")
        Me.ToolStripButton12 = New ToolStripButton("Exportar")
        Me.ToolStripButton13 = New ToolStripButton("Repetir Código")
        Me.ToolStripLabel1 = New ToolStripLabel("")
        Me.ToolStrip1 = New ToolStrip With {.LayoutStyle = ToolStripLayoutStyle.Flow}
        Me.ToolStrip1.Items.AddRange(New ToolStripItem() {Me.tlopenpedido, Me.tlsavepedido, Me.ToolStripSeparator5, Me.TlPrint, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.cmdfacturar, Me.tladdcustom, Me.TlPagoAfiliados, Me.ToolStripSeparator7, Me.ToolStripButton6, Me.ToolStripButton1, Me.Tleditprod, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton13, Me.Tldevol1, Me.ToolStripButton11, Me.ToolStripSeparator8, Me.ToolStripButton2, Me.ToolStripLabel1})

        '--- Entry of the item (TableLayoutPanel1)
        Me.lbltipe1 = VtLbl("Productos") : Me.Label32 = VtLbl("Código") : Me.label31 = VtLbl("Precio")
        Me.Label29 = VtLbl("Empaque") : Me.Label30 = VtLbl("Cantidad") : Me.LBLCODE = VtLbl("")
        Me.txtsearch = New TextBox With {.Width = 180}
        Me.txtprecio = New ComboBox With {.Width = 120, .Enabled = False}
        Me.cmbempaque = New ComboBox With {.Width = 110, .Enabled = False}
        Me.txtcant = New TextBox With {.Width = 80, .Enabled = False}
        Me.lblfind = VtLbl("") : Me.lblfind.Font = New Font("Arial", 12, FontStyle.Bold)
        Me.lblrestringir = VtLbl("") : Me.lblrestringir.ForeColor = Color.Red
        Me.TableLayoutPanel1 = VtTabla(5, DockStyle.Top, Me.lbltipe1, Me.Label32, Me.label31, Me.Label29, Me.Label30, Me.LBLCODE, Me.txtsearch, Me.txtprecio, Me.cmbempaque, Me.txtcant, Me.lblfind, Me.lblrestringir)
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblfind, 4)

        '--- Client (TableLayoutPanel5)
        Me.Label19 = VtLbl("RIF") : Me.Label9 = VtLbl("Cliente")
        Me.TxtRif = New TextBox With {.Width = 130}
        Me.LblNcliente = New TextBox With {.Width = 320}
        Me.TxtTelV = VtLbl("") : Me.TxtDirv = VtLbl("") : Me.LblEmail = VtLbl("") : Me.LblMensaje = VtLbl("")
        Me.TableLayoutPanel5 = VtTabla(4, DockStyle.Top, Me.Label19, Me.TxtRif, Me.Label9, Me.LblNcliente, Me.TxtTelV, Me.TxtDirv, Me.LblEmail, Me.LblMensaje)

        '--- Totals (TableLayoutPanel2 holds TableLayoutPanel4 and TableLayoutPanel3)
        Me.LinkLabel1 = New LinkLabel With {.Text = "Sub Total", .AutoSize = True}
        Me.LBLSUBtotal = VtLbl("0") : Me.Label22 = VtLbl("Descuento") : Me.lbldesc = VtLbl("0")
        Me.Label20 = VtLbl("Recargo") : Me.lblrecarga = VtLbl("0") : Me.Label8 = VtLbl("Total IVA") : Me.lblimpuestos = VtLbl("0")
        Me.label4 = VtLbl("IGTF") : Me.lbligtf = VtLbl("0") : Me.Label17 = VtLbl("Retiro Efectivo") : Me.lblretiroefec = VtLbl("0")
        Me.Label3 = VtLbl("Desc. Productos") : Me.lbldesproTot = VtLbl("0") : Me.Label7 = VtLbl("Pedido #") : Me.lblpedido = VtLbl("0")
        Me.Label25 = VtLbl("Moneda") : Me.lblmoneda = VtLbl("") : Me.Label26 = VtLbl("Tarjeta") : Me.lblcard = VtLbl("0")
        Me.Label24 = VtLbl("Renglones") : Me.lblrenglon = VtLbl("0") : Me.Label21 = VtLbl("Artículos") : Me.lbltotalarticulos = VtLbl("0")
        Me.Label1 = VtLbl("Piezas") : Me.lblQtyPiezas = VtLbl("0")
        Me.TableLayoutPanel4 = VtTabla(4, DockStyle.None, Me.LinkLabel1, Me.LBLSUBtotal, Me.Label22, Me.lbldesc, Me.Label20, Me.lblrecarga, Me.Label8, Me.lblimpuestos, Me.label4, Me.lbligtf, Me.Label17, Me.lblretiroefec, Me.Label3, Me.lbldesproTot, Me.Label7, Me.lblpedido, Me.Label25, Me.lblmoneda, Me.Label26, Me.lblcard, Me.Label24, Me.lblrenglon, Me.Label21, Me.lbltotalarticulos, Me.Label1, Me.lblQtyPiezas)
        Me.Label5 = VtLbl("Total") : Me.Lbltotalventa = VtLbl("0") : Me.Lbltotalventa.Font = New Font("Arial", 16, FontStyle.Bold)
        Me.lbliva = VtLbl("") : Me.LbltotalventaClon = VtLbl("") : Me.Label6 = VtLbl("% Desc.") : Me.lbldpor = VtLbl("0")
        Me.Label36 = VtLbl("% Recargo") : Me.lblprr = VtLbl("0") : Me.LbllaotraMoneda = VtLbl("")
        Me.TableLayoutPanel3 = VtTabla(2, DockStyle.None, Me.Label5, Me.Lbltotalventa, Me.lbliva, Me.LbltotalventaClon, Me.Label6, Me.lbldpor, Me.Label36, Me.lblprr, Me.LbllaotraMoneda)
        Me.TableLayoutPanel3.SetColumnSpan(Me.LbllaotraMoneda, 2)
        Me.TableLayoutPanel2 = VtTabla(2, DockStyle.Bottom, Me.TableLayoutPanel4, Me.TableLayoutPanel3)

        '--- Item details on the right (Panel7: picture over Panel2)
        Me.Label12 = VtLbl("Departamento") : Me.lbldepartament = VtLbl("") : Me.Label13 = VtLbl("Medida") : Me.lbltipounidad = VtLbl("")
        Me.Label14 = VtLbl("Garantía") : Me.lblgarantia = VtLbl("") : Me.Label15 = VtLbl("IVA") : Me.lblivatipo = VtLbl("")
        Me.Label16 = VtLbl("Existencia") : Me.lblexiste = VtLbl("0") : Me.Label11 = VtLbl("% Desc. Producto") : Me.lbldcto_prod = VtLbl("0")
        Me.lbldcto_prod.BackColor = Color.White
        Dim Detalle() As Control = {Me.Label12, Me.lbldepartament, Me.Label13, Me.lbltipounidad, Me.Label14, Me.lblgarantia, Me.Label15, Me.lblivatipo, Me.Label16, Me.lblexiste, Me.Label11, Me.lbldcto_prod}
        For i As Integer = 0 To Detalle.Length - 1
            Detalle(i).Location = New Point(4 + (i Mod 2) * 110, 6 + (i \ 2) * 24)
        Next
        Me.Panel2 = New Panel With {.Dock = DockStyle.Fill}
        Me.Panel2.Controls.AddRange(Detalle)
        Me.pbpicture = New PictureBox With {.Dock = DockStyle.Top, .Height = 170, .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
        Me.Panel7 = New Panel With {.Dock = DockStyle.Right, .Width = 250}
        Me.Panel7.Controls.AddRange(New Control() {Me.Panel2, Me.pbpicture})

        '--- Values kept for the code only (Panel9, hidden)
        Me.lblidcl = VtLbl("0") : Me.lblsiniva = VtLbl("0") : Me.lblagente = VtLbl("0") : Me.LblContribuyente = VtLbl("0")
        Me.LblIdentifica = VtLbl("0") : Me.LblJuridico = VtLbl("0") : Me.lbltotcosto = VtLbl("0") : Me.lblex = VtLbl("0")
        Me.lblb1 = VtLbl("0") : Me.lblb2 = VtLbl("0") : Me.lblb3 = VtLbl("0") : Me.lblb4 = VtLbl("0") : Me.lblb5 = VtLbl("0")
        Me.lbli1 = VtLbl("0") : Me.lbli2 = VtLbl("0") : Me.lbli3 = VtLbl("0") : Me.lbli4 = VtLbl("0")
        Me.lblfind8 = VtLbl("0") : Me.lblfind9 = VtLbl("0") : Me.lblden = VtLbl("0") : Me.lblcostos = VtLbl("0")
        Me.lblivaret = VtLbl("0") : Me.lblislr = VtLbl("0") : Me.lblextrax = VtLbl("") : Me.lbltallas = VtLbl("0")
        Me.lbllote = VtLbl("0") : Me.lblnlote = VtLbl("") : Me.lblelcolor = VtLbl("0") : Me.lbllatalla = VtLbl("0")
        Me.lblfechalote = VtLbl("") : Me.lblqtyempaque = VtLbl("0") : Me.lblutcode = VtLbl("") : Me.lblcolores = VtLbl("0")
        Me.lblseriales = VtLbl("0") : Me.lblcom_prod = VtLbl("0") : Me.lblubica = VtLbl("0") : Me.lblcupnro = VtLbl("")
        Me.lblmultiseller = VtLbl("") : Me.lblmsellerint = VtLbl("0") : Me.lblotracambia = VtLbl("0") : Me.lblhidemone = VtLbl("")
        Me.lblpedidoconsignaid = VtLbl("0") : Me.lblconsinanro = VtLbl("0") : Me.lblref = VtLbl("") : Me.lblsubdep = VtLbl("")
        Me.lbllock = VtLbl("0") : Me.LblClaveAfiliado = VtLbl("") : Me.LblIdAfiliadoIN = VtLbl("0") : Me.lblDateafiliaNext = VtLbl("")
        Me.LblVendeSinex = VtLbl("0") : Me.lbldespro = VtLbl("0")
        Me.Panel9 = New Panel With {.Visible = False}
        Me.Panel9.Controls.AddRange(New Control() {Me.lblidcl, Me.lblsiniva, Me.lblagente, Me.LblContribuyente, Me.LblIdentifica, Me.LblJuridico, Me.lbltotcosto, Me.lblex, Me.lblb1, Me.lblb2, Me.lblb3, Me.lblb4, Me.lblb5, Me.lbli1, Me.lbli2, Me.lbli3, Me.lbli4, Me.lblfind8, Me.lblfind9, Me.lblden, Me.lblcostos, Me.lblivaret, Me.lblislr, Me.lblextrax, Me.lbltallas, Me.lbllote, Me.lblnlote, Me.lblelcolor, Me.lbllatalla, Me.lblfechalote, Me.lblqtyempaque, Me.lblutcode, Me.lblcolores, Me.lblseriales, Me.lblcom_prod, Me.lblubica, Me.lblcupnro, Me.lblmultiseller, Me.lblmsellerint, Me.lblotracambia, Me.lblhidemone, Me.lblpedidoconsignaid, Me.lblconsinanro, Me.lblref, Me.lblsubdep, Me.lbllock, Me.LblClaveAfiliado, Me.LblIdAfiliadoIN, Me.lblDateafiliaNext, Me.LblVendeSinex, Me.lbldespro})

        '--- Grid: one designer column; ELocal_inicia rebuilds the 38 columns
        Me.Column6 = New DataGridViewTextBoxColumn With {.HeaderText = "Cantidad"}
        Me.db1 = New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True,
            .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .RowHeadersVisible = False}
        Me.db1.Columns.Add(Me.Column6)
        Me.Timer1 = New Timer(Me.components) With {.Interval = 500}
        Me.tpl1 = New ToolTip(Me.components)

        '--- Form
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(1000, 620)
        Me.Controls.AddRange(New Control() {Me.db1, Me.Panel7, Me.TableLayoutPanel1, Me.TableLayoutPanel2, Me.TableLayoutPanel5, Me.ToolStrip1, Me.MenuStrip1, Me.Panel9})
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ventas"
        Me.Text = "Ventas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Function VtLbl(ByVal t As String) As Label
        Return New Label With {.Text = t, .AutoSize = True}
    End Function

    ' A table that places its controls in order, row by row, with auto-sized columns.
    Private Shared Function VtTabla(ByVal ncols As Integer, ByVal ndock As DockStyle, ByVal ParamArray c() As Control) As TableLayoutPanel
        Dim t As New TableLayoutPanel With {.ColumnCount = ncols, .Dock = ndock, .AutoSize = True, .GrowStyle = TableLayoutPanelGrowStyle.AddRows}
        For i As Integer = 1 To ncols
            t.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Next
        t.Controls.AddRange(c)
        Return t
    End Function

End Class

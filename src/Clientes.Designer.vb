Partial Class Clientes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Clientes))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarPorListadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarCorreoAClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarPorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MembresiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuChangeplan = New System.Windows.Forms.ToolStripMenuItem()
        Me.FuncionesAvanzadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btngrupo = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtidgrupo = New System.Windows.Forms.TextBox()
        Me.chkstatus = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtlimite = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttel = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tlupdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TxtSearch = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButtonCliente = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlCapturarHuella = New System.Windows.Forms.ToolStripButton()
        Me.TlCapturaImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cmdcancel = New System.Windows.Forms.ToolStripButton()
        Me.Cmdsalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DatosDelClienteActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvisoDeCobroParaClienteActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferenciaComercialToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.tlndb = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlaumentarsaldo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tlincluirSaldoEnmoneda = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlincluirSaldoEnmoneda1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlincluirSaldoEnmoneda2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tldisminuyesaldo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tldisminuirSaldoEnmoneda = New System.Windows.Forms.ToolStripMenuItem()
        Me.tldisminuirSaldoEnmoneda1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tldisminuirSaldoEnmoneda2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnucusall = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnucuscondeudas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucusconsaldoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnucusdeudaysaldoa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.tab2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Mtime2 = New System.Windows.Forms.MaskedTextBox()
        Me.Mtime1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkimagencap = New System.Windows.Forms.CheckBox()
        Me.chkhuellas = New System.Windows.Forms.CheckBox()
        Me.PbPicture = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbidentifica = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dbcontrolintegral = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblProximoPago = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Lbldateafiliate = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblTotalDeuda = New System.Windows.Forms.Label()
        Me.lblmembresia = New System.Windows.Forms.Label()
        Me.Lblafiliatecod = New System.Windows.Forms.Label()
        Me.lblafavor2 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblafavor1 = New System.Windows.Forms.Label()
        Me.txtsocial = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtrif = New System.Windows.Forms.TextBox()
        Me.lblafavor = New System.Windows.Forms.Label()
        Me.lblidcl = New System.Windows.Forms.Label()
        Me.chkvencidas = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtgrupo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtrecordbs = New System.Windows.Forms.Label()
        Me.cmbjuridica = New System.Windows.Forms.ComboBox()
        Me.txtultimabs = New System.Windows.Forms.Label()
        Me.txtfcredito = New System.Windows.Forms.Label()
        Me.txtcompraf = New System.Windows.Forms.Label()
        Me.txtdesdef = New System.Windows.Forms.Label()
        Me.chkagente = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DbVisit = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.LblIndicaVisit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tlconsultv = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.Dta2 = New System.Windows.Forms.DateTimePicker()
        Me.Dta1 = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTitulDoc = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PorCobrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CobradosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lblsele = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlPagar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlCambirTasaDivisa = New System.Windows.Forms.ToolStripButton()
        Me.LblTasaCambioDeuda = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlAjustDeuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlSeeDocumentos = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbldocstotalClon = New System.Windows.Forms.Label()
        Me.lblpagadoinfClon = New System.Windows.Forms.Label()
        Me.lblsaldoinfClon = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lbldocstotal = New System.Windows.Forms.Label()
        Me.lblsaldoinf = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblpagadoinf = New System.Windows.Forms.Label()
        Me.DbFact = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Dbpagohis = New System.Windows.Forms.DataGridView()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HoyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstaSemanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MesActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MesAnteriorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemestreActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AñoActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosLosPagosVinculadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbladonde = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlanularpago = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnexporthis = New System.Windows.Forms.ToolStripButton()
        Me.tlseepayway = New System.Windows.Forms.ToolStripButton()
        Me.TlExporthis = New System.Windows.Forms.ToolStripButton()
        Me.TlPrintHis = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.dbg1 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.Lblopcione = New System.Windows.Forms.ToolStripLabel()
        Me.Tlmonsel = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tlmonea = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlmoneb = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlmonec = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblMoneda = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdConsult = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CmdExport = New System.Windows.Forms.ToolStripButton()
        Me.TLImprimir = New System.Windows.Forms.ToolStripButton()
        Me.date2 = New System.Windows.Forms.DateTimePicker()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbmoving = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.lg1 = New System.Windows.Forms.Label()
        Me.lg3 = New System.Windows.Forms.Label()
        Me.lg2 = New System.Windows.Forms.Label()
        Me.lg5 = New System.Windows.Forms.Label()
        Me.lg4 = New System.Windows.Forms.Label()
        Me.lf1 = New System.Windows.Forms.Label()
        Me.lf2 = New System.Windows.Forms.Label()
        Me.lf3 = New System.Windows.Forms.Label()
        Me.lf4 = New System.Windows.Forms.Label()
        Me.lf5 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tab2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PbPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dbcontrolintegral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DbVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.DbFact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        CType(Me.Dbpagohis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dbg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(857, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "&Archivo"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoClienteToolStripMenuItem, Me.EditarClienteToolStripMenuItem, Me.ActualizarToolStripMenuItem, Me.BuscarPorListadosToolStripMenuItem, Me.EnviarCorreoAClienteToolStripMenuItem, Me.BuscarPorToolStripMenuItem, Me.MnuChangeplan, Me.FuncionesAvanzadasToolStripMenuItem, Me.ToolStripSeparator1, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'NuevoClienteToolStripMenuItem
        '
        Me.NuevoClienteToolStripMenuItem.Image = My.Resources.Resources.filenw
        Me.NuevoClienteToolStripMenuItem.Name = "NuevoClienteToolStripMenuItem"
        Me.NuevoClienteToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.NuevoClienteToolStripMenuItem.Text = "Nuevo cliente"
        '
        'EditarClienteToolStripMenuItem
        '
        Me.EditarClienteToolStripMenuItem.Image = My.Resources.Resources.style_edit
        Me.EditarClienteToolStripMenuItem.Name = "EditarClienteToolStripMenuItem"
        Me.EditarClienteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.EditarClienteToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.EditarClienteToolStripMenuItem.Text = "Editar/Modificar Cliente"
        '
        'ActualizarToolStripMenuItem
        '
        Me.ActualizarToolStripMenuItem.Name = "ActualizarToolStripMenuItem"
        Me.ActualizarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ActualizarToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.ActualizarToolStripMenuItem.Text = "Actualizar"
        '
        'BuscarPorListadosToolStripMenuItem
        '
        Me.BuscarPorListadosToolStripMenuItem.Name = "BuscarPorListadosToolStripMenuItem"
        Me.BuscarPorListadosToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BuscarPorListadosToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BuscarPorListadosToolStripMenuItem.Text = "Buscar por Listados"
        '
        'EnviarCorreoAClienteToolStripMenuItem
        '
        Me.EnviarCorreoAClienteToolStripMenuItem.Image = My.Resources.Resources.mail
        Me.EnviarCorreoAClienteToolStripMenuItem.Name = "EnviarCorreoAClienteToolStripMenuItem"
        Me.EnviarCorreoAClienteToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.EnviarCorreoAClienteToolStripMenuItem.Text = "Enviar correo a Cliente"
        '
        'BuscarPorToolStripMenuItem
        '
        Me.BuscarPorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RifToolStripMenuItem, Me.IDToolStripMenuItem, Me.MembresiaToolStripMenuItem})
        Me.BuscarPorToolStripMenuItem.Name = "BuscarPorToolStripMenuItem"
        Me.BuscarPorToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.BuscarPorToolStripMenuItem.Text = "Definir busqueda local por"
        '
        'RifToolStripMenuItem
        '
        Me.RifToolStripMenuItem.Name = "RifToolStripMenuItem"
        Me.RifToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.RifToolStripMenuItem.Text = "Rif"
        '
        'IDToolStripMenuItem
        '
        Me.IDToolStripMenuItem.Name = "IDToolStripMenuItem"
        Me.IDToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.IDToolStripMenuItem.Text = "ID"
        '
        'MembresiaToolStripMenuItem
        '
        Me.MembresiaToolStripMenuItem.Name = "MembresiaToolStripMenuItem"
        Me.MembresiaToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.MembresiaToolStripMenuItem.Text = "Membresia"
        '
        'MnuChangeplan
        '
        Me.MnuChangeplan.Enabled = False
        Me.MnuChangeplan.Name = "MnuChangeplan"
        Me.MnuChangeplan.Size = New System.Drawing.Size(278, 22)
        Me.MnuChangeplan.Text = "Cambiar fecha de vencimiento de plan"
        '
        'FuncionesAvanzadasToolStripMenuItem
        '
        Me.FuncionesAvanzadasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem, Me.RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem})
        Me.FuncionesAvanzadasToolStripMenuItem.Name = "FuncionesAvanzadasToolStripMenuItem"
        Me.FuncionesAvanzadasToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.FuncionesAvanzadasToolStripMenuItem.Text = "Funciones Avanzadas"
        '
        'AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem
        '
        Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Enabled = False
        Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Name = "AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem"
        Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.AjustarCuentasPorCobrarSegúnMonedaDefinidaToolStripMenuItem.Text = "Ajustar Cuentas por Cobrar según Moneda Definida"
        '
        'RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem
        '
        Me.RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem.Name = "RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem"
        Me.RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem.Size = New System.Drawing.Size(426, 22)
        Me.RestaurarLasCuentasPorCobrarAlOriginalDeLosDocumentosToolStripMenuItem.Text = "Restaurar las cuentas por cobrar no pagadas al documento original"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(275, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(278, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(84, 420)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(175, 25)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "Deuda Total"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(84, 448)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(175, 25)
        Me.Label15.TabIndex = 79
        Me.Label15.Text = "Saldo a Favorl"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btngrupo
        '
        Me.btngrupo.Enabled = False
        Me.btngrupo.Location = New System.Drawing.Point(184, 195)
        Me.btngrupo.Name = "btngrupo"
        Me.btngrupo.Size = New System.Drawing.Size(36, 27)
        Me.btngrupo.TabIndex = 11
        Me.btngrupo.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btngrupo, "Integra este cliente a un grupo de clientes")
        Me.btngrupo.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 196)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 20)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Grupo"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtidgrupo
        '
        Me.txtidgrupo.Location = New System.Drawing.Point(143, 196)
        Me.txtidgrupo.MaxLength = 22
        Me.txtidgrupo.Name = "txtidgrupo"
        Me.txtidgrupo.ReadOnly = True
        Me.txtidgrupo.Size = New System.Drawing.Size(41, 25)
        Me.txtidgrupo.TabIndex = 74
        '
        'chkstatus
        '
        Me.chkstatus.AutoSize = True
        Me.chkstatus.Enabled = False
        Me.chkstatus.Location = New System.Drawing.Point(268, 227)
        Me.chkstatus.Name = "chkstatus"
        Me.chkstatus.Size = New System.Drawing.Size(113, 21)
        Me.chkstatus.TabIndex = 18
        Me.chkstatus.Text = "Cliente Activo"
        Me.chkstatus.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(375, 529)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 23)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "Total Comprado"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(375, 505)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(200, 23)
        Me.Label13.TabIndex = 68
        Me.Label13.Text = "Ultima compra"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(54, 505)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(180, 23)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Cliente desde"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtlimite
        '
        Me.txtlimite.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlimite.Location = New System.Drawing.Point(143, 221)
        Me.txtlimite.MaxLength = 20
        Me.txtlimite.Name = "txtlimite"
        Me.txtlimite.ReadOnly = True
        Me.txtlimite.Size = New System.Drawing.Size(119, 25)
        Me.txtlimite.TabIndex = 16
        Me.txtlimite.Text = "0"
        Me.txtlimite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(-3, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 24)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Limite de Crédito"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtemail
        '
        Me.txtemail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtemail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemail.Location = New System.Drawing.Point(143, 170)
        Me.txtemail.MaxLength = 100
        Me.txtemail.Name = "txtemail"
        Me.txtemail.ReadOnly = True
        Me.txtemail.Size = New System.Drawing.Size(339, 25)
        Me.txtemail.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(90, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 24)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "E-mail"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txttel
        '
        Me.txttel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txttel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttel.Location = New System.Drawing.Point(143, 143)
        Me.txttel.MaxLength = 120
        Me.txttel.Name = "txttel"
        Me.txttel.ReadOnly = True
        Me.txttel.Size = New System.Drawing.Size(339, 25)
        Me.txttel.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(46, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 24)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Teléfono"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtdir
        '
        Me.txtdir.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdir.Location = New System.Drawing.Point(143, 91)
        Me.txtdir.MaxLength = 200
        Me.txtdir.Name = "txtdir"
        Me.txtdir.ReadOnly = True
        Me.txtdir.Size = New System.Drawing.Size(470, 25)
        Me.txtdir.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 24)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Dirección"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtnombre
        '
        Me.txtnombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnombre.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnombre.Location = New System.Drawing.Point(143, 65)
        Me.txtnombre.MaxLength = 150
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.ReadOnly = True
        Me.txtnombre.Size = New System.Drawing.Size(470, 25)
        Me.txtnombre.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(31, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 24)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Nombre"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 649)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(857, 22)
        Me.StatusStrip1.TabIndex = 37
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlupdate, Me.ToolStripLabel2, Me.TxtSearch, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator11, Me.ButtonCliente, Me.ToolStripSeparator5, Me.TlCapturarHuella, Me.TlCapturaImage, Me.ToolStripSeparator2, Me.Cmdcancel, Me.Cmdsalvar, Me.ToolStripSeparator3, Me.ToolStripButton6, Me.ToolStripButton7, Me.tlndb, Me.ToolStripSeparator4, Me.tlaumentarsaldo, Me.tldisminuyesaldo, Me.ToolStripSeparator12, Me.ToolStripDropDownButton1, Me.ToolStripButton12})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(857, 39)
        Me.ToolStrip1.TabIndex = 22
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tlupdate
        '
        Me.tlupdate.Image = My.Resources.Resources.control_repeat
        Me.tlupdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlupdate.Name = "tlupdate"
        Me.tlupdate.Size = New System.Drawing.Size(36, 36)
        Me.tlupdate.ToolTipText = "Actualizar Datos"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(53, 36)
        Me.ToolStripLabel2.Text = "Buscar"
        '
        'TxtSearch
        '
        Me.TxtSearch.AutoSize = False
        Me.TxtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(100, 39)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.page_white
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton1.ToolTipText = "Nuevo Cliente"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.style_edit
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton2.ToolTipText = "Modificar Datos del Cliente (F3)"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.cross
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton3.ToolTipText = "Eliminar Cliente"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 39)
        '
        'ButtonCliente
        '
        Me.ButtonCliente.Image = My.Resources.Resources.application_form_magnify
        Me.ButtonCliente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonCliente.Name = "ButtonCliente"
        Me.ButtonCliente.Size = New System.Drawing.Size(36, 36)
        Me.ButtonCliente.ToolTipText = "Buscar cliente por Listado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'TlCapturarHuella
        '
        Me.TlCapturarHuella.Enabled = False
        Me.TlCapturarHuella.Image = My.Resources.Resources.imagerollpng48
        Me.TlCapturarHuella.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlCapturarHuella.Name = "TlCapturarHuella"
        Me.TlCapturarHuella.Size = New System.Drawing.Size(36, 36)
        Me.TlCapturarHuella.ToolTipText = "Capturar huella"
        '
        'TlCapturaImage
        '
        Me.TlCapturaImage.Enabled = False
        Me.TlCapturaImage.Image = My.Resources.Resources.imagec
        Me.TlCapturaImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlCapturaImage.Name = "TlCapturaImage"
        Me.TlCapturaImage.Size = New System.Drawing.Size(36, 36)
        Me.TlCapturaImage.ToolTipText = "Inlcuir Fotografía"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'Cmdcancel
        '
        Me.Cmdcancel.Enabled = False
        Me.Cmdcancel.Image = My.Resources.Resources.diskcancel
        Me.Cmdcancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmdcancel.Name = "Cmdcancel"
        Me.Cmdcancel.Size = New System.Drawing.Size(89, 36)
        Me.Cmdcancel.Text = "Cancelar"
        Me.Cmdcancel.ToolTipText = "Cancelar Modificaciones"
        '
        'Cmdsalvar
        '
        Me.Cmdsalvar.Enabled = False
        Me.Cmdsalvar.Image = My.Resources.Resources.disk
        Me.Cmdsalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cmdsalvar.Name = "Cmdsalvar"
        Me.Cmdsalvar.Size = New System.Drawing.Size(85, 36)
        Me.Cmdsalvar.Text = "Guardar"
        Me.Cmdsalvar.ToolTipText = "Guardar Modificaciones"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatosDelClienteActualToolStripMenuItem, Me.AvisoDeCobroParaClienteActualToolStripMenuItem, Me.ReferenciaComercialToolStripMenuItem1})
        Me.ToolStripButton6.Image = My.Resources.Resources.printer_empty
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(45, 36)
        Me.ToolStripButton6.ToolTipText = "Imprimir Estado de Cuenta"
        '
        'DatosDelClienteActualToolStripMenuItem
        '
        Me.DatosDelClienteActualToolStripMenuItem.Name = "DatosDelClienteActualToolStripMenuItem"
        Me.DatosDelClienteActualToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DatosDelClienteActualToolStripMenuItem.Text = "Datos del cliente actual"
        '
        'AvisoDeCobroParaClienteActualToolStripMenuItem
        '
        Me.AvisoDeCobroParaClienteActualToolStripMenuItem.Name = "AvisoDeCobroParaClienteActualToolStripMenuItem"
        Me.AvisoDeCobroParaClienteActualToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.AvisoDeCobroParaClienteActualToolStripMenuItem.Text = "Aviso de cobro para cliente actual"
        '
        'ReferenciaComercialToolStripMenuItem1
        '
        Me.ReferenciaComercialToolStripMenuItem1.Name = "ReferenciaComercialToolStripMenuItem1"
        Me.ReferenciaComercialToolStripMenuItem1.Size = New System.Drawing.Size(252, 22)
        Me.ReferenciaComercialToolStripMenuItem1.Text = "Referencia Comercial"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.email_attach
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton7.ToolTipText = "Enviar Email/Correo"
        '
        'tlndb
        '
        Me.tlndb.Image = My.Resources.Resources.ndebito
        Me.tlndb.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlndb.Name = "tlndb"
        Me.tlndb.Size = New System.Drawing.Size(36, 36)
        Me.tlndb.ToolTipText = "Crear Nota de Debito"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 39)
        '
        'tlaumentarsaldo
        '
        Me.tlaumentarsaldo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlincluirSaldoEnmoneda, Me.tlincluirSaldoEnmoneda1, Me.tlincluirSaldoEnmoneda2})
        Me.tlaumentarsaldo.Image = My.Resources.Resources.coins_add
        Me.tlaumentarsaldo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlaumentarsaldo.Name = "tlaumentarsaldo"
        Me.tlaumentarsaldo.Size = New System.Drawing.Size(45, 36)
        Me.tlaumentarsaldo.ToolTipText = "Agregar o Aumentar Saldo a Favor"
        '
        'tlincluirSaldoEnmoneda
        '
        Me.tlincluirSaldoEnmoneda.Name = "tlincluirSaldoEnmoneda"
        Me.tlincluirSaldoEnmoneda.Size = New System.Drawing.Size(86, 22)
        Me.tlincluirSaldoEnmoneda.Text = "aa"
        '
        'tlincluirSaldoEnmoneda1
        '
        Me.tlincluirSaldoEnmoneda1.Name = "tlincluirSaldoEnmoneda1"
        Me.tlincluirSaldoEnmoneda1.Size = New System.Drawing.Size(86, 22)
        Me.tlincluirSaldoEnmoneda1.Text = "aa"
        '
        'tlincluirSaldoEnmoneda2
        '
        Me.tlincluirSaldoEnmoneda2.Name = "tlincluirSaldoEnmoneda2"
        Me.tlincluirSaldoEnmoneda2.Size = New System.Drawing.Size(86, 22)
        Me.tlincluirSaldoEnmoneda2.Text = "aa"
        '
        'tldisminuyesaldo
        '
        Me.tldisminuyesaldo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tldisminuirSaldoEnmoneda, Me.tldisminuirSaldoEnmoneda1, Me.tldisminuirSaldoEnmoneda2})
        Me.tldisminuyesaldo.Image = My.Resources.Resources.coins_delete
        Me.tldisminuyesaldo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tldisminuyesaldo.Name = "tldisminuyesaldo"
        Me.tldisminuyesaldo.Size = New System.Drawing.Size(45, 36)
        Me.tldisminuyesaldo.ToolTipText = "Devolucion de Saldo a Favor"
        '
        'tldisminuirSaldoEnmoneda
        '
        Me.tldisminuirSaldoEnmoneda.Name = "tldisminuirSaldoEnmoneda"
        Me.tldisminuirSaldoEnmoneda.Size = New System.Drawing.Size(86, 22)
        Me.tldisminuirSaldoEnmoneda.Text = "aa"
        '
        'tldisminuirSaldoEnmoneda1
        '
        Me.tldisminuirSaldoEnmoneda1.Name = "tldisminuirSaldoEnmoneda1"
        Me.tldisminuirSaldoEnmoneda1.Size = New System.Drawing.Size(86, 22)
        Me.tldisminuirSaldoEnmoneda1.Text = "aa"
        '
        'tldisminuirSaldoEnmoneda2
        '
        Me.tldisminuirSaldoEnmoneda2.Name = "tldisminuirSaldoEnmoneda2"
        Me.tldisminuirSaldoEnmoneda2.Size = New System.Drawing.Size(86, 22)
        Me.tldisminuirSaldoEnmoneda2.Text = "aa"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnucusall, Me.ToolStripSeparator13, Me.mnucuscondeudas, Me.mnucusconsaldoa, Me.mnucusdeudaysaldoa})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.application_form_add
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(84, 36)
        Me.ToolStripDropDownButton1.Text = "Todos"
        Me.ToolStripDropDownButton1.ToolTipText = "Prepara un Reporte específico"
        '
        'mnucusall
        '
        Me.mnucusall.Name = "mnucusall"
        Me.mnucusall.Size = New System.Drawing.Size(256, 22)
        Me.mnucusall.Text = "Todos los Clientes"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(253, 6)
        '
        'mnucuscondeudas
        '
        Me.mnucuscondeudas.Name = "mnucuscondeudas"
        Me.mnucuscondeudas.Size = New System.Drawing.Size(256, 22)
        Me.mnucuscondeudas.Text = "Clientes con Deudas"
        '
        'mnucusconsaldoa
        '
        Me.mnucusconsaldoa.Name = "mnucusconsaldoa"
        Me.mnucusconsaldoa.Size = New System.Drawing.Size(256, 22)
        Me.mnucusconsaldoa.Text = "Clientes con Saldo a Favor"
        '
        'mnucusdeudaysaldoa
        '
        Me.mnucusdeudaysaldoa.Name = "mnucusdeudaysaldoa"
        Me.mnucusdeudaysaldoa.Size = New System.Drawing.Size(256, 22)
        Me.mnucusdeudaysaldoa.Text = "Clientes con Deuda y Saldo a favor"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = My.Resources.Resources.door_out
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton12.ToolTipText = "Cerrar esta Ventana"
        '
        'tab2
        '
        Me.tab2.Controls.Add(Me.TabPage3)
        Me.tab2.Controls.Add(Me.TabPage2)
        Me.tab2.Controls.Add(Me.TabPage5)
        Me.tab2.Controls.Add(Me.TabPage1)
        Me.tab2.Controls.Add(Me.TabPage4)
        Me.tab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab2.Location = New System.Drawing.Point(0, 97)
        Me.tab2.Name = "tab2"
        Me.tab2.SelectedIndex = 0
        Me.tab2.Size = New System.Drawing.Size(857, 552)
        Me.tab2.TabIndex = 41
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(849, 522)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Datos del cliente"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 516.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 516.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 516.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(843, 516)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Mtime2)
        Me.Panel1.Controls.Add(Me.Mtime1)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.chkimagencap)
        Me.Panel1.Controls.Add(Me.chkhuellas)
        Me.Panel1.Controls.Add(Me.PbPicture)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmbidentifica)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.dbcontrolintegral)
        Me.Panel1.Controls.Add(Me.LblProximoPago)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtnombre)
        Me.Panel1.Controls.Add(Me.Lbldateafiliate)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.LblTotalDeuda)
        Me.Panel1.Controls.Add(Me.txttel)
        Me.Panel1.Controls.Add(Me.lblmembresia)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Lblafiliatecod)
        Me.Panel1.Controls.Add(Me.txtdir)
        Me.Panel1.Controls.Add(Me.lblafavor2)
        Me.Panel1.Controls.Add(Me.txtemail)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.lblafavor1)
        Me.Panel1.Controls.Add(Me.txtsocial)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.txtrif)
        Me.Panel1.Controls.Add(Me.lblafavor)
        Me.Panel1.Controls.Add(Me.lblidcl)
        Me.Panel1.Controls.Add(Me.chkvencidas)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.txtgrupo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtrecordbs)
        Me.Panel1.Controls.Add(Me.cmbjuridica)
        Me.Panel1.Controls.Add(Me.txtultimabs)
        Me.Panel1.Controls.Add(Me.txtfcredito)
        Me.Panel1.Controls.Add(Me.txtcompraf)
        Me.Panel1.Controls.Add(Me.txtdesdef)
        Me.Panel1.Controls.Add(Me.chkagente)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.btngrupo)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtidgrupo)
        Me.Panel1.Controls.Add(Me.chkstatus)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtlimite)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(837, 510)
        Me.Panel1.TabIndex = 80
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(358, 345)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 25)
        Me.Label31.TabIndex = 659
        Me.Label31.Text = "Hasta"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Mtime2
        '
        Me.Mtime2.AsciiOnly = True
        Me.Mtime2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Mtime2.Location = New System.Drawing.Point(410, 347)
        Me.Mtime2.Mask = "00:00"
        Me.Mtime2.Name = "Mtime2"
        Me.Mtime2.Size = New System.Drawing.Size(52, 23)
        Me.Mtime2.TabIndex = 658
        Me.Mtime2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mtime1
        '
        Me.Mtime1.AsciiOnly = True
        Me.Mtime1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Mtime1.Location = New System.Drawing.Point(300, 347)
        Me.Mtime1.Mask = "00:00"
        Me.Mtime1.Name = "Mtime1"
        Me.Mtime1.Size = New System.Drawing.Size(52, 23)
        Me.Mtime1.TabIndex = 657
        Me.Mtime1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Mtime1.ValidatingType = GetType(Date)
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(19, 346)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(275, 25)
        Me.Label30.TabIndex = 656
        Me.Label30.Text = "Horario de Acceso en Formato 24 HORAS"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(633, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 20)
        Me.Label21.TabIndex = 655
        Me.Label21.Text = "Fotografía de Cliente"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Maroon
        Me.Label27.Location = New System.Drawing.Point(14, 380)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(767, 2)
        Me.Label27.TabIndex = 654
        '
        'chkimagencap
        '
        Me.chkimagencap.AutoSize = True
        Me.chkimagencap.Enabled = False
        Me.chkimagencap.Location = New System.Drawing.Point(487, 350)
        Me.chkimagencap.Name = "chkimagencap"
        Me.chkimagencap.Size = New System.Drawing.Size(158, 21)
        Me.chkimagencap.TabIndex = 619
        Me.chkimagencap.Text = "Fotografía Capturada"
        Me.chkimagencap.UseVisualStyleBackColor = True
        '
        'chkhuellas
        '
        Me.chkhuellas.AutoSize = True
        Me.chkhuellas.Enabled = False
        Me.chkhuellas.Location = New System.Drawing.Point(654, 351)
        Me.chkhuellas.Name = "chkhuellas"
        Me.chkhuellas.Size = New System.Drawing.Size(132, 21)
        Me.chkhuellas.TabIndex = 617
        Me.chkhuellas.Text = "Huella capturada"
        Me.chkhuellas.UseVisualStyleBackColor = True
        '
        'PbPicture
        '
        Me.PbPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PbPicture.Cursor = System.Windows.Forms.Cursors.Default
        Me.PbPicture.Location = New System.Drawing.Point(633, 65)
        Me.PbPicture.Name = "PbPicture"
        Me.PbPicture.Size = New System.Drawing.Size(162, 143)
        Me.PbPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PbPicture.TabIndex = 615
        Me.PbPicture.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Teal
        Me.Label17.Location = New System.Drawing.Point(30, 473)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(205, 20)
        Me.Label17.TabIndex = 613
        Me.Label17.Text = "Estadistica de Transacciones"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Teal
        Me.Label6.Location = New System.Drawing.Point(30, 258)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(228, 20)
        Me.Label6.TabIndex = 612
        Me.Label6.Text = "Datos de afiliación - Inscripción"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Teal
        Me.Label3.Location = New System.Drawing.Point(30, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 20)
        Me.Label3.TabIndex = 610
        Me.Label3.Text = "Especificos del Cliente"
        '
        'cmbidentifica
        '
        Me.cmbidentifica.Enabled = False
        Me.cmbidentifica.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbidentifica.FormattingEnabled = True
        Me.cmbidentifica.Location = New System.Drawing.Point(143, 39)
        Me.cmbidentifica.MaxLength = 10
        Me.cmbidentifica.Name = "cmbidentifica"
        Me.cmbidentifica.Size = New System.Drawing.Size(99, 25)
        Me.cmbidentifica.TabIndex = 148
        Me.cmbidentifica.Tag = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Teal
        Me.Label12.Location = New System.Drawing.Point(30, 392)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 20)
        Me.Label12.TabIndex = 611
        Me.Label12.Text = "Saldos / Detalles"
        '
        'dbcontrolintegral
        '
        Me.dbcontrolintegral.AllowUserToAddRows = False
        Me.dbcontrolintegral.AllowUserToDeleteRows = False
        Me.dbcontrolintegral.BackgroundColor = System.Drawing.Color.White
        Me.dbcontrolintegral.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbcontrolintegral.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28})
        Me.dbcontrolintegral.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dbcontrolintegral.Location = New System.Drawing.Point(697, 109)
        Me.dbcontrolintegral.Name = "dbcontrolintegral"
        Me.dbcontrolintegral.ReadOnly = True
        Me.dbcontrolintegral.Size = New System.Drawing.Size(44, 25)
        Me.dbcontrolintegral.TabIndex = 81
        Me.dbcontrolintegral.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Documento"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 50
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Localizador"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Total Deuda"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn25.HeaderText = "Total Pagado"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Vencimiento"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Estado"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Otros"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'LblProximoPago
        '
        Me.LblProximoPago.BackColor = System.Drawing.Color.DarkGray
        Me.LblProximoPago.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblProximoPago.Location = New System.Drawing.Point(651, 314)
        Me.LblProximoPago.Name = "LblProximoPago"
        Me.LblProximoPago.Size = New System.Drawing.Size(100, 23)
        Me.LblProximoPago.TabIndex = 172
        Me.LblProximoPago.Text = "10/11/2008"
        Me.LblProximoPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkGray
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(488, 314)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(157, 23)
        Me.Label24.TabIndex = 171
        Me.Label24.Text = "Fecha de proximo Pago"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbldateafiliate
        '
        Me.Lbldateafiliate.BackColor = System.Drawing.Color.DarkGray
        Me.Lbldateafiliate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Lbldateafiliate.Location = New System.Drawing.Point(651, 289)
        Me.Lbldateafiliate.Name = "Lbldateafiliate"
        Me.Lbldateafiliate.Size = New System.Drawing.Size(100, 23)
        Me.Lbldateafiliate.TabIndex = 170
        Me.Lbldateafiliate.Text = "10/11/2008"
        Me.Lbldateafiliate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.DarkGray
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(488, 289)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(157, 23)
        Me.Label23.TabIndex = 169
        Me.Label23.Text = "Fecha de Inscripción"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotalDeuda
        '
        Me.LblTotalDeuda.BackColor = System.Drawing.Color.Gray
        Me.LblTotalDeuda.ForeColor = System.Drawing.Color.White
        Me.LblTotalDeuda.Location = New System.Drawing.Point(265, 420)
        Me.LblTotalDeuda.Name = "LblTotalDeuda"
        Me.LblTotalDeuda.Size = New System.Drawing.Size(157, 25)
        Me.LblTotalDeuda.TabIndex = 168
        Me.LblTotalDeuda.Text = "0"
        Me.LblTotalDeuda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblmembresia
        '
        Me.lblmembresia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblmembresia.ForeColor = System.Drawing.Color.Blue
        Me.lblmembresia.Location = New System.Drawing.Point(253, 288)
        Me.lblmembresia.Name = "lblmembresia"
        Me.lblmembresia.Size = New System.Drawing.Size(229, 49)
        Me.lblmembresia.TabIndex = 167
        Me.lblmembresia.Text = "Nombre"
        Me.lblmembresia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblafiliatecod
        '
        Me.Lblafiliatecod.BackColor = System.Drawing.Color.DarkGray
        Me.Lblafiliatecod.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Lblafiliatecod.ForeColor = System.Drawing.Color.White
        Me.Lblafiliatecod.Location = New System.Drawing.Point(180, 286)
        Me.Lblafiliatecod.Name = "Lblafiliatecod"
        Me.Lblafiliatecod.Size = New System.Drawing.Size(67, 51)
        Me.Lblafiliatecod.TabIndex = 165
        Me.Lblafiliatecod.Text = "0"
        Me.Lblafiliatecod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblafavor2
        '
        Me.lblafavor2.BackColor = System.Drawing.Color.Gray
        Me.lblafavor2.ForeColor = System.Drawing.Color.White
        Me.lblafavor2.Location = New System.Drawing.Point(581, 448)
        Me.lblafavor2.Name = "lblafavor2"
        Me.lblafavor2.Size = New System.Drawing.Size(157, 25)
        Me.lblafavor2.TabIndex = 164
        Me.lblafavor2.Text = "0"
        Me.lblafavor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(443, 448)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(132, 25)
        Me.Label65.TabIndex = 163
        Me.Label65.Text = "Saldo a Favorl"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(31, 116)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(106, 24)
        Me.Label42.TabIndex = 123
        Me.Label42.Text = "Redes Sociales"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblafavor1
        '
        Me.lblafavor1.BackColor = System.Drawing.Color.Gray
        Me.lblafavor1.ForeColor = System.Drawing.Color.White
        Me.lblafavor1.Location = New System.Drawing.Point(581, 420)
        Me.lblafavor1.Name = "lblafavor1"
        Me.lblafavor1.Size = New System.Drawing.Size(157, 25)
        Me.lblafavor1.TabIndex = 162
        Me.lblafavor1.Text = "0"
        Me.lblafavor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsocial
        '
        Me.txtsocial.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtsocial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsocial.Location = New System.Drawing.Point(143, 117)
        Me.txtsocial.MaxLength = 70
        Me.txtsocial.Name = "txtsocial"
        Me.txtsocial.ReadOnly = True
        Me.txtsocial.Size = New System.Drawing.Size(470, 25)
        Me.txtsocial.TabIndex = 5
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Blue
        Me.Label63.Location = New System.Drawing.Point(446, 420)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(129, 25)
        Me.Label63.TabIndex = 161
        Me.Label63.Text = "Saldo a Favorl"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtrif
        '
        Me.txtrif.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtrif.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrif.Location = New System.Drawing.Point(243, 39)
        Me.txtrif.MaxLength = 22
        Me.txtrif.Name = "txtrif"
        Me.txtrif.ReadOnly = True
        Me.txtrif.Size = New System.Drawing.Size(110, 25)
        Me.txtrif.TabIndex = 147
        '
        'lblafavor
        '
        Me.lblafavor.BackColor = System.Drawing.Color.Gray
        Me.lblafavor.ForeColor = System.Drawing.Color.White
        Me.lblafavor.Location = New System.Drawing.Point(265, 448)
        Me.lblafavor.Name = "lblafavor"
        Me.lblafavor.Size = New System.Drawing.Size(157, 25)
        Me.lblafavor.TabIndex = 159
        Me.lblafavor.Text = "0"
        Me.lblafavor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblidcl
        '
        Me.lblidcl.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcl.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblidcl.Location = New System.Drawing.Point(709, 23)
        Me.lblidcl.Name = "lblidcl"
        Me.lblidcl.Size = New System.Drawing.Size(80, 20)
        Me.lblidcl.TabIndex = 146
        Me.lblidcl.Text = "0"
        '
        'chkvencidas
        '
        Me.chkvencidas.AutoSize = True
        Me.chkvencidas.Enabled = False
        Me.chkvencidas.Location = New System.Drawing.Point(548, 227)
        Me.chkvencidas.Name = "chkvencidas"
        Me.chkvencidas.Size = New System.Drawing.Size(258, 21)
        Me.chkvencidas.TabIndex = 154
        Me.chkvencidas.Text = "No Facturar si tiene facturas vencidas"
        Me.chkvencidas.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(47, 39)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(91, 24)
        Me.Label58.TabIndex = 149
        Me.Label58.Text = "Identificación"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtgrupo
        '
        Me.txtgrupo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgrupo.Location = New System.Drawing.Point(220, 196)
        Me.txtgrupo.MaxLength = 200
        Me.txtgrupo.Name = "txtgrupo"
        Me.txtgrupo.ReadOnly = True
        Me.txtgrupo.Size = New System.Drawing.Size(262, 25)
        Me.txtgrupo.TabIndex = 130
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(389, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 24)
        Me.Label1.TabIndex = 150
        Me.Label1.Text = "Persona"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(19, 289)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(155, 48)
        Me.Label44.TabIndex = 127
        Me.Label44.Text = "Código del Plan Afiliado"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(633, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 17)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "Código ID"
        '
        'txtrecordbs
        '
        Me.txtrecordbs.BackColor = System.Drawing.Color.Gray
        Me.txtrecordbs.ForeColor = System.Drawing.Color.White
        Me.txtrecordbs.Location = New System.Drawing.Point(581, 529)
        Me.txtrecordbs.Name = "txtrecordbs"
        Me.txtrecordbs.Size = New System.Drawing.Size(157, 23)
        Me.txtrecordbs.TabIndex = 85
        Me.txtrecordbs.Text = "0"
        Me.txtrecordbs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbjuridica
        '
        Me.cmbjuridica.Enabled = False
        Me.cmbjuridica.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbjuridica.FormattingEnabled = True
        Me.cmbjuridica.Location = New System.Drawing.Point(457, 39)
        Me.cmbjuridica.MaxLength = 10
        Me.cmbjuridica.Name = "cmbjuridica"
        Me.cmbjuridica.Size = New System.Drawing.Size(152, 25)
        Me.cmbjuridica.TabIndex = 151
        Me.cmbjuridica.Tag = "0"
        '
        'txtultimabs
        '
        Me.txtultimabs.BackColor = System.Drawing.Color.Gray
        Me.txtultimabs.ForeColor = System.Drawing.Color.White
        Me.txtultimabs.Location = New System.Drawing.Point(581, 505)
        Me.txtultimabs.Name = "txtultimabs"
        Me.txtultimabs.Size = New System.Drawing.Size(157, 23)
        Me.txtultimabs.TabIndex = 84
        Me.txtultimabs.Text = "0"
        Me.txtultimabs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtfcredito
        '
        Me.txtfcredito.BackColor = System.Drawing.Color.Silver
        Me.txtfcredito.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtfcredito.Location = New System.Drawing.Point(240, 553)
        Me.txtfcredito.Name = "txtfcredito"
        Me.txtfcredito.Size = New System.Drawing.Size(100, 23)
        Me.txtfcredito.TabIndex = 83
        Me.txtfcredito.Text = "10/11/2008"
        Me.txtfcredito.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtcompraf
        '
        Me.txtcompraf.BackColor = System.Drawing.Color.Silver
        Me.txtcompraf.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtcompraf.Location = New System.Drawing.Point(240, 529)
        Me.txtcompraf.Name = "txtcompraf"
        Me.txtcompraf.Size = New System.Drawing.Size(100, 23)
        Me.txtcompraf.TabIndex = 83
        Me.txtcompraf.Text = "10/11/2008"
        Me.txtcompraf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtdesdef
        '
        Me.txtdesdef.BackColor = System.Drawing.Color.Silver
        Me.txtdesdef.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.txtdesdef.Location = New System.Drawing.Point(240, 505)
        Me.txtdesdef.Name = "txtdesdef"
        Me.txtdesdef.Size = New System.Drawing.Size(100, 23)
        Me.txtdesdef.TabIndex = 83
        Me.txtdesdef.Text = "10/11/2008"
        Me.txtdesdef.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkagente
        '
        Me.chkagente.AutoSize = True
        Me.chkagente.Enabled = False
        Me.chkagente.Location = New System.Drawing.Point(387, 227)
        Me.chkagente.Name = "chkagente"
        Me.chkagente.Size = New System.Drawing.Size(155, 21)
        Me.chkagente.TabIndex = 19
        Me.chkagente.Text = "Agente de Retención"
        Me.chkagente.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(54, 553)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(180, 23)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Fecha de Último Crédito"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(54, 529)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(180, 23)
        Me.Label22.TabIndex = 62
        Me.Label22.Text = "Fecha de Última compra"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(849, 522)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Estadisticas de Visitas"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.DbVisit, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(843, 516)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'DbVisit
        '
        Me.DbVisit.AllowUserToAddRows = False
        Me.DbVisit.AllowUserToDeleteRows = False
        Me.DbVisit.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DbVisit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DbVisit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DbVisit.Location = New System.Drawing.Point(3, 80)
        Me.DbVisit.MultiSelect = False
        Me.DbVisit.Name = "DbVisit"
        Me.DbVisit.ReadOnly = True
        Me.DbVisit.RowHeadersWidth = 10
        Me.DbVisit.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DbVisit.Size = New System.Drawing.Size(837, 433)
        Me.DbVisit.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.ToolStrip3)
        Me.Panel2.Controls.Add(Me.Dta2)
        Me.Panel2.Controls.Add(Me.Dta1)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(837, 71)
        Me.Panel2.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(321, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(234, 17)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "Seleccione las fechas y pulse Consultar"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblIndicaVisit, Me.ToolStripSeparator10, Me.Tlconsultv, Me.ToolStripSeparator17, Me.ToolStripSeparator18, Me.ToolStripButton5, Me.ToolStripButton8})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(837, 39)
        Me.ToolStrip3.TabIndex = 46
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'LblIndicaVisit
        '
        Me.LblIndicaVisit.AutoSize = False
        Me.LblIndicaVisit.BackColor = System.Drawing.Color.Transparent
        Me.LblIndicaVisit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblIndicaVisit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblIndicaVisit.Name = "LblIndicaVisit"
        Me.LblIndicaVisit.Size = New System.Drawing.Size(350, 25)
        Me.LblIndicaVisit.Text = "Estadística de Visita a las instalaciones"
        Me.LblIndicaVisit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 39)
        '
        'Tlconsultv
        '
        Me.Tlconsultv.ForeColor = System.Drawing.Color.DimGray
        Me.Tlconsultv.Image = My.Resources.Resources.accept
        Me.Tlconsultv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tlconsultv.Name = "Tlconsultv"
        Me.Tlconsultv.Size = New System.Drawing.Size(94, 36)
        Me.Tlconsultv.Text = "Consultar"
        Me.Tlconsultv.ToolTipText = "Consultar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.ForeColor = System.Drawing.Color.LightGray
        Me.ToolStripButton5.Image = My.Resources.Resources.arrow_switch
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton5.ToolTipText = "Exportar"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.printer_empty
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton8.ToolTipText = "Imprimir"
        '
        'Dta2
        '
        Me.Dta2.Enabled = False
        Me.Dta2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dta2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dta2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Dta2.Location = New System.Drawing.Point(208, 42)
        Me.Dta2.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.Dta2.Name = "Dta2"
        Me.Dta2.Size = New System.Drawing.Size(96, 22)
        Me.Dta2.TabIndex = 45
        '
        'Dta1
        '
        Me.Dta1.Enabled = False
        Me.Dta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dta1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dta1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Dta1.Location = New System.Drawing.Point(59, 42)
        Me.Dta1.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.Dta1.Name = "Dta1"
        Me.Dta1.Size = New System.Drawing.Size(96, 22)
        Me.Dta1.TabIndex = 44
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(161, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 17)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Hasta"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 45)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 17)
        Me.Label28.TabIndex = 42
        Me.Label28.Text = "Desde"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel11)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(849, 522)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Documentos"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.lblTitulDoc, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel5, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.DbFact, 0, 2)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 4
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(849, 522)
        Me.TableLayoutPanel11.TabIndex = 44
        '
        'lblTitulDoc
        '
        Me.lblTitulDoc.BackColor = System.Drawing.Color.Gray
        Me.lblTitulDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitulDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulDoc.ForeColor = System.Drawing.Color.White
        Me.lblTitulDoc.Location = New System.Drawing.Point(3, 41)
        Me.lblTitulDoc.Name = "lblTitulDoc"
        Me.lblTitulDoc.Size = New System.Drawing.Size(843, 27)
        Me.lblTitulDoc.TabIndex = 616
        Me.lblTitulDoc.Text = "Documentos por Cobrar"
        Me.lblTitulDoc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton2, Me.ToolStripLabel1, Me.lblsele, Me.ToolStripSeparator16, Me.TlPagar, Me.ToolStripSeparator15, Me.TlCambirTasaDivisa, Me.LblTasaCambioDeuda, Me.ToolStripSeparator9, Me.TlAjustDeuda, Me.ToolStripSeparator14, Me.TlSeeDocumentos})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(720, 41)
        Me.ToolStrip2.TabIndex = 42
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorCobrarToolStripMenuItem, Me.CobradosToolStripMenuItem})
        Me.ToolStripDropDownButton2.Image = My.Resources.Resources.application_form_magnify
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(45, 38)
        Me.ToolStripDropDownButton2.Text = "ToolStripDropDownButton2"
        '
        'PorCobrarToolStripMenuItem
        '
        Me.PorCobrarToolStripMenuItem.Name = "PorCobrarToolStripMenuItem"
        Me.PorCobrarToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PorCobrarToolStripMenuItem.Text = "Por Cobrar"
        '
        'CobradosToolStripMenuItem
        '
        Me.CobradosToolStripMenuItem.Name = "CobradosToolStripMenuItem"
        Me.CobradosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CobradosToolStripMenuItem.Text = "Cobrados"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(80, 38)
        Me.ToolStripLabel1.Text = "Seleccionados"
        '
        'lblsele
        '
        Me.lblsele.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsele.Name = "lblsele"
        Me.lblsele.Size = New System.Drawing.Size(14, 38)
        Me.lblsele.Text = "0"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 41)
        '
        'TlPagar
        '
        Me.TlPagar.Enabled = False
        Me.TlPagar.Image = My.Resources.Resources.cash
        Me.TlPagar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlPagar.Name = "TlPagar"
        Me.TlPagar.Size = New System.Drawing.Size(125, 38)
        Me.TlPagar.Text = "Pagar o Abonar"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 41)
        '
        'TlCambirTasaDivisa
        '
        Me.TlCambirTasaDivisa.Enabled = False
        Me.TlCambirTasaDivisa.Image = My.Resources.Resources.editcomp
        Me.TlCambirTasaDivisa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlCambirTasaDivisa.Name = "TlCambirTasaDivisa"
        Me.TlCambirTasaDivisa.Size = New System.Drawing.Size(98, 38)
        Me.TlCambirTasaDivisa.Text = "T. Cambio"
        Me.TlCambirTasaDivisa.ToolTipText = "Tasa de Cambio para cobros o pagos de documento"
        '
        'LblTasaCambioDeuda
        '
        Me.LblTasaCambioDeuda.AutoSize = False
        Me.LblTasaCambioDeuda.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTasaCambioDeuda.Name = "LblTasaCambioDeuda"
        Me.LblTasaCambioDeuda.Size = New System.Drawing.Size(80, 38)
        Me.LblTasaCambioDeuda.Text = "0.00"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 41)
        '
        'TlAjustDeuda
        '
        Me.TlAjustDeuda.Enabled = False
        Me.TlAjustDeuda.Image = My.Resources.Resources.editcomp
        Me.TlAjustDeuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlAjustDeuda.Name = "TlAjustDeuda"
        Me.TlAjustDeuda.Size = New System.Drawing.Size(127, 38)
        Me.TlAjustDeuda.Text = "Redefinir Deuda"
        Me.TlAjustDeuda.ToolTipText = "Redefinir Deuda de un Documento"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 41)
        '
        'TlSeeDocumentos
        '
        Me.TlSeeDocumentos.Enabled = False
        Me.TlSeeDocumentos.Image = My.Resources.Resources.preview
        Me.TlSeeDocumentos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlSeeDocumentos.Name = "TlSeeDocumentos"
        Me.TlSeeDocumentos.Size = New System.Drawing.Size(84, 38)
        Me.TlSeeDocumentos.Text = "Detalles"
        Me.TlSeeDocumentos.ToolTipText = "Muestra los detalles del comprobante"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.56643!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.21678!))
        Me.TableLayoutPanel5.Controls.Add(Me.lbldocstotalClon, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblpagadoinfClon, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.lblsaldoinfClon, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label48, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label53, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lbldocstotal, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.lblsaldoinf, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label51, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.lblpagadoinf, 1, 1)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 429)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.23077!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.76923!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(843, 90)
        Me.TableLayoutPanel5.TabIndex = 45
        '
        'lbldocstotalClon
        '
        Me.lbldocstotalClon.BackColor = System.Drawing.Color.Silver
        Me.lbldocstotalClon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldocstotalClon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbldocstotalClon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldocstotalClon.Location = New System.Drawing.Point(3, 62)
        Me.lbldocstotalClon.Name = "lbldocstotalClon"
        Me.lbldocstotalClon.Size = New System.Drawing.Size(274, 28)
        Me.lbldocstotalClon.TabIndex = 110
        Me.lbldocstotalClon.Text = "0"
        Me.lbldocstotalClon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpagadoinfClon
        '
        Me.lblpagadoinfClon.BackColor = System.Drawing.Color.Silver
        Me.lblpagadoinfClon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblpagadoinfClon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblpagadoinfClon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblpagadoinfClon.Location = New System.Drawing.Point(283, 62)
        Me.lblpagadoinfClon.Name = "lblpagadoinfClon"
        Me.lblpagadoinfClon.Size = New System.Drawing.Size(276, 28)
        Me.lblpagadoinfClon.TabIndex = 109
        Me.lblpagadoinfClon.Text = "0"
        Me.lblpagadoinfClon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaldoinfClon
        '
        Me.lblsaldoinfClon.BackColor = System.Drawing.Color.Silver
        Me.lblsaldoinfClon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblsaldoinfClon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsaldoinfClon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblsaldoinfClon.Location = New System.Drawing.Point(565, 62)
        Me.lblsaldoinfClon.Name = "lblsaldoinfClon"
        Me.lblsaldoinfClon.Size = New System.Drawing.Size(275, 28)
        Me.lblsaldoinfClon.TabIndex = 108
        Me.lblsaldoinfClon.Text = "0"
        Me.lblsaldoinfClon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Gainsboro
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label48.Location = New System.Drawing.Point(3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(274, 31)
        Me.Label48.TabIndex = 58
        Me.Label48.Text = "Total doc. por Cobrar"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Gainsboro
        Me.Label53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label53.Location = New System.Drawing.Point(565, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(275, 31)
        Me.Label53.TabIndex = 106
        Me.Label53.Text = "Total Saldo Actual"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbldocstotal
        '
        Me.lbldocstotal.BackColor = System.Drawing.Color.Gray
        Me.lbldocstotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbldocstotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbldocstotal.ForeColor = System.Drawing.Color.Gold
        Me.lbldocstotal.Location = New System.Drawing.Point(3, 31)
        Me.lbldocstotal.Name = "lbldocstotal"
        Me.lbldocstotal.Size = New System.Drawing.Size(274, 31)
        Me.lbldocstotal.TabIndex = 103
        Me.lbldocstotal.Text = "0"
        Me.lbldocstotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsaldoinf
        '
        Me.lblsaldoinf.BackColor = System.Drawing.Color.Gray
        Me.lblsaldoinf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblsaldoinf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblsaldoinf.ForeColor = System.Drawing.Color.Gold
        Me.lblsaldoinf.Location = New System.Drawing.Point(565, 31)
        Me.lblsaldoinf.Name = "lblsaldoinf"
        Me.lblsaldoinf.Size = New System.Drawing.Size(275, 31)
        Me.lblsaldoinf.TabIndex = 107
        Me.lblsaldoinf.Text = "0"
        Me.lblsaldoinf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Gainsboro
        Me.Label51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label51.Location = New System.Drawing.Point(283, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(276, 31)
        Me.Label51.TabIndex = 104
        Me.Label51.Text = "Total Pagado"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpagadoinf
        '
        Me.lblpagadoinf.BackColor = System.Drawing.Color.Gray
        Me.lblpagadoinf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblpagadoinf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblpagadoinf.ForeColor = System.Drawing.Color.Gold
        Me.lblpagadoinf.Location = New System.Drawing.Point(283, 31)
        Me.lblpagadoinf.Name = "lblpagadoinf"
        Me.lblpagadoinf.Size = New System.Drawing.Size(276, 31)
        Me.lblpagadoinf.TabIndex = 105
        Me.lblpagadoinf.Text = "0"
        Me.lblpagadoinf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbFact
        '
        Me.DbFact.AllowUserToAddRows = False
        Me.DbFact.AllowUserToDeleteRows = False
        Me.DbFact.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DbFact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DbFact.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DbFact.Location = New System.Drawing.Point(3, 71)
        Me.DbFact.Name = "DbFact"
        Me.DbFact.ReadOnly = True
        Me.DbFact.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DbFact.Size = New System.Drawing.Size(843, 352)
        Me.DbFact.TabIndex = 38
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(849, 522)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Cobranza"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Dbpagohis, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.ToolStrip4, 0, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(843, 516)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'Dbpagohis
        '
        Me.Dbpagohis.AllowUserToAddRows = False
        Me.Dbpagohis.AllowUserToDeleteRows = False
        Me.Dbpagohis.BackgroundColor = System.Drawing.Color.White
        Me.Dbpagohis.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Dbpagohis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.GrayText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dbpagohis.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dbpagohis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dbpagohis.GridColor = System.Drawing.Color.Silver
        Me.Dbpagohis.Location = New System.Drawing.Point(3, 42)
        Me.Dbpagohis.MultiSelect = False
        Me.Dbpagohis.Name = "Dbpagohis"
        Me.Dbpagohis.ReadOnly = True
        Me.Dbpagohis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dbpagohis.Size = New System.Drawing.Size(837, 471)
        Me.Dbpagohis.TabIndex = 44
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.lbladonde, Me.ToolStripSeparator7, Me.tlanularpago, Me.ToolStripSeparator8, Me.btnexporthis, Me.tlseepayway, Me.TlExporthis, Me.TlPrintHis})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(634, 39)
        Me.ToolStrip4.TabIndex = 43
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HoyToolStripMenuItem, Me.EstaSemanaToolStripMenuItem, Me.MesActualToolStripMenuItem, Me.MesAnteriorToolStripMenuItem, Me.SemestreActualToolStripMenuItem, Me.AñoActualToolStripMenuItem, Me.TodosLosPagosVinculadosToolStripMenuItem})
        Me.ToolStripButton10.Image = My.Resources.Resources.application_form_magnify
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(168, 36)
        Me.ToolStripButton10.Text = "Opciones de Consulta"
        Me.ToolStripButton10.ToolTipText = "Opciones de Consulta de Pagos efectuados"
        '
        'HoyToolStripMenuItem
        '
        Me.HoyToolStripMenuItem.Name = "HoyToolStripMenuItem"
        Me.HoyToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.HoyToolStripMenuItem.Text = "Hoy"
        '
        'EstaSemanaToolStripMenuItem
        '
        Me.EstaSemanaToolStripMenuItem.Name = "EstaSemanaToolStripMenuItem"
        Me.EstaSemanaToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EstaSemanaToolStripMenuItem.Text = "Esta semana"
        '
        'MesActualToolStripMenuItem
        '
        Me.MesActualToolStripMenuItem.Name = "MesActualToolStripMenuItem"
        Me.MesActualToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MesActualToolStripMenuItem.Text = "Mes actual"
        '
        'MesAnteriorToolStripMenuItem
        '
        Me.MesAnteriorToolStripMenuItem.Name = "MesAnteriorToolStripMenuItem"
        Me.MesAnteriorToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.MesAnteriorToolStripMenuItem.Text = "Ultimo Trimestre"
        '
        'SemestreActualToolStripMenuItem
        '
        Me.SemestreActualToolStripMenuItem.Name = "SemestreActualToolStripMenuItem"
        Me.SemestreActualToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SemestreActualToolStripMenuItem.Text = "Ultimo Semestre"
        '
        'AñoActualToolStripMenuItem
        '
        Me.AñoActualToolStripMenuItem.Name = "AñoActualToolStripMenuItem"
        Me.AñoActualToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.AñoActualToolStripMenuItem.Text = "Ultimo Año"
        '
        'TodosLosPagosVinculadosToolStripMenuItem
        '
        Me.TodosLosPagosVinculadosToolStripMenuItem.Name = "TodosLosPagosVinculadosToolStripMenuItem"
        Me.TodosLosPagosVinculadosToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TodosLosPagosVinculadosToolStripMenuItem.Text = "Todos los cobros"
        '
        'lbladonde
        '
        Me.lbladonde.ForeColor = System.Drawing.Color.Maroon
        Me.lbladonde.Name = "lbladonde"
        Me.lbladonde.Size = New System.Drawing.Size(71, 36)
        Me.lbladonde.Text = "No Definido"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 39)
        '
        'tlanularpago
        '
        Me.tlanularpago.Enabled = False
        Me.tlanularpago.Image = My.Resources.Resources.delete1
        Me.tlanularpago.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlanularpago.Name = "tlanularpago"
        Me.tlanularpago.Size = New System.Drawing.Size(114, 36)
        Me.tlanularpago.Text = "Anular Cobro"
        Me.tlanularpago.ToolTipText = "Anula el cobro realizado sobre un documento"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 39)
        '
        'btnexporthis
        '
        Me.btnexporthis.Enabled = False
        Me.btnexporthis.Image = My.Resources.Resources.arrow_switch
        Me.btnexporthis.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnexporthis.Name = "btnexporthis"
        Me.btnexporthis.Size = New System.Drawing.Size(127, 36)
        Me.btnexporthis.Text = "Exportar Listado"
        '
        'tlseepayway
        '
        Me.tlseepayway.Enabled = False
        Me.tlseepayway.Image = My.Resources.Resources.preview
        Me.tlseepayway.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlseepayway.Name = "tlseepayway"
        Me.tlseepayway.Size = New System.Drawing.Size(84, 36)
        Me.tlseepayway.Text = "Detalles"
        Me.tlseepayway.ToolTipText = "Muestra los detalles del comprobante"
        '
        'TlExporthis
        '
        Me.TlExporthis.Enabled = False
        Me.TlExporthis.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlExporthis.Name = "TlExporthis"
        Me.TlExporthis.Size = New System.Drawing.Size(23, 36)
        Me.TlExporthis.ToolTipText = "Exportar Listado"
        '
        'TlPrintHis
        '
        Me.TlPrintHis.Enabled = False
        Me.TlPrintHis.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlPrintHis.Name = "TlPrintHis"
        Me.TlPrintHis.Size = New System.Drawing.Size(23, 36)
        Me.TlPrintHis.ToolTipText = "Imprimir"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(849, 522)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Datos Historicos (Movimientos)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.dbg1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(843, 516)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'dbg1
        '
        Me.dbg1.AllowUserToAddRows = False
        Me.dbg1.AllowUserToDeleteRows = False
        Me.dbg1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dbg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dbg1.Location = New System.Drawing.Point(3, 110)
        Me.dbg1.MultiSelect = False
        Me.dbg1.Name = "dbg1"
        Me.dbg1.ReadOnly = True
        Me.dbg1.RowHeadersWidth = 10
        Me.dbg1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbg1.Size = New System.Drawing.Size(837, 353)
        Me.dbg1.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ToolStrip5)
        Me.Panel3.Controls.Add(Me.date2)
        Me.Panel3.Controls.Add(Me.date1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.cmbmoving)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(837, 101)
        Me.Panel3.TabIndex = 0
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStrip5.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lblopcione, Me.Tlmonsel, Me.LblMoneda, Me.ToolStripSeparator23, Me.CmdConsult, Me.ToolStripSeparator21, Me.ToolStripSeparator6, Me.CmdExport, Me.TLImprimir})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(837, 39)
        Me.ToolStrip5.TabIndex = 38
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'Lblopcione
        '
        Me.Lblopcione.AutoSize = False
        Me.Lblopcione.BackColor = System.Drawing.Color.Transparent
        Me.Lblopcione.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lblopcione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblopcione.Name = "Lblopcione"
        Me.Lblopcione.Size = New System.Drawing.Size(350, 25)
        Me.Lblopcione.Text = "Consulta de documentos históricos"
        Me.Lblopcione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlmonsel
        '
        Me.Tlmonsel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlmonea, Me.tlmoneb, Me.tlmonec})
        Me.Tlmonsel.Image = My.Resources.Resources.cash
        Me.Tlmonsel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tlmonsel.Name = "Tlmonsel"
        Me.Tlmonsel.Size = New System.Drawing.Size(45, 36)
        Me.Tlmonsel.ToolTipText = "Ver totales en distinta moneda"
        '
        'tlmonea
        '
        Me.tlmonea.Name = "tlmonea"
        Me.tlmonea.Size = New System.Drawing.Size(91, 22)
        Me.tlmonea.Text = "m1"
        '
        'tlmoneb
        '
        Me.tlmoneb.Name = "tlmoneb"
        Me.tlmoneb.Size = New System.Drawing.Size(91, 22)
        Me.tlmoneb.Text = "m2"
        '
        'tlmonec
        '
        Me.tlmonec.Name = "tlmonec"
        Me.tlmonec.Size = New System.Drawing.Size(91, 22)
        Me.tlmonec.Text = "m3"
        '
        'LblMoneda
        '
        Me.LblMoneda.AutoSize = False
        Me.LblMoneda.BackColor = System.Drawing.Color.Transparent
        Me.LblMoneda.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblMoneda.ForeColor = System.Drawing.Color.Maroon
        Me.LblMoneda.Name = "LblMoneda"
        Me.LblMoneda.Size = New System.Drawing.Size(35, 36)
        Me.LblMoneda.Text = "Bs."
        Me.LblMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 39)
        '
        'CmdConsult
        '
        Me.CmdConsult.ForeColor = System.Drawing.Color.DimGray
        Me.CmdConsult.Image = My.Resources.Resources.accept
        Me.CmdConsult.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdConsult.Name = "CmdConsult"
        Me.CmdConsult.Size = New System.Drawing.Size(94, 36)
        Me.CmdConsult.Text = "Consultar"
        Me.CmdConsult.ToolTipText = "Consultar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'CmdExport
        '
        Me.CmdExport.ForeColor = System.Drawing.Color.LightGray
        Me.CmdExport.Image = My.Resources.Resources.arrow_switch
        Me.CmdExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.Size = New System.Drawing.Size(36, 36)
        Me.CmdExport.ToolTipText = "Exportar"
        '
        'TLImprimir
        '
        Me.TLImprimir.Image = My.Resources.Resources.printer_empty
        Me.TLImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLImprimir.Name = "TLImprimir"
        Me.TLImprimir.Size = New System.Drawing.Size(36, 36)
        Me.TLImprimir.ToolTipText = "Imprimir"
        '
        'date2
        '
        Me.date2.Enabled = False
        Me.date2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.date2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.date2.Location = New System.Drawing.Point(313, 71)
        Me.date2.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.date2.Name = "date2"
        Me.date2.Size = New System.Drawing.Size(96, 22)
        Me.date2.TabIndex = 32
        '
        'date1
        '
        Me.date1.Enabled = False
        Me.date1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.date1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.date1.Location = New System.Drawing.Point(164, 71)
        Me.date1.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(96, 22)
        Me.date1.TabIndex = 31
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(266, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 17)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Hasta"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(113, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 17)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Desde"
        '
        'cmbmoving
        '
        Me.cmbmoving.FormattingEnabled = True
        Me.cmbmoving.Location = New System.Drawing.Point(116, 42)
        Me.cmbmoving.Name = "cmbmoving"
        Me.cmbmoving.Size = New System.Drawing.Size(293, 25)
        Me.cmbmoving.TabIndex = 2
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(9, 74)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 21)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Por Rango"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(9, 45)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(47, 21)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "De "
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.lg1, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lg3, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lg2, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lg5, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lg4, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lf1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lf2, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lf3, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lf4, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lf5, 4, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 469)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(837, 44)
        Me.TableLayoutPanel4.TabIndex = 40
        '
        'lg1
        '
        Me.lg1.AutoSize = True
        Me.lg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lg1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lg1.Location = New System.Drawing.Point(3, 22)
        Me.lg1.Name = "lg1"
        Me.lg1.Size = New System.Drawing.Size(161, 22)
        Me.lg1.TabIndex = 13
        Me.lg1.Text = "0"
        Me.lg1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lg3
        '
        Me.lg3.AutoSize = True
        Me.lg3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lg3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lg3.Location = New System.Drawing.Point(337, 22)
        Me.lg3.Name = "lg3"
        Me.lg3.Size = New System.Drawing.Size(161, 22)
        Me.lg3.TabIndex = 12
        Me.lg3.Text = "0"
        Me.lg3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lg2
        '
        Me.lg2.AutoSize = True
        Me.lg2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lg2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lg2.Location = New System.Drawing.Point(170, 22)
        Me.lg2.Name = "lg2"
        Me.lg2.Size = New System.Drawing.Size(161, 22)
        Me.lg2.TabIndex = 11
        Me.lg2.Text = "0"
        Me.lg2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lg5
        '
        Me.lg5.AutoSize = True
        Me.lg5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lg5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lg5.Location = New System.Drawing.Point(671, 22)
        Me.lg5.Name = "lg5"
        Me.lg5.Size = New System.Drawing.Size(163, 22)
        Me.lg5.TabIndex = 10
        Me.lg5.Text = "0"
        Me.lg5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lg4
        '
        Me.lg4.AutoSize = True
        Me.lg4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lg4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lg4.Location = New System.Drawing.Point(504, 22)
        Me.lg4.Name = "lg4"
        Me.lg4.Size = New System.Drawing.Size(161, 22)
        Me.lg4.TabIndex = 9
        Me.lg4.Text = "0"
        Me.lg4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lf1
        '
        Me.lf1.AutoSize = True
        Me.lf1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lf1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lf1.Location = New System.Drawing.Point(3, 0)
        Me.lf1.Name = "lf1"
        Me.lf1.Size = New System.Drawing.Size(161, 22)
        Me.lf1.TabIndex = 4
        Me.lf1.Text = "Desde"
        Me.lf1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lf2
        '
        Me.lf2.AutoSize = True
        Me.lf2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lf2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lf2.Location = New System.Drawing.Point(170, 0)
        Me.lf2.Name = "lf2"
        Me.lf2.Size = New System.Drawing.Size(161, 22)
        Me.lf2.TabIndex = 7
        Me.lf2.Text = "Desde"
        Me.lf2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lf3
        '
        Me.lf3.AutoSize = True
        Me.lf3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lf3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lf3.Location = New System.Drawing.Point(337, 0)
        Me.lf3.Name = "lf3"
        Me.lf3.Size = New System.Drawing.Size(161, 22)
        Me.lf3.TabIndex = 5
        Me.lf3.Text = "Desde"
        Me.lf3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lf4
        '
        Me.lf4.AutoSize = True
        Me.lf4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lf4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lf4.Location = New System.Drawing.Point(504, 0)
        Me.lf4.Name = "lf4"
        Me.lf4.Size = New System.Drawing.Size(161, 22)
        Me.lf4.TabIndex = 6
        Me.lf4.Text = "Desde"
        Me.lf4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lf5
        '
        Me.lf5.AutoSize = True
        Me.lf5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lf5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lf5.Location = New System.Drawing.Point(671, 0)
        Me.lf5.Name = "lf5"
        Me.lf5.Size = New System.Drawing.Size(163, 22)
        Me.lf5.TabIndex = 8
        Me.lf5.Text = "Desde"
        Me.lf5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.DarkGray
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(0, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(857, 34)
        Me.Label25.TabIndex = 615
        Me.Label25.Text = "Busque o cree un Cliente"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Clientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 671)
        Me.Controls.Add(Me.tab2)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Clientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ficha de Clientes"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tab2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PbPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dbcontrolintegral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.DbVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.DbFact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        CType(Me.Dbpagohis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.dbg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

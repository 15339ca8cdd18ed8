Partial Class RepHistoric
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepHistoric))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidaDeImpresiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblp27 = New System.Windows.Forms.Label()
        Me.lblp26 = New System.Windows.Forms.Label()
        Me.lblp25 = New System.Windows.Forms.Label()
        Me.lblp24 = New System.Windows.Forms.Label()
        Me.lblp23 = New System.Windows.Forms.Label()
        Me.lblp22 = New System.Windows.Forms.Label()
        Me.lblp21 = New System.Windows.Forms.Label()
        Me.lblp19 = New System.Windows.Forms.Label()
        Me.lbl27 = New System.Windows.Forms.Label()
        Me.lbl26 = New System.Windows.Forms.Label()
        Me.lblp18 = New System.Windows.Forms.Label()
        Me.lblp17 = New System.Windows.Forms.Label()
        Me.lbl25 = New System.Windows.Forms.Label()
        Me.lblp20 = New System.Windows.Forms.Label()
        Me.lblp16 = New System.Windows.Forms.Label()
        Me.lbl24 = New System.Windows.Forms.Label()
        Me.lblp15 = New System.Windows.Forms.Label()
        Me.lbl23 = New System.Windows.Forms.Label()
        Me.lblp14 = New System.Windows.Forms.Label()
        Me.lbl22 = New System.Windows.Forms.Label()
        Me.lblp13 = New System.Windows.Forms.Label()
        Me.lbl21 = New System.Windows.Forms.Label()
        Me.lblp12 = New System.Windows.Forms.Label()
        Me.lblp11 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.lblp10 = New System.Windows.Forms.Label()
        Me.lblp9 = New System.Windows.Forms.Label()
        Me.lblp8 = New System.Windows.Forms.Label()
        Me.lblp7 = New System.Windows.Forms.Label()
        Me.lblp6 = New System.Windows.Forms.Label()
        Me.lblp5 = New System.Windows.Forms.Label()
        Me.lblp4 = New System.Windows.Forms.Label()
        Me.lblp3 = New System.Windows.Forms.Label()
        Me.lblp2 = New System.Windows.Forms.Label()
        Me.lbl9 = New System.Windows.Forms.Label()
        Me.lbl8 = New System.Windows.Forms.Label()
        Me.lbl7 = New System.Windows.Forms.Label()
        Me.lbl6 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl11 = New System.Windows.Forms.Label()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.lbl13 = New System.Windows.Forms.Label()
        Me.lbl14 = New System.Windows.Forms.Label()
        Me.lbl15 = New System.Windows.Forms.Label()
        Me.lbl16 = New System.Windows.Forms.Label()
        Me.lbl17 = New System.Windows.Forms.Label()
        Me.lbl18 = New System.Windows.Forms.Label()
        Me.lblp1 = New System.Windows.Forms.Label()
        Me.lbl19 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MesAnteriorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.Tlmonsel = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tlmonea = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlmoneb = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlmonec = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlmoned = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lblmoneda = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTipePrint = New System.Windows.Forms.ToolStripLabel()
        Me.date2 = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Db1 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorDepartamentosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorMarcasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MasVendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimitarA50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenosVendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotaciónMediaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemovidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendidosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorDepartamentosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TodosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblReporteTit = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.cmdexit = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        CType(Me.Db1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(831, 24)
        Me.MenuStrip1.TabIndex = 43
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalidaDeImpresiónToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'SalidaDeImpresiónToolStripMenuItem
        '
        Me.SalidaDeImpresiónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpresoraToolStripMenuItem, Me.VistaPreviaToolStripMenuItem})
        Me.SalidaDeImpresiónToolStripMenuItem.Name = "SalidaDeImpresiónToolStripMenuItem"
        Me.SalidaDeImpresiónToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.SalidaDeImpresiónToolStripMenuItem.Text = "Salida de Impresión"
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'VistaPreviaToolStripMenuItem
        '
        Me.VistaPreviaToolStripMenuItem.Name = "VistaPreviaToolStripMenuItem"
        Me.VistaPreviaToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.VistaPreviaToolStripMenuItem.Text = "Vista Previa"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Db1, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.ToolStrip2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.ProgressBar1, 0, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(831, 522)
        Me.TableLayoutPanel3.TabIndex = 44
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblp27, 8, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp26, 7, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp25, 6, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp24, 5, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp23, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp22, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp21, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp19, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl27, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl26, 7, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp18, 8, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp17, 7, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl25, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp20, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp16, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl24, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp15, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl23, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp14, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl22, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp13, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl21, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp12, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp11, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl20, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp10, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp9, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp8, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp7, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp6, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp5, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl9, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl8, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl7, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl10, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl11, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl12, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl13, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl14, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl15, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl16, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl17, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl18, 8, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblp1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl19, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 411)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.81481!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.51852!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.81481!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.51852!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.81481!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.51852!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(825, 88)
        Me.TableLayoutPanel1.TabIndex = 43
        '
        'lblp27
        '
        Me.lblp27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp27.Location = New System.Drawing.Point(731, 71)
        Me.lblp27.Name = "lblp27"
        Me.lblp27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp27.Size = New System.Drawing.Size(91, 17)
        Me.lblp27.TabIndex = 38
        Me.lblp27.Text = "0"
        Me.lblp27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp26
        '
        Me.lblp26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp26.Location = New System.Drawing.Point(640, 71)
        Me.lblp26.Name = "lblp26"
        Me.lblp26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp26.Size = New System.Drawing.Size(85, 17)
        Me.lblp26.TabIndex = 40
        Me.lblp26.Text = "0"
        Me.lblp26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp25
        '
        Me.lblp25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp25.Location = New System.Drawing.Point(549, 71)
        Me.lblp25.Name = "lblp25"
        Me.lblp25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp25.Size = New System.Drawing.Size(85, 17)
        Me.lblp25.TabIndex = 41
        Me.lblp25.Text = "0"
        Me.lblp25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp24
        '
        Me.lblp24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp24.Location = New System.Drawing.Point(458, 71)
        Me.lblp24.Name = "lblp24"
        Me.lblp24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp24.Size = New System.Drawing.Size(85, 17)
        Me.lblp24.TabIndex = 42
        Me.lblp24.Text = "0"
        Me.lblp24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp23
        '
        Me.lblp23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp23.Location = New System.Drawing.Point(367, 71)
        Me.lblp23.Name = "lblp23"
        Me.lblp23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp23.Size = New System.Drawing.Size(85, 17)
        Me.lblp23.TabIndex = 43
        Me.lblp23.Text = "0"
        Me.lblp23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp22
        '
        Me.lblp22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp22.Location = New System.Drawing.Point(276, 71)
        Me.lblp22.Name = "lblp22"
        Me.lblp22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp22.Size = New System.Drawing.Size(85, 17)
        Me.lblp22.TabIndex = 44
        Me.lblp22.Text = "0"
        Me.lblp22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp21
        '
        Me.lblp21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp21.Location = New System.Drawing.Point(185, 71)
        Me.lblp21.Name = "lblp21"
        Me.lblp21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp21.Size = New System.Drawing.Size(85, 17)
        Me.lblp21.TabIndex = 45
        Me.lblp21.Text = "0"
        Me.lblp21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp19
        '
        Me.lblp19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp19.Location = New System.Drawing.Point(3, 71)
        Me.lblp19.Name = "lblp19"
        Me.lblp19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp19.Size = New System.Drawing.Size(85, 17)
        Me.lblp19.TabIndex = 46
        Me.lblp19.Text = "0"
        Me.lblp19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl27
        '
        Me.lbl27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl27.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl27.Location = New System.Drawing.Point(731, 58)
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Size = New System.Drawing.Size(91, 13)
        Me.lbl27.TabIndex = 44
        Me.lbl27.Text = "Label18"
        Me.lbl27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl26
        '
        Me.lbl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl26.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl26.Location = New System.Drawing.Point(640, 58)
        Me.lbl26.Name = "lbl26"
        Me.lbl26.Size = New System.Drawing.Size(85, 13)
        Me.lbl26.TabIndex = 45
        Me.lbl26.Text = "Label18"
        Me.lbl26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp18
        '
        Me.lblp18.AutoSize = True
        Me.lblp18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblp18.Location = New System.Drawing.Point(731, 42)
        Me.lblp18.Name = "lblp18"
        Me.lblp18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp18.Size = New System.Drawing.Size(91, 16)
        Me.lblp18.TabIndex = 35
        Me.lblp18.Text = "0"
        Me.lblp18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp17
        '
        Me.lblp17.AutoSize = True
        Me.lblp17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp17.Location = New System.Drawing.Point(640, 42)
        Me.lblp17.Name = "lblp17"
        Me.lblp17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp17.Size = New System.Drawing.Size(85, 16)
        Me.lblp17.TabIndex = 34
        Me.lblp17.Text = "0"
        Me.lblp17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl25
        '
        Me.lbl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl25.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl25.Location = New System.Drawing.Point(549, 58)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(85, 13)
        Me.lbl25.TabIndex = 43
        Me.lbl25.Text = "Label18"
        Me.lbl25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp20
        '
        Me.lblp20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp20.Location = New System.Drawing.Point(94, 71)
        Me.lblp20.Name = "lblp20"
        Me.lblp20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp20.Size = New System.Drawing.Size(85, 17)
        Me.lblp20.TabIndex = 39
        Me.lblp20.Text = "0"
        Me.lblp20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp16
        '
        Me.lblp16.AutoSize = True
        Me.lblp16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp16.Location = New System.Drawing.Point(549, 42)
        Me.lblp16.Name = "lblp16"
        Me.lblp16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp16.Size = New System.Drawing.Size(85, 16)
        Me.lblp16.TabIndex = 33
        Me.lblp16.Text = "0"
        Me.lblp16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl24
        '
        Me.lbl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl24.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl24.Location = New System.Drawing.Point(458, 58)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(85, 13)
        Me.lbl24.TabIndex = 42
        Me.lbl24.Text = "Label18"
        Me.lbl24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp15
        '
        Me.lblp15.AutoSize = True
        Me.lblp15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp15.Location = New System.Drawing.Point(458, 42)
        Me.lblp15.Name = "lblp15"
        Me.lblp15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp15.Size = New System.Drawing.Size(85, 16)
        Me.lblp15.TabIndex = 32
        Me.lblp15.Text = "0"
        Me.lblp15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl23
        '
        Me.lbl23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl23.Location = New System.Drawing.Point(367, 58)
        Me.lbl23.Name = "lbl23"
        Me.lbl23.Size = New System.Drawing.Size(85, 13)
        Me.lbl23.TabIndex = 41
        Me.lbl23.Text = "Label18"
        Me.lbl23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp14
        '
        Me.lblp14.AutoSize = True
        Me.lblp14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp14.Location = New System.Drawing.Point(367, 42)
        Me.lblp14.Name = "lblp14"
        Me.lblp14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp14.Size = New System.Drawing.Size(85, 16)
        Me.lblp14.TabIndex = 31
        Me.lblp14.Text = "0"
        Me.lblp14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl22
        '
        Me.lbl22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl22.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl22.Location = New System.Drawing.Point(276, 58)
        Me.lbl22.Name = "lbl22"
        Me.lbl22.Size = New System.Drawing.Size(85, 13)
        Me.lbl22.TabIndex = 40
        Me.lbl22.Text = "Label18"
        Me.lbl22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp13
        '
        Me.lblp13.AutoSize = True
        Me.lblp13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp13.Location = New System.Drawing.Point(276, 42)
        Me.lblp13.Name = "lblp13"
        Me.lblp13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp13.Size = New System.Drawing.Size(85, 16)
        Me.lblp13.TabIndex = 30
        Me.lblp13.Text = "0"
        Me.lblp13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl21
        '
        Me.lbl21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl21.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl21.Location = New System.Drawing.Point(185, 58)
        Me.lbl21.Name = "lbl21"
        Me.lbl21.Size = New System.Drawing.Size(85, 13)
        Me.lbl21.TabIndex = 39
        Me.lbl21.Text = "Label18"
        Me.lbl21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp12
        '
        Me.lblp12.AutoSize = True
        Me.lblp12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp12.Location = New System.Drawing.Point(185, 42)
        Me.lblp12.Name = "lblp12"
        Me.lblp12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp12.Size = New System.Drawing.Size(85, 16)
        Me.lblp12.TabIndex = 29
        Me.lblp12.Text = "0"
        Me.lblp12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp11
        '
        Me.lblp11.AutoSize = True
        Me.lblp11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp11.Location = New System.Drawing.Point(94, 42)
        Me.lblp11.Name = "lblp11"
        Me.lblp11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp11.Size = New System.Drawing.Size(85, 16)
        Me.lblp11.TabIndex = 28
        Me.lblp11.Text = "0"
        Me.lblp11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl20
        '
        Me.lbl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl20.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl20.Location = New System.Drawing.Point(94, 58)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(85, 13)
        Me.lbl20.TabIndex = 37
        Me.lbl20.Text = "Label18"
        Me.lbl20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp10
        '
        Me.lblp10.AutoSize = True
        Me.lblp10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp10.Location = New System.Drawing.Point(3, 42)
        Me.lblp10.Name = "lblp10"
        Me.lblp10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp10.Size = New System.Drawing.Size(85, 16)
        Me.lblp10.TabIndex = 27
        Me.lblp10.Text = "0"
        Me.lblp10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp9
        '
        Me.lblp9.AutoSize = True
        Me.lblp9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp9.Location = New System.Drawing.Point(731, 13)
        Me.lblp9.Name = "lblp9"
        Me.lblp9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp9.Size = New System.Drawing.Size(91, 16)
        Me.lblp9.TabIndex = 26
        Me.lblp9.Text = "0"
        Me.lblp9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp8
        '
        Me.lblp8.AutoSize = True
        Me.lblp8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp8.Location = New System.Drawing.Point(640, 13)
        Me.lblp8.Name = "lblp8"
        Me.lblp8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp8.Size = New System.Drawing.Size(85, 16)
        Me.lblp8.TabIndex = 25
        Me.lblp8.Text = "0"
        Me.lblp8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp7
        '
        Me.lblp7.AutoSize = True
        Me.lblp7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp7.Location = New System.Drawing.Point(549, 13)
        Me.lblp7.Name = "lblp7"
        Me.lblp7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp7.Size = New System.Drawing.Size(85, 16)
        Me.lblp7.TabIndex = 24
        Me.lblp7.Text = "0"
        Me.lblp7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp6
        '
        Me.lblp6.AutoSize = True
        Me.lblp6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp6.Location = New System.Drawing.Point(458, 13)
        Me.lblp6.Name = "lblp6"
        Me.lblp6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp6.Size = New System.Drawing.Size(85, 16)
        Me.lblp6.TabIndex = 23
        Me.lblp6.Text = "0"
        Me.lblp6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp5
        '
        Me.lblp5.AutoSize = True
        Me.lblp5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp5.Location = New System.Drawing.Point(367, 13)
        Me.lblp5.Name = "lblp5"
        Me.lblp5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp5.Size = New System.Drawing.Size(85, 16)
        Me.lblp5.TabIndex = 22
        Me.lblp5.Text = "0"
        Me.lblp5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp4
        '
        Me.lblp4.AutoSize = True
        Me.lblp4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp4.Location = New System.Drawing.Point(276, 13)
        Me.lblp4.Name = "lblp4"
        Me.lblp4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp4.Size = New System.Drawing.Size(85, 16)
        Me.lblp4.TabIndex = 21
        Me.lblp4.Text = "0"
        Me.lblp4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp3
        '
        Me.lblp3.AutoSize = True
        Me.lblp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp3.Location = New System.Drawing.Point(185, 13)
        Me.lblp3.Name = "lblp3"
        Me.lblp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp3.Size = New System.Drawing.Size(85, 16)
        Me.lblp3.TabIndex = 20
        Me.lblp3.Text = "0"
        Me.lblp3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblp2
        '
        Me.lblp2.AutoSize = True
        Me.lblp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp2.Location = New System.Drawing.Point(94, 13)
        Me.lblp2.Name = "lblp2"
        Me.lblp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp2.Size = New System.Drawing.Size(85, 16)
        Me.lblp2.TabIndex = 19
        Me.lblp2.Text = "0"
        Me.lblp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl9
        '
        Me.lbl9.AutoSize = True
        Me.lbl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl9.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl9.Location = New System.Drawing.Point(731, 0)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Size = New System.Drawing.Size(91, 13)
        Me.lbl9.TabIndex = 8
        Me.lbl9.Text = "Label9"
        Me.lbl9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl8
        '
        Me.lbl8.AutoSize = True
        Me.lbl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl8.Location = New System.Drawing.Point(640, 0)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(85, 13)
        Me.lbl8.TabIndex = 7
        Me.lbl8.Text = "Label8"
        Me.lbl8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl7
        '
        Me.lbl7.AutoSize = True
        Me.lbl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl7.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl7.Location = New System.Drawing.Point(549, 0)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(85, 13)
        Me.lbl7.TabIndex = 6
        Me.lbl7.Text = "Label7"
        Me.lbl7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl6
        '
        Me.lbl6.AutoSize = True
        Me.lbl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl6.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl6.Location = New System.Drawing.Point(458, 0)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(85, 13)
        Me.lbl6.TabIndex = 5
        Me.lbl6.Text = "Label6"
        Me.lbl6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl5.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl5.Location = New System.Drawing.Point(367, 0)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(85, 13)
        Me.lbl5.TabIndex = 4
        Me.lbl5.Text = "Label5"
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl4.Location = New System.Drawing.Point(276, 0)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(85, 13)
        Me.lbl4.TabIndex = 3
        Me.lbl4.Text = "Label4"
        Me.lbl4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl3.Location = New System.Drawing.Point(185, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(85, 13)
        Me.lbl3.TabIndex = 2
        Me.lbl3.Text = "Label3"
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl2.Location = New System.Drawing.Point(94, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(85, 13)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "Label2"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl1.Location = New System.Drawing.Point(3, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(85, 13)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Label1"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl10
        '
        Me.lbl10.AutoSize = True
        Me.lbl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl10.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl10.Location = New System.Drawing.Point(3, 29)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(85, 13)
        Me.lbl10.TabIndex = 9
        Me.lbl10.Text = "Label10"
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl11
        '
        Me.lbl11.AutoSize = True
        Me.lbl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl11.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl11.Location = New System.Drawing.Point(94, 29)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(85, 13)
        Me.lbl11.TabIndex = 10
        Me.lbl11.Text = "Label11"
        Me.lbl11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl12
        '
        Me.lbl12.AutoSize = True
        Me.lbl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl12.Location = New System.Drawing.Point(185, 29)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(85, 13)
        Me.lbl12.TabIndex = 11
        Me.lbl12.Text = "Label12"
        Me.lbl12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl13
        '
        Me.lbl13.AutoSize = True
        Me.lbl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl13.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl13.Location = New System.Drawing.Point(276, 29)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(85, 13)
        Me.lbl13.TabIndex = 12
        Me.lbl13.Text = "Label13"
        Me.lbl13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl14
        '
        Me.lbl14.AutoSize = True
        Me.lbl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl14.Location = New System.Drawing.Point(367, 29)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(85, 13)
        Me.lbl14.TabIndex = 13
        Me.lbl14.Text = "Label14"
        Me.lbl14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl15
        '
        Me.lbl15.AutoSize = True
        Me.lbl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl15.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl15.Location = New System.Drawing.Point(458, 29)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(85, 13)
        Me.lbl15.TabIndex = 14
        Me.lbl15.Text = "Label15"
        Me.lbl15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl16
        '
        Me.lbl16.AutoSize = True
        Me.lbl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl16.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl16.Location = New System.Drawing.Point(549, 29)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(85, 13)
        Me.lbl16.TabIndex = 15
        Me.lbl16.Text = "Label16"
        Me.lbl16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl17
        '
        Me.lbl17.AutoSize = True
        Me.lbl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl17.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl17.Location = New System.Drawing.Point(640, 29)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(85, 13)
        Me.lbl17.TabIndex = 16
        Me.lbl17.Text = "Label17"
        Me.lbl17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl18
        '
        Me.lbl18.AutoSize = True
        Me.lbl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl18.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl18.Location = New System.Drawing.Point(731, 29)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(91, 13)
        Me.lbl18.TabIndex = 17
        Me.lbl18.Text = "Label18"
        Me.lbl18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblp1
        '
        Me.lblp1.AutoSize = True
        Me.lblp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblp1.Location = New System.Drawing.Point(3, 13)
        Me.lblp1.Name = "lblp1"
        Me.lblp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblp1.Size = New System.Drawing.Size(85, 16)
        Me.lblp1.TabIndex = 18
        Me.lblp1.Text = "0"
        Me.lblp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl19
        '
        Me.lbl19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl19.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lbl19.Location = New System.Drawing.Point(3, 58)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(85, 13)
        Me.lbl19.TabIndex = 36
        Me.lbl19.Text = "Label18"
        Me.lbl19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 6
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 131.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 131.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ToolStrip5, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.date2, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label23, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.date1, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label24, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 43)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(825, 40)
        Me.TableLayoutPanel4.TabIndex = 22
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(131, 40)
        Me.ToolStrip1.TabIndex = 49
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AyerToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem2, Me.MesAnteriorToolStripMenuItem})
        Me.ToolStripDropDownButton1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.date_magnify
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(97, 37)
        Me.ToolStripDropDownButton1.Text = "Rango"
        Me.ToolStripDropDownButton1.ToolTipText = "Parametros de consulta"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(163, 24)
        Me.ToolStripMenuItem1.Text = "Hoy"
        '
        'AyerToolStripMenuItem
        '
        Me.AyerToolStripMenuItem.Name = "AyerToolStripMenuItem"
        Me.AyerToolStripMenuItem.Size = New System.Drawing.Size(163, 24)
        Me.AyerToolStripMenuItem.Text = "Ayer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(160, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(163, 24)
        Me.ToolStripMenuItem2.Text = "Mes Actual"
        '
        'MesAnteriorToolStripMenuItem
        '
        Me.MesAnteriorToolStripMenuItem.Name = "MesAnteriorToolStripMenuItem"
        Me.MesAnteriorToolStripMenuItem.Size = New System.Drawing.Size(163, 24)
        Me.MesAnteriorToolStripMenuItem.Text = "Mes Anterior"
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip5.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tlmonsel, Me.Lblmoneda, Me.ToolStripSeparator4, Me.ToolStripSeparator21, Me.TlBuscar, Me.ToolStripSeparator1, Me.lblTipePrint})
        Me.ToolStrip5.Location = New System.Drawing.Point(521, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(304, 40)
        Me.ToolStrip5.TabIndex = 48
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'Tlmonsel
        '
        Me.Tlmonsel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlmonea, Me.tlmoneb, Me.tlmonec, Me.tlmoned})
        Me.Tlmonsel.Image = My.Resources.Resources.cash
        Me.Tlmonsel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tlmonsel.Name = "Tlmonsel"
        Me.Tlmonsel.Size = New System.Drawing.Size(45, 37)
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
        'tlmoned
        '
        Me.tlmoned.Name = "tlmoned"
        Me.tlmoned.Size = New System.Drawing.Size(91, 22)
        Me.tlmoned.Text = "m4"
        '
        'Lblmoneda
        '
        Me.Lblmoneda.AutoSize = False
        Me.Lblmoneda.BackColor = System.Drawing.Color.Transparent
        Me.Lblmoneda.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Lblmoneda.ForeColor = System.Drawing.Color.Maroon
        Me.Lblmoneda.Name = "Lblmoneda"
        Me.Lblmoneda.Size = New System.Drawing.Size(35, 36)
        Me.Lblmoneda.Text = "Bs."
        Me.Lblmoneda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 40)
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 40)
        '
        'TlBuscar
        '
        Me.TlBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TlBuscar.Image = My.Resources.Resources.application_form_magnify
        Me.TlBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlBuscar.Name = "TlBuscar"
        Me.TlBuscar.Size = New System.Drawing.Size(119, 37)
        Me.TlBuscar.Text = "Consultar"
        Me.TlBuscar.ToolTipText = "Iniciar Consulta"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'lblTipePrint
        '
        Me.lblTipePrint.Name = "lblTipePrint"
        Me.lblTipePrint.Size = New System.Drawing.Size(13, 37)
        Me.lblTipePrint.Text = "0"
        '
        'date2
        '
        Me.date2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.date2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.date2.Location = New System.Drawing.Point(393, 3)
        Me.date2.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.date2.Name = "date2"
        Me.date2.Size = New System.Drawing.Size(123, 29)
        Me.date2.TabIndex = 47
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label23.Location = New System.Drawing.Point(328, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 40)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "Hasta"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'date1
        '
        Me.date1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.date1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.date1.Location = New System.Drawing.Point(206, 3)
        Me.date1.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(116, 29)
        Me.date1.TabIndex = 46
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label24.Location = New System.Drawing.Point(134, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 40)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Desde"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Db1
        '
        Me.Db1.AllowUserToAddRows = False
        Me.Db1.AllowUserToDeleteRows = False
        Me.Db1.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.Db1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Db1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Db1.Location = New System.Drawing.Point(3, 89)
        Me.Db1.MultiSelect = False
        Me.Db1.Name = "Db1"
        Me.Db1.ReadOnly = True
        Me.Db1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Db1.Size = New System.Drawing.Size(825, 316)
        Me.Db1.TabIndex = 17
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton9, Me.lblReporteTit, Me.ToolStripSeparator14, Me.ToolStripSeparator15, Me.ToolStripButton16, Me.ToolStripButton10, Me.cmdexit})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(831, 39)
        Me.ToolStrip2.TabIndex = 14
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductosToolStripMenuItem, Me.ServiciosToolStripMenuItem})
        Me.ToolStripButton9.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripButton9.Image = My.Resources.Resources.application_view_list
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(206, 36)
        Me.ToolStripButton9.Text = "Selección de Reportes"
        Me.ToolStripButton9.ToolTipText = "Nuevo Proveedor"
        '
        'ProductosToolStripMenuItem
        '
        Me.ProductosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VendidosToolStripMenuItem, Me.RemovidosToolStripMenuItem})
        Me.ProductosToolStripMenuItem.Name = "ProductosToolStripMenuItem"
        Me.ProductosToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.ProductosToolStripMenuItem.Text = "Productos"
        '
        'VendidosToolStripMenuItem
        '
        Me.VendidosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorDepartamentosToolStripMenuItem1, Me.ToolStripMenuItem4, Me.PorMarcasToolStripMenuItem, Me.PorExtrasToolStripMenuItem, Me.TodosToolStripMenuItem, Me.ToolStripSeparator2, Me.MasVendidosToolStripMenuItem, Me.MenosVendidosToolStripMenuItem, Me.RotaciónMediaToolStripMenuItem})
        Me.VendidosToolStripMenuItem.Name = "VendidosToolStripMenuItem"
        Me.VendidosToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VendidosToolStripMenuItem.Text = "Vendidos"
        '
        'PorDepartamentosToolStripMenuItem1
        '
        Me.PorDepartamentosToolStripMenuItem1.Name = "PorDepartamentosToolStripMenuItem1"
        Me.PorDepartamentosToolStripMenuItem1.Size = New System.Drawing.Size(245, 24)
        Me.PorDepartamentosToolStripMenuItem1.Text = "Por departamentos"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(245, 24)
        Me.ToolStripMenuItem4.Text = "Por Sub-departamentos"
        '
        'PorMarcasToolStripMenuItem
        '
        Me.PorMarcasToolStripMenuItem.Name = "PorMarcasToolStripMenuItem"
        Me.PorMarcasToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.PorMarcasToolStripMenuItem.Text = "Por Marcas"
        '
        'PorExtrasToolStripMenuItem
        '
        Me.PorExtrasToolStripMenuItem.Name = "PorExtrasToolStripMenuItem"
        Me.PorExtrasToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.PorExtrasToolStripMenuItem.Text = "Por Extras"
        '
        'TodosToolStripMenuItem
        '
        Me.TodosToolStripMenuItem.Name = "TodosToolStripMenuItem"
        Me.TodosToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.TodosToolStripMenuItem.Text = "Todos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(242, 6)
        '
        'MasVendidosToolStripMenuItem
        '
        Me.MasVendidosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.LimitarA50ToolStripMenuItem})
        Me.MasVendidosToolStripMenuItem.Name = "MasVendidosToolStripMenuItem"
        Me.MasVendidosToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.MasVendidosToolStripMenuItem.Text = "Rotación Maxíma"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem5.Text = "Limitar a 10"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem6.Text = "Limitar a 20"
        '
        'LimitarA50ToolStripMenuItem
        '
        Me.LimitarA50ToolStripMenuItem.Name = "LimitarA50ToolStripMenuItem"
        Me.LimitarA50ToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.LimitarA50ToolStripMenuItem.Text = "Limitar a 50"
        '
        'MenosVendidosToolStripMenuItem
        '
        Me.MenosVendidosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.MenosVendidosToolStripMenuItem.Name = "MenosVendidosToolStripMenuItem"
        Me.MenosVendidosToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.MenosVendidosToolStripMenuItem.Text = "Rotación Minima"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem3.Text = "Limitar a 10"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem7.Text = "Limitar a 20"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem8.Text = "Limitar a 50"
        '
        'RotaciónMediaToolStripMenuItem
        '
        Me.RotaciónMediaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.RotaciónMediaToolStripMenuItem.Name = "RotaciónMediaToolStripMenuItem"
        Me.RotaciónMediaToolStripMenuItem.Size = New System.Drawing.Size(245, 24)
        Me.RotaciónMediaToolStripMenuItem.Text = "Rotación Media"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem9.Text = "Limitar a 10"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem10.Text = "Limitar a 20"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem11.Text = "Limitar a 50"
        '
        'RemovidosToolStripMenuItem
        '
        Me.RemovidosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TodosToolStripMenuItem2})
        Me.RemovidosToolStripMenuItem.Name = "RemovidosToolStripMenuItem"
        Me.RemovidosToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.RemovidosToolStripMenuItem.Text = "Removidos"
        '
        'TodosToolStripMenuItem2
        '
        Me.TodosToolStripMenuItem2.Name = "TodosToolStripMenuItem2"
        Me.TodosToolStripMenuItem2.Size = New System.Drawing.Size(180, 24)
        Me.TodosToolStripMenuItem2.Text = "Todos"
        '
        'ServiciosToolStripMenuItem
        '
        Me.ServiciosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VendidosToolStripMenuItem1, Me.ToolStripMenuItem24})
        Me.ServiciosToolStripMenuItem.Name = "ServiciosToolStripMenuItem"
        Me.ServiciosToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.ServiciosToolStripMenuItem.Text = "Servicios"
        '
        'VendidosToolStripMenuItem1
        '
        Me.VendidosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PorDepartamentosToolStripMenuItem2, Me.TodosToolStripMenuItem1, Me.ToolStripSeparator5, Me.ToolStripMenuItem12, Me.ToolStripMenuItem16, Me.ToolStripMenuItem20})
        Me.VendidosToolStripMenuItem1.Name = "VendidosToolStripMenuItem1"
        Me.VendidosToolStripMenuItem1.Size = New System.Drawing.Size(180, 24)
        Me.VendidosToolStripMenuItem1.Text = "Vendidos"
        '
        'PorDepartamentosToolStripMenuItem2
        '
        Me.PorDepartamentosToolStripMenuItem2.Name = "PorDepartamentosToolStripMenuItem2"
        Me.PorDepartamentosToolStripMenuItem2.Size = New System.Drawing.Size(215, 24)
        Me.PorDepartamentosToolStripMenuItem2.Text = "Por Departamentos"
        '
        'TodosToolStripMenuItem1
        '
        Me.TodosToolStripMenuItem1.Name = "TodosToolStripMenuItem1"
        Me.TodosToolStripMenuItem1.Size = New System.Drawing.Size(215, 24)
        Me.TodosToolStripMenuItem1.Text = "Todos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(212, 6)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(215, 24)
        Me.ToolStripMenuItem12.Text = "Rotación Maxíma"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem13.Text = "Limitar a 10"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem14.Text = "Limitar a 20"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem15.Text = "Limitar a 50"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(215, 24)
        Me.ToolStripMenuItem16.Text = "Rotación Minima"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem17.Text = "Limitar a 10"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem18.Text = "Limitar a 20"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem19.Text = "Limitar a 50"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23})
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(215, 24)
        Me.ToolStripMenuItem20.Text = "Rotación Media"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem21.Text = "Limitar a 10"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem22.Text = "Limitar a 20"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem23.Text = "Limitar a 50"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25})
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem24.Text = "Removidos"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem25.Text = "Todos"
        '
        'lblReporteTit
        '
        Me.lblReporteTit.AutoSize = False
        Me.lblReporteTit.BackColor = System.Drawing.Color.Transparent
        Me.lblReporteTit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblReporteTit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblReporteTit.Name = "lblReporteTit"
        Me.lblReporteTit.Size = New System.Drawing.Size(470, 36)
        Me.lblReporteTit.Text = "Sin Selección"
        Me.lblReporteTit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = My.Resources.Resources.printer_empty
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton16.ToolTipText = "Imprimir"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = My.Resources.Resources.arrow_switch
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton10.ToolTipText = "Exportar Consulta"
        '
        'cmdexit
        '
        Me.cmdexit.Image = My.Resources.Resources.door_out
        Me.cmdexit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.Size = New System.Drawing.Size(36, 36)
        Me.cmdexit.ToolTipText = "Cerrar esta Ventana"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 505)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(825, 14)
        Me.ProgressBar1.TabIndex = 23
        '
        'RepHistoric
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 546)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RepHistoric"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reportes Generales"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        CType(Me.Db1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setup))
        Me.Label194.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label194.Location = New System.Drawing.Point(379, 289)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(314, 39)
        Me.Label194.TabIndex = 462
        Me.Label194.Text = "Si el contador es mayor que cero, la facturación a crédito emitirá una alerta al " & _
    "alcanzar el maximo de documentos."
        Me.nmaxdocs.Enabled = False
        Me.nmaxdocs.Location = New System.Drawing.Point(382, 261)
        Me.nmaxdocs.Name = "nmaxdocs"
        Me.nmaxdocs.Size = New System.Drawing.Size(51, 25)
        Me.nmaxdocs.TabIndex = 461
        Me.Label192.AutoSize = True
        Me.Label192.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label192.Location = New System.Drawing.Point(441, 263)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(213, 17)
        Me.Label192.TabIndex = 460
        Me.Label192.Text = "Bloquear facturación al contabilizar"
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(379, 241)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(264, 17)
        Me.Label193.TabIndex = 459
        Me.Label193.Text = "Documentos permitidos a Crédito sin avisar"
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(365, 30)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(80, 17)
        Me.Label85.TabIndex = 456
        Me.Label85.Text = "Vendedores"
        Me.chkexigevende.AutoSize = True
        Me.chkexigevende.Enabled = False
        Me.chkexigevende.Location = New System.Drawing.Point(382, 50)
        Me.chkexigevende.Name = "chkexigevende"
        Me.chkexigevende.Size = New System.Drawing.Size(213, 21)
        Me.chkexigevende.TabIndex = 455
        Me.chkexigevende.Text = "Exigir Vendedores para facturar"
        Me.chkexigevende.UseVisualStyleBackColor = True
        Me.Label162.AutoSize = True
        Me.Label162.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.Red
        Me.Label162.Location = New System.Drawing.Point(17, 315)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(138, 17)
        Me.Label162.TabIndex = 324
        Me.Label162.Text = "Location inicial 19:30"
        Me.Label162.Visible = False
        Me.lblbasic.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblbasic.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblbasic.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblbasic.ForeColor = System.Drawing.Color.White
        Me.lblbasic.Location = New System.Drawing.Point(3, 3)
        Me.lblbasic.Name = "lblbasic"
        Me.lblbasic.Size = New System.Drawing.Size(730, 20)
        Me.lblbasic.TabIndex = 313
        Me.lblbasic.Text = "Funcionamiento Básico" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(17, 211)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 17)
        Me.Label29.TabIndex = 302
        Me.Label29.Text = "Recargos"
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(17, 87)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(159, 17)
        Me.Label54.TabIndex = 301
        Me.Label54.Text = "Opciones de Descuentos"
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(17, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(129, 17)
        Me.Label53.TabIndex = 300
        Me.Label53.Text = "Opcion de Reportes"
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(365, 171)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(183, 17)
        Me.Label84.TabIndex = 297
        Me.Label84.Text = "Opciones de Venta a Credito"
        Me.txtdescuento.Enabled = False
        Me.txtdescuento.Location = New System.Drawing.Point(27, 130)
        Me.txtdescuento.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtdescuento.Name = "txtdescuento"
        Me.txtdescuento.Size = New System.Drawing.Size(51, 25)
        Me.txtdescuento.TabIndex = 295
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label55.Location = New System.Drawing.Point(86, 132)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(69, 17)
        Me.Label55.TabIndex = 292
        Me.Label55.Text = "Porcentaje"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(24, 110)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(204, 17)
        Me.Label45.TabIndex = 288
        Me.Label45.Text = "Maximo porcentaje de descuento"
        Me.chkempty1.AutoSize = True
        Me.chkempty1.Enabled = False
        Me.chkempty1.Location = New System.Drawing.Point(27, 231)
        Me.chkempty1.Name = "chkempty1"
        Me.chkempty1.Size = New System.Drawing.Size(179, 21)
        Me.chkempty1.TabIndex = 284
        Me.chkempty1.Text = "Permitir Asignar Recargos"
        Me.chkempty1.UseVisualStyleBackColor = True
        Me.chkimprimealfinal.AutoSize = True
        Me.chkimprimealfinal.Enabled = False
        Me.chkimprimealfinal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkimprimealfinal.Location = New System.Drawing.Point(27, 50)
        Me.chkimprimealfinal.Name = "chkimprimealfinal"
        Me.chkimprimealfinal.Size = New System.Drawing.Size(256, 19)
        Me.chkimprimealfinal.TabIndex = 283
        Me.chkimprimealfinal.Text = "Imprimir Reporte de ventas al finalizar el día"
        Me.chkimprimealfinal.UseVisualStyleBackColor = True
        Me.lblcuanto.AutoSize = True
        Me.lblcuanto.Location = New System.Drawing.Point(113, 241)
        Me.lblcuanto.Name = "lblcuanto"
        Me.lblcuanto.Size = New System.Drawing.Size(68, 13)
        Me.lblcuanto.TabIndex = 463
        Me.lblcuanto.Text = "max (10.000)"
        Me.Label178.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label178.Location = New System.Drawing.Point(29, 270)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(343, 85)
        Me.Label178.TabIndex = 462
        Me.Label178.Text = resources.GetString("Label178.Text")
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label170.Location = New System.Drawing.Point(15, 202)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(200, 17)
        Me.Label170.TabIndex = 461
        Me.Label170.Text = "Sobregiro en Cambio y Vueltos"
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(29, 221)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(213, 13)
        Me.Label169.TabIndex = 460
        Me.Label169.Text = "Permitir sobre giro en Cambio / Vuelto hasta"
        Me.nsobregiro1.Enabled = False
        Me.nsobregiro1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nsobregiro1.Location = New System.Drawing.Point(32, 241)
        Me.nsobregiro1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nsobregiro1.Name = "nsobregiro1"
        Me.nsobregiro1.Size = New System.Drawing.Size(75, 23)
        Me.nsobregiro1.TabIndex = 459
        Me.TabPage5.Controls.Add(Me.Label116)
        Me.TabPage5.Controls.Add(Me.lblTitSec7)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia7)
        Me.TabPage5.Controls.Add(Me.lblTitSec6)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia6)
        Me.TabPage5.Controls.Add(Me.lblTitSec5)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia5)
        Me.TabPage5.Controls.Add(Me.lblTitSec4)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia4)
        Me.TabPage5.Controls.Add(Me.lblTitSec3)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia3)
        Me.TabPage5.Controls.Add(Me.lblTitSec2)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia2)
        Me.TabPage5.Controls.Add(Me.lblTitSec1)
        Me.TabPage5.Controls.Add(Me.TxtSecuencia1)
        Me.TabPage5.Controls.Add(Me.Label175)
        Me.TabPage5.Controls.Add(Me.Label127)
        Me.TabPage5.Controls.Add(Me.txtrecepcionmercancia)
        Me.TabPage5.Controls.Add(Me.txtcongnaciones)
        Me.TabPage5.Controls.Add(Me.Label81)
        Me.TabPage5.Controls.Add(Me.txtguiadespacho)
        Me.TabPage5.Controls.Add(Me.btncancel)
        Me.TabPage5.Controls.Add(Me.butsavec)
        Me.TabPage5.Controls.Add(Me.Label104)
        Me.TabPage5.Controls.Add(Me.txtinternofn)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.txtlistadespfn)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.txthojaserfn)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.txtordencfn)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.txtajustafn)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.txttrasfn)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.txttiquetepos)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.txtventafn)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.txtpedidos)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.txtpresfn)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.txtrecibefn)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.TxtNumcompras)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.txtformafn)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.TxtNotadeentrega)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.txtdebfn)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.txtnotafn)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.txtfacn)
        Me.TabPage5.Controls.Add(Me.lblcorrela)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(736, 436)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Correlativos"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.Label116.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.Gray
        Me.Label116.Location = New System.Drawing.Point(28, 305)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(676, 34)
        Me.Label116.TabIndex = 396
        Me.Label116.Text = "Para modificar estos numeros debe pulsar en el Botón: *Soporte* y luego desde all" & _
    "í seleccione la Opción: *Modificar Números Correlativos*"
        Me.lblTitSec7.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec7.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec7.Location = New System.Drawing.Point(494, 190)
        Me.lblTitSec7.Name = "lblTitSec7"
        Me.lblTitSec7.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec7.TabIndex = 395
        Me.lblTitSec7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia7.Enabled = False
        Me.TxtSecuencia7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia7.Location = New System.Drawing.Point(616, 190)
        Me.TxtSecuencia7.Name = "TxtSecuencia7"
        Me.TxtSecuencia7.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia7.TabIndex = 394
        Me.TxtSecuencia7.Text = "0"
        Me.TxtSecuencia7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec6.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec6.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec6.Location = New System.Drawing.Point(494, 164)
        Me.lblTitSec6.Name = "lblTitSec6"
        Me.lblTitSec6.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec6.TabIndex = 393
        Me.lblTitSec6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia6.Enabled = False
        Me.TxtSecuencia6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia6.Location = New System.Drawing.Point(616, 164)
        Me.TxtSecuencia6.Name = "TxtSecuencia6"
        Me.TxtSecuencia6.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia6.TabIndex = 392
        Me.TxtSecuencia6.Text = "0"
        Me.TxtSecuencia6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec5.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec5.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec5.Location = New System.Drawing.Point(494, 138)
        Me.lblTitSec5.Name = "lblTitSec5"
        Me.lblTitSec5.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec5.TabIndex = 391
        Me.lblTitSec5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia5.Enabled = False
        Me.TxtSecuencia5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia5.Location = New System.Drawing.Point(616, 138)
        Me.TxtSecuencia5.Name = "TxtSecuencia5"
        Me.TxtSecuencia5.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia5.TabIndex = 390
        Me.TxtSecuencia5.Text = "0"
        Me.TxtSecuencia5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec4.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec4.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec4.Location = New System.Drawing.Point(494, 112)
        Me.lblTitSec4.Name = "lblTitSec4"
        Me.lblTitSec4.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec4.TabIndex = 389
        Me.lblTitSec4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia4.Enabled = False
        Me.TxtSecuencia4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia4.Location = New System.Drawing.Point(616, 112)
        Me.TxtSecuencia4.Name = "TxtSecuencia4"
        Me.TxtSecuencia4.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia4.TabIndex = 388
        Me.TxtSecuencia4.Text = "0"
        Me.TxtSecuencia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec3.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec3.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec3.Location = New System.Drawing.Point(494, 86)
        Me.lblTitSec3.Name = "lblTitSec3"
        Me.lblTitSec3.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec3.TabIndex = 387
        Me.lblTitSec3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia3.Enabled = False
        Me.TxtSecuencia3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia3.Location = New System.Drawing.Point(616, 86)
        Me.TxtSecuencia3.Name = "TxtSecuencia3"
        Me.TxtSecuencia3.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia3.TabIndex = 386
        Me.TxtSecuencia3.Text = "0"
        Me.TxtSecuencia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec2.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec2.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec2.Location = New System.Drawing.Point(494, 60)
        Me.lblTitSec2.Name = "lblTitSec2"
        Me.lblTitSec2.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec2.TabIndex = 385
        Me.lblTitSec2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia2.Enabled = False
        Me.TxtSecuencia2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia2.Location = New System.Drawing.Point(616, 60)
        Me.TxtSecuencia2.Name = "TxtSecuencia2"
        Me.TxtSecuencia2.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia2.TabIndex = 384
        Me.TxtSecuencia2.Text = "0"
        Me.TxtSecuencia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblTitSec1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitSec1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTitSec1.ForeColor = System.Drawing.Color.Black
        Me.lblTitSec1.Location = New System.Drawing.Point(494, 34)
        Me.lblTitSec1.Name = "lblTitSec1"
        Me.lblTitSec1.Size = New System.Drawing.Size(116, 25)
        Me.lblTitSec1.TabIndex = 383
        Me.lblTitSec1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtSecuencia1.Enabled = False
        Me.TxtSecuencia1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSecuencia1.Location = New System.Drawing.Point(616, 34)
        Me.TxtSecuencia1.Name = "TxtSecuencia1"
        Me.TxtSecuencia1.Size = New System.Drawing.Size(98, 25)
        Me.TxtSecuencia1.TabIndex = 382
        Me.TxtSecuencia1.Text = "0"
        Me.TxtSecuencia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label175.BackColor = System.Drawing.Color.Transparent
        Me.Label175.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label175.ForeColor = System.Drawing.Color.Black
        Me.Label175.Location = New System.Drawing.Point(17, 268)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(116, 25)
        Me.Label175.TabIndex = 381
        Me.Label175.Text = "Consignaciones"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label127.BackColor = System.Drawing.Color.Transparent
        Me.Label127.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label127.ForeColor = System.Drawing.Color.Black
        Me.Label127.Location = New System.Drawing.Point(257, 268)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(116, 25)
        Me.Label127.TabIndex = 380
        Me.Label127.Text = "Recepción mercancia"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtrecepcionmercancia.Enabled = False
        Me.txtrecepcionmercancia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrecepcionmercancia.Location = New System.Drawing.Point(379, 268)
        Me.txtrecepcionmercancia.Name = "txtrecepcionmercancia"
        Me.txtrecepcionmercancia.Size = New System.Drawing.Size(98, 25)
        Me.txtrecepcionmercancia.TabIndex = 379
        Me.txtrecepcionmercancia.Text = "0"
        Me.txtrecepcionmercancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtcongnaciones.Enabled = False
        Me.txtcongnaciones.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcongnaciones.Location = New System.Drawing.Point(139, 268)
        Me.txtcongnaciones.Name = "txtcongnaciones"
        Me.txtcongnaciones.Size = New System.Drawing.Size(98, 25)
        Me.txtcongnaciones.TabIndex = 378
        Me.txtcongnaciones.Text = "0"
        Me.txtcongnaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(257, 242)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(116, 25)
        Me.Label81.TabIndex = 377
        Me.Label81.Text = "Guía de Despacho"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtguiadespacho.Enabled = False
        Me.txtguiadespacho.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtguiadespacho.Location = New System.Drawing.Point(379, 242)
        Me.txtguiadespacho.Name = "txtguiadespacho"
        Me.txtguiadespacho.Size = New System.Drawing.Size(98, 25)
        Me.txtguiadespacho.TabIndex = 376
        Me.txtguiadespacho.Text = "0"
        Me.txtguiadespacho.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.btncancel.AutoSize = True
        Me.btncancel.Enabled = False
        Me.btncancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btncancel.Location = New System.Drawing.Point(522, 268)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(103, 15)
        Me.btncancel.TabIndex = 375
        Me.btncancel.TabStop = True
        Me.btncancel.Text = "Cancelar Cambios"
        Me.butsavec.AutoSize = True
        Me.butsavec.Enabled = False
        Me.butsavec.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butsavec.Location = New System.Drawing.Point(522, 242)
        Me.butsavec.Name = "butsavec"
        Me.butsavec.Size = New System.Drawing.Size(130, 17)
        Me.butsavec.TabIndex = 374
        Me.butsavec.TabStop = True
        Me.butsavec.Text = "Almacenar Cambios"
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label104.ForeColor = System.Drawing.Color.Black
        Me.Label104.Location = New System.Drawing.Point(257, 216)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(116, 25)
        Me.Label104.TabIndex = 373
        Me.Label104.Text = "Control Interno"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtinternofn.Enabled = False
        Me.txtinternofn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtinternofn.Location = New System.Drawing.Point(379, 216)
        Me.txtinternofn.Name = "txtinternofn"
        Me.txtinternofn.Size = New System.Drawing.Size(98, 25)
        Me.txtinternofn.TabIndex = 372
        Me.txtinternofn.Text = "0"
        Me.txtinternofn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(257, 190)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(116, 25)
        Me.Label56.TabIndex = 371
        Me.Label56.Text = "Lista de Despachos"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtlistadespfn.Enabled = False
        Me.txtlistadespfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlistadespfn.Location = New System.Drawing.Point(379, 190)
        Me.txtlistadespfn.Name = "txtlistadespfn"
        Me.txtlistadespfn.Size = New System.Drawing.Size(98, 25)
        Me.txtlistadespfn.TabIndex = 370
        Me.txtlistadespfn.Text = "0"
        Me.txtlistadespfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(257, 164)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(116, 25)
        Me.Label57.TabIndex = 369
        Me.Label57.Text = "Orden de Servicios"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txthojaserfn.Enabled = False
        Me.txthojaserfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthojaserfn.Location = New System.Drawing.Point(379, 164)
        Me.txthojaserfn.Name = "txthojaserfn"
        Me.txthojaserfn.Size = New System.Drawing.Size(98, 25)
        Me.txthojaserfn.TabIndex = 368
        Me.txthojaserfn.Text = "0"
        Me.txthojaserfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(257, 138)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(116, 25)
        Me.Label58.TabIndex = 367
        Me.Label58.Text = "Orden de Compra"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtordencfn.Enabled = False
        Me.txtordencfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtordencfn.Location = New System.Drawing.Point(379, 138)
        Me.txtordencfn.Name = "txtordencfn"
        Me.txtordencfn.Size = New System.Drawing.Size(98, 25)
        Me.txtordencfn.TabIndex = 366
        Me.txtordencfn.Text = "0"
        Me.txtordencfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(257, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 25)
        Me.Label18.TabIndex = 365
        Me.Label18.Text = "Ajustes y Consumos"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtajustafn.Enabled = False
        Me.txtajustafn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtajustafn.Location = New System.Drawing.Point(379, 112)
        Me.txtajustafn.Name = "txtajustafn"
        Me.txtajustafn.Size = New System.Drawing.Size(98, 25)
        Me.txtajustafn.TabIndex = 364
        Me.txtajustafn.Text = "0"
        Me.txtajustafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(257, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 25)
        Me.Label17.TabIndex = 363
        Me.Label17.Text = "Traslado control"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txttrasfn.Enabled = False
        Me.txttrasfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttrasfn.Location = New System.Drawing.Point(379, 86)
        Me.txttrasfn.Name = "txttrasfn"
        Me.txttrasfn.Size = New System.Drawing.Size(98, 25)
        Me.txttrasfn.TabIndex = 362
        Me.txttrasfn.Text = "0"
        Me.txttrasfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(257, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 25)
        Me.Label15.TabIndex = 361
        Me.Label15.Text = "Ticket POS Merchant"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txttiquetepos.Enabled = False
        Me.txttiquetepos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttiquetepos.Location = New System.Drawing.Point(379, 60)
        Me.txttiquetepos.Name = "txttiquetepos"
        Me.txttiquetepos.Size = New System.Drawing.Size(98, 25)
        Me.txttiquetepos.TabIndex = 360
        Me.txttiquetepos.Text = "0"
        Me.txttiquetepos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(257, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 25)
        Me.Label20.TabIndex = 359
        Me.Label20.Text = "Ventas Guardadas"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtventafn.Enabled = False
        Me.txtventafn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtventafn.Location = New System.Drawing.Point(379, 34)
        Me.txtventafn.Name = "txtventafn"
        Me.txtventafn.Size = New System.Drawing.Size(98, 25)
        Me.txtventafn.TabIndex = 358
        Me.txtventafn.Text = "0"
        Me.txtventafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(17, 242)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(116, 25)
        Me.Label19.TabIndex = 357
        Me.Label19.Text = "Pedidos"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtpedidos.Enabled = False
        Me.txtpedidos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpedidos.Location = New System.Drawing.Point(139, 242)
        Me.txtpedidos.Name = "txtpedidos"
        Me.txtpedidos.Size = New System.Drawing.Size(98, 25)
        Me.txtpedidos.TabIndex = 356
        Me.txtpedidos.Text = "0"
        Me.txtpedidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(17, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 25)
        Me.Label16.TabIndex = 355
        Me.Label16.Text = "Presupuestos"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtpresfn.Enabled = False
        Me.txtpresfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpresfn.Location = New System.Drawing.Point(139, 216)
        Me.txtpresfn.Name = "txtpresfn"
        Me.txtpresfn.Size = New System.Drawing.Size(98, 25)
        Me.txtpresfn.TabIndex = 354
        Me.txtpresfn.Text = "0"
        Me.txtpresfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(17, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 25)
        Me.Label14.TabIndex = 353
        Me.Label14.Text = "Recibos"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtrecibefn.Enabled = False
        Me.txtrecibefn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrecibefn.Location = New System.Drawing.Point(139, 190)
        Me.txtrecibefn.Name = "txtrecibefn"
        Me.txtrecibefn.Size = New System.Drawing.Size(98, 25)
        Me.txtrecibefn.TabIndex = 352
        Me.txtrecibefn.Text = "0"
        Me.txtrecibefn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(17, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 25)
        Me.Label13.TabIndex = 351
        Me.Label13.Text = "Control de Compras"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtNumcompras.Enabled = False
        Me.TxtNumcompras.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumcompras.Location = New System.Drawing.Point(139, 164)
        Me.TxtNumcompras.Name = "TxtNumcompras"
        Me.TxtNumcompras.Size = New System.Drawing.Size(98, 25)
        Me.TxtNumcompras.TabIndex = 350
        Me.TxtNumcompras.Text = "0"
        Me.TxtNumcompras.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(17, 138)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 25)
        Me.Label12.TabIndex = 349
        Me.Label12.Text = "Forma Libre"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtformafn.Enabled = False
        Me.txtformafn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtformafn.Location = New System.Drawing.Point(139, 138)
        Me.txtformafn.Name = "txtformafn"
        Me.txtformafn.Size = New System.Drawing.Size(98, 25)
        Me.txtformafn.TabIndex = 348
        Me.txtformafn.Text = "0"
        Me.txtformafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(17, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 25)
        Me.Label11.TabIndex = 347
        Me.Label11.Text = "Nota de entrega"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TxtNotadeentrega.Enabled = False
        Me.TxtNotadeentrega.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNotadeentrega.Location = New System.Drawing.Point(139, 112)
        Me.TxtNotadeentrega.Name = "TxtNotadeentrega"
        Me.TxtNotadeentrega.Size = New System.Drawing.Size(98, 25)
        Me.TxtNotadeentrega.TabIndex = 346
        Me.TxtNotadeentrega.Text = "0"
        Me.TxtNotadeentrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(17, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 25)
        Me.Label10.TabIndex = 345
        Me.Label10.Text = "Nota de Debito"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtdebfn.Enabled = False
        Me.txtdebfn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdebfn.Location = New System.Drawing.Point(139, 86)
        Me.txtdebfn.Name = "txtdebfn"
        Me.txtdebfn.Size = New System.Drawing.Size(98, 25)
        Me.txtdebfn.TabIndex = 344
        Me.txtdebfn.Text = "0"
        Me.txtdebfn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(17, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 25)
        Me.Label9.TabIndex = 343
        Me.Label9.Text = "Nota de Credito"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtnotafn.Enabled = False
        Me.txtnotafn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnotafn.Location = New System.Drawing.Point(139, 60)
        Me.txtnotafn.Name = "txtnotafn"
        Me.txtnotafn.Size = New System.Drawing.Size(98, 25)
        Me.txtnotafn.TabIndex = 342
        Me.txtnotafn.Text = "0"
        Me.txtnotafn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(17, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 25)
        Me.Label8.TabIndex = 341
        Me.Label8.Text = "Factura"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtfacn.Enabled = False
        Me.txtfacn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfacn.Location = New System.Drawing.Point(139, 34)
        Me.txtfacn.Name = "txtfacn"
        Me.txtfacn.Size = New System.Drawing.Size(98, 25)
        Me.txtfacn.TabIndex = 340
        Me.txtfacn.Text = "0"
        Me.txtfacn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblcorrela.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblcorrela.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblcorrela.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblcorrela.ForeColor = System.Drawing.Color.White
        Me.lblcorrela.Location = New System.Drawing.Point(3, 3)
        Me.lblcorrela.Name = "lblcorrela"
        Me.lblcorrela.Size = New System.Drawing.Size(730, 20)
        Me.lblcorrela.TabIndex = 313
        Me.lblcorrela.Text = "Correlativos Generales"
        Me.TabPage4.Controls.Add(Me.TabControl4)
        Me.TabPage4.Controls.Add(Me.lbldisposi)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(736, 436)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Dispositivos"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabControl4.Controls.Add(Me.TabPage21)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.Enabled = False
        Me.TabControl4.Location = New System.Drawing.Point(3, 23)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(730, 410)
        Me.TabControl4.TabIndex = 319
        Me.TabPage21.Controls.Add(Me.GroupBox12)
        Me.TabPage21.Controls.Add(Me.G4)
        Me.TabPage21.Controls.Add(Me.G6)
        Me.TabPage21.Controls.Add(Me.GHUella)
        Me.TabPage21.Controls.Add(Me.G1)
        Me.TabPage21.Controls.Add(Me.G3)
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.Size = New System.Drawing.Size(722, 384)
        Me.TabPage21.TabIndex = 0
        Me.TabPage21.Text = "Equipos Comunes"
        Me.TabPage21.UseVisualStyleBackColor = True
        Me.GroupBox12.Controls.Add(Me.Label145)
        Me.GroupBox12.Controls.Add(Me.TxtfiscalIPAlterna)
        Me.GroupBox12.Controls.Add(Me.Label152)
        Me.GroupBox12.Controls.Add(Me.chkstarptoprinterAlterna)
        Me.GroupBox12.Controls.Add(Me.BtnFiscalPortAddAlterna)
        Me.GroupBox12.Controls.Add(Me.TxtpuertoprinterAlterna)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(6, 238)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(368, 116)
        Me.GroupBox12.TabIndex = 278
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Impresora Fiscal Secundaria"
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label145.ForeColor = System.Drawing.Color.DimGray
        Me.Label145.Location = New System.Drawing.Point(37, 62)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(18, 15)
        Me.Label145.TabIndex = 275
        Me.Label145.Text = "IP"
        Me.TxtfiscalIPAlterna.Location = New System.Drawing.Point(61, 57)
        Me.TxtfiscalIPAlterna.MaxLength = 100
        Me.TxtfiscalIPAlterna.Name = "TxtfiscalIPAlterna"
        Me.TxtfiscalIPAlterna.ReadOnly = True
        Me.TxtfiscalIPAlterna.Size = New System.Drawing.Size(130, 25)
        Me.TxtfiscalIPAlterna.TabIndex = 273
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label152.ForeColor = System.Drawing.Color.DimGray
        Me.Label152.Location = New System.Drawing.Point(10, 31)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(45, 15)
        Me.Label152.TabIndex = 272
        Me.Label152.Text = "Puerto"
        Me.chkstarptoprinterAlterna.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkstarptoprinterAlterna.ForeColor = System.Drawing.Color.Maroon
        Me.chkstarptoprinterAlterna.Location = New System.Drawing.Point(220, 31)
        Me.chkstarptoprinterAlterna.Name = "chkstarptoprinterAlterna"
        Me.chkstarptoprinterAlterna.Size = New System.Drawing.Size(133, 40)
        Me.chkstarptoprinterAlterna.TabIndex = 266
        Me.chkstarptoprinterAlterna.Text = "Mantener el puerto Abierto"
        Me.chkstarptoprinterAlterna.UseVisualStyleBackColor = True
        Me.BtnFiscalPortAddAlterna.Location = New System.Drawing.Point(132, 25)
        Me.BtnFiscalPortAddAlterna.Name = "BtnFiscalPortAddAlterna"
        Me.BtnFiscalPortAddAlterna.Size = New System.Drawing.Size(32, 27)
        Me.BtnFiscalPortAddAlterna.TabIndex = 265
        Me.BtnFiscalPortAddAlterna.Text = "..."
        Me.BtnFiscalPortAddAlterna.UseVisualStyleBackColor = True
        Me.TxtpuertoprinterAlterna.Location = New System.Drawing.Point(61, 26)
        Me.TxtpuertoprinterAlterna.Name = "TxtpuertoprinterAlterna"
        Me.TxtpuertoprinterAlterna.ReadOnly = True
        Me.TxtpuertoprinterAlterna.Size = New System.Drawing.Size(70, 25)
        Me.TxtpuertoprinterAlterna.TabIndex = 264
        Me.TxtpuertoprinterAlterna.Text = "COM1"
        Me.G4.Controls.Add(Me.Label214)
        Me.G4.Controls.Add(Me.TxtfiscalIP)
        Me.G4.Controls.Add(Me.Label22)
        Me.G4.Controls.Add(Me.chkstarptoprinter)
        Me.G4.Controls.Add(Me.BtnFiscalPortAdd)
        Me.G4.Controls.Add(Me.Txtpuertoprinter)
        Me.G4.Enabled = False
        Me.G4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.G4.Location = New System.Drawing.Point(6, 116)
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(368, 116)
        Me.G4.TabIndex = 277
        Me.G4.TabStop = False
        Me.G4.Text = "Impresora Fiscal Principal"
        Me.Label214.AutoSize = True
        Me.Label214.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label214.ForeColor = System.Drawing.Color.DimGray
        Me.Label214.Location = New System.Drawing.Point(37, 62)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(18, 15)
        Me.Label214.TabIndex = 275
        Me.Label214.Text = "IP"
        Me.TxtfiscalIP.Location = New System.Drawing.Point(61, 57)
        Me.TxtfiscalIP.MaxLength = 100
        Me.TxtfiscalIP.Name = "TxtfiscalIP"
        Me.TxtfiscalIP.ReadOnly = True
        Me.TxtfiscalIP.Size = New System.Drawing.Size(130, 25)
        Me.TxtfiscalIP.TabIndex = 273
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(10, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 272
        Me.Label22.Text = "Puerto"
        Me.chkstarptoprinter.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.chkstarptoprinter.ForeColor = System.Drawing.Color.Maroon
        Me.chkstarptoprinter.Location = New System.Drawing.Point(220, 31)
        Me.chkstarptoprinter.Name = "chkstarptoprinter"
        Me.chkstarptoprinter.Size = New System.Drawing.Size(133, 40)
        Me.chkstarptoprinter.TabIndex = 266
        Me.chkstarptoprinter.Text = "Mantener el puerto Abierto"
        Me.chkstarptoprinter.UseVisualStyleBackColor = True
        Me.BtnFiscalPortAdd.Location = New System.Drawing.Point(132, 25)
        Me.BtnFiscalPortAdd.Name = "BtnFiscalPortAdd"
        Me.BtnFiscalPortAdd.Size = New System.Drawing.Size(32, 27)
        Me.BtnFiscalPortAdd.TabIndex = 265
        Me.BtnFiscalPortAdd.Text = "..."
        Me.BtnFiscalPortAdd.UseVisualStyleBackColor = True
        Me.Txtpuertoprinter.Location = New System.Drawing.Point(61, 26)
        Me.Txtpuertoprinter.Name = "Txtpuertoprinter"
        Me.Txtpuertoprinter.ReadOnly = True
        Me.Txtpuertoprinter.Size = New System.Drawing.Size(70, 25)
        Me.Txtpuertoprinter.TabIndex = 264
        Me.Txtpuertoprinter.Text = "COM1"
        Me.G6.Controls.Add(Me.Label91)
        Me.G6.Controls.Add(Me.TxtCmdTorniquete)
        Me.G6.Controls.Add(Me.Label87)
        Me.G6.Controls.Add(Me.Label88)
        Me.G6.Controls.Add(Me.Cmbtorniquete)
        Me.G6.Controls.Add(Me.Button4)
        Me.G6.Controls.Add(Me.TxtPuertoTorniquete)
        Me.G6.Enabled = False
        Me.G6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.G6.Location = New System.Drawing.Point(382, 117)
        Me.G6.Name = "G6"
        Me.G6.Size = New System.Drawing.Size(179, 137)
        Me.G6.TabIndex = 271
        Me.G6.TabStop = False
        Me.G6.Text = "Torniquete de acceso"
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label91.ForeColor = System.Drawing.Color.DimGray
        Me.Label91.Location = New System.Drawing.Point(10, 103)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(64, 15)
        Me.Label91.TabIndex = 275
        Me.Label91.Text = "Comandos"
        Me.TxtCmdTorniquete.Location = New System.Drawing.Point(80, 98)
        Me.TxtCmdTorniquete.MaxLength = 10
        Me.TxtCmdTorniquete.Name = "TxtCmdTorniquete"
        Me.TxtCmdTorniquete.Size = New System.Drawing.Size(84, 25)
        Me.TxtCmdTorniquete.TabIndex = 274
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label87.ForeColor = System.Drawing.Color.DimGray
        Me.Label87.Location = New System.Drawing.Point(6, 21)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(49, 15)
        Me.Label87.TabIndex = 270
        Me.Label87.Text = "Modelo"
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label88.ForeColor = System.Drawing.Color.DimGray
        Me.Label88.Location = New System.Drawing.Point(6, 71)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(45, 15)
        Me.Label88.TabIndex = 269
        Me.Label88.Text = "Puerto"
        Me.Cmbtorniquete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbtorniquete.FormattingEnabled = True
        Me.Cmbtorniquete.Location = New System.Drawing.Point(11, 40)
        Me.Cmbtorniquete.Name = "Cmbtorniquete"
        Me.Cmbtorniquete.Size = New System.Drawing.Size(153, 25)
        Me.Cmbtorniquete.TabIndex = 266
        Me.Button4.Location = New System.Drawing.Point(132, 66)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 26)
        Me.Button4.TabIndex = 265
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        Me.TxtPuertoTorniquete.Location = New System.Drawing.Point(60, 67)
        Me.TxtPuertoTorniquete.Name = "TxtPuertoTorniquete"
        Me.TxtPuertoTorniquete.ReadOnly = True
        Me.TxtPuertoTorniquete.Size = New System.Drawing.Size(71, 25)
        Me.TxtPuertoTorniquete.TabIndex = 264
        Me.TxtPuertoTorniquete.Text = "COM4"
        Me.GHUella.Controls.Add(Me.Label23)
        Me.GHUella.Controls.Add(Me.Label26)
        Me.GHUella.Controls.Add(Me.CmbLectorHuellas)
        Me.GHUella.Controls.Add(Me.Button6)
        Me.GHUella.Controls.Add(Me.TextBox1)
        Me.GHUella.Enabled = False
        Me.GHUella.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GHUella.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GHUella.Location = New System.Drawing.Point(382, 7)
        Me.GHUella.Name = "GHUella"
        Me.GHUella.Size = New System.Drawing.Size(179, 104)
        Me.GHUella.TabIndex = 270
        Me.GHUella.TabStop = False
        Me.GHUella.Text = "Lector de Huellas"
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(6, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 15)
        Me.Label23.TabIndex = 270
        Me.Label23.Text = "Modelo"
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(6, 71)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 15)
        Me.Label26.TabIndex = 269
        Me.Label26.Text = "Puerto"
        Me.CmbLectorHuellas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLectorHuellas.FormattingEnabled = True
        Me.CmbLectorHuellas.Location = New System.Drawing.Point(11, 40)
        Me.CmbLectorHuellas.Name = "CmbLectorHuellas"
        Me.CmbLectorHuellas.Size = New System.Drawing.Size(153, 25)
        Me.CmbLectorHuellas.TabIndex = 266
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(132, 66)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 26)
        Me.Button6.TabIndex = 265
        Me.Button6.Text = "..."
        Me.Button6.UseVisualStyleBackColor = True
        Me.TextBox1.Location = New System.Drawing.Point(60, 67)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(71, 25)
        Me.TextBox1.TabIndex = 264
        Me.TextBox1.Text = "USB"
        Me.G1.Controls.Add(Me.Label183)
        Me.G1.Controls.Add(Me.cmbgavetamodelo)
        Me.G1.Controls.Add(Me.Label21)
        Me.G1.Controls.Add(Me.Button1)
        Me.G1.Controls.Add(Me.txtpuertogaveta)
        Me.G1.Enabled = False
        Me.G1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.G1.Location = New System.Drawing.Point(6, 6)
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(179, 104)
        Me.G1.TabIndex = 266
        Me.G1.TabStop = False
        Me.G1.Text = "Gaveta de Dinero"
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label183.ForeColor = System.Drawing.Color.DimGray
        Me.Label183.Location = New System.Drawing.Point(9, 22)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(49, 15)
        Me.Label183.TabIndex = 268
        Me.Label183.Text = "Modelo"
        Me.cmbgavetamodelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgavetamodelo.FormattingEnabled = True
        Me.cmbgavetamodelo.Location = New System.Drawing.Point(11, 40)
        Me.cmbgavetamodelo.Name = "cmbgavetamodelo"
        Me.cmbgavetamodelo.Size = New System.Drawing.Size(153, 25)
        Me.cmbgavetamodelo.TabIndex = 267
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(9, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 15)
        Me.Label21.TabIndex = 263
        Me.Label21.Text = "Puerto"
        Me.Button1.Location = New System.Drawing.Point(132, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 27)
        Me.Button1.TabIndex = 265
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        Me.txtpuertogaveta.Location = New System.Drawing.Point(60, 67)
        Me.txtpuertogaveta.Name = "txtpuertogaveta"
        Me.txtpuertogaveta.ReadOnly = True
        Me.txtpuertogaveta.Size = New System.Drawing.Size(71, 25)
        Me.txtpuertogaveta.TabIndex = 264
        Me.txtpuertogaveta.Text = "COM3"
        Me.G3.Controls.Add(Me.Label24)

    End Sub


End Class

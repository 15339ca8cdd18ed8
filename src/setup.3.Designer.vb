Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.G3.Controls.Add(Me.cmbdisplay)
        Me.G3.Controls.Add(Me.Label25)
        Me.G3.Controls.Add(Me.Button2)
        Me.G3.Controls.Add(Me.txtpuertodisplay)
        Me.G3.Enabled = False
        Me.G3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.G3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.G3.Location = New System.Drawing.Point(197, 6)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(179, 105)
        Me.G3.TabIndex = 267
        Me.G3.TabStop = False
        Me.G3.Text = "Display"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(9, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 15)
        Me.Label24.TabIndex = 273
        Me.Label24.Text = "Modelo"
        '
        'cmbdisplay
        '
        Me.cmbdisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdisplay.FormattingEnabled = True
        Me.cmbdisplay.Location = New System.Drawing.Point(11, 39)
        Me.cmbdisplay.Name = "cmbdisplay"
        Me.cmbdisplay.Size = New System.Drawing.Size(153, 25)
        Me.cmbdisplay.TabIndex = 272
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(9, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 269
        Me.Label25.Text = "Puerto"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(132, 66)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 27)
        Me.Button2.TabIndex = 265
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtpuertodisplay
        '
        Me.txtpuertodisplay.Location = New System.Drawing.Point(60, 67)
        Me.txtpuertodisplay.Name = "txtpuertodisplay"
        Me.txtpuertodisplay.ReadOnly = True
        Me.txtpuertodisplay.Size = New System.Drawing.Size(70, 25)
        Me.txtpuertodisplay.TabIndex = 264
        Me.txtpuertodisplay.Text = "COM2"
        '
        'lbldisposi
        '
        Me.lbldisposi.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lbldisposi.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbldisposi.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbldisposi.ForeColor = System.Drawing.Color.White
        Me.lbldisposi.Location = New System.Drawing.Point(3, 3)
        Me.lbldisposi.Name = "lbldisposi"
        Me.lbldisposi.Size = New System.Drawing.Size(730, 20)
        Me.lbldisposi.TabIndex = 313
        Me.lbldisposi.Text = "Dispositivos Locales (Afecta solo a este Equipo)"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label273)
        Me.TabPage10.Controls.Add(Me.cmbEquipoDefault)
        Me.TabPage10.Controls.Add(Me.Label133)
        Me.TabPage10.Controls.Add(Me.ChkBiometricoNo)
        Me.TabPage10.Controls.Add(Me.LinkLabel4)
        Me.TabPage10.Controls.Add(Me.Label118)
        Me.TabPage10.Controls.Add(Me.chkValidaafiliatedstar)
        Me.TabPage10.Controls.Add(Me.chkmnotifica)
        Me.TabPage10.Controls.Add(Me.Btninterc)
        Me.TabPage10.Controls.Add(Me.Label115)
        Me.TabPage10.Controls.Add(Me.Label176)
        Me.TabPage10.Controls.Add(Me.cmbmodulointer)
        Me.TabPage10.Controls.Add(Me.Label177)
        Me.TabPage10.Controls.Add(Me.btnsetvpos)
        Me.TabPage10.Controls.Add(Me.Label121)
        Me.TabPage10.Controls.Add(Me.Label43)
        Me.TabPage10.Controls.Add(Me.cmbmercanht)
        Me.TabPage10.Controls.Add(Me.chknomasclave)
        Me.TabPage10.Controls.Add(Me.Label109)
        Me.TabPage10.Controls.Add(Me.Label166)
        Me.TabPage10.Controls.Add(Me.Label165)
        Me.TabPage10.Controls.Add(Me.Label164)
        Me.TabPage10.Controls.Add(Me.chkpreciof7)
        Me.TabPage10.Controls.Add(Me.chkyesf2)
        Me.TabPage10.Controls.Add(Me.chkvacio3)
        Me.TabPage10.Controls.Add(Me.lblopciones1)
        Me.TabPage10.Controls.Add(Me.Label103)
        Me.TabPage10.Controls.Add(Me.chkeste1)
        Me.TabPage10.Controls.Add(Me.chkYesF4)
        Me.TabPage10.Controls.Add(Me.chkfacturaraqui)
        Me.TabPage10.Controls.Add(Me.chkstartday)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(736, 436)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Opciones Locales"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.ForeColor = System.Drawing.Color.Gray
        Me.Label273.Location = New System.Drawing.Point(361, 255)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(199, 17)
        Me.Label273.TabIndex = 482
        Me.Label273.Text = "Nombre de Equipo por defecto"
        '
        'cmbEquipoDefault
        '
        Me.cmbEquipoDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipoDefault.Enabled = False
        Me.cmbEquipoDefault.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbEquipoDefault.FormattingEnabled = True
        Me.cmbEquipoDefault.Location = New System.Drawing.Point(376, 278)
        Me.cmbEquipoDefault.Name = "cmbEquipoDefault"
        Me.cmbEquipoDefault.Size = New System.Drawing.Size(261, 25)
        Me.cmbEquipoDefault.TabIndex = 481
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label133.ForeColor = System.Drawing.Color.Maroon
        Me.Label133.Location = New System.Drawing.Point(167, 72)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(131, 15)
        Me.Label133.TabIndex = 480
        Me.Label133.Text = "*** Limitado por el Plan"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBiometricoNo
        '
        Me.ChkBiometricoNo.AutoSize = True
        Me.ChkBiometricoNo.Enabled = False
        Me.ChkBiometricoNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBiometricoNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ChkBiometricoNo.Location = New System.Drawing.Point(30, 164)
        Me.ChkBiometricoNo.Name = "ChkBiometricoNo"
        Me.ChkBiometricoNo.Size = New System.Drawing.Size(308, 19)
        Me.ChkBiometricoNo.TabIndex = 479
        Me.ChkBiometricoNo.Text = "No solicitar Biometrico para funciones en este Equipo"
        Me.ChkBiometricoNo.UseVisualStyleBackColor = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(19, 328)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel4.TabIndex = 478
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Restaurar valores por defecto"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label118.Location = New System.Drawing.Point(214, 330)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(369, 15)
        Me.Label118.TabIndex = 477
        Me.Label118.Text = "NOTA: Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'chkValidaafiliatedstar
        '
        Me.chkValidaafiliatedstar.AutoSize = True
        Me.chkValidaafiliatedstar.Enabled = False
        Me.chkValidaafiliatedstar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkValidaafiliatedstar.Location = New System.Drawing.Point(30, 94)
        Me.chkValidaafiliatedstar.Name = "chkValidaafiliatedstar"
        Me.chkValidaafiliatedstar.Size = New System.Drawing.Size(268, 19)
        Me.chkValidaafiliatedstar.TabIndex = 349
        Me.chkValidaafiliatedstar.Text = "Abrir control de validación de afiliado al inicio"
        Me.chkValidaafiliatedstar.UseVisualStyleBackColor = True
        '
        'chkmnotifica
        '
        Me.chkmnotifica.AutoSize = True
        Me.chkmnotifica.Enabled = False
        Me.chkmnotifica.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkmnotifica.Location = New System.Drawing.Point(374, 50)
        Me.chkmnotifica.Name = "chkmnotifica"
        Me.chkmnotifica.Size = New System.Drawing.Size(241, 19)
        Me.chkmnotifica.TabIndex = 335
        Me.chkmnotifica.Text = "Mostrar Notificaciones y Alertas al Iniciar"
        Me.chkmnotifica.UseVisualStyleBackColor = True
        '
        'Btninterc
        '
        Me.Btninterc.Enabled = False
        Me.Btninterc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btninterc.Location = New System.Drawing.Point(658, 215)
        Me.Btninterc.Name = "Btninterc"
        Me.Btninterc.Size = New System.Drawing.Size(40, 27)
        Me.Btninterc.TabIndex = 334
        Me.Btninterc.Text = "..."
        Me.Btninterc.UseVisualStyleBackColor = True
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.DimGray
        Me.Label115.Location = New System.Drawing.Point(371, 183)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(257, 30)
        Me.Label115.TabIndex = 333
        Me.Label115.Text = "Permite utilizar otro medio para generar un proceso distinto al proceso de ventas " &
    "normal"
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.Location = New System.Drawing.Point(388, 221)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(49, 15)
        Me.Label176.TabIndex = 332
        Me.Label176.Text = "Módulo"
        '
        'cmbmodulointer
        '
        Me.cmbmodulointer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmodulointer.Enabled = False
        Me.cmbmodulointer.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbmodulointer.FormattingEnabled = True
        Me.cmbmodulointer.Location = New System.Drawing.Point(443, 216)
        Me.cmbmodulointer.Name = "cmbmodulointer"
        Me.cmbmodulointer.Size = New System.Drawing.Size(209, 25)
        Me.cmbmodulointer.TabIndex = 331
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.ForeColor = System.Drawing.Color.Gray
        Me.Label177.Location = New System.Drawing.Point(361, 163)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(164, 17)
        Me.Label177.TabIndex = 330
        Me.Label177.Text = "Módulos Intercambiables"
        '
        'btnsetvpos
        '
        Me.btnsetvpos.Enabled = False
        Me.btnsetvpos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsetvpos.Location = New System.Drawing.Point(658, 128)
        Me.btnsetvpos.Name = "btnsetvpos"
        Me.btnsetvpos.Size = New System.Drawing.Size(40, 27)
        Me.btnsetvpos.TabIndex = 329
        Me.btnsetvpos.Text = "..."
        Me.btnsetvpos.UseVisualStyleBackColor = True
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.DimGray
        Me.Label121.Location = New System.Drawing.Point(371, 96)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(257, 30)
        Me.Label121.TabIndex = 328
        Me.Label121.Text = "Permite el Enlace Merchant Server (Sistema de Cobro en Linea) "
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(371, 132)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 15)
        Me.Label43.TabIndex = 327
        Me.Label43.Text = "Proveedor"
        '
        'cmbmercanht
        '
        Me.cmbmercanht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmercanht.Enabled = False
        Me.cmbmercanht.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbmercanht.FormattingEnabled = True
        Me.cmbmercanht.Location = New System.Drawing.Point(443, 129)
        Me.cmbmercanht.Name = "cmbmercanht"
        Me.cmbmercanht.Size = New System.Drawing.Size(209, 25)
        Me.cmbmercanht.TabIndex = 325
        '
        'chknomasclave
        '
        Me.chknomasclave.AutoSize = True
        Me.chknomasclave.Enabled = False
        Me.chknomasclave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chknomasclave.ForeColor = System.Drawing.Color.MidnightBlue
        Me.chknomasclave.Location = New System.Drawing.Point(30, 138)
        Me.chknomasclave.Name = "chknomasclave"
        Me.chknomasclave.Size = New System.Drawing.Size(303, 19)
        Me.chknomasclave.TabIndex = 324
        Me.chknomasclave.Text = "No solicitar contraseñas en este Equipo (Uso Seguro)"
        Me.chknomasclave.UseVisualStyleBackColor = True
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Gray
        Me.Label109.Location = New System.Drawing.Point(361, 76)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(107, 17)
        Me.Label109.TabIndex = 323
        Me.Label109.Text = "Otras Funciones"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Gray
        Me.Label166.Location = New System.Drawing.Point(19, 211)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(128, 17)
        Me.Label166.TabIndex = 322
        Me.Label166.Text = "Opciones en ventas"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.Color.Gray
        Me.Label165.Location = New System.Drawing.Point(361, 30)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(188, 17)
        Me.Label165.TabIndex = 321
        Me.Label165.Text = "Opciones de Funcionamiento"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.Gray
        Me.Label164.Location = New System.Drawing.Point(19, 30)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(153, 17)
        Me.Label164.TabIndex = 320
        Me.Label164.Text = "Opciones de Protección"
        '
        'chkpreciof7
        '
        Me.chkpreciof7.AutoSize = True
        Me.chkpreciof7.Enabled = False
        Me.chkpreciof7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpreciof7.Location = New System.Drawing.Point(30, 275)
        Me.chkpreciof7.Name = "chkpreciof7"
        Me.chkpreciof7.Size = New System.Drawing.Size(251, 19)
        Me.chkpreciof7.TabIndex = 319
        Me.chkpreciof7.Text = "Permitir Cambiar Precios (F7) desde Ventas"
        Me.chkpreciof7.UseVisualStyleBackColor = True
        '
        'chkyesf2
        '
        Me.chkyesf2.AutoSize = True
        Me.chkyesf2.Checked = True
        Me.chkyesf2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkyesf2.Enabled = False
        Me.chkyesf2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyesf2.Location = New System.Drawing.Point(30, 253)
        Me.chkyesf2.Name = "chkyesf2"
        Me.chkyesf2.Size = New System.Drawing.Size(276, 19)
        Me.chkyesf2.TabIndex = 317
        Me.chkyesf2.Text = "Permitir Seleccionar Cantidad (F2) desde Ventas"
        Me.chkyesf2.UseVisualStyleBackColor = True
        '
        'chkvacio3
        '
        Me.chkvacio3.AutoSize = True
        Me.chkvacio3.Enabled = False
        Me.chkvacio3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkvacio3.Location = New System.Drawing.Point(468, 357)
        Me.chkvacio3.Name = "chkvacio3"
        Me.chkvacio3.Size = New System.Drawing.Size(364, 21)
        Me.chkvacio3.TabIndex = 316
        Me.chkvacio3.Text = "Permitir la impresión de una Orden de Entrega al facturar"
        Me.chkvacio3.UseVisualStyleBackColor = True
        Me.chkvacio3.Visible = False
        '
        'lblopciones1
        '
        Me.lblopciones1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblopciones1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblopciones1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblopciones1.ForeColor = System.Drawing.Color.White
        Me.lblopciones1.Location = New System.Drawing.Point(0, 0)
        Me.lblopciones1.Name = "lblopciones1"
        Me.lblopciones1.Size = New System.Drawing.Size(736, 20)
        Me.lblopciones1.TabIndex = 313
        Me.lblopciones1.Text = "Opciones de Configuración Local (Afecta Solo a este Equipo)"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(19, 361)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(369, 15)
        Me.Label103.TabIndex = 301
        Me.Label103.Text = "NOTA: Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'chkeste1
        '
        Me.chkeste1.AutoSize = True
        Me.chkeste1.Enabled = False
        Me.chkeste1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkeste1.Location = New System.Drawing.Point(30, 116)
        Me.chkeste1.Name = "chkeste1"
        Me.chkeste1.Size = New System.Drawing.Size(181, 19)
        Me.chkeste1.TabIndex = 297
        Me.chkeste1.Text = "Seleccionar Empresa al Inicio "
        Me.chkeste1.UseVisualStyleBackColor = True
        '
        'chkYesF4
        '
        Me.chkYesF4.AutoSize = True
        Me.chkYesF4.Checked = True
        Me.chkYesF4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYesF4.Enabled = False
        Me.chkYesF4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYesF4.Location = New System.Drawing.Point(30, 231)
        Me.chkYesF4.Name = "chkYesF4"
        Me.chkYesF4.Size = New System.Drawing.Size(279, 19)
        Me.chkYesF4.TabIndex = 295
        Me.chkYesF4.Text = "Permitir Busqueda por Listado (F4) desde Ventas"
        Me.chkYesF4.UseVisualStyleBackColor = True
        '
        'chkfacturaraqui
        '
        Me.chkfacturaraqui.AutoSize = True
        Me.chkfacturaraqui.Checked = True
        Me.chkfacturaraqui.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkfacturaraqui.Enabled = False
        Me.chkfacturaraqui.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfacturaraqui.Location = New System.Drawing.Point(30, 72)
        Me.chkfacturaraqui.Name = "chkfacturaraqui"
        Me.chkfacturaraqui.Size = New System.Drawing.Size(115, 19)
        Me.chkfacturaraqui.TabIndex = 294
        Me.chkfacturaraqui.Text = "Permitir facturar "
        Me.chkfacturaraqui.UseVisualStyleBackColor = True
        '
        'chkstartday
        '
        Me.chkstartday.AutoSize = True
        Me.chkstartday.Checked = True
        Me.chkstartday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkstartday.Enabled = False
        Me.chkstartday.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkstartday.Location = New System.Drawing.Point(30, 50)
        Me.chkstartday.Name = "chkstartday"
        Me.chkstartday.Size = New System.Drawing.Size(181, 19)
        Me.chkstartday.TabIndex = 293
        Me.chkstartday.Text = "Permitir Finalizar o Iniciar día "
        Me.chkstartday.UseVisualStyleBackColor = True
        '
        'TabPageX
        '
        Me.TabPageX.Controls.Add(Me.Label153)
        Me.TabPageX.Controls.Add(Me.TxtUnidadTributaria)
        Me.TabPageX.Controls.Add(Me.lblmonedab)
        Me.TabPageX.Controls.Add(Me.lblmonedaa)
        Me.TabPageX.Controls.Add(Me.Label42)
        Me.TabPageX.Controls.Add(Me.btnmoneychangue)
        Me.TabPageX.Controls.Add(Me.Label213)
        Me.TabPageX.Controls.Add(Me.Label49)
        Me.TabPageX.Controls.Add(Me.Label7)
        Me.TabPageX.Controls.Add(Me.Label38)
        Me.TabPageX.Controls.Add(Me.chkSiPvpOtra)
        Me.TabPageX.Controls.Add(Me.cmbmoneda)
        Me.TabPageX.Controls.Add(Me.Label47)
        Me.TabPageX.Controls.Add(Me.Label50)
        Me.TabPageX.Controls.Add(Me.lblidcontribuye)
        Me.TabPageX.Controls.Add(Me.Label41)
        Me.TabPageX.Controls.Add(Me.Label40)
        Me.TabPageX.Controls.Add(Me.Label39)
        Me.TabPageX.Controls.Add(Me.Label174)
        Me.TabPageX.Controls.Add(Me.Label173)
        Me.TabPageX.Controls.Add(Me.Label172)
        Me.TabPageX.Controls.Add(Me.Label98)
        Me.TabPageX.Controls.Add(Me.Label171)
        Me.TabPageX.Controls.Add(Me.lbltaxname)
        Me.TabPageX.Controls.Add(Me.lblmonesimbol1)
        Me.TabPageX.Controls.Add(Me.lblelifisc)
        Me.TabPageX.Controls.Add(Me.Label129)
        Me.TabPageX.Controls.Add(Me.Label126)
        Me.TabPageX.Controls.Add(Me.txtmireten)
        Me.TabPageX.Controls.Add(Me.lblidcountry)
        Me.TabPageX.Controls.Add(Me.Label63)
        Me.TabPageX.Controls.Add(Me.Label61)
        Me.TabPageX.Controls.Add(Me.lblformatoseimp)
        Me.TabPageX.Controls.Add(Me.Label102)
        Me.TabPageX.Controls.Add(Me.rbt2)
        Me.TabPageX.Controls.Add(Me.Label100)
        Me.TabPageX.Controls.Add(Me.rbt1)
        Me.TabPageX.Controls.Add(Me.cmbcountry)
        Me.TabPageX.Controls.Add(Me.Label60)
        Me.TabPageX.Controls.Add(Me.Nutotales)
        Me.TabPageX.Controls.Add(Me.txtiva3)
        Me.TabPageX.Controls.Add(Me.txtiva2)
        Me.TabPageX.Controls.Add(Me.txtiva1)
        Me.TabPageX.Controls.Add(Me.cmbuseriva)
        Me.TabPageX.Location = New System.Drawing.Point(4, 22)
        Me.TabPageX.Name = "TabPageX"
        Me.TabPageX.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageX.Size = New System.Drawing.Size(736, 436)
        Me.TabPageX.TabIndex = 5
        Me.TabPageX.Text = "Formatos"
        Me.TabPageX.UseVisualStyleBackColor = True
        '
        'Label153
        '
        Me.Label153.BackColor = System.Drawing.Color.DarkGray
        Me.Label153.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.ForeColor = System.Drawing.Color.White
        Me.Label153.Location = New System.Drawing.Point(355, 130)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(112, 19)
        Me.Label153.TabIndex = 433
        Me.Label153.Text = "Unidad tributaría"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUnidadTributaria
        '
        Me.TxtUnidadTributaria.Enabled = False
        Me.TxtUnidadTributaria.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUnidadTributaria.Location = New System.Drawing.Point(355, 150)
        Me.TxtUnidadTributaria.MaxLength = 8
        Me.TxtUnidadTributaria.Name = "TxtUnidadTributaria"
        Me.TxtUnidadTributaria.Size = New System.Drawing.Size(112, 25)
        Me.TxtUnidadTributaria.TabIndex = 432
        '
        'lblmonedab
        '
        Me.lblmonedab.BackColor = System.Drawing.Color.DimGray
        Me.lblmonedab.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonedab.ForeColor = System.Drawing.Color.White
        Me.lblmonedab.Location = New System.Drawing.Point(199, 265)
        Me.lblmonedab.Name = "lblmonedab"
        Me.lblmonedab.Size = New System.Drawing.Size(163, 22)
        Me.lblmonedab.TabIndex = 429
        Me.lblmonedab.Text = "0"
        Me.lblmonedab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmonedaa
        '
        Me.lblmonedaa.BackColor = System.Drawing.Color.DimGray
        Me.lblmonedaa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonedaa.ForeColor = System.Drawing.Color.White
        Me.lblmonedaa.Location = New System.Drawing.Point(199, 218)
        Me.lblmonedaa.Name = "lblmonedaa"
        Me.lblmonedaa.Size = New System.Drawing.Size(163, 22)
        Me.lblmonedaa.TabIndex = 428
        Me.lblmonedaa.Text = "0"
        Me.lblmonedaa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.DarkGray
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(199, 245)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(163, 19)
        Me.Label42.TabIndex = 427
        Me.Label42.Text = "Moneda B Pre-Definida"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnmoneychangue
        '
        Me.btnmoneychangue.Enabled = False
        Me.btnmoneychangue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmoneychangue.Location = New System.Drawing.Point(362, 197)
        Me.btnmoneychangue.Name = "btnmoneychangue"
        Me.btnmoneychangue.Size = New System.Drawing.Size(40, 91)
        Me.btnmoneychangue.TabIndex = 424
        Me.btnmoneychangue.Text = "..."
        Me.btnmoneychangue.UseVisualStyleBackColor = True
        '
        'Label213
        '
        Me.Label213.BackColor = System.Drawing.Color.DarkGray
        Me.Label213.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label213.ForeColor = System.Drawing.Color.White
        Me.Label213.Location = New System.Drawing.Point(199, 198)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(163, 19)
        Me.Label213.TabIndex = 421
        Me.Label213.Text = "Moneda A Pre-Definida"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.DarkGray
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(28, 198)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(165, 19)
        Me.Label49.TabIndex = 420
        Me.Label49.Text = "Moneda Principal del País"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Italic)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(25, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 43)
        Me.Label7.TabIndex = 419
        Me.Label7.Text = "Las Monedas A y B deben tener un valor de cambio en relación con la Moneda princip" &
    "al."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(19, 178)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(137, 17)
        Me.Label38.TabIndex = 418
        Me.Label38.Text = "Formatos y Monedas"
        '
        'chkSiPvpOtra
        '
        Me.chkSiPvpOtra.AutoSize = True
        Me.chkSiPvpOtra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSiPvpOtra.ForeColor = System.Drawing.Color.Black
        Me.chkSiPvpOtra.Location = New System.Drawing.Point(28, 304)
        Me.chkSiPvpOtra.Name = "chkSiPvpOtra"
        Me.chkSiPvpOtra.Size = New System.Drawing.Size(249, 21)
        Me.chkSiPvpOtra.TabIndex = 417
        Me.chkSiPvpOtra.Text = "Permitir los precios en otra moneda"
        Me.chkSiPvpOtra.UseVisualStyleBackColor = True
        '
        'cmbmoneda
        '
        Me.cmbmoneda.Enabled = False
        Me.cmbmoneda.FormattingEnabled = True
        Me.cmbmoneda.Location = New System.Drawing.Point(28, 219)
        Me.cmbmoneda.MaxLength = 5
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(165, 21)
        Me.cmbmoneda.TabIndex = 416
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.DarkGray
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(497, 130)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(144, 19)
        Me.Label47.TabIndex = 379
        Me.Label47.Text = "En Renglón y Totales"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.DarkGray
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(355, 84)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(42, 19)
        Me.Label50.TabIndex = 373
        Me.Label50.Text = "ID"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblidcontribuye
        '
        Me.lblidcontribuye.BackColor = System.Drawing.Color.DimGray
        Me.lblidcontribuye.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcontribuye.ForeColor = System.Drawing.Color.White
        Me.lblidcontribuye.Location = New System.Drawing.Point(355, 103)
        Me.lblidcontribuye.Name = "lblidcontribuye"
        Me.lblidcontribuye.Size = New System.Drawing.Size(42, 22)
        Me.lblidcontribuye.TabIndex = 372
        Me.lblidcontribuye.Text = "0"
        Me.lblidcontribuye.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.DarkGray
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(240, 130)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 19)
        Me.Label41.TabIndex = 370
        Me.Label41.Text = "Tasa Iva 1s"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.DarkGray
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(134, 130)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(100, 19)
        Me.Label40.TabIndex = 369
        Me.Label40.Text = "Tasa Iva 1s"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.DarkGray
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(28, 130)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(100, 19)
        Me.Label39.TabIndex = 368
        Me.Label39.Text = "Tasa Iva 1s"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label174
        '
        Me.Label174.BackColor = System.Drawing.Color.DarkGray
        Me.Label174.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.ForeColor = System.Drawing.Color.White
        Me.Label174.Location = New System.Drawing.Point(620, 36)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(101, 19)
        Me.Label174.TabIndex = 367
        Me.Label174.Text = "Impuesto"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label173
        '
        Me.Label173.BackColor = System.Drawing.Color.DarkGray
        Me.Label173.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.White
        Me.Label173.Location = New System.Drawing.Point(527, 36)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(87, 19)
        Me.Label173.TabIndex = 366
        Me.Label173.Text = "Moneda"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label172
        '
        Me.Label172.BackColor = System.Drawing.Color.DarkGray
        Me.Label172.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.White
        Me.Label172.Location = New System.Drawing.Point(449, 36)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(72, 19)
        Me.Label172.TabIndex = 365
        Me.Label172.Text = "ID Fiscal"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.DarkGray
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(355, 36)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(89, 19)
        Me.Label98.TabIndex = 364
        Me.Label98.Text = "Código País"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label171
        '
        Me.Label171.BackColor = System.Drawing.Color.DarkGray
        Me.Label171.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.ForeColor = System.Drawing.Color.White
        Me.Label171.Location = New System.Drawing.Point(28, 52)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(43, 25)
        Me.Label171.TabIndex = 363
        Me.Label171.Text = "País"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltaxname
        '
        Me.lbltaxname.BackColor = System.Drawing.Color.DimGray
        Me.lbltaxname.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxname.ForeColor = System.Drawing.Color.White
        Me.lbltaxname.Location = New System.Drawing.Point(620, 55)
        Me.lbltaxname.Name = "lbltaxname"
        Me.lbltaxname.Size = New System.Drawing.Size(101, 22)
        Me.lbltaxname.TabIndex = 356
        Me.lbltaxname.Text = "134439030"
        Me.lbltaxname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblmonesimbol1
        '
        Me.lblmonesimbol1.BackColor = System.Drawing.Color.DimGray
        Me.lblmonesimbol1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmonesimbol1.ForeColor = System.Drawing.Color.White
        Me.lblmonesimbol1.Location = New System.Drawing.Point(527, 55)
        Me.lblmonesimbol1.Name = "lblmonesimbol1"
        Me.lblmonesimbol1.Size = New System.Drawing.Size(87, 22)
        Me.lblmonesimbol1.TabIndex = 354
        Me.lblmonesimbol1.Text = "134439030"
        Me.lblmonesimbol1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblelifisc
        '
        Me.lblelifisc.BackColor = System.Drawing.Color.DimGray
        Me.lblelifisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblelifisc.ForeColor = System.Drawing.Color.White
        Me.lblelifisc.Location = New System.Drawing.Point(449, 55)
        Me.lblelifisc.Name = "lblelifisc"
        Me.lblelifisc.Size = New System.Drawing.Size(72, 22)
        Me.lblelifisc.TabIndex = 353
        Me.lblelifisc.Text = "134439030"
        Me.lblelifisc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(573, 213)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(23, 17)
        Me.Label129.TabIndex = 352
        Me.Label129.Text = " %"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(485, 190)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(118, 17)
        Me.Label126.TabIndex = 351
        Me.Label126.Text = "Retenerme en IVA"
        '
        'txtmireten
        '
        Me.txtmireten.Enabled = False
        Me.txtmireten.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmireten.Location = New System.Drawing.Point(497, 210)
        Me.txtmireten.MaxLength = 5
        Me.txtmireten.Name = "txtmireten"
        Me.txtmireten.Size = New System.Drawing.Size(70, 25)
        Me.txtmireten.TabIndex = 350
        '
        'lblidcountry
        '
        Me.lblidcountry.BackColor = System.Drawing.Color.DimGray
        Me.lblidcountry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblidcountry.ForeColor = System.Drawing.Color.White
        Me.lblidcountry.Location = New System.Drawing.Point(355, 55)
        Me.lblidcountry.Name = "lblidcountry"
        Me.lblidcountry.Size = New System.Drawing.Size(89, 22)
        Me.lblidcountry.TabIndex = 345
        Me.lblidcountry.Text = "0"
        Me.lblidcountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Gray
        Me.Label63.Location = New System.Drawing.Point(497, 108)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(149, 17)
        Me.Label63.TabIndex = 336
        Me.Label63.Text = "Cantidad de Decimales"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Gray
        Me.Label61.Location = New System.Drawing.Point(19, 30)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(246, 17)
        Me.Label61.TabIndex = 314
        Me.Label61.Text = "Configuración de Región  (Rif, ID, NIT)"
        '
        'lblformatoseimp
        '
        Me.lblformatoseimp.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblformatoseimp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblformatoseimp.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblformatoseimp.ForeColor = System.Drawing.Color.White
        Me.lblformatoseimp.Location = New System.Drawing.Point(3, 3)
        Me.lblformatoseimp.Name = "lblformatoseimp"
        Me.lblformatoseimp.Size = New System.Drawing.Size(730, 20)
        Me.lblformatoseimp.TabIndex = 313
        Me.lblformatoseimp.Text = "Contribuyentes, Impuestos, Monedas"
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(494, 286)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(231, 39)
        Me.Label102.TabIndex = 304
        Me.Label102.Text = "El formato de fecha se hereda de la configuración regional del equipo"
        '
        'rbt2
        '
        Me.rbt2.AutoSize = True
        Me.rbt2.Enabled = False
        Me.rbt2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt2.Location = New System.Drawing.Point(611, 262)
        Me.rbt2.Name = "rbt2"
        Me.rbt2.Size = New System.Drawing.Size(98, 21)
        Me.rbt2.TabIndex = 302
        Me.rbt2.Text = "mm/dd/yyyy"
        Me.rbt2.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(485, 242)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(118, 17)
        Me.Label100.TabIndex = 301
        Me.Label100.Text = "Formato de Fecha"
        '
        'rbt1
        '
        Me.rbt1.AutoSize = True
        Me.rbt1.Checked = True
        Me.rbt1.Enabled = False
        Me.rbt1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt1.Location = New System.Drawing.Point(497, 262)
        Me.rbt1.Name = "rbt1"
        Me.rbt1.Size = New System.Drawing.Size(98, 21)
        Me.rbt1.TabIndex = 300
        Me.rbt1.TabStop = True
        Me.rbt1.Text = "dd/mm/yyyy"
        Me.rbt1.UseVisualStyleBackColor = True
        '
        'cmbcountry
        '
        Me.cmbcountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbcountry.Enabled = False
        Me.cmbcountry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcountry.FormattingEnabled = True
        Me.cmbcountry.Location = New System.Drawing.Point(74, 52)
        Me.cmbcountry.MaxLength = 10
        Me.cmbcountry.Name = "cmbcountry"
        Me.cmbcountry.Size = New System.Drawing.Size(266, 25)
        Me.cmbcountry.TabIndex = 297
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Gray
        Me.Label60.Location = New System.Drawing.Point(19, 80)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(234, 17)
        Me.Label60.TabIndex = 291
        Me.Label60.Text = "Tipo de Contribuyente de Impuestos"
        '
        'Nutotales
        '
        Me.Nutotales.Enabled = False
        Me.Nutotales.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nutotales.Location = New System.Drawing.Point(497, 150)
        Me.Nutotales.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Nutotales.Name = "Nutotales"
        Me.Nutotales.Size = New System.Drawing.Size(144, 25)
        Me.Nutotales.TabIndex = 33
        Me.Nutotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtiva3
        '
        Me.txtiva3.Enabled = False
        Me.txtiva3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva3.Location = New System.Drawing.Point(240, 150)
        Me.txtiva3.MaxLength = 8
        Me.txtiva3.Name = "txtiva3"
        Me.txtiva3.Size = New System.Drawing.Size(100, 25)
        Me.txtiva3.TabIndex = 6
        '
        'txtiva2
        '
        Me.txtiva2.Enabled = False
        Me.txtiva2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva2.Location = New System.Drawing.Point(134, 150)
        Me.txtiva2.MaxLength = 8
        Me.txtiva2.Name = "txtiva2"
        Me.txtiva2.Size = New System.Drawing.Size(100, 25)
        Me.txtiva2.TabIndex = 4
        '
        'txtiva1
        '
        Me.txtiva1.Enabled = False
        Me.txtiva1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva1.Location = New System.Drawing.Point(28, 150)
        Me.txtiva1.MaxLength = 8
        Me.txtiva1.Name = "txtiva1"
        Me.txtiva1.Size = New System.Drawing.Size(100, 25)
        Me.txtiva1.TabIndex = 2
        '
        'cmbuseriva
        '
        Me.cmbuseriva.Enabled = False
        Me.cmbuseriva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbuseriva.FormattingEnabled = True
        Me.cmbuseriva.Location = New System.Drawing.Point(28, 100)
        Me.cmbuseriva.Name = "cmbuseriva"
        Me.cmbuseriva.Size = New System.Drawing.Size(312, 25)
        Me.cmbuseriva.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.g11)
        Me.TabPage3.Controls.Add(Me.Label112)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Controls.Add(Me.LinkLabel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(736, 436)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Documentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'g11
        '
        Me.g11.Controls.Add(Me.TabPage11)
        Me.g11.Controls.Add(Me.TabPage12)
        Me.g11.Controls.Add(Me.TabPage13)
        Me.g11.Enabled = False
        Me.g11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.g11.Location = New System.Drawing.Point(6, 26)
        Me.g11.Name = "g11"
        Me.g11.SelectedIndex = 0
        Me.g11.Size = New System.Drawing.Size(738, 378)
        Me.g11.TabIndex = 316
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label136)
        Me.TabPage11.Controls.Add(Me.Label139)
        Me.TabPage11.Controls.Add(Me.TxtSerieNumberB)
        Me.TabPage11.Controls.Add(Me.Label272)
        Me.TabPage11.Controls.Add(Me.TxtSerieNumberA)
        Me.TabPage11.Controls.Add(Me.Label122)
        Me.TabPage11.Controls.Add(Me.nucopiafactAlterna)
        Me.TabPage11.Controls.Add(Me.Label144)
        Me.TabPage11.Controls.Add(Me.Label6)
        Me.TabPage11.Controls.Add(Me.Label142)
        Me.TabPage11.Controls.Add(Me.btnprinterfacturaAlterna)
        Me.TabPage11.Controls.Add(Me.Label143)
        Me.TabPage11.Controls.Add(Me.btnconfigfacturaAlterna)
        Me.TabPage11.Controls.Add(Me.txtimpresorafactAlterna)
        Me.TabPage11.Controls.Add(Me.cmfacturaaquiAlterna)
        Me.TabPage11.Controls.Add(Me.nucopiremote)
        Me.TabPage11.Controls.Add(Me.Label226)
        Me.TabPage11.Controls.Add(Me.Label28)
        Me.TabPage11.Controls.Add(Me.Label27)
        Me.TabPage11.Controls.Add(Me.btnconfigcopiafact)
        Me.TabPage11.Controls.Add(Me.Chkcbhojaser)
        Me.TabPage11.Controls.Add(Me.btnprintercopiafactura)
        Me.TabPage11.Controls.Add(Me.chkotros)
        Me.TabPage11.Controls.Add(Me.cmbremotafact)
        Me.TabPage11.Controls.Add(Me.Label155)
        Me.TabPage11.Controls.Add(Me.txtImpresoraRemota)
        Me.TabPage11.Controls.Add(Me.btnprinterfactura)
        Me.TabPage11.Controls.Add(Me.Label154)
        Me.TabPage11.Controls.Add(Me.btnconfigfactura)
        Me.TabPage11.Controls.Add(Me.nucopiafact)
        Me.TabPage11.Controls.Add(Me.txtimpresorafact)
        Me.TabPage11.Controls.Add(Me.cmfacturaaqui)
        Me.TabPage11.Controls.Add(Me.Label131)
        Me.TabPage11.Controls.Add(Me.chkexigectrl)
        Me.TabPage11.Location = New System.Drawing.Point(4, 24)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(730, 350)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "Facturación"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.Transparent
        Me.Label136.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(35, 304)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(119, 25)
        Me.Label136.TabIndex = 448
        Me.Label136.Text = "Impresora"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(35, 277)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(119, 25)
        Me.Label139.TabIndex = 447
        Me.Label139.Text = "Modelo Actual"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSerieNumberB
        '
        Me.TxtSerieNumberB.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerieNumberB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieNumberB.Location = New System.Drawing.Point(155, 196)
        Me.TxtSerieNumberB.MaxLength = 2
        Me.TxtSerieNumberB.Name = "TxtSerieNumberB"
        Me.TxtSerieNumberB.Size = New System.Drawing.Size(73, 25)
        Me.TxtSerieNumberB.TabIndex = 446
        '
        'Label272
        '
        Me.Label272.BackColor = System.Drawing.Color.Transparent
        Me.Label272.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label272.ForeColor = System.Drawing.Color.Black
        Me.Label272.Location = New System.Drawing.Point(35, 196)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(119, 25)
        Me.Label272.TabIndex = 445
        Me.Label272.Text = "Numero de Serie"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSerieNumberA
        '
        Me.TxtSerieNumberA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSerieNumberA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerieNumberA.Location = New System.Drawing.Point(155, 86)
        Me.TxtSerieNumberA.MaxLength = 2
        Me.TxtSerieNumberA.Name = "TxtSerieNumberA"
        Me.TxtSerieNumberA.Size = New System.Drawing.Size(73, 25)
        Me.TxtSerieNumberA.TabIndex = 444
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Black
        Me.Label122.Location = New System.Drawing.Point(35, 86)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(119, 25)
        Me.Label122.TabIndex = 443
        Me.Label122.Text = "Numero de Serie"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nucopiafactAlterna
        '
        Me.nucopiafactAlterna.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucopiafactAlterna.Location = New System.Drawing.Point(532, 164)
        Me.nucopiafactAlterna.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nucopiafactAlterna.Name = "nucopiafactAlterna"
        Me.nucopiafactAlterna.Size = New System.Drawing.Size(51, 25)
        Me.nucopiafactAlterna.TabIndex = 441
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Enabled = False
        Me.Label144.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Location = New System.Drawing.Point(529, 144)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(122, 17)
        Me.Label144.TabIndex = 442
        Me.Label144.Text = "Copias adicionales"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(35, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 25)
        Me.Label6.TabIndex = 440
        Me.Label6.Text = "Impresora"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Black
        Me.Label142.Location = New System.Drawing.Point(35, 141)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(119, 25)
        Me.Label142.TabIndex = 439
        Me.Label142.Text = "Modelo Actual"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnprinterfacturaAlterna
        '
        Me.btnprinterfacturaAlterna.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinterfacturaAlterna.Location = New System.Drawing.Point(475, 167)
        Me.btnprinterfacturaAlterna.Name = "btnprinterfacturaAlterna"
        Me.btnprinterfacturaAlterna.Size = New System.Drawing.Size(40, 27)
        Me.btnprinterfacturaAlterna.TabIndex = 437
        Me.btnprinterfacturaAlterna.Text = "..."
        Me.btnprinterfacturaAlterna.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.Navy
        Me.Label143.Location = New System.Drawing.Point(15, 121)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(226, 17)
        Me.Label143.TabIndex = 438
        Me.Label143.Text = "Modelos de Facturación Secundaria"
        '
        'btnconfigfacturaAlterna
        '
        Me.btnconfigfacturaAlterna.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigfacturaAlterna.Location = New System.Drawing.Point(475, 140)
        Me.btnconfigfacturaAlterna.Name = "btnconfigfacturaAlterna"
        Me.btnconfigfacturaAlterna.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigfacturaAlterna.TabIndex = 434
        Me.btnconfigfacturaAlterna.Text = "..."
        Me.btnconfigfacturaAlterna.UseVisualStyleBackColor = True
        '
        'txtimpresorafactAlterna
        '
        Me.txtimpresorafactAlterna.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorafactAlterna.Location = New System.Drawing.Point(155, 168)
        Me.txtimpresorafactAlterna.Name = "txtimpresorafactAlterna"
        Me.txtimpresorafactAlterna.ReadOnly = True
        Me.txtimpresorafactAlterna.Size = New System.Drawing.Size(318, 25)
        Me.txtimpresorafactAlterna.TabIndex = 436
        '
        'cmfacturaaquiAlterna
        '
        Me.cmfacturaaquiAlterna.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmfacturaaquiAlterna.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmfacturaaquiAlterna.FormattingEnabled = True
        Me.cmfacturaaquiAlterna.Location = New System.Drawing.Point(155, 141)
        Me.cmfacturaaquiAlterna.Name = "cmfacturaaquiAlterna"
        Me.cmfacturaaquiAlterna.Size = New System.Drawing.Size(318, 25)
        Me.cmfacturaaquiAlterna.TabIndex = 435
    End Sub

End Class

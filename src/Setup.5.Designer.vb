Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.GroupBox2.Controls.Add(Me.txtstmp)
        Me.GroupBox2.Controls.Add(Me.txthostpassword)
        Me.GroupBox2.Controls.Add(Me.txthostuser)
        Me.GroupBox2.Controls.Add(Me.txtmailport)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 131)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 157)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Avanzados"
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.DarkGray
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Location = New System.Drawing.Point(165, 85)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(150, 19)
        Me.Label80.TabIndex = 369
        Me.Label80.Text = "Password del HOST"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.DarkGray
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.White
        Me.Label79.Location = New System.Drawing.Point(12, 85)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(147, 19)
        Me.Label79.TabIndex = 368
        Me.Label79.Text = "Usuario de HOST"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.DarkGray
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Location = New System.Drawing.Point(12, 35)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(53, 19)
        Me.Label82.TabIndex = 367
        Me.Label82.Text = "Puerto"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.DarkGray
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.White
        Me.Label123.Location = New System.Drawing.Point(71, 35)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(244, 19)
        Me.Label123.TabIndex = 366
        Me.Label123.Text = "Servidor SMTP"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkssl
        '
        Me.chkssl.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkssl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkssl.Location = New System.Drawing.Point(12, 135)
        Me.chkssl.Name = "chkssl"
        Me.chkssl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkssl.Size = New System.Drawing.Size(234, 22)
        Me.chkssl.TabIndex = 279
        Me.chkssl.Text = "Requiere Seguridad SSL"
        Me.chkssl.UseVisualStyleBackColor = False
        '
        'txtstmp
        '
        Me.txtstmp.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtstmp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstmp.Location = New System.Drawing.Point(71, 55)
        Me.txtstmp.MaxLength = 100
        Me.txtstmp.Name = "txtstmp"
        Me.txtstmp.Size = New System.Drawing.Size(244, 25)
        Me.txtstmp.TabIndex = 13
        Me.txtstmp.Text = "smtp.live.com"
        '
        'txthostpassword
        '
        Me.txthostpassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthostpassword.Location = New System.Drawing.Point(165, 106)
        Me.txthostpassword.MaxLength = 100
        Me.txthostpassword.Name = "txthostpassword"
        Me.txthostpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txthostpassword.Size = New System.Drawing.Size(150, 25)
        Me.txthostpassword.TabIndex = 11
        Me.txthostpassword.Text = "Admin"
        '
        'txthostuser
        '
        Me.txthostuser.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txthostuser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthostuser.Location = New System.Drawing.Point(12, 106)
        Me.txthostuser.MaxLength = 100
        Me.txthostuser.Name = "txthostuser"
        Me.txthostuser.Size = New System.Drawing.Size(147, 25)
        Me.txthostuser.TabIndex = 9
        Me.txthostuser.Text = "tucorreo"
        '
        'txtmailport
        '
        Me.txtmailport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmailport.Location = New System.Drawing.Point(12, 55)
        Me.txtmailport.MaxLength = 100
        Me.txtmailport.Name = "txtmailport"
        Me.txtmailport.Size = New System.Drawing.Size(53, 25)
        Me.txtmailport.TabIndex = 7
        Me.txtmailport.Text = "587"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label78.ForeColor = System.Drawing.Color.Green
        Me.Label78.Location = New System.Drawing.Point(6, 16)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(267, 15)
        Me.Label78.TabIndex = 5
        Me.Label78.Text = "¡Especifique los datos de su servidor de correo!"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label77.ForeColor = System.Drawing.Color.Maroon
        Me.Label77.Location = New System.Drawing.Point(19, 110)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(257, 15)
        Me.Label77.TabIndex = 4
        Me.Label77.Text = "Si es mas de un correo separar por una coma (,)"
        '
        'txtrecip
        '
        Me.txtrecip.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtrecip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrecip.Location = New System.Drawing.Point(19, 82)
        Me.txtrecip.MaxLength = 100
        Me.txtrecip.Name = "txtrecip"
        Me.txtrecip.Size = New System.Drawing.Size(323, 25)
        Me.txtrecip.TabIndex = 3
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(16, 20)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(186, 17)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "Dirección de Correo que Envia"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label111)
        Me.TabPage7.Controls.Add(Me.TxtApKey)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.chkCambioVuelto)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.lblnameU)
        Me.TabPage7.Controls.Add(Me.Label75)
        Me.TabPage7.Controls.Add(Me.lblmodifi)
        Me.TabPage7.Controls.Add(Me.Label70)
        Me.TabPage7.Controls.Add(Me.CmbMetodoAfilia)
        Me.TabPage7.Controls.Add(Me.Label90)
        Me.TabPage7.Controls.Add(Me.ChkCaptahuella)
        Me.TabPage7.Controls.Add(Me.Label89)
        Me.TabPage7.Controls.Add(Me.chkkeyfctcredit)
        Me.TabPage7.Controls.Add(Me.chkclavecompras)
        Me.TabPage7.Controls.Add(Me.cmbcontrasenaitems)
        Me.TabPage7.Controls.Add(Me.Label199)
        Me.TabPage7.Controls.Add(Me.chklockventped)
        Me.TabPage7.Controls.Add(Me.Label120)
        Me.TabPage7.Controls.Add(Me.chkenddays)
        Me.TabPage7.Controls.Add(Me.Label101)
        Me.TabPage7.Controls.Add(Me.chkpediracc)
        Me.TabPage7.Controls.Add(Me.chkdescuentos)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(736, 436)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Seguridad"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label111.Location = New System.Drawing.Point(32, 272)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(286, 15)
        Me.Label111.TabIndex = 376
        Me.Label111.Text = "Determina la clave de conexión de las app vinculadas"
        '
        'TxtApKey
        '
        Me.TxtApKey.Enabled = False
        Me.TxtApKey.Location = New System.Drawing.Point(35, 249)
        Me.TxtApKey.MaxLength = 100
        Me.TxtApKey.Name = "TxtApKey"
        Me.TxtApKey.Size = New System.Drawing.Size(295, 20)
        Me.TxtApKey.TabIndex = 375
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(19, 229)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(126, 17)
        Me.Label31.TabIndex = 374
        Me.Label31.Text = "Key de App remota"
        '
        'chkCambioVuelto
        '
        Me.chkCambioVuelto.AutoSize = True
        Me.chkCambioVuelto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCambioVuelto.Enabled = False
        Me.chkCambioVuelto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkCambioVuelto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCambioVuelto.Location = New System.Drawing.Point(35, 162)
        Me.chkCambioVuelto.Name = "chkCambioVuelto"
        Me.chkCambioVuelto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCambioVuelto.Size = New System.Drawing.Size(233, 19)
        Me.chkCambioVuelto.TabIndex = 373
        Me.chkCambioVuelto.Text = "Exigir Contraseña para Cambio / Vuelto"
        Me.chkCambioVuelto.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(374, 242)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(168, 17)
        Me.Label30.TabIndex = 372
        Me.Label30.Text = "Ultimo acceso de cambios"
        '
        'lblnameU
        '
        Me.lblnameU.AutoSize = True
        Me.lblnameU.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnameU.Location = New System.Drawing.Point(538, 293)
        Me.lblnameU.Name = "lblnameU"
        Me.lblnameU.Size = New System.Drawing.Size(58, 17)
        Me.lblnameU.TabIndex = 371
        Me.lblnameU.Text = "Ninguno"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Gray
        Me.Label75.Location = New System.Drawing.Point(386, 290)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(150, 22)
        Me.Label75.TabIndex = 370
        Me.Label75.Text = "Usuario"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblmodifi
        '
        Me.lblmodifi.AutoSize = True
        Me.lblmodifi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmodifi.Location = New System.Drawing.Point(538, 271)
        Me.lblmodifi.Name = "lblmodifi"
        Me.lblmodifi.Size = New System.Drawing.Size(31, 17)
        Me.lblmodifi.TabIndex = 369
        Me.lblmodifi.Text = "Hoy"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Gray
        Me.Label70.Location = New System.Drawing.Point(382, 268)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(150, 22)
        Me.Label70.TabIndex = 368
        Me.Label70.Text = "Ultima modificación"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbMetodoAfilia
        '
        Me.CmbMetodoAfilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMetodoAfilia.Enabled = False
        Me.CmbMetodoAfilia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbMetodoAfilia.FormattingEnabled = True
        Me.CmbMetodoAfilia.Location = New System.Drawing.Point(377, 162)
        Me.CmbMetodoAfilia.Name = "CmbMetodoAfilia"
        Me.CmbMetodoAfilia.Size = New System.Drawing.Size(264, 23)
        Me.CmbMetodoAfilia.TabIndex = 366
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label90.ForeColor = System.Drawing.Color.Gray
        Me.Label90.Location = New System.Drawing.Point(374, 142)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(262, 17)
        Me.Label90.TabIndex = 365
        Me.Label90.Text = "Metodo de validación acceso de afiliados"
        '
        'ChkCaptahuella
        '
        Me.ChkCaptahuella.AutoSize = True
        Me.ChkCaptahuella.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkCaptahuella.Enabled = False
        Me.ChkCaptahuella.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChkCaptahuella.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkCaptahuella.Location = New System.Drawing.Point(390, 114)
        Me.ChkCaptahuella.Name = "ChkCaptahuella"
        Me.ChkCaptahuella.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkCaptahuella.Size = New System.Drawing.Size(296, 19)
        Me.ChkCaptahuella.TabIndex = 364
        Me.ChkCaptahuella.Text = "Usar dispositivo capta huella en reemplazo de clave"
        Me.ChkCaptahuella.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label89.ForeColor = System.Drawing.Color.Gray
        Me.Label89.Location = New System.Drawing.Point(374, 94)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(74, 17)
        Me.Label89.TabIndex = 363
        Me.Label89.Text = "Biometrica"
        '
        'chkkeyfctcredit
        '
        Me.chkkeyfctcredit.AutoSize = True
        Me.chkkeyfctcredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkkeyfctcredit.Enabled = False
        Me.chkkeyfctcredit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkkeyfctcredit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkkeyfctcredit.Location = New System.Drawing.Point(35, 140)
        Me.chkkeyfctcredit.Name = "chkkeyfctcredit"
        Me.chkkeyfctcredit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkkeyfctcredit.Size = New System.Drawing.Size(238, 19)
        Me.chkkeyfctcredit.TabIndex = 362
        Me.chkkeyfctcredit.Text = "Exigir Contraseña para facturar a Crédito"
        Me.chkkeyfctcredit.UseVisualStyleBackColor = False
        '
        'chkclavecompras
        '
        Me.chkclavecompras.AutoSize = True
        Me.chkclavecompras.Enabled = False
        Me.chkclavecompras.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkclavecompras.Location = New System.Drawing.Point(35, 120)
        Me.chkclavecompras.Name = "chkclavecompras"
        Me.chkclavecompras.Size = New System.Drawing.Size(232, 19)
        Me.chkclavecompras.TabIndex = 361
        Me.chkclavecompras.Text = "Exigir Contraseña para aplicar Compras"
        Me.chkclavecompras.UseVisualStyleBackColor = True
        '
        'cmbcontrasenaitems
        '
        Me.cmbcontrasenaitems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcontrasenaitems.Enabled = False
        Me.cmbcontrasenaitems.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmbcontrasenaitems.FormattingEnabled = True
        Me.cmbcontrasenaitems.Location = New System.Drawing.Point(390, 58)
        Me.cmbcontrasenaitems.Name = "cmbcontrasenaitems"
        Me.cmbcontrasenaitems.Size = New System.Drawing.Size(295, 23)
        Me.cmbcontrasenaitems.TabIndex = 360
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label199.ForeColor = System.Drawing.Color.Gray
        Me.Label199.Location = New System.Drawing.Point(374, 34)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(233, 17)
        Me.Label199.TabIndex = 359
        Me.Label199.Text = "Devoluciones de Items desde Ventas"
        '
        'chklockventped
        '
        Me.chklockventped.Enabled = False
        Me.chklockventped.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chklockventped.Location = New System.Drawing.Point(35, 180)
        Me.chklockventped.Name = "chklockventped"
        Me.chklockventped.Size = New System.Drawing.Size(295, 35)
        Me.chklockventped.TabIndex = 357
        Me.chklockventped.Text = "Bloquear y Exigir clave si ocurriese un error al agregar los productos en un ped" &
    "ido de venta"
        Me.chklockventped.UseVisualStyleBackColor = True
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label120.ForeColor = System.Drawing.Color.Gray
        Me.Label120.Location = New System.Drawing.Point(19, 34)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(156, 17)
        Me.Label120.TabIndex = 323
        Me.Label120.Text = "Operadores y Seguridad"
        '
        'chkenddays
        '
        Me.chkenddays.AutoSize = True
        Me.chkenddays.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenddays.Enabled = False
        Me.chkenddays.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkenddays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenddays.Location = New System.Drawing.Point(35, 80)
        Me.chkenddays.Name = "chkenddays"
        Me.chkenddays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenddays.Size = New System.Drawing.Size(220, 19)
        Me.chkenddays.TabIndex = 317
        Me.chkenddays.Text = "Exigir Contraseña para Finalizar el día"
        Me.chkenddays.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label101.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(3, 3)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(730, 20)
        Me.Label101.TabIndex = 316
        Me.Label101.Text = "Opciones de Seguridad"
        '
        'chkpediracc
        '
        Me.chkpediracc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkpediracc.Enabled = False
        Me.chkpediracc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkpediracc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkpediracc.Location = New System.Drawing.Point(35, 100)
        Me.chkpediracc.Name = "chkpediracc"
        Me.chkpediracc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkpediracc.Size = New System.Drawing.Size(277, 20)
        Me.chkpediracc.TabIndex = 201
        Me.chkpediracc.Text = "Exigir Contraseña para almacenar Pedidos"
        Me.chkpediracc.UseVisualStyleBackColor = False
        '
        'chkdescuentos
        '
        Me.chkdescuentos.AutoSize = True
        Me.chkdescuentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkdescuentos.Enabled = False
        Me.chkdescuentos.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkdescuentos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkdescuentos.Location = New System.Drawing.Point(35, 60)
        Me.chkdescuentos.Name = "chkdescuentos"
        Me.chkdescuentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkdescuentos.Size = New System.Drawing.Size(246, 19)
        Me.chkdescuentos.TabIndex = 198
        Me.chkdescuentos.Text = "Exigir Contraseña para realizar descuentos"
        Me.chkdescuentos.UseVisualStyleBackColor = False
        '
        'PRT1
        '
        Me.PRT1.UseEXDialog = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlmodif, Me.ToolStripSeparator11, Me.TlSoporte, Me.ToolStripSeparator5, Me.tlsave, Me.ToolStripSeparator2, Me.tlexit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(764, 39)
        Me.ToolStrip1.TabIndex = 50
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tlmodif
        '
        Me.tlmodif.Image = My.Resources.Resources.style_edit
        Me.tlmodif.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlmodif.Name = "tlmodif"
        Me.tlmodif.Size = New System.Drawing.Size(134, 36)
        Me.tlmodif.Text = "&Modificar Valores"
        Me.tlmodif.ToolTipText = "Modificar Valores"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 39)
        '
        'TlSoporte
        '
        Me.TlSoporte.Image = My.Resources.Resources.cog_error
        Me.TlSoporte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlSoporte.Name = "TlSoporte"
        Me.TlSoporte.Size = New System.Drawing.Size(125, 36)
        Me.TlSoporte.Text = "Soporte Partner"
        Me.TlSoporte.ToolTipText = "Soporte del Producto"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'tlsave
        '
        Me.tlsave.Enabled = False
        Me.tlsave.Image = My.Resources.Resources.disk
        Me.tlsave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsave.Name = "tlsave"
        Me.tlsave.Size = New System.Drawing.Size(190, 36)
        Me.tlsave.Text = "Guardar los Cambios  y Salir"
        Me.tlsave.ToolTipText = "Salir y Guardar los Cambios"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'tlexit
        '
        Me.tlexit.Image = My.Resources.Resources.door_out
        Me.tlexit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlexit.Name = "tlexit"
        Me.tlexit.Size = New System.Drawing.Size(65, 36)
        Me.tlexit.Text = "Salir"
        Me.tlexit.ToolTipText = "Salir sin Guardar los cambios"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabMain, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(764, 541)
        Me.TableLayoutPanel1.TabIndex = 51
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPage15)
        Me.TabMain.Controls.Add(Me.TabPage16)
        Me.TabMain.Controls.Add(Me.TabPage24)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(3, 44)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(758, 494)
        Me.TabMain.TabIndex = 52
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.TabGlobal)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(750, 468)
        Me.TabPage15.TabIndex = 0
        Me.TabPage15.Text = "Configuración Global - Todos los equipos"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TabGlobal
        '
        Me.TabGlobal.Controls.Add(Me.TabPage1)
        Me.TabGlobal.Controls.Add(Me.TabPage2)
        Me.TabGlobal.Controls.Add(Me.TabPage8)
        Me.TabGlobal.Controls.Add(Me.TabPage5)
        Me.TabGlobal.Controls.Add(Me.TabPageX)
        Me.TabGlobal.Controls.Add(Me.TabPage9)
        Me.TabGlobal.Controls.Add(Me.TabPage18)
        Me.TabGlobal.Controls.Add(Me.TabPage6)
        Me.TabGlobal.Controls.Add(Me.TabPage7)
        Me.TabGlobal.Controls.Add(Me.TabPage19)
        Me.TabGlobal.Controls.Add(Me.TabPage17)
        Me.TabGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabGlobal.Location = New System.Drawing.Point(3, 3)
        Me.TabGlobal.Name = "TabGlobal"
        Me.TabGlobal.SelectedIndex = 0
        Me.TabGlobal.Size = New System.Drawing.Size(744, 462)
        Me.TabGlobal.TabIndex = 1
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Label32)
        Me.TabPage18.Controls.Add(Me.Label34)
        Me.TabPage18.Controls.Add(Me.Pbsello)
        Me.TabPage18.Controls.Add(Me.Label196)
        Me.TabPage18.Controls.Add(Me.pbfondo)
        Me.TabPage18.Controls.Add(Me.Label279)
        Me.TabPage18.Controls.Add(Me.Label280)
        Me.TabPage18.Controls.Add(Me.pboxlogo)
        Me.TabPage18.Controls.Add(Me.Label306)
        Me.TabPage18.Controls.Add(Me.Label243)
        Me.TabPage18.Controls.Add(Me.ChkMenuTactil)
        Me.TabPage18.Controls.Add(Me.Label237)
        Me.TabPage18.Controls.Add(Me.TxtGarantia)
        Me.TabPage18.Controls.Add(Me.Label239)
        Me.TabPage18.Controls.Add(Me.btncolofbann)
        Me.TabPage18.Controls.Add(Me.Label64)
        Me.TabPage18.Controls.Add(Me.lblespcolor)
        Me.TabPage18.Controls.Add(Me.lblcolorbanners)
        Me.TabPage18.Controls.Add(Me.Label179)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(736, 436)
        Me.TabPage18.TabIndex = 13
        Me.TabPage18.Text = "Apariencia"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(434, 199)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(205, 33)
        Me.Label32.TabIndex = 444
        Me.Label32.Text = "Para cambiar la imagen pulse sobre la misma."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(434, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(185, 17)
        Me.Label34.TabIndex = 443
        Me.Label34.Text = "Sello y Firma de Retenciones"
        '
        'Pbsello
        '
        Me.Pbsello.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pbsello.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pbsello.Enabled = False
        Me.Pbsello.Location = New System.Drawing.Point(437, 60)
        Me.Pbsello.Name = "Pbsello"
        Me.Pbsello.Size = New System.Drawing.Size(217, 138)
        Me.Pbsello.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pbsello.TabIndex = 442
        Me.Pbsello.TabStop = False
        '
        'Label196
        '
        Me.Label196.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.Color.DimGray
        Me.Label196.Location = New System.Drawing.Point(196, 201)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(205, 39)
        Me.Label196.TabIndex = 441
        Me.Label196.Text = "Para cambiar la imagen pulse sobre la misma."
        '
        'pbfondo
        '
        Me.pbfondo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbfondo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbfondo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbfondo.Enabled = False
        Me.pbfondo.Location = New System.Drawing.Point(199, 60)
        Me.pbfondo.Name = "pbfondo"
        Me.pbfondo.Size = New System.Drawing.Size(202, 138)
        Me.pbfondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbfondo.TabIndex = 440
        Me.pbfondo.TabStop = False
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label279.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label279.Location = New System.Drawing.Point(196, 40)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(116, 17)
        Me.Label279.TabIndex = 439
        Me.Label279.Text = "Imagen de Fondo"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label280.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label280.Location = New System.Drawing.Point(19, 40)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(129, 17)
        Me.Label280.TabIndex = 437
        Me.Label280.Text = "Logo de la empresa"
        '
        'pboxlogo
        '
        Me.pboxlogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pboxlogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pboxlogo.Enabled = False
        Me.pboxlogo.Location = New System.Drawing.Point(22, 60)
        Me.pboxlogo.Name = "pboxlogo"
        Me.pboxlogo.Size = New System.Drawing.Size(126, 112)
        Me.pboxlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pboxlogo.TabIndex = 436
        Me.pboxlogo.TabStop = False
        '
        'Label306
        '
        Me.Label306.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label306.ForeColor = System.Drawing.Color.DimGray
        Me.Label306.Location = New System.Drawing.Point(19, 175)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(126, 38)
        Me.Label306.TabIndex = 438
        Me.Label306.Text = "Para cambiar el logo pulse sobre la imagen."
        '
        'Label243
        '
        Me.Label243.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.ForeColor = System.Drawing.Color.DimGray
        Me.Label243.Location = New System.Drawing.Point(439, 349)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(153, 61)
        Me.Label243.TabIndex = 422
        Me.Label243.Text = "Al activar esta opción aparecerán visibles algunos botones para touch screen"
        '
        'ChkMenuTactil
        '
        Me.ChkMenuTactil.AutoSize = True
        Me.ChkMenuTactil.Enabled = False
        Me.ChkMenuTactil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChkMenuTactil.Location = New System.Drawing.Point(442, 327)
        Me.ChkMenuTactil.Name = "ChkMenuTactil"
        Me.ChkMenuTactil.Size = New System.Drawing.Size(142, 19)
        Me.ChkMenuTactil.TabIndex = 421
        Me.ChkMenuTactil.Text = "Activar menus tactiles"
        Me.ChkMenuTactil.UseVisualStyleBackColor = True
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label237.ForeColor = System.Drawing.Color.Firebrick
        Me.Label237.Location = New System.Drawing.Point(154, 315)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(65, 13)
        Me.Label237.TabIndex = 420
        Me.Label237.Text = "Max 10 Car."
        '
        'TxtGarantia
        '
        Me.TxtGarantia.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGarantia.Location = New System.Drawing.Point(21, 309)
        Me.TxtGarantia.MaxLength = 10
        Me.TxtGarantia.Name = "TxtGarantia"
        Me.TxtGarantia.ReadOnly = True
        Me.TxtGarantia.Size = New System.Drawing.Size(127, 25)
        Me.TxtGarantia.TabIndex = 419
        '
        'Label239
        '
        Me.Label239.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label239.Location = New System.Drawing.Point(19, 284)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(241, 22)
        Me.Label239.TabIndex = 418
        Me.Label239.Text = "Nombre Personalizable de Campo Garantía"
        Me.Label239.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btncolofbann
        '
        Me.btncolofbann.Enabled = False
        Me.btncolofbann.Location = New System.Drawing.Point(442, 273)
        Me.btncolofbann.Name = "btncolofbann"
        Me.btncolofbann.Size = New System.Drawing.Size(51, 25)
        Me.btncolofbann.TabIndex = 411
        Me.btncolofbann.Text = "..."
        Me.btncolofbann.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(434, 250)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(118, 17)
        Me.Label64.TabIndex = 410
        Me.Label64.Text = "Color de Titulares"
        '
        'lblespcolor
        '
        Me.lblespcolor.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblespcolor.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblespcolor.Location = New System.Drawing.Point(499, 273)
        Me.lblespcolor.Name = "lblespcolor"
        Me.lblespcolor.Size = New System.Drawing.Size(107, 23)
        Me.lblespcolor.TabIndex = 409
        '
        'lblcolorbanners
        '
        Me.lblcolorbanners.AutoSize = True
        Me.lblcolorbanners.Location = New System.Drawing.Point(553, 250)
        Me.lblcolorbanners.Name = "lblcolorbanners"
        Me.lblcolorbanners.Size = New System.Drawing.Size(51, 13)
        Me.lblcolorbanners.TabIndex = 408
        Me.lblcolorbanners.Text = "Label203"
        Me.lblcolorbanners.Visible = False
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label179.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label179.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label179.ForeColor = System.Drawing.Color.White
        Me.Label179.Location = New System.Drawing.Point(3, 3)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(730, 20)
        Me.Label179.TabIndex = 314
        Me.Label179.Text = "Imagenes y Apariencia Global"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.Label150)
        Me.TabPage6.Controls.Add(Me.Label99)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(736, 436)
        Me.TabPage6.TabIndex = 10
        Me.TabPage6.Text = "Modulos"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label198)
        Me.GroupBox13.Controls.Add(Me.ChkSmsCheck)
        Me.GroupBox13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(357, 231)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox13.TabIndex = 381
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Notficaciones por SMS"
        '
        'Label198
        '
        Me.Label198.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label198.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label198.Location = New System.Drawing.Point(3, 48)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(339, 34)
        Me.Label198.TabIndex = 348
        Me.Label198.Text = "Habilita funciones para el envio masivo de SMS (Estas opciones requieren de un se" &
    "rvicio de SMS contratado)"
        '
        'ChkSmsCheck
        '
        Me.ChkSmsCheck.AutoSize = True
        Me.ChkSmsCheck.Enabled = False
        Me.ChkSmsCheck.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ChkSmsCheck.Location = New System.Drawing.Point(8, 24)
        Me.ChkSmsCheck.Name = "ChkSmsCheck"
        Me.ChkSmsCheck.Size = New System.Drawing.Size(174, 21)
        Me.ChkSmsCheck.TabIndex = 333
        Me.ChkSmsCheck.Text = "Habilitar Servicio de SMS"
        Me.ChkSmsCheck.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label73)
        Me.GroupBox11.Controls.Add(Me.chktiendavirtual)
        Me.GroupBox11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(9, 231)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox11.TabIndex = 380
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Tienda Virtual Web"
        '
        'Label73
        '
        Me.Label73.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label73.Location = New System.Drawing.Point(3, 48)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(339, 34)
        Me.Label73.TabIndex = 348
        Me.Label73.Text = "Habilita las funciones para compartir información contra un servicio de hosting"
        '
        'chktiendavirtual
        '
        Me.chktiendavirtual.AutoSize = True
        Me.chktiendavirtual.Enabled = False
        Me.chktiendavirtual.Location = New System.Drawing.Point(16, 27)
        Me.chktiendavirtual.Name = "chktiendavirtual"
        Me.chktiendavirtual.Size = New System.Drawing.Size(173, 21)
        Me.chktiendavirtual.TabIndex = 339
        Me.chktiendavirtual.Text = "Habilitar Tienda Virtual"
        Me.chktiendavirtual.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label95)
        Me.GroupBox10.Controls.Add(Me.chkparkingctrl)
        Me.GroupBox10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(9, 140)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox10.TabIndex = 379
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Parking Control"
        '
        'Label95
        '
        Me.Label95.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label95.Location = New System.Drawing.Point(3, 48)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(339, 34)
        Me.Label95.TabIndex = 348
        Me.Label95.Text = "Habilita funciones para el control de estacionamiento"
        '
        'chkparkingctrl
        '
        Me.chkparkingctrl.AutoSize = True
        Me.chkparkingctrl.Enabled = False
        Me.chkparkingctrl.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkparkingctrl.Location = New System.Drawing.Point(8, 24)
        Me.chkparkingctrl.Name = "chkparkingctrl"
        Me.chkparkingctrl.Size = New System.Drawing.Size(170, 21)
        Me.chkparkingctrl.TabIndex = 333
        Me.chkparkingctrl.Text = "Habilitar Parking Control"
        Me.chkparkingctrl.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label113)
        Me.GroupBox7.Controls.Add(Me.chkvpos)
        Me.GroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(357, 140)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(345, 85)
        Me.GroupBox7.TabIndex = 377
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Merchant Server"
        '
        'Label113
        '
        Me.Label113.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label113.Location = New System.Drawing.Point(3, 60)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(339, 22)
        Me.Label113.TabIndex = 348
        Me.Label113.Text = "Habilita la integración de Merchant Sever y sus funciones"
        '
        'chkvpos
        '
        Me.chkvpos.AutoSize = True
        Me.chkvpos.Enabled = False
        Me.chkvpos.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.chkvpos.Location = New System.Drawing.Point(16, 27)
        Me.chkvpos.Name = "chkvpos"
        Me.chkvpos.Size = New System.Drawing.Size(321, 21)
        Me.chkvpos.TabIndex = 326
        Me.chkvpos.Text = "Permitir Integración con Servicios Merchant Server"
        Me.chkvpos.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbfiliales)
        Me.GroupBox5.Controls.Add(Me.Label216)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(358, 26)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(347, 108)
        Me.GroupBox5.TabIndex = 376
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Empresas Filiales"
        '
        'cmbfiliales
        '
        Me.cmbfiliales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfiliales.Enabled = False
        Me.cmbfiliales.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmbfiliales.FormattingEnabled = True
        Me.cmbfiliales.Location = New System.Drawing.Point(15, 24)
        Me.cmbfiliales.Name = "cmbfiliales"
        Me.cmbfiliales.Size = New System.Drawing.Size(322, 23)
        Me.cmbfiliales.TabIndex = 361
        '
        'Label216
        '
        Me.Label216.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label216.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label216.Location = New System.Drawing.Point(3, 50)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(341, 55)
        Me.Label216.TabIndex = 348
        Me.Label216.Text = "Activa el Modulo de Empresas filiales, permitiendo replicación para duplicar camb" &
    "ios locales en las filiales vinculadas, y la no replicación solo para consultas " &
    "sin duplicar cambios"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmbSucursales)
        Me.GroupBox4.Controls.Add(Me.Label217)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 26)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 108)
        Me.GroupBox4.TabIndex = 375
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sucursales"
        '
        'CmbSucursales
        '
        Me.CmbSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSucursales.Enabled = False
        Me.CmbSucursales.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CmbSucursales.FormattingEnabled = True
        Me.CmbSucursales.Location = New System.Drawing.Point(16, 24)
        Me.CmbSucursales.Name = "CmbSucursales"
        Me.CmbSucursales.Size = New System.Drawing.Size(315, 23)
        Me.CmbSucursales.TabIndex = 361
        '
        'Label217
        '
        Me.Label217.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label217.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label217.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label217.Location = New System.Drawing.Point(3, 50)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(339, 55)
        Me.Label217.TabIndex = 348
        Me.Label217.Text = "Activa el Modulo de Sucursales, permitiendo replicación para duplicar cambios loc" &
    "ales en las sucursales vinculadas, y la no replicación solo para consultas sin d" &
    "uplicar cambios"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label150.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label150.Location = New System.Drawing.Point(18, 357)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(416, 19)
        Me.Label150.TabIndex = 329
        Me.Label150.Text = "*** Estos módulos tienen un contrato de servicios de terceros"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label99.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label99.ForeColor = System.Drawing.Color.White
        Me.Label99.Location = New System.Drawing.Point(3, 3)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(730, 20)
        Me.Label99.TabIndex = 313
        Me.Label99.Text = "Módulos adicionales"
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.Label108)
        Me.TabPage19.Controls.Add(Me.Label138)
        Me.TabPage19.Controls.Add(Me.Label137)
        Me.TabPage19.Controls.Add(Me.BtnCajas)
        Me.TabPage19.Controls.Add(Me.cmbmonedal)
        Me.TabPage19.Controls.Add(Me.Label231)
        Me.TabPage19.Controls.Add(Me.txtpromo2)
        Me.TabPage19.Controls.Add(Me.Label229)
        Me.TabPage19.Controls.Add(Me.Label230)
        Me.TabPage19.Controls.Add(Me.Label228)
        Me.TabPage19.Controls.Add(Me.Label227)
        Me.TabPage19.Controls.Add(Me.Label191)
        Me.TabPage19.Controls.Add(Me.Label189)
        Me.TabPage19.Controls.Add(Me.txtmax2)
        Me.TabPage19.Controls.Add(Me.Label51)
        Me.TabPage19.Controls.Add(Me.txtmax1)
        Me.TabPage19.Controls.Add(Me.Label62)
        Me.TabPage19.Controls.Add(Me.Label190)
        Me.TabPage19.Controls.Add(Me.lblcuanto)
        Me.TabPage19.Controls.Add(Me.Label170)
        Me.TabPage19.Controls.Add(Me.Label178)
        Me.TabPage19.Controls.Add(Me.Label44)
        Me.TabPage19.Controls.Add(Me.nsobregiro1)
        Me.TabPage19.Controls.Add(Me.Label169)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(736, 436)
        Me.TabPage19.TabIndex = 14
        Me.TabPage19.Text = "Operadores y Estaciones"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Maroon
        Me.Label108.Location = New System.Drawing.Point(29, 59)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(307, 17)
        Me.Label108.TabIndex = 485
        Me.Label108.Text = "Se requieren operadores para el control de Cajas"
        '
        'Label138
        '
        Me.Label138.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.DimGray
        Me.Label138.Location = New System.Drawing.Point(49, 83)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(314, 37)
        Me.Label138.TabIndex = 484
        Me.Label138.Text = "Debe existir al menos un operador y estación para el control de las Cajas y sus cu" &
    "entas."
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label137.ForeColor = System.Drawing.Color.Gray
        Me.Label137.Location = New System.Drawing.Point(15, 37)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(200, 17)
        Me.Label137.TabIndex = 483
        Me.Label137.Text = "Sesiones de operadores de caja"
        '
        'BtnCajas
        '
        Me.BtnCajas.Enabled = False
        Me.BtnCajas.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCajas.Location = New System.Drawing.Point(52, 126)
        Me.BtnCajas.Name = "BtnCajas"
        Me.BtnCajas.Size = New System.Drawing.Size(195, 42)
        Me.BtnCajas.TabIndex = 481
        Me.BtnCajas.Text = "Crear o Editar Estaciones"
        Me.BtnCajas.UseVisualStyleBackColor = True
        '
        'cmbmonedal
        '
        Me.cmbmonedal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmonedal.Enabled = False
        Me.cmbmonedal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbmonedal.FormattingEnabled = True
        Me.cmbmonedal.Location = New System.Drawing.Point(428, 222)
        Me.cmbmonedal.Name = "cmbmonedal"
        Me.cmbmonedal.Size = New System.Drawing.Size(148, 25)
        Me.cmbmonedal.TabIndex = 479
        '
        'Label231
        '
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(534, 257)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(197, 13)
        Me.Label231.TabIndex = 478
        Me.Label231.Text = "Monto Máximo en Moneda (max 10.000)"
        '
        'txtpromo2
        '
        Me.txtpromo2.Enabled = False
        Me.txtpromo2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpromo2.Location = New System.Drawing.Point(428, 251)
        Me.txtpromo2.MaxLength = 5
        Me.txtpromo2.Name = "txtpromo2"
        Me.txtpromo2.Size = New System.Drawing.Size(100, 25)
        Me.txtpromo2.TabIndex = 477
        Me.txtpromo2.Text = "0"
        Me.txtpromo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label229
        '
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(582, 228)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(46, 13)
        Me.Label229.TabIndex = 476
        Me.Label229.Text = "Moneda"
        '
        'Label230
        '
        Me.Label230.Location = New System.Drawing.Point(425, 192)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(305, 27)
        Me.Label230.TabIndex = 474
        Me.Label230.Text = "Cada vez que facture de contado este monto generar un cupón o ticket de sorteo"
        '
        'Label228
        '
        Me.Label228.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label228.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label228.Location = New System.Drawing.Point(425, 279)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(282, 63)
        Me.Label228.TabIndex = 473
        Me.Label228.Text = "Permite la creación de un cupón de sorteo o promoción despues de una venta superi" &
    "or a un Monto Determinado (de no aplicar dejar en cero ambos campos)"
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label227.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label227.Location = New System.Drawing.Point(410, 169)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(218, 17)
        Me.Label227.TabIndex = 472
        Me.Label227.Text = "Promociones de Sorteo / Cupones"
        '
        'Label191
        '
        Me.Label191.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label191.Location = New System.Drawing.Point(425, 141)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(267, 19)
        Me.Label191.TabIndex = 471
        Me.Label191.Text = "Función disponible solo si utiliza operadores"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(534, 117)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(163, 13)
        Me.Label189.TabIndex = 470
        Me.Label189.Text = "Saldo Máximo en Otras Monedas"
        '
        'txtmax2
        '
        Me.txtmax2.Enabled = False
        Me.txtmax2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmax2.Location = New System.Drawing.Point(428, 111)
        Me.txtmax2.MaxLength = 8
        Me.txtmax2.Name = "txtmax2"
        Me.txtmax2.Size = New System.Drawing.Size(100, 25)
        Me.txtmax2.TabIndex = 469
        Me.txtmax2.Text = "0"
        Me.txtmax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(534, 86)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(173, 13)
        Me.Label51.TabIndex = 468
        Me.Label51.Text = "Saldo Máximo en Moneda Principal"
        '
        'txtmax1
        '
        Me.txtmax1.Enabled = False
        Me.txtmax1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmax1.Location = New System.Drawing.Point(428, 80)
        Me.txtmax1.MaxLength = 8
        Me.txtmax1.Name = "txtmax1"
        Me.txtmax1.Size = New System.Drawing.Size(100, 25)
        Me.txtmax1.TabIndex = 467
        Me.txtmax1.Text = "0"
        Me.txtmax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(410, 37)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(135, 17)
        Me.Label62.TabIndex = 466
        Me.Label62.Text = "Emitir Alerta en Caja"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(425, 59)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(267, 13)
        Me.Label190.TabIndex = 465
        Me.Label190.Text = "Llamar al superisor al superar el saldo en caja (efectivo)"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label44.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(3, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(730, 20)
        Me.Label44.TabIndex = 317
        Me.Label44.Text = "Opciones de Estaciones y Operadores"
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.chkExigeRefPaysAll)
        Me.TabPage17.Controls.Add(Me.Label106)
        Me.TabPage17.Controls.Add(Me.Label128)
        Me.TabPage17.Controls.Add(Me.Label264)
        Me.TabPage17.Controls.Add(Me.Label263)
        Me.TabPage17.Controls.Add(Me.Label262)
        Me.TabPage17.Controls.Add(Me.Label260)
        Me.TabPage17.Controls.Add(Me.Label258)
        Me.TabPage17.Controls.Add(Me.Label255)
        Me.TabPage17.Controls.Add(Me.Label254)
        Me.TabPage17.Controls.Add(Me.Label252)
        Me.TabPage17.Controls.Add(Me.Label253)
        Me.TabPage17.Controls.Add(Me.Label257)
        Me.TabPage17.Controls.Add(Me.BtnMakeMedios)
        Me.TabPage17.Controls.Add(Me.Label261)
        Me.TabPage17.Controls.Add(Me.Label130)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(736, 436)
        Me.TabPage17.TabIndex = 16
        Me.TabPage17.Text = "Medios de Pago"
    End Sub

End Class

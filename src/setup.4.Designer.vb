Partial Class setup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.nucopiremote.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucopiremote.Location = New System.Drawing.Point(533, 314)
        Me.nucopiremote.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nucopiremote.Name = "nucopiremote"
        Me.nucopiremote.Size = New System.Drawing.Size(51, 25)
        Me.nucopiremote.TabIndex = 432
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Enabled = False
        Me.Label226.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label226.Location = New System.Drawing.Point(531, 299)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(89, 12)
        Me.Label226.TabIndex = 433
        Me.Label226.Text = "Copias adicionales"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(35, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(119, 25)
        Me.Label28.TabIndex = 429
        Me.Label28.Text = "Impresora"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(35, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 25)
        Me.Label27.TabIndex = 428
        Me.Label27.Text = "Modelo Actual"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnconfigcopiafact
        '
        Me.btnconfigcopiafact.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigcopiafact.Location = New System.Drawing.Point(475, 275)
        Me.btnconfigcopiafact.Name = "btnconfigcopiafact"
        Me.btnconfigcopiafact.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigcopiafact.TabIndex = 427
        Me.btnconfigcopiafact.Text = "..."
        Me.btnconfigcopiafact.UseVisualStyleBackColor = True
        '
        'Chkcbhojaser
        '
        Me.Chkcbhojaser.AutoSize = True
        Me.Chkcbhojaser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Chkcbhojaser.Location = New System.Drawing.Point(18, 227)
        Me.Chkcbhojaser.Name = "Chkcbhojaser"
        Me.Chkcbhojaser.Size = New System.Drawing.Size(298, 19)
        Me.Chkcbhojaser.TabIndex = 420
        Me.Chkcbhojaser.Text = "Imprimir  Seriales al facturar (Documento No Fiscal)"
        Me.Chkcbhojaser.UseVisualStyleBackColor = True
        '
        'btnprintercopiafactura
        '
        Me.btnprintercopiafactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprintercopiafactura.Location = New System.Drawing.Point(475, 302)
        Me.btnprintercopiafactura.Name = "btnprintercopiafactura"
        Me.btnprintercopiafactura.Size = New System.Drawing.Size(40, 27)
        Me.btnprintercopiafactura.TabIndex = 418
        Me.btnprintercopiafactura.Text = "..."
        Me.btnprintercopiafactura.UseVisualStyleBackColor = True
        '
        'chkotros
        '
        Me.chkotros.AutoSize = True
        Me.chkotros.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkotros.Location = New System.Drawing.Point(532, 275)
        Me.chkotros.Name = "chkotros"
        Me.chkotros.Size = New System.Drawing.Size(123, 21)
        Me.chkotros.TabIndex = 423
        Me.chkotros.Text = "Activar Función"
        Me.chkotros.UseVisualStyleBackColor = True
        '
        'cmbremotafact
        '
        Me.cmbremotafact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbremotafact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbremotafact.FormattingEnabled = True
        Me.cmbremotafact.Location = New System.Drawing.Point(155, 276)
        Me.cmbremotafact.Name = "cmbremotafact"
        Me.cmbremotafact.Size = New System.Drawing.Size(318, 25)
        Me.cmbremotafact.TabIndex = 424
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.Gray
        Me.Label155.Location = New System.Drawing.Point(15, 256)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(162, 17)
        Me.Label155.TabIndex = 426
        Me.Label155.Text = "Copia Remota de Factura"
        '
        'txtImpresoraRemota
        '
        Me.txtImpresoraRemota.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImpresoraRemota.Location = New System.Drawing.Point(155, 303)
        Me.txtImpresoraRemota.Name = "txtImpresoraRemota"
        Me.txtImpresoraRemota.ReadOnly = True
        Me.txtImpresoraRemota.Size = New System.Drawing.Size(318, 25)
        Me.txtImpresoraRemota.TabIndex = 417
        '
        'btnprinterfactura
        '
        Me.btnprinterfactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinterfactura.Location = New System.Drawing.Point(475, 57)
        Me.btnprinterfactura.Name = "btnprinterfactura"
        Me.btnprinterfactura.Size = New System.Drawing.Size(40, 27)
        Me.btnprinterfactura.TabIndex = 416
        Me.btnprinterfactura.Text = "..."
        Me.btnprinterfactura.UseVisualStyleBackColor = True
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.ForeColor = System.Drawing.Color.Navy
        Me.Label154.Location = New System.Drawing.Point(15, 12)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(213, 17)
        Me.Label154.TabIndex = 425
        Me.Label154.Text = "Modelos de Facturación Principal"
        '
        'btnconfigfactura
        '
        Me.btnconfigfactura.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfigfactura.Location = New System.Drawing.Point(475, 30)
        Me.btnconfigfactura.Name = "btnconfigfactura"
        Me.btnconfigfactura.Size = New System.Drawing.Size(40, 27)
        Me.btnconfigfactura.TabIndex = 413
        Me.btnconfigfactura.Text = "..."
        Me.btnconfigfactura.UseVisualStyleBackColor = True
        '
        'nucopiafact
        '
        Me.nucopiafact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nucopiafact.Location = New System.Drawing.Point(532, 50)
        Me.nucopiafact.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nucopiafact.Name = "nucopiafact"
        Me.nucopiafact.Size = New System.Drawing.Size(51, 25)
        Me.nucopiafact.TabIndex = 421
        '
        'txtimpresorafact
        '
        Me.txtimpresorafact.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorafact.Location = New System.Drawing.Point(155, 58)
        Me.txtimpresorafact.Name = "txtimpresorafact"
        Me.txtimpresorafact.ReadOnly = True
        Me.txtimpresorafact.Size = New System.Drawing.Size(318, 25)
        Me.txtimpresorafact.TabIndex = 415
        '
        'cmfacturaaqui
        '
        Me.cmfacturaaqui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmfacturaaqui.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmfacturaaqui.FormattingEnabled = True
        Me.cmfacturaaqui.Location = New System.Drawing.Point(155, 31)
        Me.cmfacturaaqui.Name = "cmfacturaaqui"
        Me.cmfacturaaqui.Size = New System.Drawing.Size(318, 25)
        Me.cmfacturaaqui.TabIndex = 414
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Enabled = False
        Me.Label131.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(529, 30)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(122, 17)
        Me.Label131.TabIndex = 422
        Me.Label131.Text = "Copias adicionales"
        '
        'chkexigectrl
        '
        Me.chkexigectrl.AutoSize = True
        Me.chkexigectrl.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkexigectrl.Location = New System.Drawing.Point(363, 227)
        Me.chkexigectrl.Name = "chkexigectrl"
        Me.chkexigectrl.Size = New System.Drawing.Size(288, 19)
        Me.chkexigectrl.TabIndex = 419
        Me.chkexigectrl.Text = "Exigir el Numero de Control (Facturas forma libre)"
        Me.chkexigectrl.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.Controls.Add(Me.Label309)
        Me.TabPage12.Controls.Add(Me.CmbOrdenCompra)
        Me.TabPage12.Controls.Add(Me.BtnOrdenCompra)
        Me.TabPage12.Controls.Add(Me.Label310)
        Me.TabPage12.Controls.Add(Me.Label223)
        Me.TabPage12.Controls.Add(Me.Label224)
        Me.TabPage12.Controls.Add(Me.btnprinttraslado)
        Me.TabPage12.Controls.Add(Me.txtimpresoratraslado)
        Me.TabPage12.Controls.Add(Me.cmbguiatraslado)
        Me.TabPage12.Controls.Add(Me.btnconfiguratraslado)
        Me.TabPage12.Controls.Add(Me.Label225)
        Me.TabPage12.Location = New System.Drawing.Point(4, 24)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(730, 350)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "Guías de Traslado"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label309
        '
        Me.Label309.BackColor = System.Drawing.Color.Gainsboro
        Me.Label309.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label309.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label309.Location = New System.Drawing.Point(37, 124)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(119, 25)
        Me.Label309.TabIndex = 435
        Me.Label309.Text = "Modelo Actual"
        Me.Label309.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbOrdenCompra
        '
        Me.CmbOrdenCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrdenCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.CmbOrdenCompra.FormattingEnabled = True
        Me.CmbOrdenCompra.Location = New System.Drawing.Point(157, 125)
        Me.CmbOrdenCompra.Name = "CmbOrdenCompra"
        Me.CmbOrdenCompra.Size = New System.Drawing.Size(325, 25)
        Me.CmbOrdenCompra.TabIndex = 434
        '
        'BtnOrdenCompra
        '
        Me.BtnOrdenCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOrdenCompra.Location = New System.Drawing.Point(484, 123)
        Me.BtnOrdenCompra.Name = "BtnOrdenCompra"
        Me.BtnOrdenCompra.Size = New System.Drawing.Size(40, 27)
        Me.BtnOrdenCompra.TabIndex = 433
        Me.BtnOrdenCompra.Text = "..."
        Me.BtnOrdenCompra.UseVisualStyleBackColor = True
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label310.ForeColor = System.Drawing.Color.Gray
        Me.Label310.Location = New System.Drawing.Point(24, 107)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(130, 17)
        Me.Label310.TabIndex = 432
        Me.Label310.Text = "Ordenes de Compra"
        '
        'Label223
        '
        Me.Label223.BackColor = System.Drawing.Color.Gainsboro
        Me.Label223.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label223.Location = New System.Drawing.Point(37, 59)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(119, 25)
        Me.Label223.TabIndex = 408
        Me.Label223.Text = "Impresora"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.Color.Gainsboro
        Me.Label224.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label224.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label224.Location = New System.Drawing.Point(37, 32)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(119, 25)
        Me.Label224.TabIndex = 407
        Me.Label224.Text = "Modelo Actual"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnprinttraslado
        '
        Me.btnprinttraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnprinttraslado.Location = New System.Drawing.Point(484, 58)
        Me.btnprinttraslado.Name = "btnprinttraslado"
        Me.btnprinttraslado.Size = New System.Drawing.Size(40, 27)
        Me.btnprinttraslado.TabIndex = 406
        Me.btnprinttraslado.Text = "..."
        Me.btnprinttraslado.UseVisualStyleBackColor = True
        '
        'txtimpresoratraslado
        '
        Me.txtimpresoratraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresoratraslado.Location = New System.Drawing.Point(157, 59)
        Me.txtimpresoratraslado.Name = "txtimpresoratraslado"
        Me.txtimpresoratraslado.ReadOnly = True
        Me.txtimpresoratraslado.Size = New System.Drawing.Size(325, 25)
        Me.txtimpresoratraslado.TabIndex = 405
        '
        'cmbguiatraslado
        '
        Me.cmbguiatraslado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbguiatraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmbguiatraslado.FormattingEnabled = True
        Me.cmbguiatraslado.Location = New System.Drawing.Point(157, 33)
        Me.cmbguiatraslado.Name = "cmbguiatraslado"
        Me.cmbguiatraslado.Size = New System.Drawing.Size(325, 25)
        Me.cmbguiatraslado.TabIndex = 404
        '
        'btnconfiguratraslado
        '
        Me.btnconfiguratraslado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfiguratraslado.Location = New System.Drawing.Point(484, 32)
        Me.btnconfiguratraslado.Name = "btnconfiguratraslado"
        Me.btnconfiguratraslado.Size = New System.Drawing.Size(40, 27)
        Me.btnconfiguratraslado.TabIndex = 403
        Me.btnconfiguratraslado.Text = "..."
        Me.btnconfiguratraslado.UseVisualStyleBackColor = True
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label225.ForeColor = System.Drawing.Color.Gray
        Me.Label225.Location = New System.Drawing.Point(24, 15)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(111, 17)
        Me.Label225.TabIndex = 402
        Me.Label225.Text = "Guía de Traslado"
        '
        'TabPage13
        '
        Me.TabPage13.AutoScroll = True
        Me.TabPage13.Controls.Add(Me.Label240)
        Me.TabPage13.Controls.Add(Me.CmbOrdenesServicio)
        Me.TabPage13.Controls.Add(Me.TxtPrinterOrdenservicio)
        Me.TabPage13.Controls.Add(Me.BtnOrdenServicio)
        Me.TabPage13.Controls.Add(Me.BtnSelectprintordencser)
        Me.TabPage13.Controls.Add(Me.Label241)
        Me.TabPage13.Controls.Add(Me.Label242)
        Me.TabPage13.Controls.Add(Me.Label36)
        Me.TabPage13.Controls.Add(Me.CmbpresuModelo)
        Me.TabPage13.Controls.Add(Me.Label46)
        Me.TabPage13.Controls.Add(Me.impresorapres2)
        Me.TabPage13.Controls.Add(Me.cmbtiporecibos)
        Me.TabPage13.Controls.Add(Me.Button13)
        Me.TabPage13.Controls.Add(Me.Label94)
        Me.TabPage13.Controls.Add(Me.Button5)
        Me.TabPage13.Controls.Add(Me.Label35)
        Me.TabPage13.Controls.Add(Me.Label158)
        Me.TabPage13.Controls.Add(Me.Label37)
        Me.TabPage13.Controls.Add(Me.Label125)
        Me.TabPage13.Controls.Add(Me.Button14)
        Me.TabPage13.Controls.Add(Me.txtimpresorapedi)
        Me.TabPage13.Controls.Add(Me.cmbpedido)
        Me.TabPage13.Controls.Add(Me.Button15)
        Me.TabPage13.Controls.Add(Me.cmbrecip)
        Me.TabPage13.Controls.Add(Me.Label33)
        Me.TabPage13.Controls.Add(Me.Label92)
        Me.TabPage13.Location = New System.Drawing.Point(4, 24)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(730, 350)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "Presupuestos, Pedidos y Recibos"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.Gray
        Me.Label240.Location = New System.Drawing.Point(11, 264)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(131, 17)
        Me.Label240.TabIndex = 409
        Me.Label240.Text = "Ordenes de Servicio"
        '
        'CmbOrdenesServicio
        '
        Me.CmbOrdenesServicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrdenesServicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdenesServicio.FormattingEnabled = True
        Me.CmbOrdenesServicio.Location = New System.Drawing.Point(151, 281)
        Me.CmbOrdenesServicio.Name = "CmbOrdenesServicio"
        Me.CmbOrdenesServicio.Size = New System.Drawing.Size(318, 25)
        Me.CmbOrdenesServicio.TabIndex = 411
        '
        'TxtPrinterOrdenservicio
        '
        Me.TxtPrinterOrdenservicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrinterOrdenservicio.Location = New System.Drawing.Point(151, 308)
        Me.TxtPrinterOrdenservicio.Name = "TxtPrinterOrdenservicio"
        Me.TxtPrinterOrdenservicio.ReadOnly = True
        Me.TxtPrinterOrdenservicio.Size = New System.Drawing.Size(318, 25)
        Me.TxtPrinterOrdenservicio.TabIndex = 412
        '
        'BtnOrdenServicio
        '
        Me.BtnOrdenServicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOrdenServicio.Location = New System.Drawing.Point(471, 280)
        Me.BtnOrdenServicio.Name = "BtnOrdenServicio"
        Me.BtnOrdenServicio.Size = New System.Drawing.Size(40, 27)
        Me.BtnOrdenServicio.TabIndex = 410
        Me.BtnOrdenServicio.Text = "..."
        Me.BtnOrdenServicio.UseVisualStyleBackColor = True
        '
        'BtnSelectprintordencser
        '
        Me.BtnSelectprintordencser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSelectprintordencser.Location = New System.Drawing.Point(471, 307)
        Me.BtnSelectprintordencser.Name = "BtnSelectprintordencser"
        Me.BtnSelectprintordencser.Size = New System.Drawing.Size(40, 27)
        Me.BtnSelectprintordencser.TabIndex = 413
        Me.BtnSelectprintordencser.Text = "..."
        Me.BtnSelectprintordencser.UseVisualStyleBackColor = True
        '
        'Label241
        '
        Me.Label241.BackColor = System.Drawing.Color.Gainsboro
        Me.Label241.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label241.Location = New System.Drawing.Point(31, 281)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(119, 25)
        Me.Label241.TabIndex = 414
        Me.Label241.Text = "Modelo Actual"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label242
        '
        Me.Label242.BackColor = System.Drawing.Color.Gainsboro
        Me.Label242.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label242.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label242.Location = New System.Drawing.Point(31, 308)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(119, 25)
        Me.Label242.TabIndex = 415
        Me.Label242.Text = "Impresora"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Location = New System.Drawing.Point(11, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(182, 17)
        Me.Label36.TabIndex = 369
        Me.Label36.Text = "Presupuestos y Cotizaciones"
        '
        'CmbpresuModelo
        '
        Me.CmbpresuModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbpresuModelo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbpresuModelo.FormattingEnabled = True
        Me.CmbpresuModelo.Location = New System.Drawing.Point(151, 29)
        Me.CmbpresuModelo.Name = "CmbpresuModelo"
        Me.CmbpresuModelo.Size = New System.Drawing.Size(318, 25)
        Me.CmbpresuModelo.TabIndex = 371
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Gainsboro
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(31, 195)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(119, 25)
        Me.Label46.TabIndex = 401
        Me.Label46.Text = "Modelo Actual"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'impresorapres2
        '
        Me.impresorapres2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.impresorapres2.Location = New System.Drawing.Point(151, 56)
        Me.impresorapres2.Name = "impresorapres2"
        Me.impresorapres2.ReadOnly = True
        Me.impresorapres2.Size = New System.Drawing.Size(318, 25)
        Me.impresorapres2.TabIndex = 372
        '
        'cmbtiporecibos
        '
        Me.cmbtiporecibos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtiporecibos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtiporecibos.FormattingEnabled = True
        Me.cmbtiporecibos.Location = New System.Drawing.Point(152, 195)
        Me.cmbtiporecibos.Name = "cmbtiporecibos"
        Me.cmbtiporecibos.Size = New System.Drawing.Size(359, 25)
        Me.cmbtiporecibos.TabIndex = 400
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(471, 28)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(40, 27)
        Me.Button13.TabIndex = 370
        Me.Button13.Text = "..."
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Gainsboro
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Maroon
        Me.Label94.Location = New System.Drawing.Point(31, 223)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(119, 25)
        Me.Label94.TabIndex = 398
        Me.Label94.Text = "Impresora"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(471, 55)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 27)
        Me.Button5.TabIndex = 375
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Maroon
        Me.Label35.Location = New System.Drawing.Point(31, 140)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(119, 25)
        Me.Label35.TabIndex = 397
        Me.Label35.Text = "Impresora"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label158
        '
        Me.Label158.BackColor = System.Drawing.Color.Gainsboro
        Me.Label158.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label158.Location = New System.Drawing.Point(31, 29)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(119, 25)
        Me.Label158.TabIndex = 389
        Me.Label158.Text = "Modelo Actual"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Gainsboro
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(31, 113)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(119, 25)
        Me.Label37.TabIndex = 396
        Me.Label37.Text = "Modelo Actual"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Gainsboro
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label125.Location = New System.Drawing.Point(31, 56)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(119, 25)
        Me.Label125.TabIndex = 390
        Me.Label125.Text = "Impresora"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(471, 139)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(40, 27)
        Me.Button14.TabIndex = 389
        Me.Button14.Text = "..."
        Me.Button14.UseVisualStyleBackColor = True
        '
        'txtimpresorapedi
        '
        Me.txtimpresorapedi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimpresorapedi.Location = New System.Drawing.Point(152, 140)
        Me.txtimpresorapedi.Name = "txtimpresorapedi"
        Me.txtimpresorapedi.ReadOnly = True
        Me.txtimpresorapedi.Size = New System.Drawing.Size(317, 25)
        Me.txtimpresorapedi.TabIndex = 388
        '
        'cmbpedido
        '
        Me.cmbpedido.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpedido.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbpedido.FormattingEnabled = True
        Me.cmbpedido.Location = New System.Drawing.Point(152, 113)
        Me.cmbpedido.Name = "cmbpedido"
        Me.cmbpedido.Size = New System.Drawing.Size(317, 25)
        Me.cmbpedido.TabIndex = 387
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(471, 112)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(40, 27)
        Me.Button15.TabIndex = 386
        Me.Button15.Text = "..."
        Me.Button15.UseVisualStyleBackColor = True
        '
        'cmbrecip
        '
        Me.cmbrecip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbrecip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbrecip.FormattingEnabled = True
        Me.cmbrecip.Items.AddRange(New Object() {"Usar Impresora Fiscal", "Selección de Impresoras Instaladas"})
        Me.cmbrecip.Location = New System.Drawing.Point(152, 223)
        Me.cmbrecip.Name = "cmbrecip"
        Me.cmbrecip.Size = New System.Drawing.Size(359, 25)
        Me.cmbrecip.TabIndex = 383
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(11, 178)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(97, 17)
        Me.Label33.TabIndex = 384
        Me.Label33.Text = "Recibos Varios"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Gray
        Me.Label92.Location = New System.Drawing.Point(11, 96)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(57, 17)
        Me.Label92.TabIndex = 369
        Me.Label92.Text = "Pedidos"
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label112.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label112.ForeColor = System.Drawing.Color.White
        Me.Label112.Location = New System.Drawing.Point(3, 3)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(730, 20)
        Me.Label112.TabIndex = 315
        Me.Label112.Text = "Configuración de Documentos e Impresiones (Afecta solo a este equipo)"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(233, 409)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(332, 15)
        Me.Label68.TabIndex = 302
        Me.Label68.Text = "Las configuraciones realizadas aqui solo afectan a este equipo"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(25, 407)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(189, 17)
        Me.LinkLabel3.TabIndex = 293
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Restaurar valores por defecto"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.chktasacambioprod)
        Me.TabPage8.Controls.Add(Me.chkexigirpiezasinproducts)
        Me.TabPage8.Controls.Add(Me.ChKCuentasenDivisas)
        Me.TabPage8.Controls.Add(Me.chkaplicarbloqueocompras)
        Me.TabPage8.Controls.Add(Me.Label151)
        Me.TabPage8.Controls.Add(Me.chkservicios)
        Me.TabPage8.Controls.Add(Me.Label93)
        Me.TabPage8.Controls.Add(Me.Label119)
        Me.TabPage8.Controls.Add(Me.Label117)
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.TabPage8.Controls.Add(Me.chkventasbajocosto)
        Me.TabPage8.Controls.Add(Me.chkimpuesto)
        Me.TabPage8.Controls.Add(Me.chkpreciossiniva)
        Me.TabPage8.Controls.Add(Me.chkduplicatecode)
        Me.TabPage8.Controls.Add(Me.chkrefeshow)
        Me.TabPage8.Controls.Add(Me.chkmenos)
        Me.TabPage8.Controls.Add(Me.chkpvp2)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(736, 436)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Opciones"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'chktasacambioprod
        '
        Me.chktasacambioprod.AutoSize = True
        Me.chktasacambioprod.Cursor = System.Windows.Forms.Cursors.Default
        Me.chktasacambioprod.Enabled = False
        Me.chktasacambioprod.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chktasacambioprod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chktasacambioprod.Location = New System.Drawing.Point(30, 114)
        Me.chktasacambioprod.Name = "chktasacambioprod"
        Me.chktasacambioprod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chktasacambioprod.Size = New System.Drawing.Size(324, 21)
        Me.chktasacambioprod.TabIndex = 386
        Me.chktasacambioprod.Text = "Manejar tasa de cambio única para cada producto"
        Me.chktasacambioprod.UseVisualStyleBackColor = False
        '
        'chkexigirpiezasinproducts
        '
        Me.chkexigirpiezasinproducts.AutoSize = True
        Me.chkexigirpiezasinproducts.Enabled = False
        Me.chkexigirpiezasinproducts.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkexigirpiezasinproducts.Location = New System.Drawing.Point(408, 224)
        Me.chkexigirpiezasinproducts.Name = "chkexigirpiezasinproducts"
        Me.chkexigirpiezasinproducts.Size = New System.Drawing.Size(276, 19)
        Me.chkexigirpiezasinproducts.TabIndex = 384
        Me.chkexigirpiezasinproducts.Text = "Exigir la Cantidad de Piezas al Vender productos"
        Me.chkexigirpiezasinproducts.UseVisualStyleBackColor = True
        '
        'ChKCuentasenDivisas
        '
        Me.ChKCuentasenDivisas.AutoSize = True
        Me.ChKCuentasenDivisas.Enabled = False
        Me.ChKCuentasenDivisas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ChKCuentasenDivisas.Location = New System.Drawing.Point(408, 199)
        Me.ChKCuentasenDivisas.Name = "ChKCuentasenDivisas"
        Me.ChKCuentasenDivisas.Size = New System.Drawing.Size(287, 19)
        Me.ChKCuentasenDivisas.TabIndex = 363
        Me.ChKCuentasenDivisas.Text = "Manejar cuentas por cobrar y pagar en Moneda A"
        Me.ChKCuentasenDivisas.UseVisualStyleBackColor = True
        '
        'chkaplicarbloqueocompras
        '
        Me.chkaplicarbloqueocompras.AutoSize = True
        Me.chkaplicarbloqueocompras.Enabled = False
        Me.chkaplicarbloqueocompras.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chkaplicarbloqueocompras.Location = New System.Drawing.Point(408, 174)
        Me.chkaplicarbloqueocompras.Name = "chkaplicarbloqueocompras"
        Me.chkaplicarbloqueocompras.Size = New System.Drawing.Size(246, 19)
        Me.chkaplicarbloqueocompras.TabIndex = 358
        Me.chkaplicarbloqueocompras.Text = "Aplicar compras luego de finalizado el día"
        Me.chkaplicarbloqueocompras.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.Gray
        Me.Label151.Location = New System.Drawing.Point(396, 154)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(102, 17)
        Me.Label151.TabIndex = 355
        Me.Label151.Text = "Otras Opciones"
        '
        'chkservicios
        '
        Me.chkservicios.Enabled = False
        Me.chkservicios.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkservicios.Location = New System.Drawing.Point(408, 50)
        Me.chkservicios.Name = "chkservicios"
        Me.chkservicios.Size = New System.Drawing.Size(295, 35)
        Me.chkservicios.TabIndex = 354
        Me.chkservicios.Text = "No Permitir Servicios o Descripción extra (CRTS+S) en Ventas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkservicios.UseVisualStyleBackColor = True
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Gray
        Me.Label93.Location = New System.Drawing.Point(396, 30)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(155, 17)
        Me.Label93.TabIndex = 353
        Me.Label93.Text = "Opciones de Restricción"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Gray
        Me.Label119.Location = New System.Drawing.Point(19, 186)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(209, 17)
        Me.Label119.TabIndex = 352
        Me.Label119.Text = "Opciones que Afectan las Ventas"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Gray
        Me.Label117.Location = New System.Drawing.Point(19, 30)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(225, 17)
        Me.Label117.TabIndex = 351
        Me.Label117.Text = "Opciones que Afectan el Inventario"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label83.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Location = New System.Drawing.Point(0, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(736, 20)
        Me.Label83.TabIndex = 313
        Me.Label83.Text = "Opciones Permitidas en el desempeño global del Programa"
        '
        'chkventasbajocosto
        '
        Me.chkventasbajocosto.AutoSize = True
        Me.chkventasbajocosto.Enabled = False
        Me.chkventasbajocosto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkventasbajocosto.Location = New System.Drawing.Point(30, 228)
        Me.chkventasbajocosto.Name = "chkventasbajocosto"
        Me.chkventasbajocosto.Size = New System.Drawing.Size(353, 21)
        Me.chkventasbajocosto.TabIndex = 307
        Me.chkventasbajocosto.Text = "Vender Productos con Precios de Venta inferior al costo"
        Me.chkventasbajocosto.UseVisualStyleBackColor = True
        '
        'chkimpuesto
        '
        Me.chkimpuesto.AutoSize = True
        Me.chkimpuesto.Enabled = False
        Me.chkimpuesto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkimpuesto.ForeColor = System.Drawing.Color.Blue
        Me.chkimpuesto.Location = New System.Drawing.Point(30, 250)
        Me.chkimpuesto.Name = "chkimpuesto"
        Me.chkimpuesto.Size = New System.Drawing.Size(349, 21)
        Me.chkimpuesto.TabIndex = 286
        Me.chkimpuesto.Text = "No Incluir Impuestos al facturar (Hacer ventas Exentas) "
        Me.chkimpuesto.UseVisualStyleBackColor = True
        '
        'chkpreciossiniva
        '
        Me.chkpreciossiniva.AutoSize = True
        Me.chkpreciossiniva.Enabled = False
        Me.chkpreciossiniva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpreciossiniva.Location = New System.Drawing.Point(30, 50)
        Me.chkpreciossiniva.Name = "chkpreciossiniva"
        Me.chkpreciossiniva.Size = New System.Drawing.Size(235, 21)
        Me.chkpreciossiniva.TabIndex = 282
        Me.chkpreciossiniva.Text = "Precios de Venta con  Iva incluido"
        Me.chkpreciossiniva.UseVisualStyleBackColor = True
        '
        'chkduplicatecode
        '
        Me.chkduplicatecode.AutoSize = True
        Me.chkduplicatecode.Enabled = False
        Me.chkduplicatecode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkduplicatecode.Location = New System.Drawing.Point(30, 272)
        Me.chkduplicatecode.Name = "chkduplicatecode"
        Me.chkduplicatecode.Size = New System.Drawing.Size(261, 21)
        Me.chkduplicatecode.TabIndex = 280
        Me.chkduplicatecode.Text = "No permitir código duplicado en ventas"
        Me.chkduplicatecode.UseVisualStyleBackColor = True
        '
        'chkrefeshow
        '
        Me.chkrefeshow.AutoSize = True
        Me.chkrefeshow.Enabled = False
        Me.chkrefeshow.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkrefeshow.Location = New System.Drawing.Point(30, 206)
        Me.chkrefeshow.Name = "chkrefeshow"
        Me.chkrefeshow.Size = New System.Drawing.Size(318, 21)
        Me.chkrefeshow.TabIndex = 278
        Me.chkrefeshow.Text = "Permitir Facturar en Moneda distinta a la Principal"
        Me.chkrefeshow.UseVisualStyleBackColor = True
        '
        'chkmenos
        '
        Me.chkmenos.AutoSize = True
        Me.chkmenos.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkmenos.Enabled = False
        Me.chkmenos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkmenos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkmenos.Location = New System.Drawing.Point(30, 71)
        Me.chkmenos.Name = "chkmenos"
        Me.chkmenos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkmenos.Size = New System.Drawing.Size(342, 21)
        Me.chkmenos.TabIndex = 271
        Me.chkmenos.Text = "Permitir vender Productos sin existencia (en Negativo)"
        Me.chkmenos.UseVisualStyleBackColor = False
        '
        'chkpvp2
        '
        Me.chkpvp2.AutoSize = True
        Me.chkpvp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkpvp2.Enabled = False
        Me.chkpvp2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpvp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkpvp2.Location = New System.Drawing.Point(30, 92)
        Me.chkpvp2.Name = "chkpvp2"
        Me.chkpvp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkpvp2.Size = New System.Drawing.Size(324, 21)
        Me.chkpvp2.TabIndex = 275
        Me.chkpvp2.Text = "Definir el Precio 2  (Como Precio predeterminado) "
        Me.chkpvp2.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.chkenviafinal)
        Me.TabPage9.Controls.Add(Me.chkenviainicio)
        Me.TabPage9.Controls.Add(Me.Label163)
        Me.TabPage9.Controls.Add(Me.Label110)
        Me.TabPage9.Controls.Add(Me.chkenviar)
        Me.TabPage9.Controls.Add(Me.lblinternet1)
        Me.TabPage9.Controls.Add(Me.GroupBox3)
        Me.TabPage9.Controls.Add(Me.GroupBox1)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(736, 436)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Internet"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'chkenviafinal
        '
        Me.chkenviafinal.AutoSize = True
        Me.chkenviafinal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviafinal.Enabled = False
        Me.chkenviafinal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviafinal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviafinal.Location = New System.Drawing.Point(144, 77)
        Me.chkenviafinal.Name = "chkenviafinal"
        Me.chkenviafinal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviafinal.Size = New System.Drawing.Size(123, 21)
        Me.chkenviafinal.TabIndex = 278
        Me.chkenviafinal.Text = "Al finalizar el día"
        Me.chkenviafinal.UseVisualStyleBackColor = False
        '
        'chkenviainicio
        '
        Me.chkenviainicio.AutoSize = True
        Me.chkenviainicio.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviainicio.Enabled = False
        Me.chkenviainicio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviainicio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviainicio.Location = New System.Drawing.Point(22, 77)
        Me.chkenviainicio.Name = "chkenviainicio"
        Me.chkenviainicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviainicio.Size = New System.Drawing.Size(112, 21)
        Me.chkenviainicio.TabIndex = 279
        Me.chkenviainicio.Text = "Al Iniciar el día"
        Me.chkenviainicio.UseVisualStyleBackColor = False
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ForeColor = System.Drawing.Color.Gray
        Me.Label163.Location = New System.Drawing.Point(19, 30)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(95, 17)
        Me.Label163.TabIndex = 315
        Me.Label163.Text = "Configuración"
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label110.Location = New System.Drawing.Point(19, 275)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(261, 66)
        Me.Label110.TabIndex = 314
        Me.Label110.Text = "La Configuración de Correo depende del tipo de servidor de correo que esté utiliz" &
    "ando, para configurarlo estos datos debe conocer la Información de servidor y pr" &
    "otocolos" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'chkenviar
        '
        Me.chkenviar.AutoSize = True
        Me.chkenviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkenviar.Enabled = False
        Me.chkenviar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkenviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkenviar.Location = New System.Drawing.Point(22, 50)
        Me.chkenviar.Name = "chkenviar"
        Me.chkenviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkenviar.Size = New System.Drawing.Size(192, 21)
        Me.chkenviar.TabIndex = 277
        Me.chkenviar.Text = "Enviar Información al correo"
        Me.chkenviar.UseVisualStyleBackColor = False
        '
        'lblinternet1
        '
        Me.lblinternet1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.lblinternet1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblinternet1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblinternet1.ForeColor = System.Drawing.Color.White
        Me.lblinternet1.Location = New System.Drawing.Point(0, 0)
        Me.lblinternet1.Name = "lblinternet1"
        Me.lblinternet1.Size = New System.Drawing.Size(736, 20)
        Me.lblinternet1.TabIndex = 313
        Me.lblinternet1.Text = "Opciones de Informes y Correo Electrónico"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chksend10)
        Me.GroupBox3.Controls.Add(Me.chksend8)
        Me.GroupBox3.Controls.Add(Me.chksend9)
        Me.GroupBox3.Controls.Add(Me.lbldatosenviasend)
        Me.GroupBox3.Controls.Add(Me.chksend6)
        Me.GroupBox3.Controls.Add(Me.chksend5)
        Me.GroupBox3.Controls.Add(Me.chksend4)
        Me.GroupBox3.Controls.Add(Me.chksend2)
        Me.GroupBox3.Controls.Add(Me.chksend7)
        Me.GroupBox3.Controls.Add(Me.chksend3)
        Me.GroupBox3.Controls.Add(Me.chksend1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(22, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 167)
        Me.GroupBox3.TabIndex = 286
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Información que Requiero"
        '
        'chksend10
        '
        Me.chksend10.AutoSize = True
        Me.chksend10.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend10.Enabled = False
        Me.chksend10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend10.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend10.Location = New System.Drawing.Point(198, 120)
        Me.chksend10.Name = "chksend10"
        Me.chksend10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend10.Size = New System.Drawing.Size(90, 19)
        Me.chksend10.TabIndex = 326
        Me.chksend10.Text = "No Definido"
        Me.chksend10.UseVisualStyleBackColor = False
        Me.chksend10.Visible = False
        '
        'chksend8
        '
        Me.chksend8.AutoSize = True
        Me.chksend8.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend8.Enabled = False
        Me.chksend8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend8.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend8.Location = New System.Drawing.Point(198, 140)
        Me.chksend8.Name = "chksend8"
        Me.chksend8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend8.Size = New System.Drawing.Size(90, 19)
        Me.chksend8.TabIndex = 325
        Me.chksend8.Text = "No Definido"
        Me.chksend8.UseVisualStyleBackColor = False
        Me.chksend8.Visible = False
        '
        'chksend9
        '
        Me.chksend9.AutoSize = True
        Me.chksend9.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend9.Enabled = False
        Me.chksend9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend9.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend9.Location = New System.Drawing.Point(198, 106)
        Me.chksend9.Name = "chksend9"
        Me.chksend9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend9.Size = New System.Drawing.Size(90, 19)
        Me.chksend9.TabIndex = 324
        Me.chksend9.Text = "No Definido"
        Me.chksend9.UseVisualStyleBackColor = False
        Me.chksend9.Visible = False
        '
        'lbldatosenviasend
        '
        Me.lbldatosenviasend.AutoSize = True
        Me.lbldatosenviasend.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldatosenviasend.Location = New System.Drawing.Point(166, 142)
        Me.lbldatosenviasend.Name = "lbldatosenviasend"
        Me.lbldatosenviasend.Size = New System.Drawing.Size(78, 17)
        Me.lbldatosenviasend.TabIndex = 323
        Me.lbldatosenviasend.Text = "1000000000"
        Me.lbldatosenviasend.Visible = False
        '
        'chksend6
        '
        Me.chksend6.AutoSize = True
        Me.chksend6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend6.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend6.Location = New System.Drawing.Point(20, 120)
        Me.chksend6.Name = "chksend6"
        Me.chksend6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend6.Size = New System.Drawing.Size(129, 19)
        Me.chksend6.TabIndex = 322
        Me.chksend6.Text = "Cuentas por Cobrar"
        Me.chksend6.UseVisualStyleBackColor = False
        '
        'chksend5
        '
        Me.chksend5.AutoSize = True
        Me.chksend5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend5.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend5.Location = New System.Drawing.Point(20, 100)
        Me.chksend5.Name = "chksend5"
        Me.chksend5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend5.Size = New System.Drawing.Size(173, 19)
        Me.chksend5.TabIndex = 321
        Me.chksend5.Text = "Lista de Productos Vencidos"
        Me.chksend5.UseVisualStyleBackColor = False
        '
        'chksend4
        '
        Me.chksend4.AutoSize = True
        Me.chksend4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend4.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend4.Location = New System.Drawing.Point(20, 80)
        Me.chksend4.Name = "chksend4"
        Me.chksend4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend4.Size = New System.Drawing.Size(177, 19)
        Me.chksend4.TabIndex = 320
        Me.chksend4.Text = "Lista de Productos Agotados"
        Me.chksend4.UseVisualStyleBackColor = False
        '
        'chksend2
        '
        Me.chksend2.AutoSize = True
        Me.chksend2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend2.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend2.Location = New System.Drawing.Point(20, 40)
        Me.chksend2.Name = "chksend2"
        Me.chksend2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend2.Size = New System.Drawing.Size(148, 19)
        Me.chksend2.TabIndex = 319
        Me.chksend2.Text = "Reporte Administrativo"
        Me.chksend2.UseVisualStyleBackColor = False
        '
        'chksend7
        '
        Me.chksend7.AutoSize = True
        Me.chksend7.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend7.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend7.Location = New System.Drawing.Point(20, 140)
        Me.chksend7.Name = "chksend7"
        Me.chksend7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend7.Size = New System.Drawing.Size(140, 19)
        Me.chksend7.TabIndex = 318
        Me.chksend7.Text = "Informe de Seguridad"
        Me.chksend7.UseVisualStyleBackColor = False
        '
        'chksend3
        '
        Me.chksend3.AutoSize = True
        Me.chksend3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend3.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend3.Location = New System.Drawing.Point(20, 60)
        Me.chksend3.Name = "chksend3"
        Me.chksend3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend3.Size = New System.Drawing.Size(219, 19)
        Me.chksend3.TabIndex = 317
        Me.chksend3.Text = "Reporte de Ventas por departamento"
        Me.chksend3.UseVisualStyleBackColor = False
        '
        'chksend1
        '
        Me.chksend1.AutoSize = True
        Me.chksend1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chksend1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chksend1.ForeColor = System.Drawing.Color.MediumBlue
        Me.chksend1.Location = New System.Drawing.Point(20, 20)
        Me.chksend1.Name = "chksend1"
        Me.chksend1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chksend1.Size = New System.Drawing.Size(169, 19)
        Me.chksend1.TabIndex = 316
        Me.chksend1.Text = "Resumen financiero del día"
        Me.chksend1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.txtfrom)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label77)
        Me.GroupBox1.Controls.Add(Me.txtrecip)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(297, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 318)
        Me.GroupBox1.TabIndex = 280
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuración de Correo Electronico"
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.DarkGray
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Location = New System.Drawing.Point(19, 62)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(323, 19)
        Me.Label76.TabIndex = 365
        Me.Label76.Text = "Dirección de Correo que recibe"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtfrom
        '
        Me.txtfrom.AutoSize = True
        Me.txtfrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfrom.ForeColor = System.Drawing.Color.Green
        Me.txtfrom.Location = New System.Drawing.Point(16, 36)
        Me.txtfrom.Name = "txtfrom"
        Me.txtfrom.Size = New System.Drawing.Size(170, 17)
        Me.txtfrom.TabIndex = 9
        Me.txtfrom.Text = "programa@programa.com"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(25, 291)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(130, 17)
        Me.LinkLabel2.TabIndex = 7
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Almacenar Cambios"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(181, 291)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(168, 17)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Comprobar Configuración"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label123)
        Me.GroupBox2.Controls.Add(Me.chkssl)
    End Sub

End Class

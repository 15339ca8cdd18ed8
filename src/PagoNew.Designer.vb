<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PagoNew
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblPedidoE = New System.Windows.Forms.Label()
        Me.LblCap1 = New System.Windows.Forms.Label()
        Me.lblidcl = New System.Windows.Forms.Label()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.LblNcliente = New System.Windows.Forms.Label()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.TxtRif = New System.Windows.Forms.TextBox()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.TxtDirv = New System.Windows.Forms.TextBox()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.TxtTelV = New System.Windows.Forms.TextBox()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.lblidvende = New System.Windows.Forms.Label()
        Me.LblCap8 = New System.Windows.Forms.Label()
        Me.txtotrosmsg = New System.Windows.Forms.TextBox()
        Me.LblCap9 = New System.Windows.Forms.Label()
        Me.lblsub = New System.Windows.Forms.Label()
        Me.LblCap10 = New System.Windows.Forms.Label()
        Me.lblprd = New System.Windows.Forms.Label()
        Me.LblCap11 = New System.Windows.Forms.Label()
        Me.lbldesc1 = New System.Windows.Forms.Label()
        Me.LblCap12 = New System.Windows.Forms.Label()
        Me.lbliva = New System.Windows.Forms.Label()
        Me.LblCap13 = New System.Windows.Forms.Label()
        Me.LblFinal = New System.Windows.Forms.Label()
        Me.LblPredefinirPagos = New System.Windows.Forms.Label()
        Me.LblCap14 = New System.Windows.Forms.Label()
        Me.cmbforma = New System.Windows.Forms.ComboBox()
        Me.LblCap15 = New System.Windows.Forms.Label()
        Me.cmbmoneda = New System.Windows.Forms.ComboBox()
        Me.LblCap16 = New System.Windows.Forms.Label()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.LblCap17 = New System.Windows.Forms.Label()
        Me.txtref = New System.Windows.Forms.TextBox()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.btnquitar = New System.Windows.Forms.Button()
        Me.dbpagos = New System.Windows.Forms.DataGridView()
        Me.LblCap18 = New System.Windows.Forms.Label()
        Me.lbltotpagado = New System.Windows.Forms.Label()
        Me.LblCap19 = New System.Windows.Forms.Label()
        Me.lblresta = New System.Windows.Forms.Label()
        Me.cmdfacturar = New System.Windows.Forms.Button()
        Me.cmdcancelar = New System.Windows.Forms.Button()
        CType(Me.dbpagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblPedidoE
        '
        Me.LblPedidoE.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPedidoE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPedidoE.Location = New System.Drawing.Point(10, 8)
        Me.LblPedidoE.Name = "LblPedidoE"
        Me.LblPedidoE.Size = New System.Drawing.Size(260, 20)
        Me.LblPedidoE.TabIndex = 0
        Me.LblPedidoE.Text = ""
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 34)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(80, 20)
        Me.LblCap1.TabIndex = 1
        Me.LblCap1.Text = "ID Cliente:"
        '
        'lblidcl
        '
        Me.lblidcl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidcl.Location = New System.Drawing.Point(94, 34)
        Me.lblidcl.Name = "lblidcl"
        Me.lblidcl.Size = New System.Drawing.Size(280, 20)
        Me.lblidcl.TabIndex = 2
        Me.lblidcl.Text = "0"
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(10, 58)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(80, 20)
        Me.LblCap2.TabIndex = 3
        Me.LblCap2.Text = "Cliente:"
        '
        'LblNcliente
        '
        Me.LblNcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNcliente.Location = New System.Drawing.Point(94, 58)
        Me.LblNcliente.Name = "LblNcliente"
        Me.LblNcliente.Size = New System.Drawing.Size(280, 20)
        Me.LblNcliente.TabIndex = 4
        Me.LblNcliente.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(10, 82)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(80, 20)
        Me.LblCap3.TabIndex = 5
        Me.LblCap3.Text = "RIF/CI:"
        '
        'TxtRif
        '
        Me.TxtRif.Location = New System.Drawing.Point(94, 82)
        Me.TxtRif.Name = "TxtRif"
        Me.TxtRif.Size = New System.Drawing.Size(280, 20)
        Me.TxtRif.TabIndex = 6
        Me.TxtRif.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(10, 106)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(80, 20)
        Me.LblCap4.TabIndex = 7
        Me.LblCap4.Text = "Dirección:"
        '
        'TxtDirv
        '
        Me.TxtDirv.Location = New System.Drawing.Point(94, 106)
        Me.TxtDirv.Name = "TxtDirv"
        Me.TxtDirv.Size = New System.Drawing.Size(280, 20)
        Me.TxtDirv.TabIndex = 8
        Me.TxtDirv.Text = ""
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(10, 130)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(80, 20)
        Me.LblCap5.TabIndex = 9
        Me.LblCap5.Text = "Teléfono:"
        '
        'TxtTelV
        '
        Me.TxtTelV.Location = New System.Drawing.Point(94, 130)
        Me.TxtTelV.Name = "TxtTelV"
        Me.TxtTelV.Size = New System.Drawing.Size(280, 20)
        Me.TxtTelV.TabIndex = 10
        Me.TxtTelV.Text = ""
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(10, 154)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(80, 20)
        Me.LblCap6.TabIndex = 11
        Me.LblCap6.Text = "Correo:"
        '
        'LblEmail
        '
        Me.LblEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEmail.Location = New System.Drawing.Point(94, 154)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(280, 20)
        Me.LblEmail.TabIndex = 12
        Me.LblEmail.Text = ""
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(10, 178)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(80, 20)
        Me.LblCap7.TabIndex = 13
        Me.LblCap7.Text = "Vendedor:"
        '
        'lblidvende
        '
        Me.lblidvende.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidvende.Location = New System.Drawing.Point(94, 178)
        Me.lblidvende.Name = "lblidvende"
        Me.lblidvende.Size = New System.Drawing.Size(280, 20)
        Me.lblidvende.TabIndex = 14
        Me.lblidvende.Text = "0"
        '
        'LblCap8
        '
        Me.LblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap8.Location = New System.Drawing.Point(10, 202)
        Me.LblCap8.Name = "LblCap8"
        Me.LblCap8.Size = New System.Drawing.Size(80, 20)
        Me.LblCap8.TabIndex = 15
        Me.LblCap8.Text = "Mensaje:"
        '
        'txtotrosmsg
        '
        Me.txtotrosmsg.Location = New System.Drawing.Point(94, 202)
        Me.txtotrosmsg.Name = "txtotrosmsg"
        Me.txtotrosmsg.Size = New System.Drawing.Size(280, 20)
        Me.txtotrosmsg.TabIndex = 16
        Me.txtotrosmsg.Text = ""
        '
        'LblCap9
        '
        Me.LblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap9.Location = New System.Drawing.Point(420, 34)
        Me.LblCap9.Name = "LblCap9"
        Me.LblCap9.Size = New System.Drawing.Size(130, 20)
        Me.LblCap9.TabIndex = 17
        Me.LblCap9.Text = "Sub Total:"
        '
        'lblsub
        '
        Me.lblsub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblsub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblsub.Location = New System.Drawing.Point(554, 34)
        Me.lblsub.Name = "lblsub"
        Me.lblsub.Size = New System.Drawing.Size(180, 20)
        Me.lblsub.TabIndex = 18
        Me.lblsub.Text = "0"
        '
        'LblCap10
        '
        Me.LblCap10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap10.Location = New System.Drawing.Point(420, 58)
        Me.LblCap10.Name = "LblCap10"
        Me.LblCap10.Size = New System.Drawing.Size(130, 20)
        Me.LblCap10.TabIndex = 19
        Me.LblCap10.Text = "% Descuento:"
        '
        'lblprd
        '
        Me.lblprd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblprd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblprd.Location = New System.Drawing.Point(554, 58)
        Me.lblprd.Name = "lblprd"
        Me.lblprd.Size = New System.Drawing.Size(180, 20)
        Me.lblprd.TabIndex = 20
        Me.lblprd.Text = "0"
        '
        'LblCap11
        '
        Me.LblCap11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap11.Location = New System.Drawing.Point(420, 82)
        Me.LblCap11.Name = "LblCap11"
        Me.LblCap11.Size = New System.Drawing.Size(130, 20)
        Me.LblCap11.TabIndex = 21
        Me.LblCap11.Text = "Descuento:"
        '
        'lbldesc1
        '
        Me.lbldesc1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbldesc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbldesc1.Location = New System.Drawing.Point(554, 82)
        Me.lbldesc1.Name = "lbldesc1"
        Me.lbldesc1.Size = New System.Drawing.Size(180, 20)
        Me.lbldesc1.TabIndex = 22
        Me.lbldesc1.Text = "0"
        '
        'LblCap12
        '
        Me.LblCap12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap12.Location = New System.Drawing.Point(420, 106)
        Me.LblCap12.Name = "LblCap12"
        Me.LblCap12.Size = New System.Drawing.Size(130, 20)
        Me.LblCap12.TabIndex = 23
        Me.LblCap12.Text = "Impuestos:"
        '
        'lbliva
        '
        Me.lbliva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbliva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbliva.Location = New System.Drawing.Point(554, 106)
        Me.lbliva.Name = "lbliva"
        Me.lbliva.Size = New System.Drawing.Size(180, 20)
        Me.lbliva.TabIndex = 24
        Me.lbliva.Text = "0"
        '
        'LblCap13
        '
        Me.LblCap13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap13.Location = New System.Drawing.Point(420, 134)
        Me.LblCap13.Name = "LblCap13"
        Me.LblCap13.Size = New System.Drawing.Size(130, 28)
        Me.LblCap13.TabIndex = 25
        Me.LblCap13.Text = "Total a Pagar:"
        '
        'LblFinal
        '
        Me.LblFinal.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFinal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblFinal.Location = New System.Drawing.Point(554, 134)
        Me.LblFinal.Name = "LblFinal"
        Me.LblFinal.Size = New System.Drawing.Size(180, 28)
        Me.LblFinal.TabIndex = 26
        Me.LblFinal.Text = "0"
        '
        'LblPredefinirPagos
        '
        Me.LblPredefinirPagos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPredefinirPagos.Location = New System.Drawing.Point(554, 170)
        Me.LblPredefinirPagos.Name = "LblPredefinirPagos"
        Me.LblPredefinirPagos.Size = New System.Drawing.Size(20, 20)
        Me.LblPredefinirPagos.TabIndex = 27
        Me.LblPredefinirPagos.Text = "0"
        Me.LblPredefinirPagos.Visible = False
        '
        'LblCap14
        '
        Me.LblCap14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap14.Location = New System.Drawing.Point(10, 236)
        Me.LblCap14.Name = "LblCap14"
        Me.LblCap14.Size = New System.Drawing.Size(90, 20)
        Me.LblCap14.TabIndex = 28
        Me.LblCap14.Text = "Forma de pago"
        '
        'cmbforma
        '
        Me.cmbforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbforma.Location = New System.Drawing.Point(104, 236)
        Me.cmbforma.Name = "cmbforma"
        Me.cmbforma.Size = New System.Drawing.Size(170, 21)
        Me.cmbforma.TabIndex = 29
        '
        'LblCap15
        '
        Me.LblCap15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap15.Location = New System.Drawing.Point(280, 236)
        Me.LblCap15.Name = "LblCap15"
        Me.LblCap15.Size = New System.Drawing.Size(55, 20)
        Me.LblCap15.TabIndex = 30
        Me.LblCap15.Text = "Moneda"
        '
        'cmbmoneda
        '
        Me.cmbmoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmoneda.Location = New System.Drawing.Point(339, 236)
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(90, 21)
        Me.cmbmoneda.TabIndex = 31
        '
        'LblCap16
        '
        Me.LblCap16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap16.Location = New System.Drawing.Point(432, 236)
        Me.LblCap16.Name = "LblCap16"
        Me.LblCap16.Size = New System.Drawing.Size(45, 20)
        Me.LblCap16.TabIndex = 32
        Me.LblCap16.Text = "Monto"
        '
        'txtmonto
        '
        Me.txtmonto.Location = New System.Drawing.Point(481, 236)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(90, 20)
        Me.txtmonto.TabIndex = 33
        Me.txtmonto.Text = ""
        '
        'LblCap17
        '
        Me.LblCap17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap17.Location = New System.Drawing.Point(10, 264)
        Me.LblCap17.Name = "LblCap17"
        Me.LblCap17.Size = New System.Drawing.Size(90, 20)
        Me.LblCap17.TabIndex = 34
        Me.LblCap17.Text = "Referencia"
        '
        'txtref
        '
        Me.txtref.Location = New System.Drawing.Point(104, 264)
        Me.txtref.Name = "txtref"
        Me.txtref.Size = New System.Drawing.Size(170, 20)
        Me.txtref.TabIndex = 35
        Me.txtref.Text = ""
        '
        'btnagregar
        '
        Me.btnagregar.Location = New System.Drawing.Point(481, 262)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(90, 24)
        Me.btnagregar.TabIndex = 36
        Me.btnagregar.Text = "Agregar"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'btnquitar
        '
        Me.btnquitar.Location = New System.Drawing.Point(577, 262)
        Me.btnquitar.Name = "btnquitar"
        Me.btnquitar.Size = New System.Drawing.Size(90, 24)
        Me.btnquitar.TabIndex = 37
        Me.btnquitar.Text = "Quitar"
        Me.btnquitar.UseVisualStyleBackColor = True
        '
        'dbpagos
        '
        Me.dbpagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbpagos.AllowUserToAddRows = False
        Me.dbpagos.AllowUserToDeleteRows = False
        Me.dbpagos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbpagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbpagos.ReadOnly = True
        Me.dbpagos.RowHeadersVisible = False
        Me.dbpagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbpagos.Location = New System.Drawing.Point(10, 294)
        Me.dbpagos.Name = "dbpagos"
        Me.dbpagos.Size = New System.Drawing.Size(740, 150)
        Me.dbpagos.TabIndex = 38
        '
        'LblCap18
        '
        Me.LblCap18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap18.Location = New System.Drawing.Point(380, 452)
        Me.LblCap18.Name = "LblCap18"
        Me.LblCap18.Size = New System.Drawing.Size(150, 20)
        Me.LblCap18.TabIndex = 39
        Me.LblCap18.Text = "Total Pagado:"
        '
        'lbltotpagado
        '
        Me.lbltotpagado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltotpagado.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotpagado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltotpagado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltotpagado.Location = New System.Drawing.Point(534, 452)
        Me.lbltotpagado.Name = "lbltotpagado"
        Me.lbltotpagado.Size = New System.Drawing.Size(150, 20)
        Me.lbltotpagado.TabIndex = 40
        Me.lbltotpagado.Text = ""
        '
        'LblCap19
        '
        Me.LblCap19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap19.Location = New System.Drawing.Point(380, 476)
        Me.LblCap19.Name = "LblCap19"
        Me.LblCap19.Size = New System.Drawing.Size(150, 20)
        Me.LblCap19.TabIndex = 41
        Me.LblCap19.Text = "Resta / Vuelto:"
        '
        'lblresta
        '
        Me.lblresta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblresta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblresta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblresta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblresta.Location = New System.Drawing.Point(534, 476)
        Me.lblresta.Name = "lblresta"
        Me.lblresta.Size = New System.Drawing.Size(150, 20)
        Me.lblresta.TabIndex = 42
        Me.lblresta.Text = ""
        '
        'cmdfacturar
        '
        Me.cmdfacturar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdfacturar.Location = New System.Drawing.Point(540, 530)
        Me.cmdfacturar.Name = "cmdfacturar"
        Me.cmdfacturar.Size = New System.Drawing.Size(100, 30)
        Me.cmdfacturar.TabIndex = 43
        Me.cmdfacturar.Text = "Facturar"
        Me.cmdfacturar.UseVisualStyleBackColor = True
        '
        'cmdcancelar
        '
        Me.cmdcancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcancelar.Location = New System.Drawing.Point(650, 530)
        Me.cmdcancelar.Name = "cmdcancelar"
        Me.cmdcancelar.Size = New System.Drawing.Size(100, 30)
        Me.cmdcancelar.TabIndex = 44
        Me.cmdcancelar.Text = "Cancelar"
        Me.cmdcancelar.UseVisualStyleBackColor = True
        '
        'PagoNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 570)
        Me.Controls.Add(Me.LblPedidoE)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.lblidcl)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.LblNcliente)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.TxtRif)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.TxtDirv)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.TxtTelV)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.LblEmail)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.lblidvende)
        Me.Controls.Add(Me.LblCap8)
        Me.Controls.Add(Me.txtotrosmsg)
        Me.Controls.Add(Me.LblCap9)
        Me.Controls.Add(Me.lblsub)
        Me.Controls.Add(Me.LblCap10)
        Me.Controls.Add(Me.lblprd)
        Me.Controls.Add(Me.LblCap11)
        Me.Controls.Add(Me.lbldesc1)
        Me.Controls.Add(Me.LblCap12)
        Me.Controls.Add(Me.lbliva)
        Me.Controls.Add(Me.LblCap13)
        Me.Controls.Add(Me.LblFinal)
        Me.Controls.Add(Me.LblPredefinirPagos)
        Me.Controls.Add(Me.LblCap14)
        Me.Controls.Add(Me.cmbforma)
        Me.Controls.Add(Me.LblCap15)
        Me.Controls.Add(Me.cmbmoneda)
        Me.Controls.Add(Me.LblCap16)
        Me.Controls.Add(Me.txtmonto)
        Me.Controls.Add(Me.LblCap17)
        Me.Controls.Add(Me.txtref)
        Me.Controls.Add(Me.btnagregar)
        Me.Controls.Add(Me.btnquitar)
        Me.Controls.Add(Me.dbpagos)
        Me.Controls.Add(Me.LblCap18)
        Me.Controls.Add(Me.lbltotpagado)
        Me.Controls.Add(Me.LblCap19)
        Me.Controls.Add(Me.lblresta)
        Me.Controls.Add(Me.cmdfacturar)
        Me.Controls.Add(Me.cmdcancelar)
        Me.Name = "PagoNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Procesar Pago y Facturar"
        CType(Me.dbpagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblPedidoE As System.Windows.Forms.Label
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents lblidcl As System.Windows.Forms.Label
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents LblNcliente As System.Windows.Forms.Label
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents TxtRif As System.Windows.Forms.TextBox
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents TxtDirv As System.Windows.Forms.TextBox
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents TxtTelV As System.Windows.Forms.TextBox
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents lblidvende As System.Windows.Forms.Label
    Friend WithEvents LblCap8 As System.Windows.Forms.Label
    Friend WithEvents txtotrosmsg As System.Windows.Forms.TextBox
    Friend WithEvents LblCap9 As System.Windows.Forms.Label
    Friend WithEvents lblsub As System.Windows.Forms.Label
    Friend WithEvents LblCap10 As System.Windows.Forms.Label
    Friend WithEvents lblprd As System.Windows.Forms.Label
    Friend WithEvents LblCap11 As System.Windows.Forms.Label
    Friend WithEvents lbldesc1 As System.Windows.Forms.Label
    Friend WithEvents LblCap12 As System.Windows.Forms.Label
    Friend WithEvents lbliva As System.Windows.Forms.Label
    Friend WithEvents LblCap13 As System.Windows.Forms.Label
    Friend WithEvents LblFinal As System.Windows.Forms.Label
    Friend WithEvents LblPredefinirPagos As System.Windows.Forms.Label
    Friend WithEvents LblCap14 As System.Windows.Forms.Label
    Friend WithEvents cmbforma As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap15 As System.Windows.Forms.Label
    Friend WithEvents cmbmoneda As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap16 As System.Windows.Forms.Label
    Friend WithEvents txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents LblCap17 As System.Windows.Forms.Label
    Friend WithEvents txtref As System.Windows.Forms.TextBox
    Friend WithEvents btnagregar As System.Windows.Forms.Button
    Friend WithEvents btnquitar As System.Windows.Forms.Button
    Friend WithEvents dbpagos As System.Windows.Forms.DataGridView
    Friend WithEvents LblCap18 As System.Windows.Forms.Label
    Friend WithEvents lbltotpagado As System.Windows.Forms.Label
    Friend WithEvents LblCap19 As System.Windows.Forms.Label
    Friend WithEvents lblresta As System.Windows.Forms.Label
    Friend WithEvents cmdfacturar As System.Windows.Forms.Button
    Friend WithEvents cmdcancelar As System.Windows.Forms.Button
End Class

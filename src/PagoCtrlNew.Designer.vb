<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PagoCtrlNew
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
        Me.LblTipo = New System.Windows.Forms.Label()
        Me.LblAmbito = New System.Windows.Forms.Label()
        Me.LblCap1 = New System.Windows.Forms.Label()
        Me.LblNrodoc = New System.Windows.Forms.Label()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.LblFechaInicio = New System.Windows.Forms.Label()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.LblCedulaNro = New System.Windows.Forms.Label()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.LblTipoDoc = New System.Windows.Forms.Label()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.LblOperador = New System.Windows.Forms.Label()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.LblEstation = New System.Windows.Forms.Label()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.LblTasaCambio = New System.Windows.Forms.Label()
        Me.LblCap8 = New System.Windows.Forms.Label()
        Me.LblPedidoE = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.LblDeudaInicial = New System.Windows.Forms.Label()
        Me.LblCap9 = New System.Windows.Forms.Label()
        Me.LblPagosPrevios = New System.Windows.Forms.Label()
        Me.LblCap10 = New System.Windows.Forms.Label()
        Me.LblFinal = New System.Windows.Forms.Label()
        Me.LblCap11 = New System.Windows.Forms.Label()
        Me.lblafavorA = New System.Windows.Forms.Label()
        Me.LblCap12 = New System.Windows.Forms.Label()
        Me.lblafavorB = New System.Windows.Forms.Label()
        Me.LblCap13 = New System.Windows.Forms.Label()
        Me.lblafavorC = New System.Windows.Forms.Label()
        Me.LblCap14 = New System.Windows.Forms.Label()
        Me.LblTotSaldoAFavor = New System.Windows.Forms.Label()
        Me.LblEntraoSale = New System.Windows.Forms.Label()
        Me.LblCondicionarMonedas = New System.Windows.Forms.Label()
        Me.lblcodigoclass = New System.Windows.Forms.Label()
        Me.LblRegistarenMOneda = New System.Windows.Forms.Label()
        Me.lbllocalid = New System.Windows.Forms.Label()
        Me.LblNewParametrosX = New System.Windows.Forms.Label()
        Me.LblCap15 = New System.Windows.Forms.Label()
        Me.cmbforma = New System.Windows.Forms.ComboBox()
        Me.LblCap16 = New System.Windows.Forms.Label()
        Me.cmbmoneda = New System.Windows.Forms.ComboBox()
        Me.LblCap17 = New System.Windows.Forms.Label()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.LblCap18 = New System.Windows.Forms.Label()
        Me.txtref = New System.Windows.Forms.TextBox()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.btnquitar = New System.Windows.Forms.Button()
        Me.dbpagos = New System.Windows.Forms.DataGridView()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.lbltotpagado = New System.Windows.Forms.Label()
        Me.LblCap19 = New System.Windows.Forms.Label()
        Me.lblresta = New System.Windows.Forms.Label()
        Me.cmdprocesar = New System.Windows.Forms.Button()
        Me.cmdcancelar = New System.Windows.Forms.Button()
        CType(Me.dbpagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTipo
        '
        Me.LblTipo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTipo.Location = New System.Drawing.Point(10, 8)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(360, 20)
        Me.LblTipo.TabIndex = 0
        Me.LblTipo.Text = ""
        '
        'LblAmbito
        '
        Me.LblAmbito.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAmbito.Location = New System.Drawing.Point(380, 8)
        Me.LblAmbito.Name = "LblAmbito"
        Me.LblAmbito.Size = New System.Drawing.Size(200, 20)
        Me.LblAmbito.TabIndex = 1
        Me.LblAmbito.Text = ""
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 34)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(90, 20)
        Me.LblCap1.TabIndex = 2
        Me.LblCap1.Text = "Documento(s):"
        '
        'LblNrodoc
        '
        Me.LblNrodoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNrodoc.Location = New System.Drawing.Point(104, 34)
        Me.LblNrodoc.Name = "LblNrodoc"
        Me.LblNrodoc.Size = New System.Drawing.Size(250, 20)
        Me.LblNrodoc.TabIndex = 3
        Me.LblNrodoc.Text = ""
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(10, 58)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(90, 20)
        Me.LblCap2.TabIndex = 4
        Me.LblCap2.Text = "Fecha:"
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFechaInicio.Location = New System.Drawing.Point(104, 58)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(250, 20)
        Me.LblFechaInicio.TabIndex = 5
        Me.LblFechaInicio.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(10, 82)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(90, 20)
        Me.LblCap3.TabIndex = 6
        Me.LblCap3.Text = "RIF/CI:"
        '
        'LblCedulaNro
        '
        Me.LblCedulaNro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCedulaNro.Location = New System.Drawing.Point(104, 82)
        Me.LblCedulaNro.Name = "LblCedulaNro"
        Me.LblCedulaNro.Size = New System.Drawing.Size(250, 20)
        Me.LblCedulaNro.TabIndex = 7
        Me.LblCedulaNro.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(10, 106)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(90, 20)
        Me.LblCap4.TabIndex = 8
        Me.LblCap4.Text = "Tipo Doc.:"
        '
        'LblTipoDoc
        '
        Me.LblTipoDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTipoDoc.Location = New System.Drawing.Point(104, 106)
        Me.LblTipoDoc.Name = "LblTipoDoc"
        Me.LblTipoDoc.Size = New System.Drawing.Size(250, 20)
        Me.LblTipoDoc.TabIndex = 9
        Me.LblTipoDoc.Text = ""
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(10, 130)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(90, 20)
        Me.LblCap5.TabIndex = 10
        Me.LblCap5.Text = "Operador:"
        '
        'LblOperador
        '
        Me.LblOperador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOperador.Location = New System.Drawing.Point(104, 130)
        Me.LblOperador.Name = "LblOperador"
        Me.LblOperador.Size = New System.Drawing.Size(250, 20)
        Me.LblOperador.TabIndex = 11
        Me.LblOperador.Text = ""
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(10, 154)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(90, 20)
        Me.LblCap6.TabIndex = 12
        Me.LblCap6.Text = "Estación:"
        '
        'LblEstation
        '
        Me.LblEstation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEstation.Location = New System.Drawing.Point(104, 154)
        Me.LblEstation.Name = "LblEstation"
        Me.LblEstation.Size = New System.Drawing.Size(250, 20)
        Me.LblEstation.TabIndex = 13
        Me.LblEstation.Text = ""
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(10, 178)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(90, 20)
        Me.LblCap7.TabIndex = 14
        Me.LblCap7.Text = "Tasa Cambio:"
        '
        'LblTasaCambio
        '
        Me.LblTasaCambio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTasaCambio.Location = New System.Drawing.Point(104, 178)
        Me.LblTasaCambio.Name = "LblTasaCambio"
        Me.LblTasaCambio.Size = New System.Drawing.Size(250, 20)
        Me.LblTasaCambio.TabIndex = 15
        Me.LblTasaCambio.Text = ""
        '
        'LblCap8
        '
        Me.LblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap8.Location = New System.Drawing.Point(10, 202)
        Me.LblCap8.Name = "LblCap8"
        Me.LblCap8.Size = New System.Drawing.Size(90, 20)
        Me.LblCap8.TabIndex = 16
        Me.LblCap8.Text = "Pedido:"
        '
        'LblPedidoE
        '
        Me.LblPedidoE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPedidoE.Location = New System.Drawing.Point(104, 202)
        Me.LblPedidoE.Name = "LblPedidoE"
        Me.LblPedidoE.Size = New System.Drawing.Size(250, 20)
        Me.LblPedidoE.TabIndex = 17
        Me.LblPedidoE.Text = ""
        '
        'Lbl1
        '
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl1.Location = New System.Drawing.Point(380, 34)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(150, 20)
        Me.Lbl1.TabIndex = 18
        Me.Lbl1.Text = "Total Deuda"
        '
        'LblDeudaInicial
        '
        Me.LblDeudaInicial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDeudaInicial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblDeudaInicial.Location = New System.Drawing.Point(534, 34)
        Me.LblDeudaInicial.Name = "LblDeudaInicial"
        Me.LblDeudaInicial.Size = New System.Drawing.Size(180, 20)
        Me.LblDeudaInicial.TabIndex = 19
        Me.LblDeudaInicial.Text = "0"
        '
        'LblCap9
        '
        Me.LblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap9.Location = New System.Drawing.Point(380, 58)
        Me.LblCap9.Name = "LblCap9"
        Me.LblCap9.Size = New System.Drawing.Size(150, 20)
        Me.LblCap9.TabIndex = 20
        Me.LblCap9.Text = "Pagos Previos:"
        '
        'LblPagosPrevios
        '
        Me.LblPagosPrevios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPagosPrevios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblPagosPrevios.Location = New System.Drawing.Point(534, 58)
        Me.LblPagosPrevios.Name = "LblPagosPrevios"
        Me.LblPagosPrevios.Size = New System.Drawing.Size(180, 20)
        Me.LblPagosPrevios.TabIndex = 21
        Me.LblPagosPrevios.Text = "0"
        '
        'LblCap10
        '
        Me.LblCap10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap10.Location = New System.Drawing.Point(380, 82)
        Me.LblCap10.Name = "LblCap10"
        Me.LblCap10.Size = New System.Drawing.Size(150, 28)
        Me.LblCap10.TabIndex = 22
        Me.LblCap10.Text = "Total a Pagar:"
        '
        'LblFinal
        '
        Me.LblFinal.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFinal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFinal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblFinal.Location = New System.Drawing.Point(534, 82)
        Me.LblFinal.Name = "LblFinal"
        Me.LblFinal.Size = New System.Drawing.Size(180, 28)
        Me.LblFinal.TabIndex = 23
        Me.LblFinal.Text = "0"
        '
        'LblCap11
        '
        Me.LblCap11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap11.Location = New System.Drawing.Point(380, 116)
        Me.LblCap11.Name = "LblCap11"
        Me.LblCap11.Size = New System.Drawing.Size(150, 20)
        Me.LblCap11.TabIndex = 24
        Me.LblCap11.Text = "Saldo a favor A:"
        '
        'lblafavorA
        '
        Me.lblafavorA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblafavorA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblafavorA.Location = New System.Drawing.Point(534, 116)
        Me.lblafavorA.Name = "lblafavorA"
        Me.lblafavorA.Size = New System.Drawing.Size(180, 20)
        Me.lblafavorA.TabIndex = 25
        Me.lblafavorA.Text = "0"
        '
        'LblCap12
        '
        Me.LblCap12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap12.Location = New System.Drawing.Point(380, 140)
        Me.LblCap12.Name = "LblCap12"
        Me.LblCap12.Size = New System.Drawing.Size(150, 20)
        Me.LblCap12.TabIndex = 26
        Me.LblCap12.Text = "Saldo a favor B:"
        '
        'lblafavorB
        '
        Me.lblafavorB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblafavorB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblafavorB.Location = New System.Drawing.Point(534, 140)
        Me.lblafavorB.Name = "lblafavorB"
        Me.lblafavorB.Size = New System.Drawing.Size(180, 20)
        Me.lblafavorB.TabIndex = 27
        Me.lblafavorB.Text = "0"
        '
        'LblCap13
        '
        Me.LblCap13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap13.Location = New System.Drawing.Point(380, 164)
        Me.LblCap13.Name = "LblCap13"
        Me.LblCap13.Size = New System.Drawing.Size(150, 20)
        Me.LblCap13.TabIndex = 28
        Me.LblCap13.Text = "Saldo a favor C:"
        '
        'lblafavorC
        '
        Me.lblafavorC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblafavorC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblafavorC.Location = New System.Drawing.Point(534, 164)
        Me.lblafavorC.Name = "lblafavorC"
        Me.lblafavorC.Size = New System.Drawing.Size(180, 20)
        Me.lblafavorC.TabIndex = 29
        Me.lblafavorC.Text = "0"
        '
        'LblCap14
        '
        Me.LblCap14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap14.Location = New System.Drawing.Point(380, 188)
        Me.LblCap14.Name = "LblCap14"
        Me.LblCap14.Size = New System.Drawing.Size(150, 20)
        Me.LblCap14.TabIndex = 30
        Me.LblCap14.Text = "Total Saldo a favor:"
        '
        'LblTotSaldoAFavor
        '
        Me.LblTotSaldoAFavor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotSaldoAFavor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotSaldoAFavor.Location = New System.Drawing.Point(534, 188)
        Me.LblTotSaldoAFavor.Name = "LblTotSaldoAFavor"
        Me.LblTotSaldoAFavor.Size = New System.Drawing.Size(180, 20)
        Me.LblTotSaldoAFavor.TabIndex = 31
        Me.LblTotSaldoAFavor.Text = "0"
        '
        'LblEntraoSale
        '
        Me.LblEntraoSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEntraoSale.Location = New System.Drawing.Point(0, 0)
        Me.LblEntraoSale.Name = "LblEntraoSale"
        Me.LblEntraoSale.Size = New System.Drawing.Size(10, 20)
        Me.LblEntraoSale.TabIndex = 32
        Me.LblEntraoSale.Text = ""
        Me.LblEntraoSale.Visible = False
        '
        'LblCondicionarMonedas
        '
        Me.LblCondicionarMonedas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCondicionarMonedas.Location = New System.Drawing.Point(0, 0)
        Me.LblCondicionarMonedas.Name = "LblCondicionarMonedas"
        Me.LblCondicionarMonedas.Size = New System.Drawing.Size(10, 20)
        Me.LblCondicionarMonedas.TabIndex = 33
        Me.LblCondicionarMonedas.Text = ""
        Me.LblCondicionarMonedas.Visible = False
        '
        'lblcodigoclass
        '
        Me.lblcodigoclass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcodigoclass.Location = New System.Drawing.Point(0, 0)
        Me.lblcodigoclass.Name = "lblcodigoclass"
        Me.lblcodigoclass.Size = New System.Drawing.Size(10, 20)
        Me.lblcodigoclass.TabIndex = 34
        Me.lblcodigoclass.Text = ""
        Me.lblcodigoclass.Visible = False
        '
        'LblRegistarenMOneda
        '
        Me.LblRegistarenMOneda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRegistarenMOneda.Location = New System.Drawing.Point(0, 0)
        Me.LblRegistarenMOneda.Name = "LblRegistarenMOneda"
        Me.LblRegistarenMOneda.Size = New System.Drawing.Size(10, 20)
        Me.LblRegistarenMOneda.TabIndex = 35
        Me.LblRegistarenMOneda.Text = ""
        Me.LblRegistarenMOneda.Visible = False
        '
        'lbllocalid
        '
        Me.lbllocalid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbllocalid.Location = New System.Drawing.Point(0, 0)
        Me.lbllocalid.Name = "lbllocalid"
        Me.lbllocalid.Size = New System.Drawing.Size(10, 20)
        Me.lbllocalid.TabIndex = 36
        Me.lbllocalid.Text = ""
        Me.lbllocalid.Visible = False
        '
        'LblNewParametrosX
        '
        Me.LblNewParametrosX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNewParametrosX.Location = New System.Drawing.Point(0, 0)
        Me.LblNewParametrosX.Name = "LblNewParametrosX"
        Me.LblNewParametrosX.Size = New System.Drawing.Size(10, 20)
        Me.LblNewParametrosX.TabIndex = 37
        Me.LblNewParametrosX.Text = ""
        Me.LblNewParametrosX.Visible = False
        '
        'LblCap15
        '
        Me.LblCap15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap15.Location = New System.Drawing.Point(10, 236)
        Me.LblCap15.Name = "LblCap15"
        Me.LblCap15.Size = New System.Drawing.Size(90, 20)
        Me.LblCap15.TabIndex = 38
        Me.LblCap15.Text = "Forma de pago"
        '
        'cmbforma
        '
        Me.cmbforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbforma.Location = New System.Drawing.Point(104, 236)
        Me.cmbforma.Name = "cmbforma"
        Me.cmbforma.Size = New System.Drawing.Size(170, 21)
        Me.cmbforma.TabIndex = 39
        '
        'LblCap16
        '
        Me.LblCap16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap16.Location = New System.Drawing.Point(280, 236)
        Me.LblCap16.Name = "LblCap16"
        Me.LblCap16.Size = New System.Drawing.Size(55, 20)
        Me.LblCap16.TabIndex = 40
        Me.LblCap16.Text = "Moneda"
        '
        'cmbmoneda
        '
        Me.cmbmoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmoneda.Location = New System.Drawing.Point(339, 236)
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(90, 21)
        Me.cmbmoneda.TabIndex = 41
        '
        'LblCap17
        '
        Me.LblCap17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap17.Location = New System.Drawing.Point(432, 236)
        Me.LblCap17.Name = "LblCap17"
        Me.LblCap17.Size = New System.Drawing.Size(45, 20)
        Me.LblCap17.TabIndex = 42
        Me.LblCap17.Text = "Monto"
        '
        'txtmonto
        '
        Me.txtmonto.Location = New System.Drawing.Point(481, 236)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(90, 20)
        Me.txtmonto.TabIndex = 43
        Me.txtmonto.Text = ""
        '
        'LblCap18
        '
        Me.LblCap18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap18.Location = New System.Drawing.Point(10, 264)
        Me.LblCap18.Name = "LblCap18"
        Me.LblCap18.Size = New System.Drawing.Size(90, 20)
        Me.LblCap18.TabIndex = 44
        Me.LblCap18.Text = "Referencia"
        '
        'txtref
        '
        Me.txtref.Location = New System.Drawing.Point(104, 264)
        Me.txtref.Name = "txtref"
        Me.txtref.Size = New System.Drawing.Size(170, 20)
        Me.txtref.TabIndex = 45
        Me.txtref.Text = ""
        '
        'btnagregar
        '
        Me.btnagregar.Location = New System.Drawing.Point(481, 262)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(90, 24)
        Me.btnagregar.TabIndex = 46
        Me.btnagregar.Text = "Agregar"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'btnquitar
        '
        Me.btnquitar.Location = New System.Drawing.Point(577, 262)
        Me.btnquitar.Name = "btnquitar"
        Me.btnquitar.Size = New System.Drawing.Size(90, 24)
        Me.btnquitar.TabIndex = 47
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
        Me.dbpagos.TabIndex = 48
        '
        'Lbl2
        '
        Me.Lbl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl2.Location = New System.Drawing.Point(380, 452)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(150, 20)
        Me.Lbl2.TabIndex = 49
        Me.Lbl2.Text = "Total Ingreso"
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
        Me.lbltotpagado.TabIndex = 50
        Me.lbltotpagado.Text = ""
        '
        'LblCap19
        '
        Me.LblCap19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap19.Location = New System.Drawing.Point(380, 476)
        Me.LblCap19.Name = "LblCap19"
        Me.LblCap19.Size = New System.Drawing.Size(150, 20)
        Me.LblCap19.TabIndex = 51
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
        Me.lblresta.TabIndex = 52
        Me.lblresta.Text = ""
        '
        'cmdprocesar
        '
        Me.cmdprocesar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdprocesar.Location = New System.Drawing.Point(540, 530)
        Me.cmdprocesar.Name = "cmdprocesar"
        Me.cmdprocesar.Size = New System.Drawing.Size(100, 30)
        Me.cmdprocesar.TabIndex = 53
        Me.cmdprocesar.Text = "Procesar"
        Me.cmdprocesar.UseVisualStyleBackColor = True
        '
        'cmdcancelar
        '
        Me.cmdcancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcancelar.Location = New System.Drawing.Point(650, 530)
        Me.cmdcancelar.Name = "cmdcancelar"
        Me.cmdcancelar.Size = New System.Drawing.Size(100, 30)
        Me.cmdcancelar.TabIndex = 54
        Me.cmdcancelar.Text = "Cancelar"
        Me.cmdcancelar.UseVisualStyleBackColor = True
        '
        'PagoCtrlNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 570)
        Me.Controls.Add(Me.LblTipo)
        Me.Controls.Add(Me.LblAmbito)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.LblNrodoc)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.LblFechaInicio)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.LblCedulaNro)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.LblTipoDoc)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.LblOperador)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.LblEstation)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.LblTasaCambio)
        Me.Controls.Add(Me.LblCap8)
        Me.Controls.Add(Me.LblPedidoE)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.LblDeudaInicial)
        Me.Controls.Add(Me.LblCap9)
        Me.Controls.Add(Me.LblPagosPrevios)
        Me.Controls.Add(Me.LblCap10)
        Me.Controls.Add(Me.LblFinal)
        Me.Controls.Add(Me.LblCap11)
        Me.Controls.Add(Me.lblafavorA)
        Me.Controls.Add(Me.LblCap12)
        Me.Controls.Add(Me.lblafavorB)
        Me.Controls.Add(Me.LblCap13)
        Me.Controls.Add(Me.lblafavorC)
        Me.Controls.Add(Me.LblCap14)
        Me.Controls.Add(Me.LblTotSaldoAFavor)
        Me.Controls.Add(Me.LblEntraoSale)
        Me.Controls.Add(Me.LblCondicionarMonedas)
        Me.Controls.Add(Me.lblcodigoclass)
        Me.Controls.Add(Me.LblRegistarenMOneda)
        Me.Controls.Add(Me.lbllocalid)
        Me.Controls.Add(Me.LblNewParametrosX)
        Me.Controls.Add(Me.LblCap15)
        Me.Controls.Add(Me.cmbforma)
        Me.Controls.Add(Me.LblCap16)
        Me.Controls.Add(Me.cmbmoneda)
        Me.Controls.Add(Me.LblCap17)
        Me.Controls.Add(Me.txtmonto)
        Me.Controls.Add(Me.LblCap18)
        Me.Controls.Add(Me.txtref)
        Me.Controls.Add(Me.btnagregar)
        Me.Controls.Add(Me.btnquitar)
        Me.Controls.Add(Me.dbpagos)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.lbltotpagado)
        Me.Controls.Add(Me.LblCap19)
        Me.Controls.Add(Me.lblresta)
        Me.Controls.Add(Me.cmdprocesar)
        Me.Controls.Add(Me.cmdcancelar)
        Me.Name = "PagoCtrlNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ingresos y Egresos"
        CType(Me.dbpagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTipo As System.Windows.Forms.Label
    Friend WithEvents LblAmbito As System.Windows.Forms.Label
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents LblNrodoc As System.Windows.Forms.Label
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents LblFechaInicio As System.Windows.Forms.Label
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents LblCedulaNro As System.Windows.Forms.Label
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents LblTipoDoc As System.Windows.Forms.Label
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents LblOperador As System.Windows.Forms.Label
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents LblEstation As System.Windows.Forms.Label
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents LblTasaCambio As System.Windows.Forms.Label
    Friend WithEvents LblCap8 As System.Windows.Forms.Label
    Friend WithEvents LblPedidoE As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents LblDeudaInicial As System.Windows.Forms.Label
    Friend WithEvents LblCap9 As System.Windows.Forms.Label
    Friend WithEvents LblPagosPrevios As System.Windows.Forms.Label
    Friend WithEvents LblCap10 As System.Windows.Forms.Label
    Friend WithEvents LblFinal As System.Windows.Forms.Label
    Friend WithEvents LblCap11 As System.Windows.Forms.Label
    Friend WithEvents lblafavorA As System.Windows.Forms.Label
    Friend WithEvents LblCap12 As System.Windows.Forms.Label
    Friend WithEvents lblafavorB As System.Windows.Forms.Label
    Friend WithEvents LblCap13 As System.Windows.Forms.Label
    Friend WithEvents lblafavorC As System.Windows.Forms.Label
    Friend WithEvents LblCap14 As System.Windows.Forms.Label
    Friend WithEvents LblTotSaldoAFavor As System.Windows.Forms.Label
    Friend WithEvents LblEntraoSale As System.Windows.Forms.Label
    Friend WithEvents LblCondicionarMonedas As System.Windows.Forms.Label
    Friend WithEvents lblcodigoclass As System.Windows.Forms.Label
    Friend WithEvents LblRegistarenMOneda As System.Windows.Forms.Label
    Friend WithEvents lbllocalid As System.Windows.Forms.Label
    Friend WithEvents LblNewParametrosX As System.Windows.Forms.Label
    Friend WithEvents LblCap15 As System.Windows.Forms.Label
    Friend WithEvents cmbforma As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap16 As System.Windows.Forms.Label
    Friend WithEvents cmbmoneda As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap17 As System.Windows.Forms.Label
    Friend WithEvents txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents LblCap18 As System.Windows.Forms.Label
    Friend WithEvents txtref As System.Windows.Forms.TextBox
    Friend WithEvents btnagregar As System.Windows.Forms.Button
    Friend WithEvents btnquitar As System.Windows.Forms.Button
    Friend WithEvents dbpagos As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbltotpagado As System.Windows.Forms.Label
    Friend WithEvents LblCap19 As System.Windows.Forms.Label
    Friend WithEvents lblresta As System.Windows.Forms.Label
    Friend WithEvents cmdprocesar As System.Windows.Forms.Button
    Friend WithEvents cmdcancelar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Emisiones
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
        Me.LblCap1 = New System.Windows.Forms.Label()
        Me.ltipo = New System.Windows.Forms.Label()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.ldoc = New System.Windows.Forms.Label()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.lblpedido = New System.Windows.Forms.Label()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.lctrl = New System.Windows.Forms.Label()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.lserial = New System.Windows.Forms.Label()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.lfecha = New System.Windows.Forms.Label()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.lhora = New System.Windows.Forms.Label()
        Me.LblCap8 = New System.Windows.Forms.Label()
        Me.lvence = New System.Windows.Forms.Label()
        Me.LblCap9 = New System.Windows.Forms.Label()
        Me.lcondicion = New System.Windows.Forms.Label()
        Me.LblCap10 = New System.Windows.Forms.Label()
        Me.lafec = New System.Windows.Forms.Label()
        Me.LblCap11 = New System.Windows.Forms.Label()
        Me.ldateafec = New System.Windows.Forms.Label()
        Me.LblCap12 = New System.Windows.Forms.Label()
        Me.lblidcliente = New System.Windows.Forms.Label()
        Me.LblCap13 = New System.Windows.Forms.Label()
        Me.lblcliente = New System.Windows.Forms.Label()
        Me.LblCap14 = New System.Windows.Forms.Label()
        Me.lblrif = New System.Windows.Forms.Label()
        Me.LblCap15 = New System.Windows.Forms.Label()
        Me.lbldir = New System.Windows.Forms.Label()
        Me.LblCap16 = New System.Windows.Forms.Label()
        Me.lbltel = New System.Windows.Forms.Label()
        Me.LblCap17 = New System.Windows.Forms.Label()
        Me.lblidvende = New System.Windows.Forms.Label()
        Me.LblCap18 = New System.Windows.Forms.Label()
        Me.lblvendedor = New System.Windows.Forms.Label()
        Me.LblCap19 = New System.Windows.Forms.Label()
        Me.lbltransporte = New System.Windows.Forms.Label()
        Me.LblCap20 = New System.Windows.Forms.Label()
        Me.lblbultos = New System.Windows.Forms.Label()
        Me.LblCap21 = New System.Windows.Forms.Label()
        Me.lblmensaje = New System.Windows.Forms.Label()
        Me.LblCap22 = New System.Windows.Forms.Label()
        Me.lbleuuid = New System.Windows.Forms.Label()
        Me.LblCap23 = New System.Windows.Forms.Label()
        Me.lusuario = New System.Windows.Forms.Label()
        Me.LblCap24 = New System.Windows.Forms.Label()
        Me.lequipo = New System.Windows.Forms.Label()
        Me.LblCap25 = New System.Windows.Forms.Label()
        Me.lblmoneda = New System.Windows.Forms.Label()
        Me.LblCap26 = New System.Windows.Forms.Label()
        Me.lbltasacambio1 = New System.Windows.Forms.Label()
        Me.LblCap27 = New System.Windows.Forms.Label()
        Me.lblvtasaCambioX = New System.Windows.Forms.Label()
        Me.LblCap28 = New System.Windows.Forms.Label()
        Me.lblprr = New System.Windows.Forms.Label()
        Me.LblCap29 = New System.Windows.Forms.Label()
        Me.lblPorcenDescGlogalFCT = New System.Windows.Forms.Label()
        Me.LblCap30 = New System.Windows.Forms.Label()
        Me.lbligtf = New System.Windows.Forms.Label()
        Me.LblCap31 = New System.Windows.Forms.Label()
        Me.lblcheckpos = New System.Windows.Forms.Label()
        Me.LblCap32 = New System.Windows.Forms.Label()
        Me.lblidterceros = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.db1 = New System.Windows.Forms.DataGridView()
        Me.Db2 = New System.Windows.Forms.DataGridView()
        Me.LblCap33 = New System.Windows.Forms.Label()
        Me.lblsubtotal = New System.Windows.Forms.Label()
        Me.LblCap34 = New System.Windows.Forms.Label()
        Me.lblimpuesto = New System.Windows.Forms.Label()
        Me.LblCap35 = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.cmdcerrar = New System.Windows.Forms.Button()
        CType(Me.db1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Db2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(5, 8)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(90, 20)
        Me.LblCap1.TabIndex = 0
        Me.LblCap1.Text = "Tipo:"
        '
        'ltipo
        '
        Me.ltipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ltipo.Location = New System.Drawing.Point(99, 8)
        Me.ltipo.Name = "ltipo"
        Me.ltipo.Size = New System.Drawing.Size(195, 20)
        Me.ltipo.TabIndex = 1
        Me.ltipo.Text = ""
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(5, 32)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(90, 20)
        Me.LblCap2.TabIndex = 2
        Me.LblCap2.Text = "Documento:"
        '
        'ldoc
        '
        Me.ldoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ldoc.Location = New System.Drawing.Point(99, 32)
        Me.ldoc.Name = "ldoc"
        Me.ldoc.Size = New System.Drawing.Size(195, 20)
        Me.ldoc.TabIndex = 3
        Me.ldoc.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(5, 56)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(90, 20)
        Me.LblCap3.TabIndex = 4
        Me.LblCap3.Text = "Pedido:"
        '
        'lblpedido
        '
        Me.lblpedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpedido.Location = New System.Drawing.Point(99, 56)
        Me.lblpedido.Name = "lblpedido"
        Me.lblpedido.Size = New System.Drawing.Size(195, 20)
        Me.lblpedido.TabIndex = 5
        Me.lblpedido.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(5, 80)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(90, 20)
        Me.LblCap4.TabIndex = 6
        Me.LblCap4.Text = "Control:"
        '
        'lctrl
        '
        Me.lctrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lctrl.Location = New System.Drawing.Point(99, 80)
        Me.lctrl.Name = "lctrl"
        Me.lctrl.Size = New System.Drawing.Size(195, 20)
        Me.lctrl.TabIndex = 7
        Me.lctrl.Text = ""
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(5, 104)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(90, 20)
        Me.LblCap5.TabIndex = 8
        Me.LblCap5.Text = "Serial:"
        '
        'lserial
        '
        Me.lserial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lserial.Location = New System.Drawing.Point(99, 104)
        Me.lserial.Name = "lserial"
        Me.lserial.Size = New System.Drawing.Size(195, 20)
        Me.lserial.TabIndex = 9
        Me.lserial.Text = ""
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(5, 128)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(90, 20)
        Me.LblCap6.TabIndex = 10
        Me.LblCap6.Text = "Fecha:"
        '
        'lfecha
        '
        Me.lfecha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lfecha.Location = New System.Drawing.Point(99, 128)
        Me.lfecha.Name = "lfecha"
        Me.lfecha.Size = New System.Drawing.Size(195, 20)
        Me.lfecha.TabIndex = 11
        Me.lfecha.Text = ""
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(5, 152)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(90, 20)
        Me.LblCap7.TabIndex = 12
        Me.LblCap7.Text = "Hora:"
        '
        'lhora
        '
        Me.lhora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lhora.Location = New System.Drawing.Point(99, 152)
        Me.lhora.Name = "lhora"
        Me.lhora.Size = New System.Drawing.Size(195, 20)
        Me.lhora.TabIndex = 13
        Me.lhora.Text = ""
        '
        'LblCap8
        '
        Me.LblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap8.Location = New System.Drawing.Point(5, 176)
        Me.LblCap8.Name = "LblCap8"
        Me.LblCap8.Size = New System.Drawing.Size(90, 20)
        Me.LblCap8.TabIndex = 14
        Me.LblCap8.Text = "Vence:"
        '
        'lvence
        '
        Me.lvence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvence.Location = New System.Drawing.Point(99, 176)
        Me.lvence.Name = "lvence"
        Me.lvence.Size = New System.Drawing.Size(195, 20)
        Me.lvence.TabIndex = 15
        Me.lvence.Text = ""
        '
        'LblCap9
        '
        Me.LblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap9.Location = New System.Drawing.Point(5, 200)
        Me.LblCap9.Name = "LblCap9"
        Me.LblCap9.Size = New System.Drawing.Size(90, 20)
        Me.LblCap9.TabIndex = 16
        Me.LblCap9.Text = "Condición:"
        '
        'lcondicion
        '
        Me.lcondicion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcondicion.Location = New System.Drawing.Point(99, 200)
        Me.lcondicion.Name = "lcondicion"
        Me.lcondicion.Size = New System.Drawing.Size(195, 20)
        Me.lcondicion.TabIndex = 17
        Me.lcondicion.Text = ""
        '
        'LblCap10
        '
        Me.LblCap10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap10.Location = New System.Drawing.Point(5, 224)
        Me.LblCap10.Name = "LblCap10"
        Me.LblCap10.Size = New System.Drawing.Size(90, 20)
        Me.LblCap10.TabIndex = 18
        Me.LblCap10.Text = "Afecta:"
        '
        'lafec
        '
        Me.lafec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lafec.Location = New System.Drawing.Point(99, 224)
        Me.lafec.Name = "lafec"
        Me.lafec.Size = New System.Drawing.Size(195, 20)
        Me.lafec.TabIndex = 19
        Me.lafec.Text = ""
        '
        'LblCap11
        '
        Me.LblCap11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap11.Location = New System.Drawing.Point(5, 248)
        Me.LblCap11.Name = "LblCap11"
        Me.LblCap11.Size = New System.Drawing.Size(90, 20)
        Me.LblCap11.TabIndex = 20
        Me.LblCap11.Text = "F. Afecta:"
        '
        'ldateafec
        '
        Me.ldateafec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ldateafec.Location = New System.Drawing.Point(99, 248)
        Me.ldateafec.Name = "ldateafec"
        Me.ldateafec.Size = New System.Drawing.Size(195, 20)
        Me.ldateafec.TabIndex = 21
        Me.ldateafec.Text = ""
        '
        'LblCap12
        '
        Me.LblCap12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap12.Location = New System.Drawing.Point(305, 8)
        Me.LblCap12.Name = "LblCap12"
        Me.LblCap12.Size = New System.Drawing.Size(90, 20)
        Me.LblCap12.TabIndex = 22
        Me.LblCap12.Text = "ID Cliente:"
        '
        'lblidcliente
        '
        Me.lblidcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidcliente.Location = New System.Drawing.Point(399, 8)
        Me.lblidcliente.Name = "lblidcliente"
        Me.lblidcliente.Size = New System.Drawing.Size(195, 20)
        Me.lblidcliente.TabIndex = 23
        Me.lblidcliente.Text = ""
        '
        'LblCap13
        '
        Me.LblCap13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap13.Location = New System.Drawing.Point(305, 32)
        Me.LblCap13.Name = "LblCap13"
        Me.LblCap13.Size = New System.Drawing.Size(90, 20)
        Me.LblCap13.TabIndex = 24
        Me.LblCap13.Text = "Cliente:"
        '
        'lblcliente
        '
        Me.lblcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcliente.Location = New System.Drawing.Point(399, 32)
        Me.lblcliente.Name = "lblcliente"
        Me.lblcliente.Size = New System.Drawing.Size(195, 20)
        Me.lblcliente.TabIndex = 25
        Me.lblcliente.Text = ""
        '
        'LblCap14
        '
        Me.LblCap14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap14.Location = New System.Drawing.Point(305, 56)
        Me.LblCap14.Name = "LblCap14"
        Me.LblCap14.Size = New System.Drawing.Size(90, 20)
        Me.LblCap14.TabIndex = 26
        Me.LblCap14.Text = "RIF/CI:"
        '
        'lblrif
        '
        Me.lblrif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblrif.Location = New System.Drawing.Point(399, 56)
        Me.lblrif.Name = "lblrif"
        Me.lblrif.Size = New System.Drawing.Size(195, 20)
        Me.lblrif.TabIndex = 27
        Me.lblrif.Text = ""
        '
        'LblCap15
        '
        Me.LblCap15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap15.Location = New System.Drawing.Point(305, 80)
        Me.LblCap15.Name = "LblCap15"
        Me.LblCap15.Size = New System.Drawing.Size(90, 20)
        Me.LblCap15.TabIndex = 28
        Me.LblCap15.Text = "Dirección:"
        '
        'lbldir
        '
        Me.lbldir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbldir.Location = New System.Drawing.Point(399, 80)
        Me.lbldir.Name = "lbldir"
        Me.lbldir.Size = New System.Drawing.Size(195, 20)
        Me.lbldir.TabIndex = 29
        Me.lbldir.Text = ""
        '
        'LblCap16
        '
        Me.LblCap16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap16.Location = New System.Drawing.Point(305, 104)
        Me.LblCap16.Name = "LblCap16"
        Me.LblCap16.Size = New System.Drawing.Size(90, 20)
        Me.LblCap16.TabIndex = 30
        Me.LblCap16.Text = "Teléfono:"
        '
        'lbltel
        '
        Me.lbltel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltel.Location = New System.Drawing.Point(399, 104)
        Me.lbltel.Name = "lbltel"
        Me.lbltel.Size = New System.Drawing.Size(195, 20)
        Me.lbltel.TabIndex = 31
        Me.lbltel.Text = ""
        '
        'LblCap17
        '
        Me.LblCap17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap17.Location = New System.Drawing.Point(305, 128)
        Me.LblCap17.Name = "LblCap17"
        Me.LblCap17.Size = New System.Drawing.Size(90, 20)
        Me.LblCap17.TabIndex = 32
        Me.LblCap17.Text = "ID Vendedor:"
        '
        'lblidvende
        '
        Me.lblidvende.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidvende.Location = New System.Drawing.Point(399, 128)
        Me.lblidvende.Name = "lblidvende"
        Me.lblidvende.Size = New System.Drawing.Size(195, 20)
        Me.lblidvende.TabIndex = 33
        Me.lblidvende.Text = ""
        '
        'LblCap18
        '
        Me.LblCap18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap18.Location = New System.Drawing.Point(305, 152)
        Me.LblCap18.Name = "LblCap18"
        Me.LblCap18.Size = New System.Drawing.Size(90, 20)
        Me.LblCap18.TabIndex = 34
        Me.LblCap18.Text = "Vendedor:"
        '
        'lblvendedor
        '
        Me.lblvendedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblvendedor.Location = New System.Drawing.Point(399, 152)
        Me.lblvendedor.Name = "lblvendedor"
        Me.lblvendedor.Size = New System.Drawing.Size(195, 20)
        Me.lblvendedor.TabIndex = 35
        Me.lblvendedor.Text = ""
        '
        'LblCap19
        '
        Me.LblCap19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap19.Location = New System.Drawing.Point(305, 176)
        Me.LblCap19.Name = "LblCap19"
        Me.LblCap19.Size = New System.Drawing.Size(90, 20)
        Me.LblCap19.TabIndex = 36
        Me.LblCap19.Text = "Transporte:"
        '
        'lbltransporte
        '
        Me.lbltransporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltransporte.Location = New System.Drawing.Point(399, 176)
        Me.lbltransporte.Name = "lbltransporte"
        Me.lbltransporte.Size = New System.Drawing.Size(195, 20)
        Me.lbltransporte.TabIndex = 37
        Me.lbltransporte.Text = ""
        '
        'LblCap20
        '
        Me.LblCap20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap20.Location = New System.Drawing.Point(305, 200)
        Me.LblCap20.Name = "LblCap20"
        Me.LblCap20.Size = New System.Drawing.Size(90, 20)
        Me.LblCap20.TabIndex = 38
        Me.LblCap20.Text = "Bultos:"
        '
        'lblbultos
        '
        Me.lblbultos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbultos.Location = New System.Drawing.Point(399, 200)
        Me.lblbultos.Name = "lblbultos"
        Me.lblbultos.Size = New System.Drawing.Size(195, 20)
        Me.lblbultos.TabIndex = 39
        Me.lblbultos.Text = ""
        '
        'LblCap21
        '
        Me.LblCap21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap21.Location = New System.Drawing.Point(305, 224)
        Me.LblCap21.Name = "LblCap21"
        Me.LblCap21.Size = New System.Drawing.Size(90, 20)
        Me.LblCap21.TabIndex = 40
        Me.LblCap21.Text = "Mensaje:"
        '
        'lblmensaje
        '
        Me.lblmensaje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblmensaje.Location = New System.Drawing.Point(399, 224)
        Me.lblmensaje.Name = "lblmensaje"
        Me.lblmensaje.Size = New System.Drawing.Size(195, 20)
        Me.lblmensaje.TabIndex = 41
        Me.lblmensaje.Text = ""
        '
        'LblCap22
        '
        Me.LblCap22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap22.Location = New System.Drawing.Point(305, 248)
        Me.LblCap22.Name = "LblCap22"
        Me.LblCap22.Size = New System.Drawing.Size(90, 20)
        Me.LblCap22.TabIndex = 42
        Me.LblCap22.Text = "UUID:"
        '
        'lbleuuid
        '
        Me.lbleuuid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbleuuid.Location = New System.Drawing.Point(399, 248)
        Me.lbleuuid.Name = "lbleuuid"
        Me.lbleuuid.Size = New System.Drawing.Size(195, 20)
        Me.lbleuuid.TabIndex = 43
        Me.lbleuuid.Text = ""
        '
        'LblCap23
        '
        Me.LblCap23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap23.Location = New System.Drawing.Point(605, 8)
        Me.LblCap23.Name = "LblCap23"
        Me.LblCap23.Size = New System.Drawing.Size(90, 20)
        Me.LblCap23.TabIndex = 44
        Me.LblCap23.Text = "Usuario:"
        '
        'lusuario
        '
        Me.lusuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lusuario.Location = New System.Drawing.Point(699, 8)
        Me.lusuario.Name = "lusuario"
        Me.lusuario.Size = New System.Drawing.Size(195, 20)
        Me.lusuario.TabIndex = 45
        Me.lusuario.Text = ""
        '
        'LblCap24
        '
        Me.LblCap24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap24.Location = New System.Drawing.Point(605, 32)
        Me.LblCap24.Name = "LblCap24"
        Me.LblCap24.Size = New System.Drawing.Size(90, 20)
        Me.LblCap24.TabIndex = 46
        Me.LblCap24.Text = "Equipo:"
        '
        'lequipo
        '
        Me.lequipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lequipo.Location = New System.Drawing.Point(699, 32)
        Me.lequipo.Name = "lequipo"
        Me.lequipo.Size = New System.Drawing.Size(195, 20)
        Me.lequipo.TabIndex = 47
        Me.lequipo.Text = ""
        '
        'LblCap25
        '
        Me.LblCap25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap25.Location = New System.Drawing.Point(605, 56)
        Me.LblCap25.Name = "LblCap25"
        Me.LblCap25.Size = New System.Drawing.Size(90, 20)
        Me.LblCap25.TabIndex = 48
        Me.LblCap25.Text = "Moneda:"
        '
        'lblmoneda
        '
        Me.lblmoneda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblmoneda.Location = New System.Drawing.Point(699, 56)
        Me.lblmoneda.Name = "lblmoneda"
        Me.lblmoneda.Size = New System.Drawing.Size(195, 20)
        Me.lblmoneda.TabIndex = 49
        Me.lblmoneda.Text = ""
        '
        'LblCap26
        '
        Me.LblCap26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap26.Location = New System.Drawing.Point(605, 80)
        Me.LblCap26.Name = "LblCap26"
        Me.LblCap26.Size = New System.Drawing.Size(90, 20)
        Me.LblCap26.TabIndex = 50
        Me.LblCap26.Text = "Tasa Cambio:"
        '
        'lbltasacambio1
        '
        Me.lbltasacambio1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltasacambio1.Location = New System.Drawing.Point(699, 80)
        Me.lbltasacambio1.Name = "lbltasacambio1"
        Me.lbltasacambio1.Size = New System.Drawing.Size(195, 20)
        Me.lbltasacambio1.TabIndex = 51
        Me.lbltasacambio1.Text = ""
        '
        'LblCap27
        '
        Me.LblCap27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap27.Location = New System.Drawing.Point(605, 104)
        Me.LblCap27.Name = "LblCap27"
        Me.LblCap27.Size = New System.Drawing.Size(90, 20)
        Me.LblCap27.TabIndex = 52
        Me.LblCap27.Text = "Tasa Doc.:"
        '
        'lblvtasaCambioX
        '
        Me.lblvtasaCambioX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblvtasaCambioX.Location = New System.Drawing.Point(699, 104)
        Me.lblvtasaCambioX.Name = "lblvtasaCambioX"
        Me.lblvtasaCambioX.Size = New System.Drawing.Size(195, 20)
        Me.lblvtasaCambioX.TabIndex = 53
        Me.lblvtasaCambioX.Text = ""
        '
        'LblCap28
        '
        Me.LblCap28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap28.Location = New System.Drawing.Point(605, 128)
        Me.LblCap28.Name = "LblCap28"
        Me.LblCap28.Size = New System.Drawing.Size(90, 20)
        Me.LblCap28.TabIndex = 54
        Me.LblCap28.Text = "% Recargo:"
        '
        'lblprr
        '
        Me.lblprr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblprr.Location = New System.Drawing.Point(699, 128)
        Me.lblprr.Name = "lblprr"
        Me.lblprr.Size = New System.Drawing.Size(195, 20)
        Me.lblprr.TabIndex = 55
        Me.lblprr.Text = ""
        '
        'LblCap29
        '
        Me.LblCap29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap29.Location = New System.Drawing.Point(605, 152)
        Me.LblCap29.Name = "LblCap29"
        Me.LblCap29.Size = New System.Drawing.Size(90, 20)
        Me.LblCap29.TabIndex = 56
        Me.LblCap29.Text = "% Desc. Global:"
        '
        'lblPorcenDescGlogalFCT
        '
        Me.lblPorcenDescGlogalFCT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPorcenDescGlogalFCT.Location = New System.Drawing.Point(699, 152)
        Me.lblPorcenDescGlogalFCT.Name = "lblPorcenDescGlogalFCT"
        Me.lblPorcenDescGlogalFCT.Size = New System.Drawing.Size(195, 20)
        Me.lblPorcenDescGlogalFCT.TabIndex = 57
        Me.lblPorcenDescGlogalFCT.Text = ""
        '
        'LblCap30
        '
        Me.LblCap30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap30.Location = New System.Drawing.Point(605, 176)
        Me.LblCap30.Name = "LblCap30"
        Me.LblCap30.Size = New System.Drawing.Size(90, 20)
        Me.LblCap30.TabIndex = 58
        Me.LblCap30.Text = "IGTF:"
        '
        'lbligtf
        '
        Me.lbligtf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbligtf.Location = New System.Drawing.Point(699, 176)
        Me.lbligtf.Name = "lbligtf"
        Me.lbligtf.Size = New System.Drawing.Size(195, 20)
        Me.lbligtf.TabIndex = 59
        Me.lbligtf.Text = ""
        '
        'LblCap31
        '
        Me.LblCap31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap31.Location = New System.Drawing.Point(605, 200)
        Me.LblCap31.Name = "LblCap31"
        Me.LblCap31.Size = New System.Drawing.Size(90, 20)
        Me.LblCap31.TabIndex = 60
        Me.LblCap31.Text = "POS:"
        '
        'lblcheckpos
        '
        Me.lblcheckpos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcheckpos.Location = New System.Drawing.Point(699, 200)
        Me.lblcheckpos.Name = "lblcheckpos"
        Me.lblcheckpos.Size = New System.Drawing.Size(195, 20)
        Me.lblcheckpos.TabIndex = 61
        Me.lblcheckpos.Text = ""
        '
        'LblCap32
        '
        Me.LblCap32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap32.Location = New System.Drawing.Point(605, 224)
        Me.LblCap32.Name = "LblCap32"
        Me.LblCap32.Size = New System.Drawing.Size(90, 20)
        Me.LblCap32.TabIndex = 62
        Me.LblCap32.Text = "Terceros:"
        '
        'lblidterceros
        '
        Me.lblidterceros.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidterceros.Location = New System.Drawing.Point(699, 224)
        Me.lblidterceros.Name = "lblidterceros"
        Me.lblidterceros.Size = New System.Drawing.Size(195, 20)
        Me.lblidterceros.TabIndex = 63
        Me.lblidterceros.Text = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(5, 280)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(890, 270)
        Me.TabControl1.TabIndex = 64
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.db1)
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 65
        Me.TabPage1.Text = "Detalles de Factura"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Db2)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 66
        Me.TabPage2.Text = "Impuestos"
        '
        'db1
        '
        Me.db1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.db1.AllowUserToAddRows = False
        Me.db1.AllowUserToDeleteRows = False
        Me.db1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.db1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.db1.ReadOnly = True
        Me.db1.RowHeadersVisible = False
        Me.db1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.db1.Name = "db1"
        Me.db1.TabIndex = 67
        '
        'Db2
        '
        Me.Db2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Db2.AllowUserToAddRows = False
        Me.Db2.AllowUserToDeleteRows = False
        Me.Db2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Db2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Db2.ReadOnly = True
        Me.Db2.RowHeadersVisible = False
        Me.Db2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Db2.Name = "Db2"
        Me.Db2.TabIndex = 68
        '
        'LblCap33
        '
        Me.LblCap33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCap33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap33.Location = New System.Drawing.Point(5, 558)
        Me.LblCap33.Name = "LblCap33"
        Me.LblCap33.Size = New System.Drawing.Size(80, 20)
        Me.LblCap33.TabIndex = 69
        Me.LblCap33.Text = "Sub Total:"
        '
        'lblsubtotal
        '
        Me.lblsubtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblsubtotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsubtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblsubtotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblsubtotal.Location = New System.Drawing.Point(89, 558)
        Me.lblsubtotal.Name = "lblsubtotal"
        Me.lblsubtotal.Size = New System.Drawing.Size(140, 20)
        Me.lblsubtotal.TabIndex = 70
        Me.lblsubtotal.Text = "0"
        '
        'LblCap34
        '
        Me.LblCap34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCap34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap34.Location = New System.Drawing.Point(235, 558)
        Me.LblCap34.Name = "LblCap34"
        Me.LblCap34.Size = New System.Drawing.Size(80, 20)
        Me.LblCap34.TabIndex = 71
        Me.LblCap34.Text = "Impuestos:"
        '
        'lblimpuesto
        '
        Me.lblimpuesto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblimpuesto.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblimpuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblimpuesto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblimpuesto.Location = New System.Drawing.Point(319, 558)
        Me.lblimpuesto.Name = "lblimpuesto"
        Me.lblimpuesto.Size = New System.Drawing.Size(140, 20)
        Me.lblimpuesto.TabIndex = 72
        Me.lblimpuesto.Text = "0"
        '
        'LblCap35
        '
        Me.LblCap35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCap35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap35.Location = New System.Drawing.Point(465, 558)
        Me.LblCap35.Name = "LblCap35"
        Me.LblCap35.Size = New System.Drawing.Size(80, 20)
        Me.LblCap35.TabIndex = 73
        Me.LblCap35.Text = "Total:"
        '
        'lbltotal
        '
        Me.lbltotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltotal.Location = New System.Drawing.Point(549, 558)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(140, 20)
        Me.lbltotal.TabIndex = 74
        Me.lbltotal.Text = "0"
        '
        'cmdcerrar
        '
        Me.cmdcerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcerrar.Location = New System.Drawing.Point(795, 555)
        Me.cmdcerrar.Name = "cmdcerrar"
        Me.cmdcerrar.Size = New System.Drawing.Size(100, 28)
        Me.cmdcerrar.TabIndex = 75
        Me.cmdcerrar.Text = "Cerrar"
        Me.cmdcerrar.UseVisualStyleBackColor = True
        '
        'Emisiones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 592)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.ltipo)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.ldoc)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.lblpedido)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.lctrl)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.lserial)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.lfecha)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.lhora)
        Me.Controls.Add(Me.LblCap8)
        Me.Controls.Add(Me.lvence)
        Me.Controls.Add(Me.LblCap9)
        Me.Controls.Add(Me.lcondicion)
        Me.Controls.Add(Me.LblCap10)
        Me.Controls.Add(Me.lafec)
        Me.Controls.Add(Me.LblCap11)
        Me.Controls.Add(Me.ldateafec)
        Me.Controls.Add(Me.LblCap12)
        Me.Controls.Add(Me.lblidcliente)
        Me.Controls.Add(Me.LblCap13)
        Me.Controls.Add(Me.lblcliente)
        Me.Controls.Add(Me.LblCap14)
        Me.Controls.Add(Me.lblrif)
        Me.Controls.Add(Me.LblCap15)
        Me.Controls.Add(Me.lbldir)
        Me.Controls.Add(Me.LblCap16)
        Me.Controls.Add(Me.lbltel)
        Me.Controls.Add(Me.LblCap17)
        Me.Controls.Add(Me.lblidvende)
        Me.Controls.Add(Me.LblCap18)
        Me.Controls.Add(Me.lblvendedor)
        Me.Controls.Add(Me.LblCap19)
        Me.Controls.Add(Me.lbltransporte)
        Me.Controls.Add(Me.LblCap20)
        Me.Controls.Add(Me.lblbultos)
        Me.Controls.Add(Me.LblCap21)
        Me.Controls.Add(Me.lblmensaje)
        Me.Controls.Add(Me.LblCap22)
        Me.Controls.Add(Me.lbleuuid)
        Me.Controls.Add(Me.LblCap23)
        Me.Controls.Add(Me.lusuario)
        Me.Controls.Add(Me.LblCap24)
        Me.Controls.Add(Me.lequipo)
        Me.Controls.Add(Me.LblCap25)
        Me.Controls.Add(Me.lblmoneda)
        Me.Controls.Add(Me.LblCap26)
        Me.Controls.Add(Me.lbltasacambio1)
        Me.Controls.Add(Me.LblCap27)
        Me.Controls.Add(Me.lblvtasaCambioX)
        Me.Controls.Add(Me.LblCap28)
        Me.Controls.Add(Me.lblprr)
        Me.Controls.Add(Me.LblCap29)
        Me.Controls.Add(Me.lblPorcenDescGlogalFCT)
        Me.Controls.Add(Me.LblCap30)
        Me.Controls.Add(Me.lbligtf)
        Me.Controls.Add(Me.LblCap31)
        Me.Controls.Add(Me.lblcheckpos)
        Me.Controls.Add(Me.LblCap32)
        Me.Controls.Add(Me.lblidterceros)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LblCap33)
        Me.Controls.Add(Me.lblsubtotal)
        Me.Controls.Add(Me.LblCap34)
        Me.Controls.Add(Me.lblimpuesto)
        Me.Controls.Add(Me.LblCap35)
        Me.Controls.Add(Me.lbltotal)
        Me.Controls.Add(Me.cmdcerrar)
        Me.Name = "Emisiones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documento Emitido"
        CType(Me.db1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Db2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents ltipo As System.Windows.Forms.Label
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents ldoc As System.Windows.Forms.Label
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents lblpedido As System.Windows.Forms.Label
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents lctrl As System.Windows.Forms.Label
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents lserial As System.Windows.Forms.Label
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents lfecha As System.Windows.Forms.Label
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents lhora As System.Windows.Forms.Label
    Friend WithEvents LblCap8 As System.Windows.Forms.Label
    Friend WithEvents lvence As System.Windows.Forms.Label
    Friend WithEvents LblCap9 As System.Windows.Forms.Label
    Friend WithEvents lcondicion As System.Windows.Forms.Label
    Friend WithEvents LblCap10 As System.Windows.Forms.Label
    Friend WithEvents lafec As System.Windows.Forms.Label
    Friend WithEvents LblCap11 As System.Windows.Forms.Label
    Friend WithEvents ldateafec As System.Windows.Forms.Label
    Friend WithEvents LblCap12 As System.Windows.Forms.Label
    Friend WithEvents lblidcliente As System.Windows.Forms.Label
    Friend WithEvents LblCap13 As System.Windows.Forms.Label
    Friend WithEvents lblcliente As System.Windows.Forms.Label
    Friend WithEvents LblCap14 As System.Windows.Forms.Label
    Friend WithEvents lblrif As System.Windows.Forms.Label
    Friend WithEvents LblCap15 As System.Windows.Forms.Label
    Friend WithEvents lbldir As System.Windows.Forms.Label
    Friend WithEvents LblCap16 As System.Windows.Forms.Label
    Friend WithEvents lbltel As System.Windows.Forms.Label
    Friend WithEvents LblCap17 As System.Windows.Forms.Label
    Friend WithEvents lblidvende As System.Windows.Forms.Label
    Friend WithEvents LblCap18 As System.Windows.Forms.Label
    Friend WithEvents lblvendedor As System.Windows.Forms.Label
    Friend WithEvents LblCap19 As System.Windows.Forms.Label
    Friend WithEvents lbltransporte As System.Windows.Forms.Label
    Friend WithEvents LblCap20 As System.Windows.Forms.Label
    Friend WithEvents lblbultos As System.Windows.Forms.Label
    Friend WithEvents LblCap21 As System.Windows.Forms.Label
    Friend WithEvents lblmensaje As System.Windows.Forms.Label
    Friend WithEvents LblCap22 As System.Windows.Forms.Label
    Friend WithEvents lbleuuid As System.Windows.Forms.Label
    Friend WithEvents LblCap23 As System.Windows.Forms.Label
    Friend WithEvents lusuario As System.Windows.Forms.Label
    Friend WithEvents LblCap24 As System.Windows.Forms.Label
    Friend WithEvents lequipo As System.Windows.Forms.Label
    Friend WithEvents LblCap25 As System.Windows.Forms.Label
    Friend WithEvents lblmoneda As System.Windows.Forms.Label
    Friend WithEvents LblCap26 As System.Windows.Forms.Label
    Friend WithEvents lbltasacambio1 As System.Windows.Forms.Label
    Friend WithEvents LblCap27 As System.Windows.Forms.Label
    Friend WithEvents lblvtasaCambioX As System.Windows.Forms.Label
    Friend WithEvents LblCap28 As System.Windows.Forms.Label
    Friend WithEvents lblprr As System.Windows.Forms.Label
    Friend WithEvents LblCap29 As System.Windows.Forms.Label
    Friend WithEvents lblPorcenDescGlogalFCT As System.Windows.Forms.Label
    Friend WithEvents LblCap30 As System.Windows.Forms.Label
    Friend WithEvents lbligtf As System.Windows.Forms.Label
    Friend WithEvents LblCap31 As System.Windows.Forms.Label
    Friend WithEvents lblcheckpos As System.Windows.Forms.Label
    Friend WithEvents LblCap32 As System.Windows.Forms.Label
    Friend WithEvents lblidterceros As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents db1 As System.Windows.Forms.DataGridView
    Friend WithEvents Db2 As System.Windows.Forms.DataGridView
    Friend WithEvents LblCap33 As System.Windows.Forms.Label
    Friend WithEvents lblsubtotal As System.Windows.Forms.Label
    Friend WithEvents LblCap34 As System.Windows.Forms.Label
    Friend WithEvents lblimpuesto As System.Windows.Forms.Label
    Friend WithEvents LblCap35 As System.Windows.Forms.Label
    Friend WithEvents lbltotal As System.Windows.Forms.Label
    Friend WithEvents cmdcerrar As System.Windows.Forms.Button
End Class

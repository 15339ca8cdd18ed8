<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmiteRecibos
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
        Me.Lbltiporecibo = New System.Windows.Forms.Label()
        Me.LblCap1 = New System.Windows.Forms.Label()
        Me.LblNroDoc = New System.Windows.Forms.Label()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.lblPedidoInterno = New System.Windows.Forms.Label()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.LblFechaEmite = New System.Windows.Forms.Label()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.LblHora = New System.Windows.Forms.Label()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.LblEquipo = New System.Windows.Forms.Label()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.LblUsuario = New System.Windows.Forms.Label()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.LblIdCliente = New System.Windows.Forms.Label()
        Me.LblCap8 = New System.Windows.Forms.Label()
        Me.LblNClientes = New System.Windows.Forms.Label()
        Me.LblCap9 = New System.Windows.Forms.Label()
        Me.LblRifCliente = New System.Windows.Forms.Label()
        Me.LblCap10 = New System.Windows.Forms.Label()
        Me.LblMoneda = New System.Windows.Forms.Label()
        Me.LblCap11 = New System.Windows.Forms.Label()
        Me.LblTasaCambio = New System.Windows.Forms.Label()
        Me.LblCap12 = New System.Windows.Forms.Label()
        Me.LblTotalRecibo = New System.Windows.Forms.Label()
        Me.LblCap13 = New System.Windows.Forms.Label()
        Me.lblconcepto = New System.Windows.Forms.Label()
        Me.DbPagos = New System.Windows.Forms.DataGridView()
        Me.cmdcerrar = New System.Windows.Forms.Button()
        CType(Me.DbPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbltiporecibo
        '
        Me.Lbltiporecibo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltiporecibo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbltiporecibo.Location = New System.Drawing.Point(10, 8)
        Me.Lbltiporecibo.Name = "Lbltiporecibo"
        Me.Lbltiporecibo.Size = New System.Drawing.Size(200, 20)
        Me.Lbltiporecibo.TabIndex = 0
        Me.Lbltiporecibo.Text = ""
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 36)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(90, 20)
        Me.LblCap1.TabIndex = 1
        Me.LblCap1.Text = "Nro. Doc.:"
        '
        'LblNroDoc
        '
        Me.LblNroDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNroDoc.Location = New System.Drawing.Point(104, 36)
        Me.LblNroDoc.Name = "LblNroDoc"
        Me.LblNroDoc.Size = New System.Drawing.Size(195, 20)
        Me.LblNroDoc.TabIndex = 2
        Me.LblNroDoc.Text = ""
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(310, 36)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(90, 20)
        Me.LblCap2.TabIndex = 3
        Me.LblCap2.Text = "Pedido:"
        '
        'lblPedidoInterno
        '
        Me.lblPedidoInterno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPedidoInterno.Location = New System.Drawing.Point(404, 36)
        Me.lblPedidoInterno.Name = "lblPedidoInterno"
        Me.lblPedidoInterno.Size = New System.Drawing.Size(195, 20)
        Me.lblPedidoInterno.TabIndex = 4
        Me.lblPedidoInterno.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(10, 60)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(90, 20)
        Me.LblCap3.TabIndex = 5
        Me.LblCap3.Text = "Fecha:"
        '
        'LblFechaEmite
        '
        Me.LblFechaEmite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFechaEmite.Location = New System.Drawing.Point(104, 60)
        Me.LblFechaEmite.Name = "LblFechaEmite"
        Me.LblFechaEmite.Size = New System.Drawing.Size(195, 20)
        Me.LblFechaEmite.TabIndex = 6
        Me.LblFechaEmite.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(310, 60)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(90, 20)
        Me.LblCap4.TabIndex = 7
        Me.LblCap4.Text = "Hora:"
        '
        'LblHora
        '
        Me.LblHora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHora.Location = New System.Drawing.Point(404, 60)
        Me.LblHora.Name = "LblHora"
        Me.LblHora.Size = New System.Drawing.Size(195, 20)
        Me.LblHora.TabIndex = 8
        Me.LblHora.Text = ""
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(10, 84)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(90, 20)
        Me.LblCap5.TabIndex = 9
        Me.LblCap5.Text = "Equipo:"
        '
        'LblEquipo
        '
        Me.LblEquipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquipo.Location = New System.Drawing.Point(104, 84)
        Me.LblEquipo.Name = "LblEquipo"
        Me.LblEquipo.Size = New System.Drawing.Size(195, 20)
        Me.LblEquipo.TabIndex = 10
        Me.LblEquipo.Text = ""
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(310, 84)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(90, 20)
        Me.LblCap6.TabIndex = 11
        Me.LblCap6.Text = "Usuario:"
        '
        'LblUsuario
        '
        Me.LblUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUsuario.Location = New System.Drawing.Point(404, 84)
        Me.LblUsuario.Name = "LblUsuario"
        Me.LblUsuario.Size = New System.Drawing.Size(195, 20)
        Me.LblUsuario.TabIndex = 12
        Me.LblUsuario.Text = ""
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(10, 108)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(90, 20)
        Me.LblCap7.TabIndex = 13
        Me.LblCap7.Text = "ID Cliente:"
        '
        'LblIdCliente
        '
        Me.LblIdCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblIdCliente.Location = New System.Drawing.Point(104, 108)
        Me.LblIdCliente.Name = "LblIdCliente"
        Me.LblIdCliente.Size = New System.Drawing.Size(195, 20)
        Me.LblIdCliente.TabIndex = 14
        Me.LblIdCliente.Text = ""
        '
        'LblCap8
        '
        Me.LblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap8.Location = New System.Drawing.Point(310, 108)
        Me.LblCap8.Name = "LblCap8"
        Me.LblCap8.Size = New System.Drawing.Size(90, 20)
        Me.LblCap8.TabIndex = 15
        Me.LblCap8.Text = "Cliente:"
        '
        'LblNClientes
        '
        Me.LblNClientes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNClientes.Location = New System.Drawing.Point(404, 108)
        Me.LblNClientes.Name = "LblNClientes"
        Me.LblNClientes.Size = New System.Drawing.Size(195, 20)
        Me.LblNClientes.TabIndex = 16
        Me.LblNClientes.Text = ""
        '
        'LblCap9
        '
        Me.LblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap9.Location = New System.Drawing.Point(10, 132)
        Me.LblCap9.Name = "LblCap9"
        Me.LblCap9.Size = New System.Drawing.Size(90, 20)
        Me.LblCap9.TabIndex = 17
        Me.LblCap9.Text = "RIF/CI:"
        '
        'LblRifCliente
        '
        Me.LblRifCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRifCliente.Location = New System.Drawing.Point(104, 132)
        Me.LblRifCliente.Name = "LblRifCliente"
        Me.LblRifCliente.Size = New System.Drawing.Size(195, 20)
        Me.LblRifCliente.TabIndex = 18
        Me.LblRifCliente.Text = ""
        '
        'LblCap10
        '
        Me.LblCap10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap10.Location = New System.Drawing.Point(310, 132)
        Me.LblCap10.Name = "LblCap10"
        Me.LblCap10.Size = New System.Drawing.Size(90, 20)
        Me.LblCap10.TabIndex = 19
        Me.LblCap10.Text = "Moneda:"
        '
        'LblMoneda
        '
        Me.LblMoneda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMoneda.Location = New System.Drawing.Point(404, 132)
        Me.LblMoneda.Name = "LblMoneda"
        Me.LblMoneda.Size = New System.Drawing.Size(195, 20)
        Me.LblMoneda.TabIndex = 20
        Me.LblMoneda.Text = ""
        '
        'LblCap11
        '
        Me.LblCap11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap11.Location = New System.Drawing.Point(10, 156)
        Me.LblCap11.Name = "LblCap11"
        Me.LblCap11.Size = New System.Drawing.Size(90, 20)
        Me.LblCap11.TabIndex = 21
        Me.LblCap11.Text = "Tasa Cambio:"
        '
        'LblTasaCambio
        '
        Me.LblTasaCambio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTasaCambio.Location = New System.Drawing.Point(104, 156)
        Me.LblTasaCambio.Name = "LblTasaCambio"
        Me.LblTasaCambio.Size = New System.Drawing.Size(195, 20)
        Me.LblTasaCambio.TabIndex = 22
        Me.LblTasaCambio.Text = ""
        '
        'LblCap12
        '
        Me.LblCap12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap12.Location = New System.Drawing.Point(310, 180)
        Me.LblCap12.Name = "LblCap12"
        Me.LblCap12.Size = New System.Drawing.Size(90, 28)
        Me.LblCap12.TabIndex = 23
        Me.LblCap12.Text = "Total:"
        '
        'LblTotalRecibo
        '
        Me.LblTotalRecibo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotalRecibo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotalRecibo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTotalRecibo.Location = New System.Drawing.Point(404, 180)
        Me.LblTotalRecibo.Name = "LblTotalRecibo"
        Me.LblTotalRecibo.Size = New System.Drawing.Size(195, 28)
        Me.LblTotalRecibo.TabIndex = 24
        Me.LblTotalRecibo.Text = "0"
        '
        'LblCap13
        '
        Me.LblCap13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap13.Location = New System.Drawing.Point(10, 214)
        Me.LblCap13.Name = "LblCap13"
        Me.LblCap13.Size = New System.Drawing.Size(90, 20)
        Me.LblCap13.TabIndex = 25
        Me.LblCap13.Text = "Concepto:"
        '
        'lblconcepto
        '
        Me.lblconcepto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblconcepto.Location = New System.Drawing.Point(104, 214)
        Me.lblconcepto.Name = "lblconcepto"
        Me.lblconcepto.Size = New System.Drawing.Size(495, 40)
        Me.lblconcepto.TabIndex = 26
        Me.lblconcepto.Text = ""
        '
        'DbPagos
        '
        Me.DbPagos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DbPagos.AllowUserToAddRows = False
        Me.DbPagos.AllowUserToDeleteRows = False
        Me.DbPagos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DbPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DbPagos.ReadOnly = True
        Me.DbPagos.RowHeadersVisible = False
        Me.DbPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DbPagos.Location = New System.Drawing.Point(10, 262)
        Me.DbPagos.Name = "DbPagos"
        Me.DbPagos.Size = New System.Drawing.Size(590, 170)
        Me.DbPagos.TabIndex = 27
        '
        'cmdcerrar
        '
        Me.cmdcerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcerrar.Location = New System.Drawing.Point(500, 440)
        Me.cmdcerrar.Name = "cmdcerrar"
        Me.cmdcerrar.Size = New System.Drawing.Size(100, 28)
        Me.cmdcerrar.TabIndex = 28
        Me.cmdcerrar.Text = "Cerrar"
        Me.cmdcerrar.UseVisualStyleBackColor = True
        '
        'EmiteRecibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 476)
        Me.Controls.Add(Me.Lbltiporecibo)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.LblNroDoc)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.lblPedidoInterno)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.LblFechaEmite)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.LblHora)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.LblEquipo)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.LblUsuario)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.LblIdCliente)
        Me.Controls.Add(Me.LblCap8)
        Me.Controls.Add(Me.LblNClientes)
        Me.Controls.Add(Me.LblCap9)
        Me.Controls.Add(Me.LblRifCliente)
        Me.Controls.Add(Me.LblCap10)
        Me.Controls.Add(Me.LblMoneda)
        Me.Controls.Add(Me.LblCap11)
        Me.Controls.Add(Me.LblTasaCambio)
        Me.Controls.Add(Me.LblCap12)
        Me.Controls.Add(Me.LblTotalRecibo)
        Me.Controls.Add(Me.LblCap13)
        Me.Controls.Add(Me.lblconcepto)
        Me.Controls.Add(Me.DbPagos)
        Me.Controls.Add(Me.cmdcerrar)
        Me.Name = "EmiteRecibos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recibo de Cobro"
        CType(Me.DbPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbltiporecibo As System.Windows.Forms.Label
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents LblNroDoc As System.Windows.Forms.Label
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents lblPedidoInterno As System.Windows.Forms.Label
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents LblFechaEmite As System.Windows.Forms.Label
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents LblHora As System.Windows.Forms.Label
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents LblEquipo As System.Windows.Forms.Label
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents LblUsuario As System.Windows.Forms.Label
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents LblIdCliente As System.Windows.Forms.Label
    Friend WithEvents LblCap8 As System.Windows.Forms.Label
    Friend WithEvents LblNClientes As System.Windows.Forms.Label
    Friend WithEvents LblCap9 As System.Windows.Forms.Label
    Friend WithEvents LblRifCliente As System.Windows.Forms.Label
    Friend WithEvents LblCap10 As System.Windows.Forms.Label
    Friend WithEvents LblMoneda As System.Windows.Forms.Label
    Friend WithEvents LblCap11 As System.Windows.Forms.Label
    Friend WithEvents LblTasaCambio As System.Windows.Forms.Label
    Friend WithEvents LblCap12 As System.Windows.Forms.Label
    Friend WithEvents LblTotalRecibo As System.Windows.Forms.Label
    Friend WithEvents LblCap13 As System.Windows.Forms.Label
    Friend WithEvents lblconcepto As System.Windows.Forms.Label
    Friend WithEvents DbPagos As System.Windows.Forms.DataGridView
    Friend WithEvents cmdcerrar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControldePagos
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
        Me.txtbuscar = New System.Windows.Forms.TextBox()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.lblidcliente = New System.Windows.Forms.Label()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.lblcliente = New System.Windows.Forms.Label()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.lblplan = New System.Windows.Forms.Label()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.lblcorte = New System.Windows.Forms.Label()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.cmbtipo = New System.Windows.Forms.ComboBox()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.lblmonto = New System.Windows.Forms.Label()
        Me.LblCap8 = New System.Windows.Forms.Label()
        Me.lblproxima = New System.Windows.Forms.Label()
        Me.cmdagregar = New System.Windows.Forms.Button()
        Me.cmdcerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 12)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(100, 20)
        Me.LblCap1.TabIndex = 0
        Me.LblCap1.Text = "RIF/CI:"
        '
        'txtbuscar
        '
        Me.txtbuscar.Location = New System.Drawing.Point(114, 12)
        Me.txtbuscar.Name = "txtbuscar"
        Me.txtbuscar.Size = New System.Drawing.Size(180, 20)
        Me.txtbuscar.TabIndex = 1
        Me.txtbuscar.Text = ""
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(300, 10)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(90, 24)
        Me.btnbuscar.TabIndex = 2
        Me.btnbuscar.Text = "Buscar"
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(10, 44)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(100, 20)
        Me.LblCap2.TabIndex = 3
        Me.LblCap2.Text = "ID Cliente:"
        '
        'lblidcliente
        '
        Me.lblidcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidcliente.Location = New System.Drawing.Point(114, 44)
        Me.lblidcliente.Name = "lblidcliente"
        Me.lblidcliente.Size = New System.Drawing.Size(300, 20)
        Me.lblidcliente.TabIndex = 4
        Me.lblidcliente.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(10, 68)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(100, 20)
        Me.LblCap3.TabIndex = 5
        Me.LblCap3.Text = "Cliente:"
        '
        'lblcliente
        '
        Me.lblcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcliente.Location = New System.Drawing.Point(114, 68)
        Me.lblcliente.Name = "lblcliente"
        Me.lblcliente.Size = New System.Drawing.Size(300, 20)
        Me.lblcliente.TabIndex = 6
        Me.lblcliente.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(10, 92)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(100, 20)
        Me.LblCap4.TabIndex = 7
        Me.LblCap4.Text = "Plan:"
        '
        'lblplan
        '
        Me.lblplan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblplan.Location = New System.Drawing.Point(114, 92)
        Me.lblplan.Name = "lblplan"
        Me.lblplan.Size = New System.Drawing.Size(300, 20)
        Me.lblplan.TabIndex = 8
        Me.lblplan.Text = ""
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(10, 116)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(100, 20)
        Me.LblCap5.TabIndex = 9
        Me.LblCap5.Text = "Fecha de corte:"
        '
        'lblcorte
        '
        Me.lblcorte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcorte.Location = New System.Drawing.Point(114, 116)
        Me.lblcorte.Name = "lblcorte"
        Me.lblcorte.Size = New System.Drawing.Size(300, 20)
        Me.lblcorte.TabIndex = 10
        Me.lblcorte.Text = ""
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(10, 140)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(100, 20)
        Me.LblCap6.TabIndex = 11
        Me.LblCap6.Text = "Concepto:"
        '
        'cmbtipo
        '
        Me.cmbtipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtipo.Location = New System.Drawing.Point(114, 140)
        Me.cmbtipo.Name = "cmbtipo"
        Me.cmbtipo.Size = New System.Drawing.Size(180, 21)
        Me.cmbtipo.TabIndex = 12
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(10, 168)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(100, 20)
        Me.LblCap7.TabIndex = 13
        Me.LblCap7.Text = "Monto "
        '
        'lblmonto
        '
        Me.lblmonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblmonto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblmonto.Location = New System.Drawing.Point(114, 168)
        Me.lblmonto.Name = "lblmonto"
        Me.lblmonto.Size = New System.Drawing.Size(180, 20)
        Me.lblmonto.TabIndex = 14
        Me.lblmonto.Text = "0"
        '
        'LblCap8
        '
        Me.LblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap8.Location = New System.Drawing.Point(10, 192)
        Me.LblCap8.Name = "LblCap8"
        Me.LblCap8.Size = New System.Drawing.Size(100, 20)
        Me.LblCap8.TabIndex = 15
        Me.LblCap8.Text = "Nueva fecha corte:"
        '
        'lblproxima
        '
        Me.lblproxima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblproxima.Location = New System.Drawing.Point(114, 192)
        Me.lblproxima.Name = "lblproxima"
        Me.lblproxima.Size = New System.Drawing.Size(180, 20)
        Me.lblproxima.TabIndex = 16
        Me.lblproxima.Text = ""
        '
        'cmdagregar
        '
        Me.cmdagregar.Location = New System.Drawing.Point(250, 228)
        Me.cmdagregar.Name = "cmdagregar"
        Me.cmdagregar.Size = New System.Drawing.Size(140, 28)
        Me.cmdagregar.TabIndex = 17
        Me.cmdagregar.Text = "Agregar a Ventas"
        Me.cmdagregar.UseVisualStyleBackColor = True
        '
        'cmdcerrar
        '
        Me.cmdcerrar.Location = New System.Drawing.Point(396, 228)
        Me.cmdcerrar.Name = "cmdcerrar"
        Me.cmdcerrar.Size = New System.Drawing.Size(90, 28)
        Me.cmdcerrar.TabIndex = 18
        Me.cmdcerrar.Text = "Cerrar"
        Me.cmdcerrar.UseVisualStyleBackColor = True
        '
        'ControldePagos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 268)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.txtbuscar)
        Me.Controls.Add(Me.btnbuscar)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.lblidcliente)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.lblcliente)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.lblplan)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.lblcorte)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.cmbtipo)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.lblmonto)
        Me.Controls.Add(Me.LblCap8)
        Me.Controls.Add(Me.lblproxima)
        Me.Controls.Add(Me.cmdagregar)
        Me.Controls.Add(Me.cmdcerrar)
        Me.Name = "ControldePagos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Control de Pago de Afiliados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents txtbuscar As System.Windows.Forms.TextBox
    Friend WithEvents btnbuscar As System.Windows.Forms.Button
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents lblidcliente As System.Windows.Forms.Label
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents lblcliente As System.Windows.Forms.Label
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents lblplan As System.Windows.Forms.Label
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents lblcorte As System.Windows.Forms.Label
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents cmbtipo As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents lblmonto As System.Windows.Forms.Label
    Friend WithEvents LblCap8 As System.Windows.Forms.Label
    Friend WithEvents lblproxima As System.Windows.Forms.Label
    Friend WithEvents cmdagregar As System.Windows.Forms.Button
    Friend WithEvents cmdcerrar As System.Windows.Forms.Button
End Class

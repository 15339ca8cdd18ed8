<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ndebito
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
        Me.lblidCl = New System.Windows.Forms.Label()
        Me.LblCap2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.LblCap3 = New System.Windows.Forms.Label()
        Me.txtRif = New System.Windows.Forms.TextBox()
        Me.LblCap4 = New System.Windows.Forms.Label()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.LblCap5 = New System.Windows.Forms.Label()
        Me.cmbmoneda = New System.Windows.Forms.ComboBox()
        Me.LblCap6 = New System.Windows.Forms.Label()
        Me.dtvence = New System.Windows.Forms.DateTimePicker()
        Me.LblCap7 = New System.Windows.Forms.Label()
        Me.txtconcepto = New System.Windows.Forms.TextBox()
        Me.cmdguardar = New System.Windows.Forms.Button()
        Me.cmdcancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 12)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(90, 20)
        Me.LblCap1.TabIndex = 0
        Me.LblCap1.Text = "ID Cliente:"
        '
        'lblidCl
        '
        Me.lblidCl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblidCl.Location = New System.Drawing.Point(104, 12)
        Me.lblidCl.Name = "lblidCl"
        Me.lblidCl.Size = New System.Drawing.Size(100, 20)
        Me.lblidCl.TabIndex = 1
        Me.lblidCl.Text = "0"
        '
        'LblCap2
        '
        Me.LblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap2.Location = New System.Drawing.Point(10, 38)
        Me.LblCap2.Name = "LblCap2"
        Me.LblCap2.Size = New System.Drawing.Size(90, 20)
        Me.LblCap2.TabIndex = 2
        Me.LblCap2.Text = "Nombre:"
        '
        'txtNombre
        '
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Location = New System.Drawing.Point(104, 38)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(300, 20)
        Me.txtNombre.TabIndex = 3
        Me.txtNombre.Text = ""
        '
        'LblCap3
        '
        Me.LblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap3.Location = New System.Drawing.Point(10, 64)
        Me.LblCap3.Name = "LblCap3"
        Me.LblCap3.Size = New System.Drawing.Size(90, 20)
        Me.LblCap3.TabIndex = 4
        Me.LblCap3.Text = "RIF/CI:"
        '
        'txtRif
        '
        Me.txtRif.ReadOnly = True
        Me.txtRif.Location = New System.Drawing.Point(104, 64)
        Me.txtRif.Name = "txtRif"
        Me.txtRif.Size = New System.Drawing.Size(150, 20)
        Me.txtRif.TabIndex = 5
        Me.txtRif.Text = ""
        '
        'LblCap4
        '
        Me.LblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap4.Location = New System.Drawing.Point(10, 96)
        Me.LblCap4.Name = "LblCap4"
        Me.LblCap4.Size = New System.Drawing.Size(90, 20)
        Me.LblCap4.TabIndex = 6
        Me.LblCap4.Text = "Monto:"
        '
        'txtmonto
        '
        Me.txtmonto.Location = New System.Drawing.Point(104, 96)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(150, 20)
        Me.txtmonto.TabIndex = 7
        Me.txtmonto.Text = "0"
        '
        'LblCap5
        '
        Me.LblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap5.Location = New System.Drawing.Point(10, 122)
        Me.LblCap5.Name = "LblCap5"
        Me.LblCap5.Size = New System.Drawing.Size(90, 20)
        Me.LblCap5.TabIndex = 8
        Me.LblCap5.Text = "Moneda:"
        '
        'cmbmoneda
        '
        Me.cmbmoneda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmoneda.Location = New System.Drawing.Point(104, 122)
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(150, 21)
        Me.cmbmoneda.TabIndex = 9
        '
        'LblCap6
        '
        Me.LblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap6.Location = New System.Drawing.Point(10, 150)
        Me.LblCap6.Name = "LblCap6"
        Me.LblCap6.Size = New System.Drawing.Size(90, 20)
        Me.LblCap6.TabIndex = 10
        Me.LblCap6.Text = "Vence:"
        '
        'dtvence
        '
        Me.dtvence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtvence.Location = New System.Drawing.Point(104, 150)
        Me.dtvence.Name = "dtvence"
        Me.dtvence.Size = New System.Drawing.Size(150, 20)
        Me.dtvence.TabIndex = 11
        '
        'LblCap7
        '
        Me.LblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap7.Location = New System.Drawing.Point(10, 178)
        Me.LblCap7.Name = "LblCap7"
        Me.LblCap7.Size = New System.Drawing.Size(90, 20)
        Me.LblCap7.TabIndex = 12
        Me.LblCap7.Text = "Concepto:"
        '
        'txtconcepto
        '
        Me.txtconcepto.Location = New System.Drawing.Point(104, 178)
        Me.txtconcepto.Name = "txtconcepto"
        Me.txtconcepto.Size = New System.Drawing.Size(300, 20)
        Me.txtconcepto.TabIndex = 13
        Me.txtconcepto.Text = "Nota de Debito"
        '
        'cmdguardar
        '
        Me.cmdguardar.Location = New System.Drawing.Point(208, 214)
        Me.cmdguardar.Name = "cmdguardar"
        Me.cmdguardar.Size = New System.Drawing.Size(95, 28)
        Me.cmdguardar.TabIndex = 14
        Me.cmdguardar.Text = "Guardar"
        Me.cmdguardar.UseVisualStyleBackColor = True
        '
        'cmdcancelar
        '
        Me.cmdcancelar.Location = New System.Drawing.Point(309, 214)
        Me.cmdcancelar.Name = "cmdcancelar"
        Me.cmdcancelar.Size = New System.Drawing.Size(95, 28)
        Me.cmdcancelar.TabIndex = 15
        Me.cmdcancelar.Text = "Cancelar"
        Me.cmdcancelar.UseVisualStyleBackColor = True
        '
        'Ndebito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 254)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.lblidCl)
        Me.Controls.Add(Me.LblCap2)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.LblCap3)
        Me.Controls.Add(Me.txtRif)
        Me.Controls.Add(Me.LblCap4)
        Me.Controls.Add(Me.txtmonto)
        Me.Controls.Add(Me.LblCap5)
        Me.Controls.Add(Me.cmbmoneda)
        Me.Controls.Add(Me.LblCap6)
        Me.Controls.Add(Me.dtvence)
        Me.Controls.Add(Me.LblCap7)
        Me.Controls.Add(Me.txtconcepto)
        Me.Controls.Add(Me.cmdguardar)
        Me.Controls.Add(Me.cmdcancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Ndebito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nota de Débito a Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents lblidCl As System.Windows.Forms.Label
    Friend WithEvents LblCap2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblCap3 As System.Windows.Forms.Label
    Friend WithEvents txtRif As System.Windows.Forms.TextBox
    Friend WithEvents LblCap4 As System.Windows.Forms.Label
    Friend WithEvents txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents LblCap5 As System.Windows.Forms.Label
    Friend WithEvents cmbmoneda As System.Windows.Forms.ComboBox
    Friend WithEvents LblCap6 As System.Windows.Forms.Label
    Friend WithEvents dtvence As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCap7 As System.Windows.Forms.Label
    Friend WithEvents txtconcepto As System.Windows.Forms.TextBox
    Friend WithEvents cmdguardar As System.Windows.Forms.Button
    Friend WithEvents cmdcancelar As System.Windows.Forms.Button
End Class

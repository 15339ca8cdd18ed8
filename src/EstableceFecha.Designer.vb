<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstableceFecha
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TlAddVentas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tlexit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.LblIdCliente = New System.Windows.Forms.ToolStripLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtdate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.LblIdCliente, Me.ToolStripSeparator6, Me.TlAddVentas, Me.Tlexit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(330, 39)
        Me.ToolStrip1.TabIndex = 645
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TlAddVentas
        '
        Me.TlAddVentas.Image = My.Resources.Resources.accept
        Me.TlAddVentas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlAddVentas.Name = "TlAddVentas"
        Me.TlAddVentas.Size = New System.Drawing.Size(130, 36)
        Me.TlAddVentas.Text = "Aplicar Cambios"
        Me.TlAddVentas.ToolTipText = "Establecer fecha en Cliente"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'Tlexit
        '
        Me.Tlexit.Image = My.Resources.Resources.door_out
        Me.Tlexit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tlexit.Name = "Tlexit"
        Me.Tlexit.Size = New System.Drawing.Size(65, 36)
        Me.Tlexit.Text = "Salir"
        Me.Tlexit.ToolTipText = "Cerrar esta Ventana"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(58, 36)
        Me.ToolStripLabel1.Text = "ID Cliente"
        '
        'LblIdCliente
        '
        Me.LblIdCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblIdCliente.Name = "LblIdCliente"
        Me.LblIdCliente.Size = New System.Drawing.Size(14, 36)
        Me.LblIdCliente.Text = "0"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(27, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(105, 25)
        Me.Label6.TabIndex = 648
        Me.Label6.Text = "Definir Fecha"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txtdate1
        '
        Me.Txtdate1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtdate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Txtdate1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Txtdate1.Location = New System.Drawing.Point(138, 73)
        Me.Txtdate1.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.Txtdate1.Name = "Txtdate1"
        Me.Txtdate1.Size = New System.Drawing.Size(158, 25)
        Me.Txtdate1.TabIndex = 646
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 17)
        Me.Label1.TabIndex = 647
        Me.Label1.Text = "Establezca una fecha"
        '
        'EstableceFecha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 144)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txtdate1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EstableceFecha"
        Me.Text = "Definir fecha de Corte"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LblIdCliente As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlAddVentas As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlexit As System.Windows.Forms.ToolStripButton
    Public WithEvents Label6 As Label
    Friend WithEvents Txtdate1 As DateTimePicker
    Friend WithEvents Label1 As Label
End Class

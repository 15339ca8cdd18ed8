<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class backup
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
        Me.rbrespalda = New System.Windows.Forms.RadioButton()
        Me.rbrestaura = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tx2 = New System.Windows.Forms.TextBox()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.btnejecutar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rbrespalda
        '
        Me.rbrespalda.Checked = True
        Me.rbrespalda.Location = New System.Drawing.Point(12, 12)
        Me.rbrespalda.Name = "rbrespalda"
        Me.rbrespalda.Size = New System.Drawing.Size(180, 22)
        Me.rbrespalda.TabIndex = 0
        Me.rbrespalda.TabStop = True
        Me.rbrespalda.Text = "Realizar copia de seguridad"
        '
        'rbrestaura
        '
        Me.rbrestaura.Location = New System.Drawing.Point(200, 12)
        Me.rbrestaura.Name = "rbrestaura"
        Me.rbrestaura.Size = New System.Drawing.Size(180, 22)
        Me.rbrestaura.TabIndex = 1
        Me.rbrestaura.Text = "Restaurar copia de seguridad"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 18)
        Me.Label1.Text = "Carpeta de respaldo"
        '
        'Tx2
        '
        Me.Tx2.Location = New System.Drawing.Point(12, 66)
        Me.Tx2.Name = "Tx2"
        Me.Tx2.Size = New System.Drawing.Size(330, 20)
        Me.Tx2.TabIndex = 2
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(348, 64)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(32, 24)
        Me.btnbuscar.TabIndex = 3
        Me.btnbuscar.Text = "..."
        '
        'btnejecutar
        '
        Me.btnejecutar.Location = New System.Drawing.Point(170, 100)
        Me.btnejecutar.Name = "btnejecutar"
        Me.btnejecutar.Size = New System.Drawing.Size(100, 28)
        Me.btnejecutar.TabIndex = 4
        Me.btnejecutar.Text = "&Ejecutar"
        '
        'btncerrar
        '
        Me.btncerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncerrar.Location = New System.Drawing.Point(280, 100)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 28)
        Me.btncerrar.TabIndex = 5
        Me.btncerrar.Text = "&Cerrar"
        '
        'backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncerrar
        Me.ClientSize = New System.Drawing.Size(394, 140)
        Me.Controls.Add(Me.rbrespalda)
        Me.Controls.Add(Me.rbrestaura)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tx2)
        Me.Controls.Add(Me.btnbuscar)
        Me.Controls.Add(Me.btnejecutar)
        Me.Controls.Add(Me.btncerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Copia de Seguridad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbrespalda As System.Windows.Forms.RadioButton
    Friend WithEvents rbrestaura As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tx2 As System.Windows.Forms.TextBox
    Friend WithEvents btnbuscar As System.Windows.Forms.Button
    Friend WithEvents btnejecutar As System.Windows.Forms.Button
    Friend WithEvents btncerrar As System.Windows.Forms.Button
End Class

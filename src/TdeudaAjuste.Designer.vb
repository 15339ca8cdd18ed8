<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TdeudaAjuste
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
        Me.LblTitulo1 = New System.Windows.Forms.Label()
        Me.txtvalor1 = New System.Windows.Forms.TextBox()
        Me.LblTitulo2 = New System.Windows.Forms.Label()
        Me.txtvalor2 = New System.Windows.Forms.TextBox()
        Me.lblmoneda = New System.Windows.Forms.Label()
        Me.cmdaceptar = New System.Windows.Forms.Button()
        Me.cmdcancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitulo1
        '
        Me.LblTitulo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTitulo1.Location = New System.Drawing.Point(10, 14)
        Me.LblTitulo1.Name = "LblTitulo1"
        Me.LblTitulo1.Size = New System.Drawing.Size(120, 20)
        Me.LblTitulo1.TabIndex = 0
        Me.LblTitulo1.Text = "Total Deuda"
        '
        'txtvalor1
        '
        Me.txtvalor1.Location = New System.Drawing.Point(134, 14)
        Me.txtvalor1.Name = "txtvalor1"
        Me.txtvalor1.Size = New System.Drawing.Size(150, 20)
        Me.txtvalor1.TabIndex = 1
        Me.txtvalor1.Text = "0"
        '
        'LblTitulo2
        '
        Me.LblTitulo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblTitulo2.Location = New System.Drawing.Point(10, 42)
        Me.LblTitulo2.Name = "LblTitulo2"
        Me.LblTitulo2.Size = New System.Drawing.Size(120, 20)
        Me.LblTitulo2.TabIndex = 2
        Me.LblTitulo2.Text = "Total Pagado"
        '
        'txtvalor2
        '
        Me.txtvalor2.Location = New System.Drawing.Point(134, 42)
        Me.txtvalor2.Name = "txtvalor2"
        Me.txtvalor2.Size = New System.Drawing.Size(150, 20)
        Me.txtvalor2.TabIndex = 3
        Me.txtvalor2.Text = "0"
        '
        'lblmoneda
        '
        Me.lblmoneda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblmoneda.Location = New System.Drawing.Point(290, 14)
        Me.lblmoneda.Name = "lblmoneda"
        Me.lblmoneda.Size = New System.Drawing.Size(80, 20)
        Me.lblmoneda.TabIndex = 4
        Me.lblmoneda.Text = ""
        '
        'cmdaceptar
        '
        Me.cmdaceptar.Location = New System.Drawing.Point(174, 80)
        Me.cmdaceptar.Name = "cmdaceptar"
        Me.cmdaceptar.Size = New System.Drawing.Size(95, 28)
        Me.cmdaceptar.TabIndex = 5
        Me.cmdaceptar.Text = "Aceptar"
        Me.cmdaceptar.UseVisualStyleBackColor = True
        '
        'cmdcancelar
        '
        Me.cmdcancelar.Location = New System.Drawing.Point(275, 80)
        Me.cmdcancelar.Name = "cmdcancelar"
        Me.cmdcancelar.Size = New System.Drawing.Size(95, 28)
        Me.cmdcancelar.TabIndex = 6
        Me.cmdcancelar.Text = "Cancelar"
        Me.cmdcancelar.UseVisualStyleBackColor = True
        '
        'TdeudaAjuste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 120)
        Me.Controls.Add(Me.LblTitulo1)
        Me.Controls.Add(Me.txtvalor1)
        Me.Controls.Add(Me.LblTitulo2)
        Me.Controls.Add(Me.txtvalor2)
        Me.Controls.Add(Me.lblmoneda)
        Me.Controls.Add(Me.cmdaceptar)
        Me.Controls.Add(Me.cmdcancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TdeudaAjuste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ajuste Deuda Cliente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitulo1 As System.Windows.Forms.Label
    Friend WithEvents txtvalor1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTitulo2 As System.Windows.Forms.Label
    Friend WithEvents txtvalor2 As System.Windows.Forms.TextBox
    Friend WithEvents lblmoneda As System.Windows.Forms.Label
    Friend WithEvents cmdaceptar As System.Windows.Forms.Button
    Friend WithEvents cmdcancelar As System.Windows.Forms.Button
End Class

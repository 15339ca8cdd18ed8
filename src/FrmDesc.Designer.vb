<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDesc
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblbasecalculo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtporc = New System.Windows.Forms.TextBox()
        Me.lblmaximo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblresultado = New System.Windows.Forms.Label()
        Me.btnaplicar = New System.Windows.Forms.Button()
        Me.btncancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Precio base"
        '
        'lblbasecalculo
        '
        Me.lblbasecalculo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbasecalculo.Location = New System.Drawing.Point(125, 12)
        Me.lblbasecalculo.Name = "lblbasecalculo"
        Me.lblbasecalculo.Size = New System.Drawing.Size(120, 22)
        Me.lblbasecalculo.Text = "0"
        Me.lblbasecalculo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "Descuento %"
        '
        'txtporc
        '
        Me.txtporc.Location = New System.Drawing.Point(125, 45)
        Me.txtporc.Name = "txtporc"
        Me.txtporc.Size = New System.Drawing.Size(120, 20)
        Me.txtporc.TabIndex = 0
        Me.txtporc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblmaximo
        '
        Me.lblmaximo.Location = New System.Drawing.Point(250, 48)
        Me.lblmaximo.Name = "lblmaximo"
        Me.lblmaximo.Size = New System.Drawing.Size(90, 20)
        Me.lblmaximo.Text = "Máx."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "Precio final"
        '
        'lblresultado
        '
        Me.lblresultado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblresultado.Location = New System.Drawing.Point(125, 78)
        Me.lblresultado.Name = "lblresultado"
        Me.lblresultado.Size = New System.Drawing.Size(120, 22)
        Me.lblresultado.Text = "0"
        Me.lblresultado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnaplicar
        '
        Me.btnaplicar.Location = New System.Drawing.Point(125, 115)
        Me.btnaplicar.Name = "btnaplicar"
        Me.btnaplicar.Size = New System.Drawing.Size(100, 28)
        Me.btnaplicar.TabIndex = 1
        Me.btnaplicar.Text = "&Aplicar"
        '
        'btncancelar
        '
        Me.btncancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancelar.Location = New System.Drawing.Point(235, 115)
        Me.btncancelar.Name = "btncancelar"
        Me.btncancelar.Size = New System.Drawing.Size(100, 28)
        Me.btncancelar.TabIndex = 2
        Me.btncancelar.Text = "&Cancelar"
        '
        'FrmDesc
        '
        Me.AcceptButton = Me.btnaplicar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancelar
        Me.ClientSize = New System.Drawing.Size(350, 155)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblbasecalculo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtporc)
        Me.Controls.Add(Me.lblmaximo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblresultado)
        Me.Controls.Add(Me.btnaplicar)
        Me.Controls.Add(Me.btncancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDesc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Descuento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblbasecalculo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtporc As System.Windows.Forms.TextBox
    Friend WithEvents lblmaximo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblresultado As System.Windows.Forms.Label
    Friend WithEvents btnaplicar As System.Windows.Forms.Button
    Friend WithEvents btncancelar As System.Windows.Forms.Button
End Class

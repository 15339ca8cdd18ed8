<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class web1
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
        Me.Barra = New System.Windows.Forms.ToolStrip()
        Me.btnatras = New System.Windows.Forms.ToolStripButton()
        Me.btnadelante = New System.Windows.Forms.ToolStripButton()
        Me.btncerrar = New System.Windows.Forms.ToolStripButton()
        Me.wbro1 = New System.Windows.Forms.WebBrowser()
        Me.Barra.SuspendLayout()
        Me.SuspendLayout()
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnatras, Me.btnadelante, Me.btncerrar})
        Me.Barra.Name = "Barra"
        Me.Barra.Text = "Barra"
        '
        'btnatras
        '
        Me.btnatras.Name = "btnatras"
        Me.btnatras.Text = "< Atrás"
        '
        'btnadelante
        '
        Me.btnadelante.Name = "btnadelante"
        Me.btnadelante.Text = "Adelante >"
        '
        'btncerrar
        '
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Text = "Cerrar"
        '
        'wbro1
        '
        Me.wbro1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbro1.Name = "wbro1"
        Me.wbro1.TabIndex = 0
        '
        'web1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.wbro1)
        Me.Controls.Add(Me.Barra)
        Me.Name = "web1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ayuda"
        Me.Barra.ResumeLayout(False)
        Me.Barra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents btnatras As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnadelante As System.Windows.Forms.ToolStripButton
    Friend WithEvents btncerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents wbro1 As System.Windows.Forms.WebBrowser
End Class

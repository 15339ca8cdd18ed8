<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabajaSucursal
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
        Me.lblparametros = New System.Windows.Forms.Label()
        Me.lblaqui = New System.Windows.Forms.Label()
        Me.lblall = New System.Windows.Forms.Label()
        Me.lblsentencias = New System.Windows.Forms.Label()
        Me.lstlog = New System.Windows.Forms.ListBox()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblparametros
        '
        Me.lblparametros.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblparametros.Location = New System.Drawing.Point(12, 9)
        Me.lblparametros.Name = "lblparametros"
        Me.lblparametros.Size = New System.Drawing.Size(330, 20)
        '
        'lblaqui
        '
        Me.lblaqui.Location = New System.Drawing.Point(350, 9)
        Me.lblaqui.Name = "lblaqui"
        Me.lblaqui.Size = New System.Drawing.Size(40, 20)
        Me.lblaqui.Visible = False
        '
        'lblall
        '
        Me.lblall.Location = New System.Drawing.Point(395, 9)
        Me.lblall.Name = "lblall"
        Me.lblall.Size = New System.Drawing.Size(40, 20)
        Me.lblall.Visible = False
        '
        'lblsentencias
        '
        Me.lblsentencias.Location = New System.Drawing.Point(12, 32)
        Me.lblsentencias.Name = "lblsentencias"
        Me.lblsentencias.Size = New System.Drawing.Size(426, 36)
        '
        'lstlog
        '
        Me.lstlog.Location = New System.Drawing.Point(12, 72)
        Me.lstlog.Name = "lstlog"
        Me.lstlog.Size = New System.Drawing.Size(426, 160)
        Me.lstlog.TabIndex = 0
        '
        'btncerrar
        '
        Me.btncerrar.Enabled = False
        Me.btncerrar.Location = New System.Drawing.Point(338, 240)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 28)
        Me.btncerrar.TabIndex = 1
        Me.btncerrar.Text = "&Cerrar"
        '
        'TrabajaSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblparametros)
        Me.Controls.Add(Me.lblaqui)
        Me.Controls.Add(Me.lblall)
        Me.Controls.Add(Me.lblsentencias)
        Me.Controls.Add(Me.lstlog)
        Me.Controls.Add(Me.btncerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "TrabajaSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualizando Sucursales"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblparametros As System.Windows.Forms.Label
    Friend WithEvents lblaqui As System.Windows.Forms.Label
    Friend WithEvents lblall As System.Windows.Forms.Label
    Friend WithEvents lblsentencias As System.Windows.Forms.Label
    Friend WithEvents lstlog As System.Windows.Forms.ListBox
    Friend WithEvents btncerrar As System.Windows.Forms.Button
End Class

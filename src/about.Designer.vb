<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class about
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
        Me.lblproducto = New System.Windows.Forms.Label()
        Me.lblversion = New System.Windows.Forms.Label()
        Me.lblempresa = New System.Windows.Forms.Label()
        Me.lbllicencia = New System.Windows.Forms.Label()
        Me.lblcopyright = New System.Windows.Forms.Label()
        Me.btnaceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblproducto
        '
        Me.lblproducto.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblproducto.Location = New System.Drawing.Point(12, 12)
        Me.lblproducto.Name = "lblproducto"
        Me.lblproducto.Size = New System.Drawing.Size(356, 30)
        Me.lblproducto.Text = "Sistemas DordaBex - Gym"
        '
        'lblversion
        '
        Me.lblversion.Location = New System.Drawing.Point(12, 46)
        Me.lblversion.Name = "lblversion"
        Me.lblversion.Size = New System.Drawing.Size(356, 20)
        Me.lblversion.Text = "Versión: 1.0.10"
        '
        'lblempresa
        '
        Me.lblempresa.Location = New System.Drawing.Point(12, 70)
        Me.lblempresa.Name = "lblempresa"
        Me.lblempresa.Size = New System.Drawing.Size(356, 36)
        '
        'lbllicencia
        '
        Me.lbllicencia.Location = New System.Drawing.Point(12, 110)
        Me.lbllicencia.Name = "lbllicencia"
        Me.lbllicencia.Size = New System.Drawing.Size(356, 20)
        '
        'lblcopyright
        '
        Me.lblcopyright.Location = New System.Drawing.Point(12, 134)
        Me.lblcopyright.Name = "lblcopyright"
        Me.lblcopyright.Size = New System.Drawing.Size(356, 20)
        Me.lblcopyright.Text = "© 2025 Sistemas DordaBex. Reservados todos los derechos"
        '
        'btnaceptar
        '
        Me.btnaceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnaceptar.Location = New System.Drawing.Point(268, 162)
        Me.btnaceptar.Name = "btnaceptar"
        Me.btnaceptar.Size = New System.Drawing.Size(100, 28)
        Me.btnaceptar.TabIndex = 0
        Me.btnaceptar.Text = "&Aceptar"
        '
        'about
        '
        Me.AcceptButton = Me.btnaceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnaceptar
        Me.ClientSize = New System.Drawing.Size(380, 202)
        Me.Controls.Add(Me.lblproducto)
        Me.Controls.Add(Me.lblversion)
        Me.Controls.Add(Me.lblempresa)
        Me.Controls.Add(Me.lbllicencia)
        Me.Controls.Add(Me.lblcopyright)
        Me.Controls.Add(Me.btnaceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "about"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acerca de.."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblproducto As System.Windows.Forms.Label
    Friend WithEvents lblversion As System.Windows.Forms.Label
    Friend WithEvents lblempresa As System.Windows.Forms.Label
    Friend WithEvents lbllicencia As System.Windows.Forms.Label
    Friend WithEvents lblcopyright As System.Windows.Forms.Label
    Friend WithEvents btnaceptar As System.Windows.Forms.Button
End Class

' Stands for a module of the larger program that is outside this commit: only its title and the members its callers use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Libros
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.cmbmoving = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        Me.date1.Location = New System.Drawing.Point(12, 12)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(200, 23)
        Me.cmbmoving.Location = New System.Drawing.Point(12, 42)
        Me.cmbmoving.Name = "cmbmoving"
        Me.cmbmoving.Size = New System.Drawing.Size(200, 23)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.date1)
        Me.Controls.Add(Me.cmbmoving)
        Me.Name = "Libros"
        Me.Text = "Libro de Ventas Compras y Resumen"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbmoving As System.Windows.Forms.ComboBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Listasimple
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
        Me.dbl = New System.Windows.Forms.DataGridView()
        Me.btnaceptar = New System.Windows.Forms.Button()
        CType(Me.dbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dbl
        '
        Me.dbl.AllowUserToAddRows = False
        Me.dbl.AllowUserToDeleteRows = False
        Me.dbl.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dbl.Location = New System.Drawing.Point(12, 12)
        Me.dbl.MultiSelect = False
        Me.dbl.Name = "dbl"
        Me.dbl.ReadOnly = True
        Me.dbl.RowHeadersVisible = False
        Me.dbl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbl.Size = New System.Drawing.Size(360, 250)
        Me.dbl.TabIndex = 0
        '
        'btnaceptar
        '
        Me.btnaceptar.Location = New System.Drawing.Point(272, 270)
        Me.btnaceptar.Name = "btnaceptar"
        Me.btnaceptar.Size = New System.Drawing.Size(100, 28)
        Me.btnaceptar.TabIndex = 1
        Me.btnaceptar.Text = "&Aceptar"
        '
        'Listasimple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 308)
        Me.Controls.Add(Me.dbl)
        Me.Controls.Add(Me.btnaceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Listasimple"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista"
        CType(Me.dbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dbl As System.Windows.Forms.DataGridView
    Friend WithEvents btnaceptar As System.Windows.Forms.Button
End Class

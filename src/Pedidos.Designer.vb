<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pedidos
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
        Me.dbp = New System.Windows.Forms.DataGridView()
        Me.btnabrir = New System.Windows.Forms.Button()
        Me.btnsalir = New System.Windows.Forms.Button()
        CType(Me.dbp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dbp
        '
        Me.dbp.AllowUserToAddRows = False
        Me.dbp.AllowUserToDeleteRows = False
        Me.dbp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dbp.Location = New System.Drawing.Point(12, 12)
        Me.dbp.MultiSelect = False
        Me.dbp.Name = "dbp"
        Me.dbp.ReadOnly = True
        Me.dbp.RowHeadersVisible = False
        Me.dbp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbp.Size = New System.Drawing.Size(648, 370)
        Me.dbp.TabIndex = 0
        '
        'btnabrir
        '
        Me.btnabrir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnabrir.Location = New System.Drawing.Point(450, 392)
        Me.btnabrir.Name = "btnabrir"
        Me.btnabrir.Size = New System.Drawing.Size(100, 28)
        Me.btnabrir.TabIndex = 1
        Me.btnabrir.Text = "&Abrir Pedido"
        '
        'btnsalir
        '
        Me.btnsalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsalir.Location = New System.Drawing.Point(560, 392)
        Me.btnsalir.Name = "btnsalir"
        Me.btnsalir.Size = New System.Drawing.Size(100, 28)
        Me.btnsalir.TabIndex = 2
        Me.btnsalir.Text = "&Salir"
        '
        'Pedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 430)
        Me.Controls.Add(Me.dbp)
        Me.Controls.Add(Me.btnabrir)
        Me.Controls.Add(Me.btnsalir)
        Me.Name = "Pedidos"
        Me.Text = "Pedidos Guardados"
        CType(Me.dbp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dbp As System.Windows.Forms.DataGridView
    Friend WithEvents btnabrir As System.Windows.Forms.Button
    Friend WithEvents btnsalir As System.Windows.Forms.Button
End Class

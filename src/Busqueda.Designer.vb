<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Busqueda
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TlAdd = New System.Windows.Forms.ToolStripButton()
        Me.TlSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblllamada = New System.Windows.Forms.Label()
        Me.dbb = New System.Windows.Forms.DataGridView()
        CType(Me.dbb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlAdd, Me.TlSalir})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.TlAdd.Name = "TlAdd"
        Me.TlAdd.Text = "Agregar a Ventas"
        Me.TlSalir.Name = "TlSalir"
        Me.TlSalir.Text = "Salir"
        Me.TextBox1.Location = New System.Drawing.Point(110, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(300, 20)
        Me.TextBox1.TabIndex = 0
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.Text = "Buscar"
        Me.lblllamada.Location = New System.Drawing.Point(420, 35)
        Me.lblllamada.Name = "lblllamada"
        Me.lblllamada.Size = New System.Drawing.Size(100, 20)
        Me.lblllamada.Text = "General"
        Me.lblllamada.Visible = False
        '
        'dbb
        '
        Me.dbb.AllowUserToAddRows = False
        Me.dbb.AllowUserToDeleteRows = False
        Me.dbb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbb.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dbb.Location = New System.Drawing.Point(12, 60)
        Me.dbb.MultiSelect = False
        Me.dbb.Name = "dbb"
        Me.dbb.ReadOnly = True
        Me.dbb.RowHeadersVisible = False
        Me.dbb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbb.Size = New System.Drawing.Size(648, 370)
        Me.dbb.TabIndex = 1
        '
        'Busqueda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 440)
        Me.Controls.Add(Me.dbb)
        Me.Controls.Add(Me.lblllamada)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "Busqueda"
        Me.Text = "Búsqueda de Productos"
        CType(Me.dbb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TlAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblllamada As System.Windows.Forms.Label
    Friend WithEvents dbb As System.Windows.Forms.DataGridView
End Class

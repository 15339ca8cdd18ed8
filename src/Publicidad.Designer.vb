<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Publicidad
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tl2 = New System.Windows.Forms.TableLayoutPanel()
        Me.DbCuenta = New System.Windows.Forms.DataGridView()
        Me.ColCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDescribe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblDesign = New System.Windows.Forms.Label()
        Me.tl2.SuspendLayout()
        CType(Me.DbCuenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(800, 50)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tl2
        '
        Me.tl2.ColumnCount = 2
        Me.tl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tl2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tl2.Controls.Add(Me.DbCuenta, 0, 0)
        Me.tl2.Controls.Add(Me.LblDesign, 1, 0)
        Me.tl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tl2.Name = "tl2"
        Me.tl2.RowCount = 1
        Me.tl2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tl2.TabIndex = 0
        '
        'DbCuenta
        '
        Me.DbCuenta.AllowUserToAddRows = False
        Me.DbCuenta.AllowUserToDeleteRows = False
        Me.DbCuenta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCant, Me.ColDescribe, Me.ColPrecio})
        Me.DbCuenta.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.DbCuenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DbCuenta.Name = "DbCuenta"
        Me.DbCuenta.ReadOnly = True
        Me.DbCuenta.RowHeadersVisible = False
        '
        'ColCant
        '
        Me.ColCant.HeaderText = "Cant."
        Me.ColCant.Name = "ColCant"
        '
        'ColDescribe
        '
        Me.ColDescribe.HeaderText = "Descripción"
        Me.ColDescribe.Name = "ColDescribe"
        '
        'ColPrecio
        '
        Me.ColPrecio.HeaderText = "Precio"
        Me.ColPrecio.Name = "ColPrecio"
        '
        'LblDesign
        '
        Me.LblDesign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDesign.Font = New System.Drawing.Font("Segoe UI", 28.0!, System.Drawing.FontStyle.Bold)
        Me.LblDesign.Name = "LblDesign"
        Me.LblDesign.Text = "Sistemas DordaBex - Gym " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "www.dordabex.com"
        Me.LblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Publicidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.tl2)
        Me.Controls.Add(Me.Label7)
        Me.KeyPreview = True
        Me.Name = "Publicidad"
        Me.Text = "Publicidad por Pantalla"
        Me.tl2.ResumeLayout(False)
        CType(Me.DbCuenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tl2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DbCuenta As System.Windows.Forms.DataGridView
    Friend WithEvents ColCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescribe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblDesign As System.Windows.Forms.Label
End Class

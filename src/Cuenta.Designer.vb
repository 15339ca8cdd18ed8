<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cuenta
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
        Me.LblCap1 = New System.Windows.Forms.Label()
        Me.txtbuscar = New System.Windows.Forms.TextBox()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.Db1 = New System.Windows.Forms.DataGridView()
        Me.LblCapT = New System.Windows.Forms.Label()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.cmdexportar = New System.Windows.Forms.Button()
        Me.cmdcerrar = New System.Windows.Forms.Button()
        CType(Me.Db1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblCap1
        '
        Me.LblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCap1.Location = New System.Drawing.Point(10, 12)
        Me.LblCap1.Name = "LblCap1"
        Me.LblCap1.Size = New System.Drawing.Size(60, 20)
        Me.LblCap1.TabIndex = 0
        Me.LblCap1.Text = "Buscar:"
        '
        'txtbuscar
        '
        Me.txtbuscar.Location = New System.Drawing.Point(74, 12)
        Me.txtbuscar.Name = "txtbuscar"
        Me.txtbuscar.Size = New System.Drawing.Size(250, 20)
        Me.txtbuscar.TabIndex = 1
        Me.txtbuscar.Text = ""
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(330, 10)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(90, 24)
        Me.btnbuscar.TabIndex = 2
        Me.btnbuscar.Text = "Buscar"
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'Db1
        '
        Me.Db1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Db1.AllowUserToAddRows = False
        Me.Db1.AllowUserToDeleteRows = False
        Me.Db1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Db1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Db1.ReadOnly = True
        Me.Db1.RowHeadersVisible = False
        Me.Db1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Db1.Location = New System.Drawing.Point(10, 42)
        Me.Db1.Name = "Db1"
        Me.Db1.Size = New System.Drawing.Size(800, 420)
        Me.Db1.TabIndex = 3
        '
        'LblCapT
        '
        Me.LblCapT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCapT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblCapT.Location = New System.Drawing.Point(10, 472)
        Me.LblCapT.Name = "LblCapT"
        Me.LblCapT.Size = New System.Drawing.Size(160, 20)
        Me.LblCapT.TabIndex = 4
        Me.LblCapT.Text = "Total Saldo:"
        '
        'lbltotal
        '
        Me.lbltotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltotal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbltotal.Location = New System.Drawing.Point(174, 472)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(180, 20)
        Me.lbltotal.TabIndex = 5
        Me.lbltotal.Text = "0"
        '
        'cmdexportar
        '
        Me.cmdexportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdexportar.Location = New System.Drawing.Point(610, 468)
        Me.cmdexportar.Name = "cmdexportar"
        Me.cmdexportar.Size = New System.Drawing.Size(95, 28)
        Me.cmdexportar.TabIndex = 6
        Me.cmdexportar.Text = "Exportar"
        Me.cmdexportar.UseVisualStyleBackColor = True
        '
        'cmdcerrar
        '
        Me.cmdcerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcerrar.Location = New System.Drawing.Point(715, 468)
        Me.cmdcerrar.Name = "cmdcerrar"
        Me.cmdcerrar.Size = New System.Drawing.Size(95, 28)
        Me.cmdcerrar.TabIndex = 7
        Me.cmdcerrar.Text = "Cerrar"
        Me.cmdcerrar.UseVisualStyleBackColor = True
        '
        'Cuenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 506)
        Me.Controls.Add(Me.LblCap1)
        Me.Controls.Add(Me.txtbuscar)
        Me.Controls.Add(Me.btnbuscar)
        Me.Controls.Add(Me.Db1)
        Me.Controls.Add(Me.LblCapT)
        Me.Controls.Add(Me.lbltotal)
        Me.Controls.Add(Me.cmdexportar)
        Me.Controls.Add(Me.cmdcerrar)
        Me.Name = "Cuenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cuentas por cobrar a clientes"
        CType(Me.Db1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCap1 As System.Windows.Forms.Label
    Friend WithEvents txtbuscar As System.Windows.Forms.TextBox
    Friend WithEvents btnbuscar As System.Windows.Forms.Button
    Friend WithEvents Db1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblCapT As System.Windows.Forms.Label
    Friend WithEvents lbltotal As System.Windows.Forms.Label
    Friend WithEvents cmdexportar As System.Windows.Forms.Button
    Friend WithEvents cmdcerrar As System.Windows.Forms.Button
End Class

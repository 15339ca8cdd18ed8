<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lreports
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
        Me.lbltitulor = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dbhResult = New System.Windows.Forms.DataGridView()
        Me.cmdexportar = New System.Windows.Forms.Button()
        Me.cmdcerrar = New System.Windows.Forms.Button()
        CType(Me.dbhResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbltitulor
        '
        Me.lbltitulor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitulor.Location = New System.Drawing.Point(10, 8)
        Me.lbltitulor.Name = "lbltitulor"
        Me.lbltitulor.Size = New System.Drawing.Size(500, 20)
        Me.lbltitulor.TabIndex = 0
        Me.lbltitulor.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(520, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "0"
        Me.Label1.Visible = False
        '
        'dbhResult
        '
        Me.dbhResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbhResult.AllowUserToAddRows = False
        Me.dbhResult.AllowUserToDeleteRows = False
        Me.dbhResult.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dbhResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dbhResult.ReadOnly = True
        Me.dbhResult.RowHeadersVisible = False
        Me.dbhResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dbhResult.Location = New System.Drawing.Point(10, 36)
        Me.dbhResult.Name = "dbhResult"
        Me.dbhResult.Size = New System.Drawing.Size(800, 420)
        Me.dbhResult.TabIndex = 2
        '
        'cmdexportar
        '
        Me.cmdexportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdexportar.Location = New System.Drawing.Point(610, 464)
        Me.cmdexportar.Name = "cmdexportar"
        Me.cmdexportar.Size = New System.Drawing.Size(95, 28)
        Me.cmdexportar.TabIndex = 3
        Me.cmdexportar.Text = "Exportar"
        Me.cmdexportar.UseVisualStyleBackColor = True
        '
        'cmdcerrar
        '
        Me.cmdcerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdcerrar.Location = New System.Drawing.Point(715, 464)
        Me.cmdcerrar.Name = "cmdcerrar"
        Me.cmdcerrar.Size = New System.Drawing.Size(95, 28)
        Me.cmdcerrar.TabIndex = 4
        Me.cmdcerrar.Text = "Cerrar"
        Me.cmdcerrar.UseVisualStyleBackColor = True
        '
        'Lreports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 500)
        Me.Controls.Add(Me.lbltitulor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dbhResult)
        Me.Controls.Add(Me.cmdexportar)
        Me.Controls.Add(Me.cmdcerrar)
        Me.Name = "Lreports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reportes"
        CType(Me.dbhResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbltitulor As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dbhResult As System.Windows.Forms.DataGridView
    Friend WithEvents cmdexportar As System.Windows.Forms.Button
    Friend WithEvents cmdcerrar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RventasNew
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnureportes = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReporteDeTotalGeneralYFiscalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmbMoving = New System.Windows.Forms.ComboBox()
        Me.Date1 = New System.Windows.Forms.DateTimePicker()
        Me.Date2 = New System.Windows.Forms.DateTimePicker()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.lblOpcione = New System.Windows.Forms.Label()
        Me.lblCriterio = New System.Windows.Forms.Label()
        Me.dbr = New System.Windows.Forms.DataGridView()
        Me.lbltotales = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dbr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnureportes})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnureportes
        '
        Me.mnureportes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReporteDeTotalGeneralYFiscalToolStripMenuItem})
        Me.mnureportes.Name = "mnureportes"
        Me.mnureportes.Text = "&Reportes"
        '
        'ReporteDeTotalGeneralYFiscalToolStripMenuItem
        '
        Me.ReporteDeTotalGeneralYFiscalToolStripMenuItem.Name = "ReporteDeTotalGeneralYFiscalToolStripMenuItem"
        Me.ReporteDeTotalGeneralYFiscalToolStripMenuItem.Text = "Reporte de Total General y Fiscal"
        '
        'CmbMoving
        '
        Me.CmbMoving.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMoving.Items.AddRange(New Object() {"HOY", "SEMANA", "MES", "AÑO", "RANGO"})
        Me.CmbMoving.Location = New System.Drawing.Point(12, 32)
        Me.CmbMoving.Name = "CmbMoving"
        Me.CmbMoving.Size = New System.Drawing.Size(100, 21)
        Me.CmbMoving.TabIndex = 0
        '
        'Date1
        '
        Me.Date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date1.Location = New System.Drawing.Point(120, 32)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(110, 20)
        Me.Date1.TabIndex = 1
        '
        'Date2
        '
        Me.Date2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date2.Location = New System.Drawing.Point(238, 32)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(110, 20)
        Me.Date2.TabIndex = 2
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(356, 30)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(90, 25)
        Me.btnbuscar.TabIndex = 3
        Me.btnbuscar.Text = "&Buscar"
        '
        'lblOpcione
        '
        Me.lblOpcione.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOpcione.Location = New System.Drawing.Point(12, 60)
        Me.lblOpcione.Name = "lblOpcione"
        Me.lblOpcione.Size = New System.Drawing.Size(500, 20)
        Me.lblOpcione.Tag = "Reporte de Documentos"
        Me.lblOpcione.Text = "Reporte de Documentos"
        '
        'lblCriterio
        '
        Me.lblCriterio.Location = New System.Drawing.Point(520, 60)
        Me.lblCriterio.Name = "lblCriterio"
        Me.lblCriterio.Size = New System.Drawing.Size(140, 20)
        Me.lblCriterio.Text = "Todos"
        '
        'dbr
        '
        Me.dbr.AllowUserToAddRows = False
        Me.dbr.AllowUserToDeleteRows = False
        Me.dbr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dbr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dbr.Location = New System.Drawing.Point(12, 84)
        Me.dbr.Name = "dbr"
        Me.dbr.ReadOnly = True
        Me.dbr.RowHeadersVisible = False
        Me.dbr.Size = New System.Drawing.Size(748, 330)
        Me.dbr.TabIndex = 4
        '
        'lbltotales
        '
        Me.lbltotales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltotales.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbltotales.Location = New System.Drawing.Point(12, 420)
        Me.lbltotales.Name = "lbltotales"
        Me.lbltotales.Size = New System.Drawing.Size(748, 22)
        '
        'RventasNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 450)
        Me.Controls.Add(Me.CmbMoving)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.Date2)
        Me.Controls.Add(Me.btnbuscar)
        Me.Controls.Add(Me.lblOpcione)
        Me.Controls.Add(Me.lblCriterio)
        Me.Controls.Add(Me.dbr)
        Me.Controls.Add(Me.lbltotales)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "RventasNew"
        Me.Text = "Reporte de Documentos"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dbr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnureportes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReporteDeTotalGeneralYFiscalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbMoving As System.Windows.Forms.ComboBox
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnbuscar As System.Windows.Forms.Button
    Friend WithEvents lblOpcione As System.Windows.Forms.Label
    Friend WithEvents lblCriterio As System.Windows.Forms.Label
    Friend WithEvents dbr As System.Windows.Forms.DataGridView
    Friend WithEvents lbltotales As System.Windows.Forms.Label
End Class

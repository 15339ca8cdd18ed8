<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StationCheck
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StationCheck))
        Me.Panelmain = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblHora2 = New System.Windows.Forms.Label()
        Me.LblHora1 = New System.Windows.Forms.Label()
        Me.LblPlanDays = New System.Windows.Forms.Label()
        Me.LblGracedays = New System.Windows.Forms.Label()
        Me.LblIdcliente = New System.Windows.Forms.Label()
        Me.LblAfiliated = New System.Windows.Forms.Label()
        Me.LblFechaCorte = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblDiga = New System.Windows.Forms.Label()
        Me.pict1 = New System.Windows.Forms.PictureBox()
        Me.LblRifCi = New System.Windows.Forms.Label()
        Me.LblTipoPlan = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblCliente = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Pb1 = New System.Windows.Forms.PictureBox()
        Me.LblAnsw = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lblname = New System.Windows.Forms.Label()
        Me.TrMain = New System.Windows.Forms.Timer(Me.components)
        Me.Panelmain.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pict1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panelmain
        '
        Me.Panelmain.BackColor = System.Drawing.Color.DarkGray
        Me.Panelmain.Controls.Add(Me.TableLayoutPanel1)
        Me.Panelmain.Controls.Add(Me.lblname)
        Me.Panelmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panelmain.Location = New System.Drawing.Point(0, 0)
        Me.Panelmain.Name = "Panelmain"
        Me.Panelmain.Size = New System.Drawing.Size(800, 356)
        Me.Panelmain.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 800.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LblAnsw, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 319)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 609.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 76)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(794, 240)
        Me.TableLayoutPanel3.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.LblHora2)
        Me.Panel1.Controls.Add(Me.LblHora1)
        Me.Panel1.Controls.Add(Me.LblPlanDays)
        Me.Panel1.Controls.Add(Me.LblGracedays)
        Me.Panel1.Controls.Add(Me.LblIdcliente)
        Me.Panel1.Controls.Add(Me.LblAfiliated)
        Me.Panel1.Controls.Add(Me.LblFechaCorte)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LblDiga)
        Me.Panel1.Controls.Add(Me.pict1)
        Me.Panel1.Controls.Add(Me.LblRifCi)
        Me.Panel1.Controls.Add(Me.LblTipoPlan)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.LblCliente)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Pb1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(95, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(603, 234)
        Me.Panel1.TabIndex = 0
        '
        'LblHora2
        '
        Me.LblHora2.AutoSize = True
        Me.LblHora2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblHora2.ForeColor = System.Drawing.Color.Gray
        Me.LblHora2.Location = New System.Drawing.Point(212, 217)
        Me.LblHora2.Name = "LblHora2"
        Me.LblHora2.Size = New System.Drawing.Size(13, 13)
        Me.LblHora2.TabIndex = 629
        Me.LblHora2.Text = "0"
        Me.LblHora2.Visible = False
        '
        'LblHora1
        '
        Me.LblHora1.AutoSize = True
        Me.LblHora1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblHora1.ForeColor = System.Drawing.Color.Gray
        Me.LblHora1.Location = New System.Drawing.Point(199, 217)
        Me.LblHora1.Name = "LblHora1"
        Me.LblHora1.Size = New System.Drawing.Size(13, 13)
        Me.LblHora1.TabIndex = 628
        Me.LblHora1.Text = "0"
        Me.LblHora1.Visible = False
        '
        'LblPlanDays
        '
        Me.LblPlanDays.AutoSize = True
        Me.LblPlanDays.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblPlanDays.ForeColor = System.Drawing.Color.Gray
        Me.LblPlanDays.Location = New System.Drawing.Point(181, 217)
        Me.LblPlanDays.Name = "LblPlanDays"
        Me.LblPlanDays.Size = New System.Drawing.Size(13, 13)
        Me.LblPlanDays.TabIndex = 627
        Me.LblPlanDays.Text = "0"
        Me.LblPlanDays.Visible = False
        '
        'LblGracedays
        '
        Me.LblGracedays.AutoSize = True
        Me.LblGracedays.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblGracedays.ForeColor = System.Drawing.Color.Gray
        Me.LblGracedays.Location = New System.Drawing.Point(147, 217)
        Me.LblGracedays.Name = "LblGracedays"
        Me.LblGracedays.Size = New System.Drawing.Size(13, 13)
        Me.LblGracedays.TabIndex = 626
        Me.LblGracedays.Text = "0"
        Me.LblGracedays.Visible = False
        '
        'LblIdcliente
        '
        Me.LblIdcliente.AutoSize = True
        Me.LblIdcliente.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblIdcliente.ForeColor = System.Drawing.Color.Gray
        Me.LblIdcliente.Location = New System.Drawing.Point(94, 217)
        Me.LblIdcliente.Name = "LblIdcliente"
        Me.LblIdcliente.Size = New System.Drawing.Size(13, 13)
        Me.LblIdcliente.TabIndex = 625
        Me.LblIdcliente.Text = "0"
        Me.LblIdcliente.Visible = False
        '
        'LblAfiliated
        '
        Me.LblAfiliated.AutoSize = True
        Me.LblAfiliated.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.LblAfiliated.ForeColor = System.Drawing.Color.Gray
        Me.LblAfiliated.Location = New System.Drawing.Point(20, 217)
        Me.LblAfiliated.Name = "LblAfiliated"
        Me.LblAfiliated.Size = New System.Drawing.Size(13, 13)
        Me.LblAfiliated.TabIndex = 624
        Me.LblAfiliated.Text = "0"
        Me.LblAfiliated.Visible = False
        '
        'LblFechaCorte
        '
        Me.LblFechaCorte.AutoSize = True
        Me.LblFechaCorte.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblFechaCorte.ForeColor = System.Drawing.Color.Gray
        Me.LblFechaCorte.Location = New System.Drawing.Point(377, 140)
        Me.LblFechaCorte.Name = "LblFechaCorte"
        Me.LblFechaCorte.Size = New System.Drawing.Size(110, 17)
        Me.LblFechaCorte.TabIndex = 623
        Me.LblFechaCorte.Text = "Valor de Cambio"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(228, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 25)
        Me.Label5.TabIndex = 622
        Me.Label5.Text = "Ultima fecha de Pago"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDiga
        '
        Me.LblDiga.AutoSize = True
        Me.LblDiga.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiga.ForeColor = System.Drawing.Color.Black
        Me.LblDiga.Location = New System.Drawing.Point(277, 179)
        Me.LblDiga.Name = "LblDiga"
        Me.LblDiga.Size = New System.Drawing.Size(202, 32)
        Me.LblDiga.TabIndex = 621
        Me.LblDiga.Text = "No determinado"
        '
        'pict1
        '
        Me.pict1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pict1.Image = My.Resources.Resources._error
        Me.pict1.Location = New System.Drawing.Point(234, 175)
        Me.pict1.Name = "pict1"
        Me.pict1.Size = New System.Drawing.Size(37, 36)
        Me.pict1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pict1.TabIndex = 620
        Me.pict1.TabStop = False
        '
        'LblRifCi
        '
        Me.LblRifCi.AutoSize = True
        Me.LblRifCi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblRifCi.ForeColor = System.Drawing.Color.Gray
        Me.LblRifCi.Location = New System.Drawing.Point(376, 50)
        Me.LblRifCi.Name = "LblRifCi"
        Me.LblRifCi.Size = New System.Drawing.Size(19, 21)
        Me.LblRifCi.TabIndex = 619
        Me.LblRifCi.Text = "0"
        '
        'LblTipoPlan
        '
        Me.LblTipoPlan.AutoSize = True
        Me.LblTipoPlan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LblTipoPlan.ForeColor = System.Drawing.Color.Gray
        Me.LblTipoPlan.Location = New System.Drawing.Point(377, 112)
        Me.LblTipoPlan.Name = "LblTipoPlan"
        Me.LblTipoPlan.Size = New System.Drawing.Size(110, 17)
        Me.LblTipoPlan.TabIndex = 609
        Me.LblTipoPlan.Text = "Valor de Cambio"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(228, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 25)
        Me.Label9.TabIndex = 608
        Me.Label9.Text = "Tipo de Plan"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCliente
        '
        Me.LblCliente.AutoSize = True
        Me.LblCliente.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblCliente.ForeColor = System.Drawing.Color.DimGray
        Me.LblCliente.Location = New System.Drawing.Point(377, 82)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(123, 20)
        Me.LblCliente.TabIndex = 607
        Me.LblCliente.Text = "Valor de Cambio"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(228, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 25)
        Me.Label6.TabIndex = 606
        Me.Label6.Text = "Nombre"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(228, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 25)
        Me.Label4.TabIndex = 605
        Me.Label4.Text = "Cédula"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Teal
        Me.Label3.Location = New System.Drawing.Point(211, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 20)
        Me.Label3.TabIndex = 604
        Me.Label3.Text = "Datos del Cliente Afiliado"
        '
        'Pb1
        '
        Me.Pb1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pb1.Location = New System.Drawing.Point(23, 23)
        Me.Pb1.Name = "Pb1"
        Me.Pb1.Size = New System.Drawing.Size(182, 191)
        Me.Pb1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pb1.TabIndex = 0
        Me.Pb1.TabStop = False
        '
        'LblAnsw
        '
        Me.LblAnsw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblAnsw.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAnsw.Location = New System.Drawing.Point(3, 34)
        Me.LblAnsw.Name = "LblAnsw"
        Me.LblAnsw.Size = New System.Drawing.Size(794, 39)
        Me.LblAnsw.TabIndex = 3
        Me.LblAnsw.Text = "Introduzca su codigo de acceso"
        Me.LblAnsw.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox2, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(794, 28)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'TextBox2
        '
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(297, 3)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(199, 20)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblname
        '
        Me.lblname.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblname.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblname.ForeColor = System.Drawing.Color.White
        Me.lblname.Location = New System.Drawing.Point(0, 0)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(800, 32)
        Me.lblname.TabIndex = 2
        Me.lblname.Text = "Control de acceso de usuarios afiliados"
        Me.lblname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrMain
        '
        Me.TrMain.Interval = 6000
        Me.TrMain.Tag = "0"
        '
        'StationCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 509)
        Me.Controls.Add(Me.Panelmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "StationCheck"
        Me.Text = "Control de Acceso"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panelmain.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pict1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panelmain As Panel
    Friend WithEvents LblAnsw As Label
    Friend WithEvents lblname As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Pb1 As PictureBox
    Friend WithEvents pict1 As PictureBox
    Friend WithEvents LblRifCi As Label
    Friend WithEvents LblTipoPlan As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents LblCliente As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LblDiga As Label
    Friend WithEvents LblFechaCorte As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LblAfiliated As Label
    Friend WithEvents LblIdcliente As Label
    Friend WithEvents TrMain As Timer
    Friend WithEvents LblGracedays As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents LblPlanDays As Label
    Friend WithEvents LblHora2 As Label
    Friend WithEvents LblHora1 As Label
End Class

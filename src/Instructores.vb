' Keeps the instructor records: it lists every row of the instructores table in grid Db1, loads
' one instructor into the edit fields and that instructor's classes into Dbclases, and writes
' inserts, updates and deletes back through shared helpers. Tlsalvar.Enabled serves as the
' edit-mode flag: while it is on, closing, exiting, printing, deleting and starting another edit
' are refused, and Esnuevo tells Tlsalvar_Click whether to insert or update. Click and key
' handlers record the selected grid rows in Slrow and Slrow1, and double-click or Enter turns the
' recorded row into a lookup. Each read connects through ConectaLe, fills the shared MyData table
' and calls CN_Close on both the success and the error path. Printing goes either through
' OpcionPrint for grid listings or through a PrintPage handler that draws the current instructor's
' sheet.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Public Class Instructores

    ''' <summary>
    ''' 0 makes Tlsalvar_Click run an INSERT and 1 makes it run an UPDATE of the row whose id is in
    ''' LblId. ToolStripButton1 sets it to 0 and ToolStripButton2 sets it to 1, and every successful
    ''' save resets it to 0.
    ''' </summary>
    Private Esnuevo As Integer
    ''' <summary>
    ''' Index of the Db1 row last picked by click or key release. Cargar_Instructores resets it to 0
    ''' whenever the grid is rebuilt.
    ''' </summary>
    Private Slrow As Integer
    ''' <summary>
    ''' Same role for Dbclases. It is reset to 0 in Cargar_Clases and changed only by
    ''' Dbclases_Click.
    ''' </summary>
    Private Slrow1 As Integer
    Private ItemsImpresos As Integer
    Private maximoTotal As Integer
    ''' <summary>
    ''' Page number drawn in the printed header by InstructorMySelf. It is set to 1 before each
    ''' print.
    ''' </summary>
    Private Page1 As Integer
    Dim VirtualGrid As New DataGridView
    Dim VirtualGridBackup As New DataGridView
    Private Solape As Boolean = False

    ''' <summary>
    ''' While Tlsalvar is enabled a new or edited record has not been saved, so the close is
    ''' cancelled and the form stays open. Otherwise the form is disposed.
    ''' </summary>
    Private Sub Instructores_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Tlsalvar.Enabled Then
            e.Cancel = True
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The instructor grid is filled before the form is shown. The form is then placed at (4, 5)
    ''' relative to its container.
    ''' </summary>
    Private Sub Instructores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label25.BackColor = MyColorDordaBex
        Me.Label22.BackColor = MyColorDordaBex
        Call Cargar_Instructores()
        Me.Location = New Point(4, 5)
    End Sub

    ''' <summary>
    ''' Exit does nothing in edit mode. Tlexit reaches this handler through PerformClick, so the
    ''' same rule applies to it.
    ''' </summary>
    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        If Tlsalvar.Enabled = True Then Exit Sub
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the form to its "nothing loaded" state. LblId becomes 0, which the edit, delete and
    ''' print handlers treat as "no instructor", and the class grid loses its rows but keeps its
    ''' columns. FindInstructor calls it before every lookup, and the New button calls it before a
    ''' blank entry.
    ''' </summary>
    Private Sub LimpiarCtrl()
        Dbclases.Rows.Clear()
        LblId.Text = 0
        TxtCedula.Clear()
        TxtNombre.Clear()
        TxtDireccion.Clear()
        TxtTelefono.Clear()
        TxtObservaciones.Clear()
        TxtHablidades.Clear()
        Txtcorreo.Clear()
        LblAcumuladosaldo.Text = 0
        Lblclaseshoy.Text = 0
        Lbltotalporcobrar.Text = 0
        LblultimaclaseHoy.Text = ""
        lblclasesOld.Text = 0
        LblpgadoOld.Text = 0
        LblUltimaFechapago.Text = ""
    End Sub

    ''' <summary>
    ''' True makes the fields read-only and enables Db1 for browsing. False unlocks the fields and
    ''' disables Db1, so no row can be loaded over pending edits while a record is being typed.
    ''' </summary>
    Private Sub LockCtrl(ByVal truep As Boolean)

        TxtCedula.ReadOnly = truep
        TxtNombre.ReadOnly = truep
        TxtDireccion.ReadOnly = truep
        TxtTelefono.ReadOnly = truep
        TxtObservaciones.ReadOnly = truep
        TxtHablidades.ReadOnly = truep
        Txtcorreo.ReadOnly = truep

        If truep = True Then
            Db1.Enabled = True
        Else
            Db1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Db1 from scratch. The columns are recreated on every call, so repeated calls never
    ''' stack duplicate columns. Rows arrive sorted by insnombre ascending, with the name
    ''' upper-cased, and column 0 holds insid, which the double-click and Enter handlers pass on.
    ''' </summary>
    Private Sub Cargar_Instructores()
        Db1.Columns.Clear()
        Db1.Rows.Clear()
        Slrow = 0
        Db1.Columns.Add(0, "ID")
        Db1.Columns.Add(1, "Instructor")
        Db1.Columns.Add(2, "Cédula")
        Db1.Columns.Add(3, "Habilidades")
        Db1.Columns.Add(4, "Teléfono")
        Db1.Columns.Add(5, "Correo")
        Db1.Columns.Add(6, "Observaciones")
        Db1.Columns(0).Width = 50
        Db1.Columns(1).Width = 200
        Db1.Columns(2).Width = 100
        Db1.Columns(3).Width = 200

        ' When the connection fails the grid keeps its headers and has no rows, and no message is
        ' shown.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Exit Sub
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from instructores order by insnombre asc;"
        MyAdapter.SelectCommand = MyCommand
        ' A failed fill jumps to Catch, which only closes the connection, so the grid is left
        ' empty without telling the user.
        Try : MyAdapter.Fill(MyData)
            Db1.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i = 0 To MyData.Rows.Count - 1
                    ' The value order must match the headers above, because Imprimirtodos(2)
                    ' prints columns 0 to 6 by position and column 0 is read as the id.
                    Db1.Rows.Add(MyData.Rows(i).Item("insid").ToString, MyData.Rows(i).Item("insnombre").ToString.ToUpper, MyData.Rows(i).Item("insci").ToString, MyData.Rows(i).Item("inshabilities").ToString, MyData.Rows(i).Item("instel").ToString, MyData.Rows(i).Item("insemail").ToString, MyData.Rows(i).Item("insobserva").ToString)
                Next
            End If
            Call CN_Close(CoN)
        Catch myerror As Exception
            Call CN_Close(CoN)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Dbclases with the instclass rows whose icidinstr equals the given id, newest icdate
    ''' first. Both dates go through FechaFormatedCustomFromYMD. The cost goes through
    ''' Reemplazardecimales and then My_Formati with DecTot, and its column is right-aligned. Column
    ''' 0 keeps the class id, which Enter uses, and column 5 keeps the instructor id, which
    ''' double-click uses.
    ''' </summary>
    Private Sub Cargar_Clases(ByVal Idinstructor As Integer)

        Dbclases.Columns.Clear()
        Dbclases.Rows.Clear()
        Slrow1 = 0
        Dbclases.Columns.Add(0, "ID Clase")
        Dbclases.Columns.Add(1, "Fecha")
        Dbclases.Columns.Add(2, "Detalles")
        Dbclases.Columns.Add(3, "Costo Clase")
        Dbclases.Columns.Add(4, "Fecha Pagada")
        Dbclases.Columns.Add(5, "Id Instructor")
        Dbclases.Columns(0).Width = 50
        Dbclases.Columns(1).Width = 200
        Dbclases.Columns(2).Width = 100
        Dbclases.Columns(3).Width = 200
        Dbclases.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Exit Sub
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from instclass where icidinstr=" & Idinstructor & " order by icdate desc;"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dbclases.Rows.Clear()
            If MyData.Rows.Count > 0 Then
                For i = 0 To MyData.Rows.Count - 1
                    Dbclases.Rows.Add(MyData.Rows(i).Item("icid").ToString, FechaFormatedCustomFromYMD(MyData.Rows(i).Item("icdate").ToString), MyData.Rows(i).Item("icdetalle").ToString, My_Formati(Reemplazardecimales(MyData.Rows(i).Item("iccosto").ToString), DecTot, 1), FechaFormatedCustomFromYMD(MyData.Rows(i).Item("icdatepago").ToString), MyData.Rows(i).Item("icidinstr").ToString)
                Next
            End If
            Call CN_Close(CoN)
        Catch myerror As Exception
            Call CN_Close(CoN)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True only when a row with insid = bfind was found and shown. For bfind = 0 it exits
    ''' with the default False and leaves the form untouched. A failed connection also returns False
    ''' before anything is cleared. Otherwise the fields are cleared first, so a missing id or a
    ''' failing query leaves the form blank. The current-period labels are set to a formatted zero,
    ''' and the old-period labels come from insclasesold, insdeudaaold and insdatefinalclassold.
    ''' </summary>
    Public Function FindInstructor(ByVal bfind As Integer) As Boolean
        Dim RsData As Boolean
        If bfind = 0 Then Exit Function
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * from instructores where insid=" & bfind & ";"
        ' Clearing before the query means a failed lookup cannot leave the previous instructor's
        ' data on screen next to a new id.
        Call LimpiarCtrl()
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            RsData = False
            If MyData.Rows.Count > 0 Then
                LblId.Text = Val(MyData.Rows(0).Item("insid").ToString)
                TxtNombre.Text = MyData.Rows(0).Item("insnombre").ToString.ToUpper
                TxtCedula.Text = MyData.Rows(0).Item("insci").ToString
                TxtDireccion.Text = MyData.Rows(0).Item("insdir").ToString
                TxtTelefono.Text = MyData.Rows(0).Item("instel").ToString
                TxtObservaciones.Text = MyData.Rows(0).Item("insobserva").ToString
                TxtHablidades.Text = MyData.Rows(0).Item("inshabilities").ToString
                Txtcorreo.Text = MyData.Rows(0).Item("insemail").ToString
                Lblclaseshoy.Text = 0
                LblAcumuladosaldo.Text = My_Formati(0, DecTot, 1)
                Lbltotalporcobrar.Text = My_Formati(0, DecTot, 1)
                LblultimaclaseHoy.Text = ""
                lblclasesOld.Text = Val(MyData.Rows(0).Item("insclasesold").ToString)
                LblpgadoOld.Text = My_Formati(Reemplazardecimales(MyData.Rows(0).Item("insdeudaaold").ToString), DecTot, 1)
                LblUltimaFechapago.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("insdatefinalclassold").ToString)
                RsData = True
            End If
            Call CN_Close(CoN)
            ' The connection is closed first because Cargar_Clases reconnects and reuses CoN,
            ' MyCommand and MyData. RsData was captured before MyData is replaced, and the classes
            ' are loaded with the id just placed in LblId.
            If RsData = True Then Call Cargar_Clases(Val(LblId.Text))
            Return RsData
        Catch myerror As Exception
            Call CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Enter moves focus along a fixed chain: Nombre, Cédula, Dirección, Teléfono, Correo,
    ''' Habilidades, Observaciones and then the toolbar. This matches the focus on TxtNombre when a
    ''' new or edited record starts.
    ''' </summary>
    Private Sub Txtnombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombre.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TxtCedula.Focus()
    End Sub

    Private Sub TxtCedula_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCedula.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TxtDireccion.Focus()
    End Sub

    Private Sub TxtDireccion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDireccion.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TxtTelefono.Focus()
    End Sub

    Private Sub TxtTelefono_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTelefono.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Txtcorreo.Focus()
    End Sub

    Private Sub Txtcorreo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txtcorreo.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TxtHablidades.Focus()
    End Sub

    Private Sub TxtHablidades_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHablidades.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TxtObservaciones.Focus()
    End Sub

    Private Sub TxtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtObservaciones.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then ToolStrip1.Focus()
    End Sub

    ''' <summary>
    ''' Slrow changes on a mouse click or a key release (after the arrow keys), and double-click
    ''' and Enter use it.
    ''' </summary>
    Private Sub db1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Db1.Click
        ' The guard keeps an empty grid from being asked for its CurrentRow, since no row is
        ' current there.
        If Db1.RowCount = 0 Then Exit Sub
        Slrow = Db1.CurrentRow.Index
    End Sub

    Private Sub db1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Db1.KeyUp
        If Db1.RowCount = 0 Then Exit Sub
        Slrow = Db1.CurrentRow.Index
    End Sub


    ''' <summary>
    ''' Column 0 of the recorded row holds insid, which is handed to Laccion1. Windows Forms raises
    ''' Click before DoubleClick, so Slrow has already been updated to the clicked row.
    ''' </summary>
    Private Sub db1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Db1.DoubleClick
        If Db1.Rows.Count = 0 Then Exit Sub
        Call Laccion1(Db1.Item(0, Slrow).Value)
    End Sub

    ''' <summary>
    ''' Enter uses whatever row Slrow last held from a click or a key release.
    ''' </summary>
    Private Sub db1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Db1.KeyPress
        If Db1.RowCount = 0 Then Exit Sub
        If e.KeyChar = ChrW(Keys.Enter) Then
            If Db1.Rows.Count = 0 Then Exit Sub
            Call Laccion1(Db1.Item(0, Slrow).Value)
        End If
    End Sub

    ''' <summary>
    ''' This is the only place Slrow1 follows the user's selection. No key handler updates it.
    ''' </summary>
    Private Sub Dbclases_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dbclases.Click
        If Dbclases.RowCount = 0 Then Exit Sub
        Slrow1 = Dbclases.CurrentRow.Index
    End Sub


    ''' <summary>
    ''' Double-click sends column 5, the owning instructor's id, so that instructor and their
    ''' classes are reloaded.
    ''' </summary>
    Private Sub Dbclases_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dbclases.DoubleClick
        If Dbclases.Rows.Count = 0 Then Exit Sub
        Call Laccion1(Dbclases.Item(5, Slrow1).Value)
    End Sub

    ''' <summary>
    ''' Enter sends column 0, the class id, to LaccionX instead of reloading the instructor.
    ''' </summary>
    Private Sub Dbclases_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dbclases.KeyPress
        If Dbclases.RowCount = 0 Then Exit Sub
        If e.KeyChar = ChrW(Keys.Enter) Then
            If Dbclases.Rows.Count = 0 Then Exit Sub
            Call LaccionX(Dbclases.Item(0, Slrow1).Value)
        End If
    End Sub

    ''' <summary>
    ''' The string id is converted implicitly to the Integer parameter of FindInstructor. Its return
    ''' value is ignored, so the tabs switch even when no row was found, and the fields are then
    ''' blank.
    ''' </summary>
    Private Sub Laccion1(ByVal bfind As String)
        Call FindInstructor(bfind)
        TabControl1.SelectTab(1)
        TabInstructor.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Brings up the second inner tab of the instructor view and shows a notice message box.
    ''' </summary>
    Private Sub LaccionX(ByVal bfind As String)

        TabControl1.SelectTab(1)
        TabInstructor.SelectTab(1)
        MsgBox("Acción aun no definida", MsgBoxStyle.Exclamation, "Workin on it")

    End Sub

    ''' <summary>
    ''' PrintPage handler that draws exactly one page, since HasMorePages is always set to False.
    ''' The company header holds the logo if its file exists, the name, the country id with the RIF,
    ''' the date from Main.LblFecaja, the address, the phones and Page1. A centred title follows,
    ''' then label/value rows read from the current form fields. Labels are right-aligned to end at
    ''' x+150 and values start at x+160. y grows by font heights to stack the lines.
    ''' </summary>
    Private Sub InstructorMySelf(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim fuente As New Font("Arial", 12, FontStyle.Bold)
        Dim fuente1 As New Font("Arial", 8, FontStyle.Bold)
        ' The drawing origin sits 70 units above and left of the margin box. With the default
        ' 100-unit margins of a new PageSettings it starts at (30, 30).
        Dim y As Single = (ev.MarginBounds.Top - 70)
        Dim x As Single = (ev.MarginBounds.Left - 70)
        Dim strFormatDerecha As New StringFormat()
        Dim strFormatCentro As New StringFormat(StringFormatFlags.NoClip)
        Dim Area As RectangleF
        strFormatCentro.Alignment = StringAlignment.Center
        strFormatDerecha.Alignment = StringAlignment.Far
        ' The image is scaled to 100 by 100 at x = MarginBounds.Width + 70. On a default letter
        ' page (850 wide with 100-unit margins, so a width of 650) that is x = 720, near the right
        ' edge.
        If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Servicios\logo.png") = True Then
            ev.Graphics.DrawImage(Image.FromFile(RutaMain.ToString & EmpFolder & "Servicios\logo.png"), ev.MarginBounds.Width + 70, y, 100, 100)
        End If
        ev.Graphics.DrawString(NombreEmpresa.ToString, fuente, Brushes.DarkBlue, x, y)
        y = y + fuente.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(IDpais.ToString & " " & RifEmpresa.ToString, fuente1, Brushes.Black, x, y)
        fuente1 = New Font("Arial", 7, FontStyle.Regular)
        ' strFormatDerecha makes the text end at MarginBounds.Width + 60, so the date sits on the
        ' right of the same line as the RIF.
        ev.Graphics.DrawString("Fecha " & Main.LblFecaja.Text, fuente1, Brushes.Black, ev.MarginBounds.Width + 60, y, strFormatDerecha)
        y = y + fuente1.GetHeight(ev.Graphics) + 3
        ev.Graphics.DrawString(DirEmpresa.ToString, fuente1, Brushes.Black, x, y)
        y = y + fuente1.GetHeight(ev.Graphics) + 2
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Teléfonos: " & TelEmpresa.ToString, fuente1, Brushes.Black, x, y)
        y = y + fuente1.GetHeight(ev.Graphics)
        ev.Graphics.DrawString("Pagina " & Page1, fuente1, Brushes.Black, ev.MarginBounds.Width + 60, y, strFormatDerecha)
        ' This step uses the 12-point header font height plus 30, which leaves a gap before the
        ' title.
        y = y + fuente.GetHeight(ev.Graphics) + 30
        Area = New Rectangle(x, y, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Información General del Instructor", fuente, Brushes.Blue, Area, strFormatCentro)
        y = y + fuente.GetHeight(ev.Graphics) + 10

        ' The gray vertical line, 80 units tall, falls between the labels (ending at x+150) and
        ' the values (starting at x+160).
        ev.Graphics.DrawLine(Pens.Gray, x + 155, y, x + 155, y + 80)
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Nombre", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ' fuente1 is set to 10-point bold so that the next y step matches the height of the value
        ' just drawn.
        ev.Graphics.DrawString(TxtNombre.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)
        y = y + fuente1.GetHeight(ev.Graphics) + 5
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Cédula Nro.", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(TxtCedula.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)

        ' The ID goes on the Cédula line as a second column: the label ends at x+500, the divider
        ' is at x+505 and the value starts at x+510.
        ev.Graphics.DrawLine(Pens.Gray, x + 505, y, x + 505, y + 60)
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("ID", fuente1, Brushes.Black, x + 500, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(LblId.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 510, y)

        y = y + fuente1.GetHeight(ev.Graphics) + 5
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Habilidades", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(TxtHablidades.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)

        ' From here on, each step uses the 12-point fuente height instead of 10-point, so the
        ' lower rows are spaced wider.
        y = y + fuente.GetHeight(ev.Graphics) + 5
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Dirección", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(TxtDireccion.Text, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)

        y = y + fuente.GetHeight(ev.Graphics) + 5
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Teléfono", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(TxtTelefono.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)

        y = y + fuente.GetHeight(ev.Graphics) + 5
        fuente1 = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString("Correo", fuente1, Brushes.Black, x + 150, y, strFormatDerecha)
        fuente1 = New Font("Arial", 10, FontStyle.Bold)
        ev.Graphics.DrawString(Txtcorreo.Text.ToUpper, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x + 160, y)

        y = y + fuente.GetHeight(ev.Graphics) + 5
        y = y + fuente1.GetHeight(ev.Graphics)


        fuente1 = New Font("Arial", 7, FontStyle.Regular)
        ' The footer is placed 20 units below the bottom margin and does not depend on y.
        ev.Graphics.DrawString("Sistemas Ejemplo - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.ejemplo.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)
        ev.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Runs only when Db1 has rows. The chosen file name goes to ExportarReporteS with a tab
    ''' separator, and any exception is swallowed, so a failed export shows nothing.
    ''' </summary>
    Private Sub ExportarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarToolStripMenuItem.Click
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim SaveFileD As New SaveFileDialog
        SaveFileD.Title = "Exportar Listado de Instructores"
        SaveFileD.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt| Archivo de Adobe (*.pdf) |*.pdf"
        Try
            If SaveFileD.ShowDialog() = DialogResult.OK Then
                Call ExportarReporteS(Db1, "Listado de Instructores", SaveFileD.FileName, "", vbTab, True)
            End If
        Catch myerror As Exception

        End Try
    End Sub

    ''' <summary>
    ''' New record: refused in edit mode. Otherwise it unlocks and clears the fields, sets Esnuevo
    ''' to 0 and enables save and cancel, which turns edit mode on.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Tlsalvar.Enabled = True Then Exit Sub
        Call LockCtrl(False)
        TabControl1.SelectTab(1)
        Call LimpiarCtrl()
        Esnuevo = 0
        Tlsalvar.Enabled = True
        Tlcancel.Enabled = True
        TxtNombre.Focus()
    End Sub

    ''' <summary>
    ''' Edit needs a loaded instructor, meaning LblId is not "0". The fields keep their loaded
    ''' values, and Esnuevo = 1 makes the save an UPDATE by LblId.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Tlsalvar.Enabled = True Then Exit Sub
        If LblId.Text = "0" Then Exit Sub
        Call LockCtrl(False)
        TxtNombre.Focus()
        TabControl1.SelectTab(1)
        Esnuevo = 1
        Tlsalvar.Enabled = True
        Tlcancel.Enabled = True
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Val(LblId.Text) = "0" Then Exit Sub
        If Tlsalvar.Enabled Then Exit Sub
        If CDbl(Lbltotalporcobrar.Text) = "0" Then

        End If
    End Sub

    ''' <summary>
    ''' i chooses a preset. 2 prints the instructor list from Db1, columns 0 to 6. 3 prints the
    ''' class list from Dbclases, columns 0 to 5, with "Totales" under column 1. Any other value
    ''' prints nothing. The preset arrays and the last row index (RowCount - 1) go to
    ''' OpcionPrint.MadeReportPrinted, and iNorma is passed through unchanged.
    ''' </summary>
    Public Sub Imprimirtodos(ByVal i As Short, ByVal iNorma As Boolean)
        Dim ColMostrar() As Integer
        Dim AnchoCol() As Integer
        Dim AlinCol() As Integer
        Dim TipoCol() As Integer
        Dim Fuente, NColumnas As Integer
        Dim ConTotales As Boolean = False
        Dim Mensaje1() As String
        Dim AnchoCols() As Integer
        Dim Vendible() As Integer
        Dim rpt As New OpcionPrint()

        If i = 2 Then
            ColMostrar = {0, 1, 2, 3, 4, 5, 6}
            AnchoCol = {40, 150, 80, 80, 90, 90, 90, 90}
            AlinCol = {20, 20, 150, 80, 100, 100, 100, 100}
            TipoCol = {0, 0, 0, 1, 1, 1, 1, 1}
            Mensaje1 = {"", "", "", "", "", "", "", ""}
            AnchoCols = {20, 20, 50, 60, 70, 60, 40, 200}
            rpt.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, "Listado de Instructores", "", 7, 8, True, ColMostrar, AnchoCol, AlinCol, TipoCol, Mensaje1, AnchoCols, 0, False)

        ElseIf i = 3 Then
            ColMostrar = {0, 1, 2, 3, 4, 5}
            AnchoCol = {40, 200, 100, 120, 100, 100}
            AlinCol = {20, 40, 210, 120, 100, 100}
            TipoCol = {0, 0, 0, 1, 1, 1}
            Mensaje1 = {"", "Totales", "", "", "", ""}
            AnchoCols = {40, 70, 290, 120, 80, 100}
            rpt.MadeReportPrinted(iNorma, Dbclases, Dbclases.RowCount - 1, "Listado de Clases vinculadas a Instructor", "", 7, 8, True, ColMostrar, AnchoCol, AlinCol, TipoCol, Mensaje1, AnchoCols, 0, False)
        End If


    End Sub

    ''' <summary>
    ''' The name and the cédula must be non-empty, otherwise the user is warned and focus moves to
    ''' the missing field. Each value is cut to its limit (100, 22 or 70 characters), upper-cased
    ''' except the address, which is kept as typed, and the email, which is lower-cased. Apostrophes
    ''' are then removed and the rest escaped. A failed write exits with edit mode still on, so the
    ''' user can correct the data and save again.
    ''' </summary>
    Private Sub Tlsalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tlsalvar.Click
        Dim qry As String
        If TxtNombre.Text = "" Then
            MsgBox("¡Falta el nombre del Instructor!", MsgBoxStyle.Exclamation, "Instructores")
            TxtNombre.Focus()
            Exit Sub
        ElseIf TxtCedula.Text = "" Then
            MsgBox("¡Falta el Rif del Instructor!", MsgBoxStyle.Exclamation, "Instructores")
            TxtCedula.Focus()
            Exit Sub
        End If
        If Esnuevo = 0 Then
            qry = "INSERT INTO instructores(insnombre,insci,insdir,instel,insemail,inshabilities,insobserva,insclasesold,
        insdeudaaold,inssaldoactual,insfill) VALUES ('" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtNombre.Text.ToUpper, 100), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtCedula.Text.ToUpper, 22), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtDireccion.Text, 100), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtTelefono.Text.ToUpper, 70), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(Txtcorreo.Text.ToLower, 100), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtHablidades.Text.ToUpper, 100), "'", "") & "") & "','" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtObservaciones.Text.ToUpper, 100), "'", "") & "") & "',0,0,0,0);"
            ' Right after the insert the new id is read into LblId, so that the reload below finds
            ' the record just created. An insert also sets the four numeric columns to 0.
            If CrearVarios(qry, 0) = True Then
                MsgBox("Instructor creado satisfactoriamente", MsgBoxStyle.Information, "Instructores")
                LblId.Text = ObtenerUltimoIDdeloqueSEACreado("insid", "instructores")
            Else
                MsgBox("¡Imposible Guardar Datos!", MsgBoxStyle.Information, "¡Existe algun valor incorrecto!")
                Exit Sub
            End If
            Esnuevo = 0
        ElseIf Esnuevo = 1 Then
            qry = "UPDATE instructores SET insnombre='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtNombre.Text.ToUpper, 100), "'", "") & "") & "',insci='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtCedula.Text.ToUpper, 22), "'", "") & "") & "',
insdir='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtDireccion.Text, 100), "'", "") & "") & "',instel='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtTelefono.Text.ToUpper, 70), "'", "") & "") & "',insemail='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(Txtcorreo.Text.ToLower, 100), "'", "") & "") & "',
inshabilities='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtHablidades.Text.ToUpper, 100), "'", "") & "") & "',insobserva='" & MySqlHelper.EscapeString(Replace(Microsoft.VisualBasic.Left(TxtObservaciones.Text.ToUpper, 100), "'", "") & "") & "' where insid=" & Val(LblId.Text) & ";"

            If CrearVarios(qry, 0) = True Then
                MsgBox("Instructor Modificado satisfactoriamente", MsgBoxStyle.Information, "Instructores")
            Else
                MsgBox("¡Imposible Guardar Datos!", MsgBoxStyle.Information, "¡Existe algun valor incorrecto!")
                Exit Sub
            End If
            Esnuevo = 0
        End If
        ' Reloading from the database shows the stored values, truncated and with the case
        ' changed, and refreshes the class grid. The list is then rebuilt.
        Call FindInstructor(Val(LblId.Text))
        Call LockCtrl(True)
        Esnuevo = 0
        Tlsalvar.Enabled = False
        Tlcancel.Enabled = False
        Call Cargar_Instructores()
    End Sub

    ''' <summary>
    ''' Cancel leaves edit mode and relocks the fields. Only the grid is rebuilt; the edit fields
    ''' are not reloaded here.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tlcancel.Click
        Tlsalvar.Enabled = False
        Tlcancel.Enabled = False
        Call Cargar_Instructores()
        Call LockCtrl(True)
    End Sub

    ''' <summary>
    ''' Prints the current instructor's sheet. It needs a loaded id and no edit in progress. The
    ''' PrintPage handler is attached only after the user confirms the dialog, on a fresh
    ''' PrintDocument, so each print attaches it once. StandardPrintController prints without a
    ''' progress window, and errors are shown in a message box.
    ''' </summary>
    Private Sub DatosDeVendedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatosDeVendedorToolStripMenuItem.Click
        If Tlsalvar.Enabled = True Then Exit Sub
        If Val(LblId.Text) = "0" Then Exit Sub
        Dim pageSetup As New PageSettings()
        Dim printD As New PrintDialog
        Dim pDocument As New PrintDocument
        printD.UseEXDialog = True
        Try
            Page1 = 1
            pDocument.DefaultPageSettings = pageSetup
            printD.Document = pDocument
            Dim Result As DialogResult = printD.ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                AddHandler pDocument.PrintPage, AddressOf InstructorMySelf
                pDocument.PrintController = New StandardPrintController()
                pDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Preset 3 (classes) is chosen only when both the outer and the inner tab are at index 1;
    ''' otherwise preset 2 is used. In both cases Db1 must have at least one row.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem.Click
        If Tlsalvar.Enabled Then Exit Sub
        If Db1.Rows.Count < 1 Then Exit Sub
        Call Imprimirtodos(If(TabControl1.SelectedIndex = 1 And TabInstructor.SelectedIndex = 1, 3, 2), True)

    End Sub


    ''' <summary>
    ''' Routes through the menu item, so its guards apply here too.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ImprimirToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Tlexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tlexit.Click
        SalirToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Delete needs a loaded id and no edit in progress, then a Yes answer. After that Seguro(48,
    ''' "") must set HrespA to True. On success the list is rebuilt and the form cleared. This
    ''' handler issues no statement for instclass.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim Resp As String
        If Val(LblId.Text) = 0.0 Then Exit Sub
        If Tlsalvar.Enabled Then Exit Sub
        Resp = MsgBox("¿Desea Eliminar este Instructor?" & vbCrLf & "#" & Val(LblId.Text) & ", " & Microsoft.VisualBasic.Left(TxtNombre.Text, 30) & "...", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar Instructor")
        If Resp = vbNo Then Exit Sub
        ' Resetting the flag first means only Seguro can allow the delete, so a True left from an
        ' earlier call cannot.
        HrespA = False
        Seguro(48, "")
        If HrespA = False Then Exit Sub
        If CrearVarios("DELETE FROM Instructores where insid=" & Val(LblId.Text), 0) = True Then
            MsgBox("¡Instructor Eliminado Satisfactoriamente!", MsgBoxStyle.Information, "Eliminación de Instructores")

            Call Cargar_Instructores()
            Call LimpiarCtrl()
        Else
            MsgBox("¡Petición no realizada!", MsgBoxStyle.Information, "Error al Eliminar")
        End If
    End Sub

    ''' <summary>
    ''' Routes through the Export menu item, so its empty-grid guard applies here too.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ExportarToolStripMenuItem.PerformClick()
    End Sub
End Class

' Lets the user pick a date range and a named report, runs the matching report routine, and prints
' or exports the grid that results. DefinirFechas fills date1 and date2 from the date shown on
' Main.LblFecaja, either from the menu shortcuts or on Load. TlBuscar maps the text in
' lblReporteTit to one of several report routines, passing numeric mode arguments. Printing reads
' lblTipePrint to choose the column layouts for Db1, and the printer/preview menu pair decides the
' boolean passed to the printing call. PreparaEntorno sets Tag before the form loads, so Load
' keeps the supplied dates instead of resetting them.
Partial Public Class RepHistoric
    Inherits System.Windows.Forms.Form

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub RepHoteleria_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing as the form closes means a closed instance cannot be shown again, so callers
        ' need a new instance each time.
        Me.Dispose()
    End Sub

    Private Sub cmdexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexit.Click
        ' Routes the exit button through the menu item, so both exits share one close path.
        SalirToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Zero falls to Case Else in DefinirFechas, which resets both pickers to the date on
        ' Main.LblFecaja.
        DefinirFechas(0)
    End Sub
    ''' <summary>
    ''' Sets date1 and date2 from the text of Main.LblFecaja according to nfechas. 1 gives the
    ''' previous day, 2 the start of that month through that day, and 3 the previous month. Any
    ''' other value, including 0 and anything above 3, sets both dates to the label date. The label
    ''' text must convert to a Date, or CDate and the assignments throw.
    ''' </summary>
    Public Sub DefinirFechas(nfechas As Byte)
        Dim newfecha1 As Date, newfecha2 As Date

        Select Case nfechas
            Case 1
                ' Example: a label reading 15/03 gives 14/03 for both pickers. The ToString result
                ' is converted back to Date on assignment.
                newfecha1 = DateAdd(DateInterval.Day, -1, CDate(Main.LblFecaja.Text)).ToString
                newfecha2 = newfecha1
            Case 2
                newfecha1 = Inicio_del_Mes(Main.LblFecaja.Text)
                Dim fecha = CDate(Main.LblFecaja.Text)
                ' DateSerial rebuilds the date from its year, month and day, dropping any time of
                ' day the label text carried.
                newfecha2 = DateSerial(fecha.Year, fecha.Month, fecha.Day)
            Case 3
                ' DateAdd keeps the day where it can and otherwise uses the last day of the target
                ' month, so 31/03 becomes 28/02 or 29/02. Only the month matters after this, since
                ' the next two lines derive both ends from it.
                newfecha1 = DateAdd(DateInterval.Month, -1, CDate(Main.LblFecaja.Text)).ToString
                newfecha1 = Inicio_del_Mes(newfecha1)
                newfecha2 = Fin_del_Mes(newfecha1)
            Case Else
                newfecha1 = Main.LblFecaja.Text
                newfecha2 = Main.LblFecaja.Text
        End Select
        ' A Value outside a picker's MinDate/MaxDate range raises an exception here.
        date1.Value = newfecha1
        date2.Value = newfecha2

    End Sub
    Private Sub AyerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyerToolStripMenuItem.Click

        DefinirFechas(1)
    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DefinirFechas(2)
    End Sub

    Private Sub MesAnteriorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MesAnteriorToolStripMenuItem.Click
        DefinirFechas(3)
    End Sub

    Private Sub date2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles date2.KeyPress
        ' Enter (character 13) moves focus from date2 to ToolStrip5, completing the keyboard path
        ' that date1_KeyPress starts.
        If e.KeyChar = Chr(13) Then
            ToolStrip5.Focus()
        End If
    End Sub

    Private Sub date1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles date1.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter in date1 advances to date2, so the range can be typed without the mouse.
            date2.Focus()
        End If
    End Sub

    Private Sub TlBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlBuscar.Click
        ' The placeholder title means no report was chosen; the handler stops before any report
        ' routine runs.
        If lblReporteTit.Text = "Sin Selección" Then
            MsgBox("Debe seleccionar un Reporte", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Selección de Reporte sin datos")
            Exit Sub
        End If
        ' Dispatch is by exact title text, so a title that matches no Case does nothing. In every
        ' call the fourth argument is 0 for products and 1 for services. DevMonedaID turns the
        ' currency label into the value passed on. For Product_Depart_Vendidos_IA, the fifth
        ' argument pairs with the grouping named in the title: 0 departments, 1 sub-departments, 2
        ' classification, 3 brands.
        Select Case lblReporteTit.Text
            Case "Productos Vendidos por Departamentos"
                Product_Depart_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 0)
            Case "Servicios Vendidos por Departamentos"
                Product_Depart_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 0)
            Case "Productos Vendidos por Sub-departamentos"
                Product_Depart_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 1)


            Case "Productos Vendidos por Marcas"
                Product_Depart_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 3)

            Case "Productos Vendidos por Clasificación"
                Product_Depart_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 2)


            Case "Productos Vendidos Todos"
                Product_Todos_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0)
            Case "Servicios Vendidos Todos"
                Product_Todos_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1)
            Case "Productos Removidos desde Ventas"
                Reporte_Productos_Removidos_Auditoria(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, -1)
            Case "Servicios Removidos desde Ventas"
                Reporte_Productos_Removidos_Auditoria(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, -1)
            ' For Product_TodosMenosoMas_Vendidos_IA, the fifth argument pairs with the rotation
            ' named in the title (0 highest, 1 lowest, 2 middle) and the sixth with the row limit.
            ' For example, "Minima … Limitado a 20" passes 1 and 20.
            Case "Productos Vendidos de Mayor Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 0, 10)
            Case "Productos Vendidos de Mayor Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 0, 20)
            Case "Productos Vendidos de Mayor Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 0, 50)
            Case "Productos Vendidos de Minima Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 1, 10)
            Case "Productos Vendidos de Minima Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 1, 20)
            Case "Productos Vendidos de Minima Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 1, 50)
            Case "Productos Vendidos de Media Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 2, 10)
            Case "Productos Vendidos de Media Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 2, 20)
            Case "Productos Vendidos de Media Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 0, 2, 50)
            Case "Servicios Vendidos de Mayor Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 0, 10)
            Case "Servicios Vendidos de Mayor Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 0, 20)
            Case "Servicios Vendidos de Mayor Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 0, 50)
            Case "Servicios Vendidos de Minima Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 1, 10)
            Case "Servicios Vendidos de Minima Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 1, 20)
            Case "Servicios Vendidos de Minima Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 1, 50)
            ' The service titles use "Mediana" where the product titles use "Media", so the text
            ' placed in lblReporteTit must match each spelling exactly.
            Case "Servicios Vendidos de Mediana Rotación Limitado a 10"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 2, 10)
            Case "Servicios Vendidos de Mediana Rotación Limitado a 20"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 2, 20)
            Case "Servicios Vendidos de Mediana Rotación Limitado a 50"
                Product_TodosMenosoMas_Vendidos_IA(date1.Value, date2.Value, DevMonedaID(Lblmoneda.Text), 1, 2, 50)
        End Select
    End Sub

    Private Sub RepHoteleria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PreparaEntorno sets Tag to a non-empty marker, so a form prepared that way keeps its
        ' given dates and skips this default setup, including BorrarAqui.
        If Me.Tag = "" Then
            DefinirFechas(0)
            InicioKitMonedas()
            BorrarAqui()
        End If
        ' Printer output is the default each time the form loads; the preview item is left as it
        ' was.
        ImpresoraToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Call this before the form is shown, because the Tag it sets decides Load's branch. It calls
    ''' InicioKitMonedas itself because Load will skip that call.
    ''' </summary>
    Friend Sub PreparaEntorno(ByVal LRefecha1 As Date, ByVal LRefecha2 As Date, ByVal Nreporte As Byte)
        Me.Tag = "FromRepHIstoricos"
        date1.Value = LRefecha1
        date2.Value = LRefecha2
        InicioKitMonedas()
    End Sub
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' An empty grid leaves nothing to export, so no dialog is shown.
        If Db1.Rows.Count = 0 Then Exit Sub
        Dim Exp_Rep As SaveFileDialog
        Exp_Rep = New SaveFileDialog
        Exp_Rep.Title = "Exportar " & lblReporteTit.Text
        Exp_Rep.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            If Exp_Rep.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim strDelim As String = vbTab
                ' The boolean result of ExportarReporteS chooses between the success and failure
                ' messages. The delimiter passed is a tab.
                If ModMain.ExportarReporteS(Db1, lblReporteTit.Text, Exp_Rep.FileName, "", strDelim, False) Then
                    MsgBox("¡Exportado satisfactoriamente!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Exportar")
                Else
                    MsgBox("Imposible Exportar archivo", MsgBoxStyle.Exclamation, "No Encontrado")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        ' iNorma is True when the printer item is checked and False when preview is checked.
        Dim iNorma As Boolean = True
        If ImpresoraToolStripMenuItem.Checked = False Then
            iNorma = False
        End If
        Imprimirtodos(iNorma)
    End Sub

    ''' <summary>
    ''' Builds parallel column arrays for the layout chosen by lblTipePrint and hands them, with Db1
    ''' and a "Del … Al …" subtitle built from the picker texts, to a new OpcionPrint.
    ''' </summary>
    Sub Imprimirtodos(ByVal iNorma As Boolean)
        Dim CCampos() As Integer, CAnchos() As Integer, CCampos1() As Integer
        Dim Center As Boolean = False
        Dim CTextos() As String, CAnchos1() As Integer
        Dim CAnchosImp() As Integer
        Dim DB As New OpcionPrint
        ' lblTipePrint.Text is compared with integer Cases through implicit conversion, and values
        ' other than 0 to 3 print nothing. Within each case, the six arrays have as many entries
        ' as CCampos: 9, 10, 7 and 9.
        Select Case lblTipePrint.Text
            Case 0 'Productos Vendidos por Departamentos
                CCampos = {0, 1, 2, 3, 4, 5, 6, 7, 8}
                CAnchos = {50, 150, 80, 100, 100, 100, 70, 70, 70}
                ' CCampos1 is CAnchos shifted right by one with a leading 0, so entry i holds the
                ' width of column i-1. For example, {50,150,80,…} becomes {0,50,150,…}.
                CCampos1 = {0, 50, 150, 80, 100, 100, 100, 70, 70}
                CAnchos1 = {0, 0, 1, 1, 1, 1, 1, 1, 1}
                ' CTextos holds one text per column index: a blank first entry, lbl1 and lblp1
                ' joined in the second, then the remaining labels and blanks.
                CTextos = {"", lbl1.Text & " " & lblp1.Text, lblp2.Text, lblp3.Text, lblp4.Text, lblp5.Text, "", "", ""}
                CAnchosImp = {50, 150, 80, 100, 100, 100, 70, 70, 70}

                ' Db1.RowCount - 1 is the index of the last grid row. Apart from the arrays, the
                ' four calls differ only in their last argument, which is False just for case 2.
                DB.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, lblReporteTit.Text, "Del " & date1.Text & " Al " & date2.Text, 7, 8, False, CCampos, CAnchos, CCampos1, CAnchos1, CTextos, CAnchosImp, 0, True)
            Case 1 'servicios Vendidos por Departamentos
                CCampos = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}
                CAnchos = {100, 150, 100, 80, 100, 100, 100, 70, 70, 70}
                CCampos1 = {0, 100, 150, 100, 80, 100, 100, 100, 70, 70}
                CAnchos1 = {0, 0, 0, 1, 1, 1, 1, 1, 1, 1}
                CTextos = {"", lbl1.Text & " " & lblp1.Text, "", lblp2.Text, lblp3.Text, lblp4.Text, lblp5.Text, "", "", ""}
                CAnchosImp = {100, 150, 100, 80, 100, 100, 100, 70, 70, 70}

                DB.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, lblReporteTit.Text, "Del " & date1.Text & " Al " & date2.Text, 7, 8, False, CCampos, CAnchos, CCampos1, CAnchos1, CTextos, CAnchosImp, 0, True)
            Case 2 'productos Vendidos por Sub-Departamentos
                CCampos = {0, 1, 2, 3, 4, 5, 6}
                CAnchos = {50, 150, 100, 100, 100, 100, 100}
                CCampos1 = {0, 50, 150, 100, 100, 100, 100}
                CAnchos1 = {0, 0, 0, 1, 1, 0, 0}
                CTextos = {"", lbl1.Text & " " & lblp1.Text, lblp2.Text, lblp3.Text, lblp4.Text, lblp5.Text, ""}
                CAnchosImp = {50, 150, 100, 100, 100, 100, 100}

                DB.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, lblReporteTit.Text, "Del " & date1.Text & " Al " & date2.Text, 7, 8, False, CCampos, CAnchos, CCampos1, CAnchos1, CTextos, CAnchosImp, 0, False)
            Case 3 'productos vendidos por marcas
                CCampos = {0, 1, 2, 3, 4, 5, 6, 7, 8}
                CAnchos = {50, 150, 80, 100, 100, 100, 70, 70, 70}
                CCampos1 = {0, 50, 150, 80, 100, 100, 100, 70, 70}
                CAnchos1 = {0, 0, 1, 1, 1, 1, 1, 1, 1}
                CTextos = {"", lbl1.Text & " " & lblp1.Text, lblp2.Text, lblp3.Text, lblp4.Text, lblp5.Text, "", "", ""}
                CAnchosImp = {50, 150, 80, 100, 100, 100, 70, 70, 70}

                ' Case 3 passes exactly the same arrays and arguments as case 0.
                DB.MadeReportPrinted(iNorma, Db1, Db1.RowCount - 1, lblReporteTit.Text, "Del " & date1.Text & " Al " & date2.Text, 7, 8, False, CCampos, CAnchos, CCampos1, CAnchos1, CTextos, CAnchosImp, 0, True)
        End Select
    End Sub

    Private Sub ImpresoraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripMenuItem.Click
        ' Each click swaps the two output items, keeping exactly one of printer and preview
        ' checked.
        If ImpresoraToolStripMenuItem.Checked Then
            VistaPreviaToolStripMenuItem.Checked = True
            ImpresoraToolStripMenuItem.Checked = False
        Else
            VistaPreviaToolStripMenuItem.Checked = False
            ImpresoraToolStripMenuItem.Checked = True
        End If

    End Sub

    Private Sub VistaPreviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VistaPreviaToolStripMenuItem.Click
        ' Mirror of ImpresoraToolStripMenuItem_Click, so clicking either item flips both.
        If VistaPreviaToolStripMenuItem.Checked Then
            VistaPreviaToolStripMenuItem.Checked = False
            ImpresoraToolStripMenuItem.Checked = True
        Else
            VistaPreviaToolStripMenuItem.Checked = True
            ImpresoraToolStripMenuItem.Checked = False
        End If
    End Sub

End Class

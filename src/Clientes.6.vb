' Prints, exports and navigates a client's history grid (dbg1), and prints a shipping label and a
' commercial reference letter for the client shown on the form. The three Imprime* routines have
' the PrintPageEventArgs signature of page handlers: each call draws one page and sets
' HasMorePages to say whether another call is needed. Multi-page history printing depends on the
' form-level counters Page1, ItemsImpresos and maximoTotal. TLImprimir_Click resets them before
' calling ImprimirOrdenes(2), and the page routine advances them between calls. Slrow1 holds the
' grid row chosen by a click or key release, and Proceder uses it to open that document.
Imports System.Drawing.Printing

Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one page of the history report: a header, a title with the client name and RIF, column
    ''' headings, as many grid rows as fit, and then either the totals block or a continuation note.
    ''' </summary>
    Private Sub ImprimeDetallesHistoricos(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        Dim FuenteTitulo As New Font("Arial", 12, FontStyle.Bold)
        Dim FuenteNormal As New Font("Arial", 8, FontStyle.Bold)
        Dim PosY, PosX As Single
        ' The starting point is 70 units above and left of the margin corner; the Y value that
        ' TituloReportes returns replaces PosY before any body text is drawn.
        PosY = ev.MarginBounds.Top - 70  'linea a imprimir
        PosX = ev.MarginBounds.Left - 70 'columna
        Dim Formatostr As New StringFormat
        Dim StrCenter As New StringFormat(StringFormatFlags.NoClip)
        StrCenter.Alignment = StringAlignment.Center
        Formatostr.Alignment = StringAlignment.Far

        Dim Encabezado As New Facturacion
        ' A new Facturacion instance draws the shared report header; the Y it returns, plus a
        ' 10-unit gap, becomes the line for the title.
        PosY = Encabezado.TituloReportes(ev, PosY, PosX, 0, 0, 0, Page1, 1) + 10

        'rectangulo para titulos centrados
        Dim RectTitulo As New Rectangle(PosX, PosY, ev.MarginBounds.Width + 160, 20)
        ' The title is centred in a 20-unit-high box that starts at PosX and is MarginBounds.Width
        ' + 160 wide.
        ev.Graphics.DrawString("DETALLES HISTORICOS DE (" & Me.txtnombre.Text & ", " & Me.txtrif.Text & ")",
                              FuenteTitulo, Brushes.Blue, RectTitulo, StrCenter)

        PosY += FuenteTitulo.GetHeight(ev.Graphics) + 10
        ' The subtitle is the cmbmoving selection followed by the two date-box texts, e.g.
        ' "<selection> <date1>  -  <date2>".
        ev.Graphics.DrawString(Me.cmbmoving.Text & " " & Me.date1.Text & "  -  " & Me.date2.Text,
                              New Font("Arial", 8, FontStyle.Regular),
                              Brushes.Black, 20, PosY)

        PosY += FuenteTitulo.GetHeight(ev.Graphics) + 10

        'imprimir detalles
        'encabezados
        ev.Graphics.DrawString("Fecha", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 20, PosY)
        ev.Graphics.DrawString("Tipo", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 100, PosY)
        ev.Graphics.DrawString("Pedido", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 200, PosY)
        ev.Graphics.DrawString("N. Doc.", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 300, PosY)
        ev.Graphics.DrawString("Hora", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 400, PosY)
        ev.Graphics.DrawString("Condición", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 500, PosY)
        ' The Total heading uses Far alignment, so its text ends at x=700 and extends leftward;
        ' Vendedor starts at 720, which leaves a 20-unit gap between the two columns.
        ev.Graphics.DrawString("Total " & Mone.ToString, New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 700, PosY, Formatostr)
        ev.Graphics.DrawString("Vendedor", New Font("Arial", 7, FontStyle.Bold), Brushes.Black, 720, PosY)

        PosY += 20 'salto de linea
        'detalles
        Do
            ' Each pass draws grid row ItemsImpresos, and Left cuts each cell to a fixed width: 12
            ' characters for column 0, 5 for column 1, 8 for column 2, 20 for column 3, 8 for
            ' column 4 and 10 for column 5. Columns 7 and 8 are not printed.
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(0, ItemsImpresos).Value, 12), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 20, PosY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(1, ItemsImpresos).Value, 5), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 100, PosY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(2, ItemsImpresos).Value, 8), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 200, PosY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(3, ItemsImpresos).Value, 20), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 300, PosY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(4, ItemsImpresos).Value, 8), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 400, PosY)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(5, ItemsImpresos).Value, 10), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 500, PosY)
            ' Column 6 is the only cell passed through My_Formati (with DecTot); it is drawn
            ' right-aligned at 700 in an 8-point font, the same as its heading.
            ev.Graphics.DrawString(My_Formati(dbg1.Item(6, ItemsImpresos).Value, DecTot, 1), New Font("Arial", 8, FontStyle.Regular), Brushes.Black, 700, PosY, Formatostr)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbg1.Item(9, ItemsImpresos).Value, 10), New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 720, PosY)

            ' ItemsImpresos is the shared cursor into the grid and keeps its value between page
            ' calls, so the next page starts at the first row not yet printed. The body runs at
            ' least once per page and stops when PosY reaches the bottom margin or the last row
            ' has been drawn. For example, with 3 rows maximoTotal is 2; after rows 0, 1 and 2,
            ' ItemsImpresos is 3, which is greater than 2.
            ItemsImpresos += 1 'incremetra contador de articulos impresos
            'para dar salto de linea
            PosY += FuenteNormal.GetHeight(ev.Graphics)
            'detectar celdas a imprimir y evitar imprimir encabezado
        Loop While (PosY < ev.MarginBounds.Bottom And ItemsImpresos <= maximoTotal)

        'si ya culminó verificará si hay más paginas a imprimir
        If ItemsImpresos > maximoTotal Then

            'imprimir totales 
            PosY += 15
            ' The totals appear only on the page that prints the last row. Each lf label is drawn
            ' right-aligned so it ends at its x position, and its matching lg value starts 20
            ' units to the right.
            ev.Graphics.DrawLine(System.Drawing.Pens.Gray, 20, PosY, 800, PosY)
            PosY += 5
            ev.Graphics.DrawString("Totales " & Mone.ToString, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 20, PosY)
            ev.Graphics.DrawString(lf1.Text, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 350, PosY, Formatostr)
            ev.Graphics.DrawString(lg1.Text, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 370, PosY)

            ev.Graphics.DrawString(lf2.Text, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 630, PosY, Formatostr)
            ev.Graphics.DrawString(lg2.Text, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 650, PosY)

            PosY += 20
            ev.Graphics.DrawString(lf3.Text, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 160, PosY, Formatostr)
            ev.Graphics.DrawString(lg3.Text, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 180, PosY)
            ev.Graphics.DrawString(lf4.Text, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 350, PosY, Formatostr)
            ev.Graphics.DrawString(lg4.Text, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 370, PosY)
            ev.Graphics.DrawString(lf5.Text, New Font("Arial", 7, FontStyle.Regular), Brushes.Black, 630, PosY, Formatostr)
            ev.Graphics.DrawString(lg5.Text, New Font("Arial", 8, FontStyle.Bold), Brushes.Black, 650, PosY)
            PosY += 20
            ev.Graphics.DrawLine(System.Drawing.Pens.Gray, 20, PosY, 800, PosY)
            PosY += 15
            ' The footer line is drawn 20 units below the bottom margin, not at PosY, so it sits
            ' in the same place on every page.
            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example",
                                  New Font("Arial", 6, FontStyle.Regular), Brushes.Black, PosX, ev.MarginBounds.Bottom + 20)
            ' Setting the counter back to 0 and HasMorePages to False ends the job and leaves the
            ' counter ready for a later print.
            ItemsImpresos = 0
            ev.HasMorePages = False 'previene el cilco infinito

        Else
            'faltan items por imprimir
            PosY += FuenteNormal.GetHeight(ev.Graphics)
            ' The page is full but rows remain. ItemsImpresos keeps the next row index, Page1 goes
            ' up by one, and HasMorePages = True asks for one more call of this routine.
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", FuenteNormal, Brushes.Black, PosX, PosY)
            PosY += FuenteNormal.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example",
                                  New Font("Arial", 6, FontStyle.Regular), Brushes.Black, PosX, ev.MarginBounds.Bottom + 20)
            Page1 += 1
            ev.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Records the clicked row index in Slrow1 for Proceder; an empty grid is ignored.
    ''' </summary>
    Private Sub dbg1_Click(sender As Object, e As EventArgs) Handles dbg1.Click
        If dbg1.Rows.Count < 1 Then Exit Sub
        Slrow1 = dbg1.CurrentRow.Index
    End Sub

    Private Sub dbg1_DoubleClick(sender As Object, e As EventArgs) Handles dbg1.DoubleClick
        If dbg1.Rows.Count < 1 Then Exit Sub
        Proceder()
    End Sub

    ''' <summary>
    ''' Enter opens the document for the row held in Slrow1, which is the row stored by the last
    ''' click or key release, not one read during this key press.
    ''' </summary>
    Private Sub dbg1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dbg1.KeyPress
        If dbg1.Rows.Count < 1 Then Exit Sub
        If e.KeyChar = ControlChars.Cr Then
            Proceder()
        End If
    End Sub

    ''' <summary>
    ''' Stores the current row after the arrow-key movement has finished, so Slrow1 follows keyboard
    ''' navigation.
    ''' </summary>
    Private Sub dbg1_KeyUp(sender As Object, e As KeyEventArgs) Handles dbg1.KeyUp
        If dbg1.Rows.Count < 1 Then Exit Sub
        Slrow1 = dbg1.CurrentRow.Index
    End Sub

    Private Sub Proceder()
        If dbg1.Rows.Count < 1 Then Exit Sub
        ' Cells 2, 3, 1 and 0 of the stored row are passed to MostrarMyDocumento. If it returns
        ' True, Emisiones is shown modally; otherwise a warning appears (style 48 is the
        ' exclamation icon).
        If MostrarMyDocumento(dbg1.Item(2, Slrow1).Value, dbg1.Item(3, Slrow1).Value, dbg1.Item(1, Slrow1).Value, dbg1.Item(0, Slrow1).Value, False) = True Then
            Emisiones.ShowDialog()
        Else
            MsgBox("¡Imposible mostrar el documento seleccionado!", 48, "Datos no encontrados")
        End If
    End Sub

    Private Sub CmdConsult_Click(sender As Object, e As EventArgs) Handles CmdConsult.Click
        ' The history query needs a RIF and runs only while Cmdsalvar is disabled. The client id
        ' comes from Val(lblidcl.Text), and the currency comes from LblMoneda.
        If txtrif.Text = "" Then Exit Sub
        If Cmdsalvar.Enabled = True Then Exit Sub
        Historico_Clientes(Val(lblidcl.Text), date1.Text, date2.Text, LblMoneda.Text)
    End Sub

    Private Sub CmdExport_Click(sender As Object, e As EventArgs) Handles CmdExport.Click

        If dbg1.RowCount = 0 Then Exit Sub

        If Cmdsalvar.Enabled = True Then Exit Sub

        Dim creasheet As New SaveFileDialog
        creasheet.Title = "Exportar Informe "
        ' Two file types are offered, but the delimiter passed to ExportarReporteS is a tab for
        ' both choices.
        creasheet.Filter = "Archivo de Excel (*.csv) |*.csv| Archivo de texto delimitado por tabulaciones (*.txt) |*.txt"
        Try
            ' Any exception thrown while the dialog is open or during the export is caught and
            ' ignored, and no message is shown in that case.
            If creasheet.ShowDialog = DialogResult.OK Then
                Dim xRta As Boolean
                ' The trailer text is two extra lines. Each starts with five tabs, so the values
                ' move five columns to the right; the first line holds lf1 to lf5 and the second
                ' holds lg1 to lg5, separated by tabs.
                xRta = ExportarReporteS(Me.dbg1, "Historico de Cliente (" & Me.txtnombre.Text & ", " & Me.txtrif.Text & ")", creasheet.FileName, vbNewLine & vbTab & vbTab & vbTab & vbTab & vbTab & lf1.Text & vbTab & lf2.Text & vbTab & lf3.Text & vbTab & lf4.Text & vbTab & lf5.Text & vbNewLine & vbTab & vbTab & vbTab & vbTab & vbTab & lg1.Text & vbTab & lg2.Text & vbTab & lg3.Text & vbTab & lg4.Text & vbTab & lg5.Text, vbTab, False)
                If xRta = True Then
                    MsgBox("¡Exportado satisfactoriamente!", 64, "Exportar")
                Else
                    MsgBox("¡Imposible exportar información!", 48, "Exportar")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TLImprimir_Click(sender As Object, e As EventArgs) Handles TLImprimir.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        ' Val returns 0 for an empty or non-numeric id, which means no client is loaded.
        If Val(lblidcl.Text) = 0 Then Exit Sub
        If dbg1.Rows.Count = 0 Then Exit Sub
        Page1 = 1
        ItemsImpresos = 0
        ' maximoTotal is the index of the last row, and the page routine prints rows 0 through
        ' this value.
        maximoTotal = dbg1.Rows.Count - 1
        ' The counters must be set before ImprimirOrdenes(2) starts printing, because the page
        ' routine reads them on its first call.
        ImprimirOrdenes(2)
    End Sub

    ''' <summary>
    ''' Fills the three currency buttons with Mone, Monex1 and Monex2, and shows Mone on LblMoneda.
    ''' </summary>
    Public Sub InicioKitMonedas()
        tlmonea.Text = Mone.ToString
        LblMoneda.Text = Mone.ToString
        tlmoneb.Text = Monex1.ToString
        tlmonec.Text = Monex2.ToString
        ' VB's Or evaluates both sides, so the exchange rate is looked up even when the currency
        ' text is empty. A button is hidden if its currency is blank or its rate is 0.
        If Monex1.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex1.ToString) = 0 Then
            tlmoneb.Visible = False
        End If
        If Monex2.ToString = "" Or DevMonedaValorcambioDeCobroDBL(Monex2.ToString) = 0 Then
            tlmonec.Visible = False
        End If
        ' When PvpEnOtraMOneda is False, Tlmonsel is disabled. The buttons are still filled in.
        If PvpEnOtraMOneda = False Then
            Tlmonsel.Enabled = False
        End If
    End Sub

    Private Sub tlmonea_Click(sender As Object, e As EventArgs) Handles tlmonea.Click, tlmoneb.Click, tlmonec.Click
        ' One handler serves all three currency buttons; the late-bound sender.Text supplies the
        ' currency for the reload. SumarHistoricos runs only when Historico_Clientes returns
        ' False.
        If Not Historico_Clientes(Val(lblidcl.Text), date1.Text, date2.Text, sender.Text) Then SumarHistoricos()
    End Sub

    Private Sub EnviarCorreoAClienteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarCorreoAClienteToolStripMenuItem.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' Switches to the first tab, fills the mail form's recipient, subject and body with client
        ' and company data, and opens it modally. The recipient is set only when the client has an
        ' email address.
        Me.tab2.SelectTab(0)
        If txtemail.Text <> "" Then enviarcorreo.txtrecip.Text = txtemail.Text
        enviarcorreo.TextBox1.Text = "Notificación desde " & NombreEmpresa.ToString
        enviarcorreo.TextBox2.Text = ""
        enviarcorreo.TextBox3.Text = "Apreciado Cliente  " & txtnombre.Text & " " & txtrif.Text & vbNewLine & NombreEmpresa.ToString & vbNewLine & RifEmpresa.ToString & vbNewLine & TelEmpresa.ToString & vbNewLine
        enviarcorreo.txtrecip.Focus()
        enviarcorreo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Draws a one-page shipping label. The sender block uses the company data, and the receiver
    ''' block uses the client fields on the form.
    ''' </summary>
    Private Sub ImprimePostal(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        Dim FuenteTitulo As New Font("Arial", 12, FontStyle.Bold)
        Dim FuenteNormal As New Font("Arial", 8, FontStyle.Bold)
        Dim PosY, PosX As Single
        PosY = ev.MarginBounds.Top - 70  'linea a imprimir
        PosX = ev.MarginBounds.Left - 70 'columna
        Dim Formatostr As New StringFormat
        Dim StrCenter As New StringFormat(StringFormatFlags.NoClip)
        StrCenter.Alignment = StringAlignment.Center
        Formatostr.Alignment = StringAlignment.Far

        ' The margin-based values set above are replaced here with a fixed origin at (60, 40), so
        ' this page does not depend on the printer margins.
        FuenteNormal = New Font("Arial", 24, FontStyle.Bold)
        PosY = 40
        PosX = 60

        ev.Graphics.DrawString("ENTREGA / DESPACHO ",
                              FuenteNormal, Brushes.Black, 20, PosY)
        PosY += FuenteNormal.GetHeight(ev.Graphics) + 5

        FuenteNormal = New Font("Arial", 16, FontStyle.Bold)
        ev.Graphics.DrawString("ENVIA: ",
                              FuenteNormal, Brushes.Black, 20, PosY)

        PosY += FuenteNormal.GetHeight(ev.Graphics) + 5
        FuenteNormal = New Font("Arial", 12, FontStyle.Regular)
        ev.Graphics.DrawString(NombreEmpresa.ToString & " " & RifEmpresa.ToString,
                              FuenteNormal, Brushes.Black, PosX, PosY)
        PosY += FuenteNormal.GetHeight(ev.Graphics) + 2
        ev.Graphics.DrawString("Telefono: " & TelEmpresa.ToString,
                              FuenteNormal, Brushes.Black, 60, PosY)

        PosY += FuenteNormal.GetHeight(ev.Graphics) + 5
        ' The address wraps inside a box one margin-width wide and three lines tall in the
        ' 12-point font; text that needs more room extends past the box.
        Dim RectSecundario As New Rectangle(CInt(PosX),
                                            CInt(PosY),
                                            ev.MarginBounds.Width,
                                            CInt(FuenteNormal.GetHeight(ev.Graphics) * 3))
        ev.Graphics.DrawString(DirEmpresa.ToString,
                              FuenteNormal, Brushes.Black, RectSecundario)
        ' PosY always moves down three lines plus 2 units, whatever the address length, so the
        ' next block starts at a fixed offset.
        PosY += FuenteNormal.GetHeight(ev.Graphics) * 3 + 2

        FuenteNormal = New Font("Arial", 16, FontStyle.Bold)
        ev.Graphics.DrawString("RECIBE: ",
                              FuenteNormal, Brushes.Black, 20, PosY)

        PosY += FuenteNormal.GetHeight(ev.Graphics) + 5
        FuenteNormal = New Font("Arial", 12, FontStyle.Regular)
        ' The client name is printed in upper case, followed by a comma and the RIF.
        ev.Graphics.DrawString(Me.txtnombre.Text.ToUpper & "," & Me.txtrif.Text,
                              FuenteNormal, Brushes.Black, PosX, PosY)
        PosY += FuenteNormal.GetHeight(ev.Graphics) + 2
        ev.Graphics.DrawString("Telefono: " & Me.txttel.Text,
                              FuenteNormal, Brushes.Black, PosX, PosY)
        PosY += FuenteNormal.GetHeight(ev.Graphics) + 2
        ev.Graphics.DrawString("Correo / Email: " & Me.txtemail.Text,
                              FuenteNormal, Brushes.Black, PosX, PosY)
        PosY += FuenteNormal.GetHeight(ev.Graphics) + 5
        ev.Graphics.DrawString("Direción de Entrega / Despacho:",
                              FuenteNormal, Brushes.Black, PosX, PosY)

        PosY += FuenteNormal.GetHeight(ev.Graphics) + 2
        RectSecundario = New Rectangle(CInt(PosX),
                                        CInt(PosY),
                                        ev.MarginBounds.Width,
                                        CInt(FuenteNormal.GetHeight(ev.Graphics) * 3))
        ev.Graphics.DrawString(Me.txtdir.Text,
                              FuenteNormal, Brushes.Black, RectSecundario)
        ev.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Draws a one-page commercial reference letter: the report header, the current date, a centred
    ''' title, a paragraph built from the client fields, and a signature block with the company name
    ''' and RIF.
    ''' </summary>
    Private Sub ImprimeReferencia(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        Dim FuenteTitulo As New Font("Arial", 12, FontStyle.Bold)
        Dim FuenteNormal As New Font("Arial", 8, FontStyle.Bold)
        Dim PosY, PosX As Single
        PosY = ev.MarginBounds.Top - 70  'linea a imprimir
        PosX = ev.MarginBounds.Left - 70 'columna
        Dim Formatostr As New StringFormat
        Dim StrCenter As New StringFormat(StringFormatFlags.NoClip)
        Dim StrLeft As New StringFormat(StringFormatFlags.NoClip)
        StrCenter.Alignment = StringAlignment.Center
        StrLeft.Alignment = StringAlignment.Near
        Formatostr.Alignment = StringAlignment.Far

        Dim Encabezado As New Facturacion
        ' After the shared header, a further title height plus 70 units is skipped before the date
        ' line.
        PosY = Encabezado.TituloReportes(ev, PosY, PosX, 0, 0, 0, Page1, 1) + 10
        PosY += FuenteTitulo.GetHeight(ev.Graphics) + 70


        FuenteNormal = New Font("Arial", 8, FontStyle.Regular)
        ' The backslashes escape the letter d, so the date reads as the day, the word "de", the
        ' month name in the current culture, "del" and the four-digit year. It is drawn
        ' right-aligned, ending at x = MarginBounds.Width + 160.
        ev.Graphics.DrawString(Date.Now.ToString("dd \de MMMM \del yyyy "),
                               FuenteNormal, Brushes.Black, ev.MarginBounds.Width + 160, PosY, Formatostr)

        PosY += FuenteTitulo.GetHeight(ev.Graphics) + 50
        Dim RectTitulo As New Rectangle(PosX, PosY, ev.MarginBounds.Width + 100, 20)
        ev.Graphics.DrawString("Referencia Comercial",
                              FuenteTitulo, Brushes.Blue, RectTitulo, StrCenter)

        PosY += FuenteTitulo.GetHeight(ev.Graphics) + 60

        ' The body puts the upper-cased name and RIF, the address, the phone and the start date
        ' from txtdesdef into fixed text; the seven blank lines push the closing sentence lower in
        ' the box.
        Dim copia As String = "        Por medio de la presente,damos referencia de: " & UCase(Me.txtnombre.Text & "," & Me.txtrif.Text) & ",según dirección: " & Me.txtdir.Text & ",Teléfono: " & Me.txttel.Text & ". Quién ha mantenido una relación comercial con nuestra empresa  desde  la fecha " & Me.txtdesdef.Text _
        & " hasta la presente fecha,durante este periodo ha cumplido cabalmente con las responsabilidades contraídas,por lo que calificamos la relación comercial como: Muy Satisfactoria." _
        & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine _
        & "Referencia que se expide a solicitud de la parte a la fecha de su presentación."

        ' The paragraph is centred inside a 500-unit-high box, so each wrapped line is centred on
        ' its own.
        Dim rectcopia As New Rectangle(PosX, PosY, ev.MarginBounds.Width + 80, 500)
        ev.Graphics.DrawString(copia,
                              New Font("Arial", 12, FontStyle.Regular), Brushes.Black, rectcopia, StrCenter)

        ' The signature block starts 550 units below the top of the body box, which leaves 50
        ' units below the box.
        PosY += 550
        Dim rectcopia1 As New Rectangle(PosX, PosY, ev.MarginBounds.Width + 80, 40)
        ev.Graphics.DrawString("_________________________________________" & vbNewLine & NombreEmpresa.ToString & vbNewLine & RifEmpresa.ToString,
                              New Font("Arial", 10, FontStyle.Regular), Brushes.Black, rectcopia1, StrCenter)

        ev.HasMorePages = False
    End Sub

    Private Sub ActualizarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripMenuItem.Click
        If txtrif.Text = "" Then Exit Sub
        If Cmdsalvar.Enabled = True Then Exit Sub
        ' The exchange-rate label is refreshed from Monex1 before FindCliente reloads the client
        ' by RIF.
        LblTasaCambioDeuda.Text = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)
        FindCliente(txtrif.Text, 1)
    End Sub

    ''' <summary>
    ''' Clamps the start and end times in Mtime1 and Mtime2 and writes them back as HH:MM. It
    ''' returns False when the start hour is later than the end hour.
    ''' </summary>
    Public Function ValidarHora() As Boolean
        Dim err As Short = 0
        ' The hour is the first two characters and the minutes are the last two; for "08:30" this
        ' gives "08" and "30".
        Dim hora1 As String = Microsoft.VisualBasic.Left(Mtime1.Text, 2)
        Dim min1 As String = Microsoft.VisualBasic.Right(Mtime1.Text, 2)
        Dim hora2 As String = Microsoft.VisualBasic.Left(Mtime2.Text, 2)
        Dim min2 As String = Microsoft.VisualBasic.Right(Mtime2.Text, 2)

        ' Only values above the limit are changed: an hour of 27 becomes 23 and a minute of 75
        ' becomes 59. Non-numeric text gives Val 0 and is left as it is.
        If Val(hora1) > 23 Then
            hora1 = "23"
        End If
        If Val(min1) > 59 Then
            min1 = "59"
        End If
        If Val(hora2) > 23 Then
            hora2 = "23"
        End If
        If Val(min2) > 59 Then
            min2 = "59"
        End If

        Dim M1 As Byte

        M1 = 0
        ' This compares the hour texts as strings. "08" and "17" give True, because "0" sorts
        ' before "1"; 10:50 to 10:20 also gives True, because the minutes are not compared.
        If hora1 > hora2 Then M1 = 1
        Mtime1.Text = hora1 & ":" & min1
        Mtime2.Text = hora2 & ":" & min2
        If M1 > 0 Then Return False Else Return True
    End Function

End Class

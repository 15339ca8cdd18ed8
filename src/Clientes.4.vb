' Two print-page handlers draw a customer's account statement and a collection notice from the
' form's fields and from the rows of the dbcontrolintegral grid. They share two form-level
' counters across pages: ItemsImpresos is the next grid row to print, and Page1 is the page number
' passed to the report header. Each call redraws the header and customer block, then resumes the
' grid at ItemsImpresos. It stops when the page fills or the row limit maximoTotal is passed. The
' last page resets ItemsImpresos to 0 so the next print job starts at the first row. Two menu
' handlers open the customer list dialog and forward a toolbar click.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints one page of the account statement. It is meant to be called repeatedly by a
    ''' PrintDocument while HasMorePages is True. Every page repeats the title, the customer data,
    ''' the balances and the column headings, and only the document rows advance between pages.
    ''' </summary>
    Private Sub Imprime_Detalle(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim aBrush = Brushes.Black
        Dim newFont As New Font("Arial", 12, FontStyle.Bold)
        Dim newFontL As New Font("Arial", 8, FontStyle.Bold)
        ' Starts 70 units above and left of the printer margins, so the report uses part of the
        ' margin area. Every later position is an offset from these two values.
        Dim y As Single = ev.MarginBounds.Top - 70
        Dim x As Single = ev.MarginBounds.Left - 70
        Dim stringFormat = New StringFormat
        Dim FormatoTitulos = New StringFormat(StringFormatFlags.NoClip)
        FormatoTitulos.Alignment = StringAlignment.Center
        stringFormat.Alignment = StringAlignment.Far


        Dim Informe As New Facturacion
        ' The shared header routine draws the report heading and returns the y where drawing
        ' should continue. Page1 lets it show the current page number.
        y = Informe.TituloReportes(ev, y, x, 0, 0, 0, Page1, 1)

        y += 10
        ' The title rectangle runs 155 units past the margin width, so centred text is centred
        ' across that wider band and not the margin box.
        Dim rect2 As New Rectangle(x, y, ev.MarginBounds.Width + 155, 20)
        ev.Graphics.DrawString("ESTADO DE CUENTA DEL CLIENTE", newFont, Brushes.Blue, rect2, FormatoTitulos)

        y += newFont.GetHeight(ev.Graphics) + 10
        ' Draws a gray vertical divider at x+155, 210 units tall, to cover the label/value block
        ' below. Labels end at x+150 and values start at x+160, so the divider sits in the 10-unit
        ' gap between them.
        ev.Graphics.DrawLine(Pens.Gray, x + 155, y, x + 155, y + 210)

        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ' Labels use the Far-aligned format, so x+150 is the right edge of the label text. Values
        ' are drawn left-aligned from x+160.
        ev.Graphics.DrawString("ID Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.lblidcl.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Rif
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString(IDpais.ToString & " Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtrif.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Nombre
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Nombre del Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtnombre.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Direccion
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Dirección:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ' The address is drawn into a rectangle two font-lines tall so long text wraps instead of
        ' running off the page. y then advances by two lines whether or not the text needed both.
        Dim Rc1 As New Rectangle(x + 160, y, ev.MarginBounds.Width - x, newFontL.GetHeight(ev.Graphics) * 2)
        ev.Graphics.DrawString(UCase(Me.txtdir.Text), newFontL, Brushes.Black, Rc1)
        y += (newFontL.GetHeight(ev.Graphics) * 2) + 2

        'Telefono
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Telefono:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txttel.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'email           
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Correo E:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtemail.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Idgrupo
        Dim IdgrupoClie As String
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Grupo de Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)

        ' An empty group name prints "Sin grupo". Otherwise the id and name are joined with a
        ' hyphen, for example id 3 and name VIP give "3-VIP", printed upper-case.
        If Me.txtgrupo.Text = "" Then
            IdgrupoClie = "Sin grupo"
        Else
            IdgrupoClie = Me.txtidgrupo.Text & "-" & Me.txtgrupo.Text
        End If

        ev.Graphics.DrawString(UCase(IdgrupoClie), New Font("Arial", 8, FontStyle.Bold), Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Vendedor
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Vendedor Asignado:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(IdgrupoClie), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Limite de Credito
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Limite de crédito " & Mone.ToString, newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(My_Formati(Me.txtlimite.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Total comprado " & Mone.ToString, newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(My_Formati(Me.txtrecordbs.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        ' Each credit balance line is printed only when its label's text compares greater than
        ' zero. When a line is skipped, y does not advance, so the following lines move up.
        If Me.lblafavor.Text > 0 Then
            newFontL = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("Total a favor en " & Mone.ToString, newFontL, Brushes.Gray, x + 150, y, stringFormat)

            newFontL = New Font("Arial", 8, FontStyle.Regular)
            ev.Graphics.DrawString(My_Formati(Me.lblafavor.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
            y += newFontL.GetHeight(ev.Graphics) + 2
        End If

        If Me.lblafavor1.Text > 0 Then
            newFontL = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("Total a favor en " & Monex1.ToString, newFontL, Brushes.Gray, x + 150, y, stringFormat)

            newFontL = New Font("Arial", 8, FontStyle.Regular)
            ev.Graphics.DrawString(My_Formati(Me.lblafavor1.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
            y += newFontL.GetHeight(ev.Graphics) + 2
        End If
        If Me.lblafavor2.Text > 0 Then
            newFontL = New Font("Arial", 8, FontStyle.Bold)
            ev.Graphics.DrawString("Total a favor en " & Monex2.ToString, newFontL, Brushes.Gray, x + 150, y, stringFormat)

            newFontL = New Font("Arial", 8, FontStyle.Regular)
            ev.Graphics.DrawString(My_Formati(Me.lblafavor2.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
            y += newFontL.GetHeight(ev.Graphics) + 2
        End If

        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Total documentos pendientes", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)

        ' The count of pending documents comes from the DbFact grid's row count, not from
        ' dbcontrolintegral, whose rows fill the detail table below.
        ev.Graphics.DrawString(Me.DbFact.RowCount, newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 5

        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Total Deuda pendiente", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ' The debt is prefixed with the currency string returned by DevMonedaSTR for
        ' CuentasEnDivisasShort, and the amount is formatted with DecTot decimals.
        ev.Graphics.DrawString(DevMonedaSTR(CuentasEnDivisasShort) & " " & My_Formati(Me.LblTotalDeuda.Text, DecTot, 1), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 5

        Dim rect3 As New Rectangle(x, y, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Detalles de Documentos", newFont, Brushes.Blue, rect3, FormatoTitulos)

        y += newFont.GetHeight(ev.Graphics) + 10
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Doc.", newFontL, aBrush, x, y)
        ev.Graphics.DrawString("Emitido", newFontL, aBrush, x + 100, y)
        ev.Graphics.DrawString("Vence", newFontL, aBrush, x + 200, y)
        ev.Graphics.DrawString("Tipo", newFontL, aBrush, x + 300, y)
        ' The three amount columns use the Far format, so Width-50, Width+50 and Width+150 are
        ' their right edges. The row cells below use the same x values so the figures line up
        ' under their headings.
        ev.Graphics.DrawString("Total Doc " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width - 50, y, stringFormat)
        ev.Graphics.DrawString("A favor " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width + 50, y, stringFormat)
        ev.Graphics.DrawString("Pagado " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width + 150, y, stringFormat)
        y += newFontL.GetHeight(ev.Graphics) + 5
        ' An empty grid skips the row loop entirely, so the page goes straight to the
        ' total-or-continue decision below.
        If dbcontrolintegral.RowCount > 0 Then


            ' The loop runs at least once and prints row ItemsImpresos. It stops when y reaches
            ' the bottom margin or ItemsImpresos passes maximoTotal. For example, with maximoTotal
            ' 4 and ItemsImpresos 0, rows 0 to 4 print if they fit; the counter ends at 5 and the
            ' report finishes on this page.
            Do

                newFontL = New Font("Arial", 8, FontStyle.Regular)

                ' Grid columns 1 to 4 go to the Doc., Emitido, Vence and Tipo positions. Columns
                ' 1, 2 and 3 are cut to 10, 80 and 18 characters to keep them inside their
                ' 100-unit slots.
                ev.Graphics.DrawString(Microsoft.VisualBasic.Left(Me.dbcontrolintegral(1, ItemsImpresos).Value, 10), newFontL, Brushes.Black, x, y)
                ev.Graphics.DrawString(Microsoft.VisualBasic.Left(Me.dbcontrolintegral(2, ItemsImpresos).Value, 80), newFontL, Brushes.Black, x + 100, y)

                ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbcontrolintegral(3, ItemsImpresos).Value, 18), newFontL, Brushes.Black, x + 200, y)
                ev.Graphics.DrawString(dbcontrolintegral(4, ItemsImpresos).Value, newFontL, Brushes.Black, x + 300, y)
                ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(5, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width - 50, y, stringFormat)
                ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(6, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width + 50, y, stringFormat)

                ' When column 3 starts with "*", column 7 is formatted without a check. Otherwise
                ' column 7 is formatted only if IsNumeric accepts it, and a literal 0 is printed
                ' for anything else.
                If Microsoft.VisualBasic.Left(Me.dbcontrolintegral(3, ItemsImpresos).Value, 1) = "*" Then

                    ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(7, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
                Else
                    If IsNumeric(Me.dbcontrolintegral(7, ItemsImpresos).Value) Then
                        ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(7, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
                    Else
                        ev.Graphics.DrawString(0, newFontL, Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
                    End If
                End If
                ' Advances the shared row counter before the page test. The next page, or the next
                ' loop pass, starts at the following row.
                ItemsImpresos += 1
                y += newFontL.GetHeight(ev.Graphics)

            Loop While y < ev.MarginBounds.Bottom AndAlso ItemsImpresos <= maximoTotal
        End If
        ' The page is the last one when the counter has passed maximoTotal. That page gets the
        ' large debt total and the footer, and it ends the job.
        If ItemsImpresos > maximoTotal Then
            y += newFontL.GetHeight(ev.Graphics) + 5
            ev.Graphics.DrawString("Total Deuda " & DevMonedaSTR(CuentasEnDivisasShort) & "  " & My_Formati(Me.LblTotalDeuda.Text, DecTot, 1), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
            y += newFontL.GetHeight(ev.Graphics) + 10
            ' The footer is placed 20 units below the bottom margin, outside the area the row loop
            ' fills, so it cannot overlap a row.
            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)
            ' Resetting the counter lets a later print of this form start again at the first grid
            ' row.
            ItemsImpresos = 0

            ev.HasMorePages = False
        Else
            y += newFontL.GetHeight(ev.Graphics)
            ' The page filled before the rows ran out. The text tells the reader the list
            ' continues, and HasMorePages makes the printing system call this handler again for
            ' the next page.
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", newFontL, Brushes.Black, x, y)
            y += newFontL.GetHeight(ev.Graphics)

            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)
            ' Page1 is incremented so the next call's header shows the next page number.
            Page1 += 1
            ev.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Prints one page of the collection notice. It uses the same paging counters and layout as the
    ''' statement, but leaves out the credit-limit, purchase, credit-balance and pending-total
    ''' lines. Its divider is therefore only 145 units tall.
    ''' </summary>
    Private Sub Imprime_Aviso(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim aBrush = Brushes.Black
        Dim newFont As New Font("Arial", 12, FontStyle.Bold)
        Dim newFontL As New Font("Arial", 8, FontStyle.Bold)
        Dim y As Single = ev.MarginBounds.Top - 70
        Dim x As Single = ev.MarginBounds.Left - 70
        Dim stringFormat = New StringFormat
        Dim FormatoTitulos = New StringFormat(StringFormatFlags.NoClip)
        FormatoTitulos.Alignment = StringAlignment.Center
        stringFormat.Alignment = StringAlignment.Far


        Dim Informe As New Facturacion
        ' The same header routine and Page1 counter are used as in the statement, so both reports
        ' number their pages the same way.
        y = Informe.TituloReportes(ev, y, x, 0, 0, 0, Page1, 1)

        y += 10
        Dim rect2 As New Rectangle(x, y, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("AVISO DE COBRO", newFont, Brushes.Blue, rect2, FormatoTitulos)

        y += newFont.GetHeight(ev.Graphics) + 10
        ev.Graphics.DrawLine(Pens.Gray, x + 155, y, x + 155, y + 145)


        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("ID Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.lblidcl.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Rif
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString(IDpais.ToString & " Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtrif.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Nombre
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Nombre del Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtnombre.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Direccion
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Dirección:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        Dim Rc1 As New Rectangle(x + 160, y, ev.MarginBounds.Width - x, newFontL.GetHeight(ev.Graphics) * 2)
        ev.Graphics.DrawString(UCase(Me.txtdir.Text), newFontL, Brushes.Black, Rc1)
        y += (newFontL.GetHeight(ev.Graphics) * 2) + 2

        'Telefono
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Telefono:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txttel.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'email           
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Correo E:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(Me.txtemail.Text), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Idgrupo
        Dim IdgrupoClie As String
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Grupo de Cliente:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)

        If Me.txtgrupo.Text = "" Then
            IdgrupoClie = "Sin grupo"
        Else
            IdgrupoClie = Me.txtidgrupo.Text & "-" & Me.txtgrupo.Text
        End If

        ev.Graphics.DrawString(UCase(IdgrupoClie), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        'Vendedor
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Vendedor Asignado:", newFontL, Brushes.Gray, x + 150, y, stringFormat)

        newFontL = New Font("Arial", 8, FontStyle.Regular)
        ev.Graphics.DrawString(UCase(IdgrupoClie), newFontL, Brushes.Black, x + 160, y)
        y += newFontL.GetHeight(ev.Graphics) + 2

        Dim rect3 As New Rectangle(x, y, ev.MarginBounds.Width + 160, 20)
        ev.Graphics.DrawString("Detalles de Documentos", newFont, Brushes.Blue, rect3, FormatoTitulos)

        y += newFont.GetHeight(ev.Graphics) + 10
        newFontL = New Font("Arial", 8, FontStyle.Bold)
        ev.Graphics.DrawString("Doc.", newFontL, aBrush, x, y)
        ev.Graphics.DrawString("Emitido", newFontL, aBrush, x + 100, y)
        ev.Graphics.DrawString("Vence", newFontL, aBrush, x + 200, y)
        ev.Graphics.DrawString("Tipo", newFontL, aBrush, x + 300, y)

        ' The amount column positions match the statement's, so both reports share one column
        ' layout for the document rows.
        ev.Graphics.DrawString("Total Doc " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width - 50, y, stringFormat)
        ev.Graphics.DrawString("A favor " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width + 50, y, stringFormat)
        ev.Graphics.DrawString("Pagado " & Mone.ToString, newFontL, aBrush, ev.MarginBounds.Width + 150, y, stringFormat)
        y += newFontL.GetHeight(ev.Graphics) + 5
        ' This guard keeps an empty grid from being indexed. The first pass reads row
        ' ItemsImpresos, so the loop runs only when the grid holds at least one row.
        If dbcontrolintegral.RowCount > 0 Then
        Do

            newFontL = New Font("Arial", 8, FontStyle.Regular)

            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(Me.dbcontrolintegral(1, ItemsImpresos).Value, 10), newFontL, Brushes.Black, x, y)
            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(Me.dbcontrolintegral(2, ItemsImpresos).Value, 80), newFontL, Brushes.Black, x + 100, y)

            ev.Graphics.DrawString(Microsoft.VisualBasic.Left(dbcontrolintegral(3, ItemsImpresos).Value, 18), newFontL, Brushes.Black, x + 200, y)
            ev.Graphics.DrawString(dbcontrolintegral(4, ItemsImpresos).Value, newFontL, Brushes.Black, x + 300, y)
            ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(5, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width - 50, y, stringFormat)
            ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(6, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width + 50, y, stringFormat)

            ' Unlike the statement, any row whose column 3 does not start with "*" prints 0 in the
            ' Pagado column without looking at column 7.
            If Microsoft.VisualBasic.Left(Me.dbcontrolintegral(3, ItemsImpresos).Value, 1) = "*" Then

                ev.Graphics.DrawString(My_Formati(Me.dbcontrolintegral(7, ItemsImpresos).Value, DecTot, 1), newFontL, Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
            Else
                ev.Graphics.DrawString(0, newFontL, Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
            End If
            ItemsImpresos += 1
            y += newFontL.GetHeight(ev.Graphics)

        Loop While y < ev.MarginBounds.Bottom AndAlso ItemsImpresos <= maximoTotal
        End If

        ' The last page ends with the notice total, in the Mone currency label, right-aligned at
        ' the Pagado column's edge.
        If ItemsImpresos > maximoTotal Then
            y += newFontL.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Aviso de Cobro Total por " & Mone.ToString & "      " & My_Formati(Me.LblTotalDeuda.Text, DecTot, 1), New Font("Arial", 12, FontStyle.Bold), Brushes.Black, ev.MarginBounds.Width + 150, y, stringFormat)
            y += newFontL.GetHeight(ev.Graphics) + 10
            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)
            ' The row counter is cleared here, as in the statement, so either report can be
            ' printed next from the first row.
            ItemsImpresos = 0
            ev.HasMorePages = False
        Else
            y += newFontL.GetHeight(ev.Graphics)
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", newFontL, Brushes.Black, x, y)
            y += newFontL.GetHeight(ev.Graphics)

            ev.Graphics.DrawString("Sistemas DordaBex - Gym  Versión 1.0.10 Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.dordabex.example", New Font("Arial", 6, FontStyle.Regular), Brushes.Black, x, ev.MarginBounds.Bottom + 20)
            ' Continuation pages increment Page1. It is only cleared where other code of the form
            ' sets it before a job.
            Page1 += 1
            ev.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while Cmdsalvar is enabled. That keeps the list from being opened while the
    ''' save command is active.
    ''' </summary>
    Private Sub BuscarPorListadosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarPorListadosToolStripMenuItem.Click
        If Cmdsalvar.Enabled = True Then Exit Sub
        ' Sets the option checkbox caption on the default listaClientes instance before showing
        ' it. The dialog then shows this form's caption.
        My.Forms.listaClientes.chkopcion.Text = "Agregar Resultados a Clientes"
        ' Shows the list modally only when FormIsOpenYet reports it is not already open, so a
        ' second dialog is not stacked on the first.
        If FormIsOpenYet("listaClientes") = False Then My.Forms.listaClientes.ShowDialog()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        ' Raising the menu item's click event runs the same new-customer handler as the menu, so
        ' both entry points share one code path.
        NuevoClienteToolStripMenuItem.PerformClick()
    End Sub
End Class

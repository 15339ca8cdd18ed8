Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
' Printed (non-fiscal) documents: invoices, notes, delivery notes, receipts and coupons drawn with System.Drawing.Printing.
Public Class Facturacion
    ' Each row is {kind, texts}: T title, P label/value, H/I item header/line, R total label/value, N note, C fixed-width line, - rule.
    Private ReadOnly Filas As New List(Of String())
    ''' <summary>
    ''' The next row of Filas to draw. It survives between PrintPage calls so each page resumes
    ''' where the last one stopped, and BeginPrint resets it.
    ''' </summary>
    Private Indice As Integer
    ''' <summary>
    ''' The page number for the header, raised whenever a page runs out of room.
    ''' </summary>
    Private Pagina As Integer = 1
    ''' <summary>
    ''' The narrow-paper layout flag, set by Imprimir from the model or printer name for each print.
    ''' </summary>
    Private Ticket As Boolean

    ''' <summary>
    ''' Adds one row. Dibujar reads c(1) to c(4) by kind, so an "H" or "I" row needs four texts, "P"
    ''' and "R" two, "N", "C" and "T" one, and "-" none.
    ''' </summary>
    Private Sub Agregar(ByVal ParamArray c() As String)
        Filas.Add(c)
    End Sub

    ''' <summary>
    ''' Formats an amount with the local decimals.
    ''' </summary>
    Private Function M(ByVal v As Double) As String
        Return My_Formati(v, DecTot, 1)
    End Function

    ''' <summary>
    ''' Nothing or a non-numeric value gives 0, so an empty cell prints as zero.
    ''' </summary>
    Private Function N(ByVal o As Object) As Double
        If o IsNot Nothing AndAlso IsNumeric(o) Then Return CDbl(o)
        Return 0
    End Function

    ''' <summary>
    ''' Turns the receipt detail into lines. A grid gives one line per row, with its visible cells
    ''' joined by two spaces. A string is split on line breaks and "|". Any other enumerable gives
    ''' each item's text, and anything else gives an empty list.
    ''' </summary>
    Friend Shared Function LineasDe(ByVal alldata As Object) As List(Of String)
        Dim L As New List(Of String)
        If TypeOf alldata Is DataGridView Then
            For Each r As DataGridViewRow In CType(alldata, DataGridView).Rows
                ' The grid's new-row placeholder is skipped, and a Nothing cell value becomes
                ' empty text.
                If Not r.IsNewRow Then L.Add(String.Join("  ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Visible).Select(Function(c) c.Value & "")))
            Next
        ElseIf TypeOf alldata Is String Then
            ' String is tested before IEnumerable because a string is enumerable too and would
            ' otherwise give one line per character. CRLF is replaced before LF so a Windows break
            ' splits once: "a" CRLF "b|c" gives a, b and c.
            L.AddRange(Split(Replace(Replace(CStr(alldata), vbCrLf, "|"), vbLf, "|"), "|"))
        ElseIf TypeOf alldata Is IEnumerable Then
            For Each o As Object In CType(alldata, IEnumerable)
                L.Add(o & "")
            Next
        End If
        Return L
    End Function

    ' Next number of a printed document type (FCT, NCD, NDB, NTE) after the highest one saved in ventas.
    Private Function Siguiente(ByVal Tipo As String) As String
        ' Stays 1 when the connection or the query fails.
        Dim n As Integer = 1
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            Try
                ' Casting to a number ranks "10" above "9". IFNULL makes the first document of a
                ' type number 1.
                Dim Cmd As New MySqlCommand("SELECT IFNULL(MAX(CAST(fnumero AS UNSIGNED)),0)+1 FROM ventas WHERE ftipo=@t", CoN)
                Cmd.Parameters.AddWithValue("@t", Tipo)
                n = CInt(Cmd.ExecuteScalar())
            Catch ex As Exception
            End Try
            CN_Close(CoN)
        End If
        Return CStr(n)
    End Function

    ''' <summary>
    ''' Draws the company header. Each Sin flag at 0 shows its part, and ConPagina 1 shows the page
    ''' number. It returns the y below the header, leaving room for a title line.
    ''' </summary>
    Friend Function TituloReportes(ByVal ev As PrintPageEventArgs, ByVal y As Single, ByVal x As Single, ByVal SinLogo As Integer, ByVal SinFecha As Integer, ByVal SinDireccion As Integer, ByVal NPagina As Integer, ByVal ConPagina As Integer) As Single
        Dim f1 As New Font("Arial", 12, FontStyle.Bold), f2 As New Font("Arial", 8, FontStyle.Bold), f3 As New Font("Arial", 7, FontStyle.Regular), f4 As New Font("Arial", 8, FontStyle.Regular)
        Dim Der As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim Logo As String = RutaMain.ToString & EmpFolder & "Servicios\logo.png"
        ' The logo, from the company's Servicios folder, is drawn 100 by 100 beside the right
        ' margin when the file exists.
        If SinLogo = 0 AndAlso My.Computer.FileSystem.FileExists(Logo) Then ev.Graphics.DrawImage(Image.FromFile(Logo), ev.MarginBounds.Width + 70, y, 100, 100)
        ev.Graphics.DrawString(NombreEmpresa.ToString, f1, Brushes.DarkBlue, x, y)
        y += f1.GetHeight(ev.Graphics)
        ev.Graphics.DrawString(IDpais.ToString & " " & RifEmpresa.ToString, f2, Brushes.Black, x, y)
        ' The date is the cash date in Main, right-aligned near the right margin.
        If SinFecha = 0 Then ev.Graphics.DrawString("Fecha " & Main.LblFecaja.Text, f3, Brushes.Black, ev.MarginBounds.Width + 60, y, Der)
        y += f3.GetHeight(ev.Graphics) + 3
        If SinDireccion = 0 Then
            ev.Graphics.DrawString(DirEmpresa.ToString, f3, Brushes.Black, x, y)
            y += f3.GetHeight(ev.Graphics) + 2
            ev.Graphics.DrawString("Teléfonos: " & TelEmpresa.ToString, f4, Brushes.Black, x, y)
        End If
        ' This advance happens with or without the address lines.
        y += f4.GetHeight(ev.Graphics)
        If ConPagina = 1 Then ev.Graphics.DrawString("Pagina " & NPagina, f4, Brushes.Black, ev.MarginBounds.Width + 60, y, Der)
        ' Leaves one 12-point Arial line plus 10 units before the body starts.
        Return y + f1.GetHeight(ev.Graphics) + 10
    End Function

    ' Rows a page of the printer's default paper holds below the header, client block and totals.
    Friend Function ObtenerMaximodeItems(ByVal Impresora As String) As Integer
        ' The value 900 stays in force when the printer is unknown or its settings cannot be read.
        Dim Alto As Single = 900
        Try
            Dim ps As New PrinterSettings With {.PrinterName = Impresora}
            If ps.IsValid Then
                Dim pg As PageSettings = ps.DefaultPageSettings
                ' The printable height of the default page inside its margins.
                Alto = pg.Bounds.Height - pg.Margins.Top - pg.Margins.Bottom
            End If
        Catch ex As Exception
        End Try
        ' A height of 900 gives Int((900 + 120 - 420) / 13) = Int(46.15) = 46 rows; the result is
        ' never below 1.
        Return Math.Max(1, CInt(Int((Alto + 120 - 420) / 13)))
    End Function

    Private Sub Dibujar(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' Full pages draw 70 units beyond the left, right and top margins and stop 50 units below
        ' the bottom margin.
        Dim x As Single = ev.MarginBounds.Left - 70, y As Single = ev.MarginBounds.Top - 70, w As Single = ev.MarginBounds.Width + 140
        Dim Fondo As Single = ev.MarginBounds.Bottom + 50
        ' Tickets use the whole page less 5 units at each edge.
        If Ticket Then x = 5 : y = 5 : w = ev.PageBounds.Width - 10 : Fondo = ev.PageBounds.Bottom - 5
        Dim f As New Font("Arial", If(Ticket, 7, 8), FontStyle.Regular), fb As New Font("Arial", If(Ticket, 7, 8), FontStyle.Bold)
        Dim ft As New Font("Arial", If(Ticket, 9, 11), FontStyle.Bold), fc As New Font("Courier New", 7, FontStyle.Regular)
        Dim Der As New StringFormat With {.Alignment = StringAlignment.Far}, Cen As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim h As Single = f.GetHeight(ev.Graphics)
        If Ticket Then
            ' The ticket header shows the company name and ID centred over two lines.
            ev.Graphics.DrawString(NombreEmpresa.ToString & vbCrLf & IDpais.ToString & " " & RifEmpresa.ToString, fb, Brushes.Black, New RectangleF(x, y, w, h * 2), Cen)
            y += h * 2 + 4
        Else
            ' Full pages repeat the company header, with the page number, on every page.
            y = TituloReportes(ev, y, x, 0, 0, 0, Pagina, 1)
        End If
        While Indice < Filas.Count
            ' A row starts only when there is room for two lines. Otherwise the page ends and the
            ' next PrintPage call resumes at the same Indice.
            If y + h * 2 > Fondo Then Pagina += 1 : ev.HasMorePages = True : Return
            Dim c() As String = Filas(Indice)
            Select Case c(0)
                Case "T"
                    ' The title is centred in blue, in larger type.
                    ev.Graphics.DrawString(c(1), ft, Brushes.Blue, New RectangleF(x, y, w, ft.GetHeight(ev.Graphics)), Cen)
                    y += ft.GetHeight(ev.Graphics) + 4
                Case "P"
                    ev.Graphics.DrawString(c(1), fb, Brushes.Gray, x, y)
                    ' The value starts at 22% of the width, after the grey label.
                    ev.Graphics.DrawString(c(2), f, Brushes.Black, x + w * 0.22F, y)
                    y += h
                Case "H", "I"
                    Dim fx As Font = If(c(0) = "H", fb, f)
                    ev.Graphics.DrawString(c(1), fx, Brushes.Black, x, y)
                    ' Quantity sits at the left and the description is clipped to one line between
                    ' 10% and 60% of the width. The price is right-aligned at 80% and the total at
                    ' the right edge.
                    ev.Graphics.DrawString(c(2), fx, Brushes.Black, New RectangleF(x + w * 0.1F, y, w * 0.5F, h))
                    ev.Graphics.DrawString(c(3), fx, Brushes.Black, x + w * 0.8F, y, Der)
                    ev.Graphics.DrawString(c(4), fx, Brushes.Black, x + w, y, Der)
                    y += h
                Case "R"
                    ' The label is right-aligned at 80% and the value at the right edge, matching
                    ' the price and total columns.
                    ev.Graphics.DrawString(c(1), fb, Brushes.Black, x + w * 0.8F, y, Der)
                    ev.Graphics.DrawString(c(2), f, Brushes.Black, x + w, y, Der)
                    y += h
                Case "N"
                    ' Measured at the full width, so a long note wraps and moves y by its real
                    ' height.
                    Dim Alto As Single = ev.Graphics.MeasureString(c(1), f, CInt(w)).Height
                    ev.Graphics.DrawString(c(1), f, Brushes.Black, New RectangleF(x, y, w, Alto))
                    y += Alto
                Case "C"
                    ' Courier keeps the voucher's columns aligned.
                    ev.Graphics.DrawString(c(1), fc, Brushes.Black, x, y)
                    y += fc.GetHeight(ev.Graphics)
                Case "-"
                    ' The rule runs across the width at half a line's height.
                    ev.Graphics.DrawLine(Pens.Gray, x, y + h / 2, x + w, y + h / 2)
                    y += h
            End Select
            Indice += 1
        End While
        ' Every row has been drawn, so printing ends.
        ev.HasMorePages = False
    End Sub

    ' Mono's printer graphics place text in points but lines in hundredths of an inch, and drop clipped text: there a page is drawn on a bitmap and printed as an image.
    Friend Shared Sub PaginaImpresa(ByVal ev As PrintPageEventArgs, ByVal Dibujo As PrintPageEventHandler)
        ' Without the Mono.Runtime type, the handler draws straight on the printer.
        If Type.GetType("Mono.Runtime") Is Nothing Then Dibujo(Nothing, ev) : Return
        ' The bitmap is three times the page size at 100 dpi and is drawn with a 3x scale. The
        ' same drawing code therefore gives a 300 dpi image of the page.
        Using b As New Bitmap(ev.PageBounds.Width * 3, ev.PageBounds.Height * 3)
            b.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White) : g.ScaleTransform(3, 3)
                Dim e2 As New PrintPageEventArgs(g, ev.MarginBounds, ev.PageBounds, ev.PageSettings)
                Dibujo(Nothing, e2)
                ' Copied back so paging continues as it would when drawing directly.
                ev.HasMorePages = e2.HasMorePages
            End Using
            ev.Graphics.DrawImage(b, ev.PageBounds)
        End Using
    End Sub

    Private Function Imprimir(ByVal model As String, ByVal Impresora As String, ByVal Ver As Boolean, ByVal Copias As Integer) As Boolean
        ' The ticket layout is chosen when either the model or the printer name begins with
        ' "Ticke".
        Ticket = Left(model, 5) = "Ticke" Or Left(Impresora, 5) = "Ticke"
        Dim pd As New PrintDocument
        Try
            ' An empty name keeps the default printer.
            If Impresora <> "" Then pd.PrinterSettings.PrinterName = Impresora
            ' At least one copy is printed, even for 0 or less.
            pd.PrinterSettings.Copies = CShort(Math.Max(1, Copias))
            pd.DocumentName = model
            ' Resets for every run, so a preview followed by printing from the preview starts
            ' again at the first row on page 1.
            AddHandler pd.BeginPrint, Sub(s, e)
                                          Indice = 0 : Pagina = 1
                                      End Sub
            ' Every page goes through PaginaImpresa, so Mono gets the bitmap path.
            AddHandler pd.PrintPage, Sub(s, e) PaginaImpresa(e, AddressOf Dibujar)
            If Ver Then
                Dim Dlg As New PrintPreviewDialog With {.Document = pd}
                Dlg.ShowDialog()
            Else
                ' StandardPrintController prints without the progress dialog.
                pd.PrintController = New StandardPrintController()
                pd.Print()
            End If
            ' True means no exception occurred, including after a preview that was only viewed.
            Return True
        Catch ex As Exception
            ' The error is shown and False is returned.
            MsgBox("Ha ocurrido un error al imprimir" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error de impresora")
            Return False
        End Try
    End Function

    Private Sub Armar(ByVal Titulo As String, ByVal Nro As String, ByVal Serie As String, ByVal Ctrl As String, ByVal Fecha As String, ByVal Hora As String, ByVal Vence As String, ByVal Cond As Boolean,
                      ByVal clinti As String, ByVal Ident As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal vendedor As String,
                      ByVal transporte As String, ByVal cajasBul As String, ByVal PedNum As Integer, ByVal MoneD As String, ByVal Tasa As Double, ByVal Obji As Object)
        ' Armar starts a new document. Rows are appended in a fixed order, and FCTMake and Nota
        ' later insert at fixed positions.
        Filas.Clear()
        Agregar("T", Titulo & " Nro. " & Nro)
        If Serie <> "" Then Agregar("P", "Serie:", Serie)
        If Ctrl <> "" Then Agregar("P", "Nro. Control:", Ctrl)
        Agregar("P", "Fecha:", Fecha & " " & Hora)
        If Vence <> "" Then Agregar("P", "Vence:", Vence)
        Agregar("P", "Condición:", If(Cond, "CONTADO", "CREDITO"))
        ' The label is the given ID type, or the country's ID name when that is empty.
        Agregar("P", If(Ident <> "", Ident, IDpais.ToString) & ":", cii)
        Agregar("P", "Cliente:", clinti)
        Agregar("P", "Dirección:", diri)
        Agregar("P", "Teléfono:", tili)
        If icorreo <> "" Then Agregar("P", "Correo:", icorreo)
        Agregar("P", "Vendedor:", vendedor)
        Agregar("P", "Pedido:", CStr(PedNum))
        ' Shown when either the transport or the package count is given.
        If transporte <> "" Or cajasBul <> "" Then Agregar("P", "Transporte:", transporte & "  " & cajasBul)
        ' The rate is added only when it is not 0.
        If MoneD <> "" Then Agregar("P", "Moneda:", MoneD & If(Tasa <> 0, "   Tasa de cambio " & M(Tasa), ""))
        Agregar("-")
        Agregar("H", "Cant.", "Descripción", "Precio", "Total")
        ' Only a DataGridView gives item lines; any other object leaves the table empty.
        Dim g As DataGridView = TryCast(Obji, DataGridView)
        If g IsNot Nothing Then
            For Each r As DataGridViewRow In g.Rows
                If r.IsNewRow Then Continue For
                ' Cells read: 0 quantity, 1 and 2 joined as the description, 5 in parentheses when
                ' present, 3 price, 4 total. "0.###" prints 2 as "2" and 1.5 as "1.5".
                Agregar("I", Format(N(r.Cells(0).Value), "0.###"), r.Cells(1).Value & " " & r.Cells(2).Value & If(r.Cells(5).Value & "" <> "", " (" & r.Cells(5).Value & ")", ""), M(N(r.Cells(3).Value)), M(N(r.Cells(4).Value)))
            Next
        End If
        Agregar("-")
    End Sub

    Private Sub Montos(ByVal Etiqueta As String, ByVal v() As Double)
        If v Is Nothing Then Exit Sub
        For i As Integer = 0 To UBound(v)
            If v(i) <> 0 Then Agregar("R", Etiqueta & " " & (i + 1) & ":", M(v(i)))
        Next
    End Sub

    Private Sub Totales(ByVal SubTotal As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal BasesImpo() As Double, ByVal TaxAmount() As Double,
                        ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal totalThirds As Double, ByVal retIva As Double, ByVal retIslr As Double, ByVal IGTF As Double, ByVal total As Double,
                        ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal det_Pago As String, ByVal mensaje As String, ByVal Respuesta As String)
        ' Rows are appended in this order: subtotal, discount, surcharge, bases, taxes,
        ' third-party amounts, retentions, IGTF, total, payments, then notes.
        Agregar("R", "Sub Total:", M(SubTotal))
        If Tot_Desc <> 0 Then Agregar("R", "Descuento " & prdes & "%:", M(Tot_Desc))
        If Tot_Recargo <> 0 Then Agregar("R", "Recargo " & prRec & "%:", M(Tot_Recargo))
        Montos("Base Imponible", BasesImpo)
        Montos("Impuesto", TaxAmount)
        ' Third-party bases and taxes print only when their total is not 0.
        If totalThirds <> 0 Then
            Agregar("R", "Por cuenta de terceros:", M(totalThirds))
            Montos("Base Terceros", BasesImpoThrids)
            Montos("Impuesto Terceros", TaxAmountThirds)
        End If
        If retIva <> 0 Then Agregar("R", "Retención IVA:", M(retIva))
        If retIslr <> 0 Then Agregar("R", "Retención ISLR:", M(retIslr))
        If IGTF <> 0 Then Agregar("R", "IGTF:", M(IGTF))
        Agregar("R", "TOTAL:", M(total))
        If MontosPagados IsNot Nothing Then
            For i As Integer = 0 To UBound(MontosPagados)
                ' The label is the matching detail with "|" turned into spaces, or "Pago" when
                ' there is none.
                If MontosPagados(i) <> 0 Then Agregar("R", If(MontosPagadosDet IsNot Nothing AndAlso i <= UBound(MontosPagadosDet), Trim(Replace(MontosPagadosDet(i), "|", " ")), "Pago") & ":", M(MontosPagados(i)))
            Next
        End If
        If TotalPagado <> 0 Then Agregar("R", "Total Pagado:", M(TotalPagado))
        If det_Pago <> "" Then Agregar("N", det_Pago)
        If mensaje <> "" Then Agregar("N", mensaje)
        If MensajeEnFacturayNotas.ToString <> "" Then Agregar("N", MensajeEnFacturayNotas.ToString)
        If MensajeINAlldocs.ToString <> "" Then Agregar("N", MensajeINAlldocs.ToString)
        ' Only an answer of the digital-invoice service ("OK|number|control|uuid|date") is printed.
        If Left(Respuesta, 3) = "OK|" Then
            Dim r() As String = Split(Respuesta, "|")
            ' An answer needs four fields: "OK|12|34|ab" prints number 12, control 34 and code ab.
            If UBound(r) >= 3 Then Agregar("N", "Documento digital Nro. " & r(1) & "  Control " & r(2) & "  Código " & r(3))
        End If
    End Sub

    Friend Function FCTMake(ByVal nrft As String, ByVal model As String, ByVal Impresora As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double,
                            ByVal totalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String,
                            ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal clintiTerceros As String, ByVal ciiTerceros As String, ByVal itipocon As String,
                            ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String,
                            ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal BasesImpo() As Double,
                            ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double, ByVal retIva As Double,
                            ByVal retIslr As Double, ByVal CuponDesc As String, ByVal NroCtrlDev As String, ByVal HoraEmite As String, ByVal IGTF As Double, ByVal Respuesta As String, ByVal VeroImprimir As Boolean) As Boolean
        ' "0" asks for the next invoice number, which is also stored in NFacturaGeneral.
        If nrft = "0" Then nrft = Siguiente("FCT") : NFacturaGeneral = nrft
        Armar("FACTURA", nrft, Nserie, NroCtrlDev, FechaEmite, HoraEmite, FechaVence, Cond_pago, clinti, iIdentifica, cii, diri, tili, icorreo, vendedor, transporte, cajasBul, PedNum, MoneD, MoneTCambio, Obji)
        ' Inserted at index 7. With serie, control and due date all present it lands just before
        ' Cliente; with fewer optional rows it lands further down.
        If Trim(itipocon & " " & iTipoPer) <> "" Then Filas.Insert(7, {"P", "Contribuyente:", Trim(itipocon & " " & iTipoPer)})
        If clintiTerceros <> "" Then Agregar("P", "Por cuenta de:", clintiTerceros & "  " & ciiTerceros)
        If CuponDesc <> "" Then Agregar("P", "Cupón:", CuponDesc)
        Totales(SubTotal, prdes, Tot_Desc, prRec, Tot_Recargo, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, totalThirds, retIva, retIslr, IGTF, total, MontosPagados, MontosPagadosDet, TotalPagado, det_Pago, mensaje, Respuesta)
        ' Prints Ncopias1 copies, with a preview when VeroImprimir is True.
        Return Imprimir(model, Impresora, VeroImprimir, Ncopias1)
    End Function

    ''' <summary>
    ''' Nota builds credit and debit notes the same way. Tipo picks the numbering and the variable
    ''' that keeps the new number.
    ''' </summary>
    Private Function Nota(ByVal Titulo As String, ByVal Tipo As String, ByVal nrft As String, ByVal model As String, ByVal Impresora As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object,
                          ByVal SubTotal As Double, ByVal total As Double, ByVal totalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double,
                          ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal clintiTerceros As String,
                          ByVal ciiTerceros As String, ByVal iIdentifica As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String,
                          ByVal cajasBul As String, ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer,
                          ByVal BasesImpo() As Double, ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double,
                          ByVal retIva As Double, ByVal retIslr As Double, ByVal Coduuid As String, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal Elmotivo As String, ByVal NroCtrlDev As String,
                          ByVal HoraEmite As String, ByVal IGTF As Double, ByVal Respuesta As String, ByVal VeroImprimir As Boolean) As Boolean
        If nrft = "0" Then
            nrft = Siguiente(Tipo)
            ' NCD stores the number in NCreditoGeneral; any other type stores it in
            ' NDebitogeneral.
            If Tipo = "NCD" Then NCreditoGeneral = nrft Else NDebitogeneral = nrft
        End If
        Armar(Titulo, nrft, Nserie, NroCtrlDev, FechaEmite, HoraEmite, FechaVence, Cond_pago, clinti, iIdentifica, cii, diri, tili, icorreo, vendedor, transporte, cajasBul, PedNum, MoneD, MoneTCambio, Obji)
        ' Placed right after the title, with Motivo after it, so both print above the serie and
        ' date.
        Filas.Insert(1, {"P", "Afecta a:", NdocAfecta & "  del " & NfechaAfecta})
        If Elmotivo <> "" Then Filas.Insert(2, {"P", "Motivo:", Elmotivo})
        ' Code and third party go after the item table's closing rule, ahead of the totals.
        If Coduuid <> "" Then Agregar("P", "Código:", Coduuid)
        If clintiTerceros <> "" Then Agregar("P", "Por cuenta de:", clintiTerceros & "  " & ciiTerceros)
        Totales(SubTotal, prdes, Tot_Desc, prRec, Tot_Recargo, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, totalThirds, retIva, retIslr, IGTF, total, MontosPagados, MontosPagadosDet, TotalPagado, det_Pago, mensaje, Respuesta)
        Return Imprimir(model, Impresora, VeroImprimir, Ncopias1)
    End Function

    Friend Function NCDMake(ByVal nrft As String, ByVal model As String, ByVal Impresora As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double,
                            ByVal totalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String,
                            ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal clintiTerceros As String, ByVal ciiTerceros As String, ByVal itipocon As String,
                            ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String,
                            ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal BasesImpo() As Double,
                            ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double, ByVal retIva As Double,
                            ByVal retIslr As Double, ByVal Coduuid As String, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal Elmotivo As String, ByVal NroCtrlDev As String, ByVal HoraEmite As String,
                            ByVal IGTF As Double, ByVal Respuesta As String, ByVal VeroImprimir As Boolean) As Boolean
        ' Credit note: Nota with the title NOTA DE CREDITO and type NCD.
        Return Nota("NOTA DE CREDITO", "NCD", nrft, model, Impresora, det_Pago, Nserie, Obji, SubTotal, total, totalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, iIdentifica, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, MoneTCambio, retIva, retIslr, Coduuid, NdocAfecta, NfechaAfecta, Elmotivo, NroCtrlDev, HoraEmite, IGTF, Respuesta, VeroImprimir)
    End Function

    Friend Function NDBMake(ByVal nrft As String, ByVal model As String, ByVal Impresora As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double,
                            ByVal totalThirds As Double, ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String,
                            ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal icorreo As String, ByVal clintiTerceros As String, ByVal ciiTerceros As String, ByVal itipocon As String,
                            ByVal iTipoPer As String, ByVal iIdentifica As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String,
                            ByVal MontosPagados() As Double, ByVal MontosPagadosDet() As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal BasesImpo() As Double,
                            ByVal TaxAmount() As Double, ByVal BasesImpoThrids() As Double, ByVal TaxAmountThirds() As Double, ByVal MoneD As String, ByVal MoneTCambio As Double, ByVal retIva As Double,
                            ByVal retIslr As Double, ByVal Coduuid As String, ByVal NdocAfecta As String, ByVal NfechaAfecta As String, ByVal Elmotivo As String, ByVal NroCtrlDev As String, ByVal HoraEmite As String,
                            ByVal IGTF As Double, ByVal Respuesta As String, ByVal VeroImprimir As Boolean) As Boolean
        ' Debit note: Nota with the title NOTA DE DEBITO and type NDB.
        Return Nota("NOTA DE DEBITO", "NDB", nrft, model, Impresora, det_Pago, Nserie, Obji, SubTotal, total, totalThirds, prdes, Tot_Desc, prRec, Tot_Recargo, Cond_pago, clinti, cii, diri, tili, icorreo, clintiTerceros, ciiTerceros, iIdentifica, FechaEmite, FechaVence, vendedor, transporte, cajasBul, MontosPagados, MontosPagadosDet, TotalPagado, mensaje, PedNum, BasesImpo, TaxAmount, BasesImpoThrids, TaxAmountThirds, MoneD, MoneTCambio, retIva, retIslr, Coduuid, NdocAfecta, NfechaAfecta, Elmotivo, NroCtrlDev, HoraEmite, IGTF, Respuesta, VeroImprimir)
    End Function

    Friend Function NTEMake(ByVal nrft As String, ByVal model As String, ByVal Impresora As String, ByVal det_Pago As String, ByVal Nserie As String, ByVal Obji As Object, ByVal SubTotal As Double, ByVal total As Double,
                            ByVal prdes As Double, ByVal Tot_Desc As Double, ByVal prRec As Double, ByVal Tot_Recargo As Double, ByVal Cond_pago As Boolean, ByVal clinti As String, ByVal cii As String,
                            ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal FechaVence As String, ByVal vendedor As String, ByVal transporte As String, ByVal cajasBul As String,
                            ByVal DatosExtra As String, ByVal TotalPagado As Double, ByVal mensaje As String, ByVal PedNum As Integer, ByVal MoneD As String, ByVal HoraEmite As String, ByVal MoneTCambio As Double,
                            ByVal VeroImprimir As Boolean) As Boolean
        ' "0" asks for the next delivery note number, which is also stored in NNotadeEntrega.
        If nrft = "0" Then nrft = Siguiente("NTE") : NNotadeEntrega = nrft
        ' Delivery notes carry no control number, ID type or e-mail, so the ID label falls back to
        ' the country's.
        Armar("NOTA DE ENTREGA", nrft, Nserie, "", FechaEmite, HoraEmite, FechaVence, Cond_pago, clinti, "", cii, diri, tili, "", vendedor, transporte, cajasBul, PedNum, MoneD, MoneTCambio, Obji)
        If DatosExtra <> "" Then Agregar("N", DatosExtra)
        ' Without tax arrays Montos adds nothing. Only subtotal, discount, surcharge, total, paid
        ' amount and notes print.
        Totales(SubTotal, prdes, Tot_Desc, prRec, Tot_Recargo, Nothing, Nothing, Nothing, Nothing, 0, 0, 0, 0, total, Nothing, Nothing, TotalPagado, det_Pago, mensaje, "")
        ' Always prints a single copy.
        Return Imprimir(model, Impresora, VeroImprimir, 1)
    End Function

    ''' <summary>
    ''' A raffle coupon with its own header rows and no item table.
    ''' </summary>
    Friend Function CuponSorteo(ByVal nrfct As String, ByVal Impresora As String, ByVal total As Double, ByVal clinti As String, ByVal cii As String, ByVal diri As String, ByVal tili As String, ByVal FechaEmite As String, ByVal serial As String) As Boolean
        Filas.Clear()
        Agregar("T", "CUPON PARA SORTEO")
        Agregar("P", "Factura:", nrfct & If(serial <> "", "  Serial " & serial, ""))
        Agregar("P", "Fecha:", FechaEmite)
        Agregar("P", "Monto:", M(total))
        Agregar("P", IDpais.ToString & ":", cii)
        Agregar("P", "Nombre:", clinti)
        Agregar("P", "Dirección:", diri)
        Agregar("P", "Teléfono:", tili)
        ' An empty model means the ticket layout depends only on the printer name; the coupon
        ' prints without preview.
        Return Imprimir("", Impresora, False, 1)
    End Function

    ' Receipt in the format tipo; the header comes from the ventas row of the order NroRecibo, the detail from alldata.
    Friend Function RecibosAll(ByVal tipo As String, ByVal NroRecibo As Integer, ByVal alldata As Object) As String
        Filas.Clear()
        ' The header rows come from the first ventas row whose fpedid equals NroRecibo.
        Agregar("T", "RECIBO Nro. " & NroRecibo)
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            Try
                Dim Dt As New DataTable
                Dim Cmd As New MySqlCommand("SELECT fnumero,ftipo,fdate,fclienten,fclienterif,ftotal,fmoneda,fmensaje FROM ventas WHERE fpedid=@p LIMIT 1", CoN)
                Cmd.Parameters.AddWithValue("@p", NroRecibo)
                Dim Ad As New MySqlDataAdapter(Cmd)
                Ad.Fill(Dt)
                If Dt.Rows.Count > 0 Then
                    With Dt.Rows(0)
                        Agregar("P", "Fecha:", FechaFormatedCustomFromYMD(.Item("fdate").ToString))
                        Agregar("P", "Documento:", .Item("ftipo").ToString & " " & .Item("fnumero").ToString)
                        Agregar("P", IDpais.ToString & ":", .Item("fclienterif").ToString)
                        Agregar("P", "Cliente:", .Item("fclienten").ToString)
                        ' Uses the absolute value, so a negative stored total prints without its
                        ' sign.
                        Agregar("P", "Total:", M(Math.Abs(N(.Item("ftotal")))) & " " & .Item("fmoneda").ToString)
                        If .Item("fmensaje").ToString <> "" Then Agregar("N", .Item("fmensaje").ToString)
                    End With
                End If
            Catch ex As Exception
            End Try
            ' Any error above is ignored, and the receipt still prints with the rows added so far.
            CN_Close(CoN)
        End If
        Agregar("-")
        ' Each detail line becomes a wrapping note row.
        For Each l As String In LineasDe(alldata)
            Agregar("N", l)
        Next
        If MensajeINAlldocs.ToString <> "" Then Agregar("N", MensajeINAlldocs.ToString)
        ' Prints on ImpPedi without preview. It returns the receipt number as text on success and
        ' "" on failure.
        Return If(Imprimir(tipo, ImpPedi.ToString, False, 1), CStr(NroRecibo), "")
    End Function

    ' Prints a card-terminal voucher text file; returns 1 when printed.
    Friend Function ReciboPos(ByVal Impresora As String, ByVal Ruta As String) As Integer
        ' A missing file prints nothing.
        If Not IO.File.Exists(Ruta) Then Return 0
        Filas.Clear()
        For Each l As String In IO.File.ReadAllLines(Ruta)
            ' Each line of the file becomes a Courier row.
            Agregar("C", l)
        Next
        ' The "Ticket" model forces the narrow layout.
        Return If(Imprimir("Ticket", Impresora, False, 1), 1, 0)
    End Function
End Class

Imports System.Drawing.Printing
' Prints (or previews) the chosen columns of a DataGridView as a report with the company header.
Public Class OpcionPrint
    Private G As DataGridView
    Private Ultima, Fila, Pagina, Primera As Integer
    Private Titulo, SubTitulo As String
    Private TamLetra, TamTitulos As Single
    Private ConTotales As Boolean
    Private Cols(), Anchos(), Saltos(), Tipos(), MaxCar() As Integer
    Private Pie() As String
    Private Sumas() As Double

    ' Columnas: grid columns; AnchoCol: widths; SaltoCol: step from the previous column's x; TipoCol 1 = numeric (right-aligned, summed);
    ' TextoPie: text under each column at the end; MaxCaracteres: cut to that many characters (0 = whole text).
    Friend Sub MadeReportPrinted(ByVal AImpresora As Boolean, ByVal Grid As DataGridView, ByVal UltimaFila As Integer, ByVal NTitulo As String, ByVal NSubTitulo As String,
                                 ByVal NTamLetra As Integer, ByVal NTamTitulos As Integer, ByVal NConTotales As Boolean, ByVal Columnas() As Integer, ByVal AnchoCol() As Integer,
                                 ByVal SaltoCol() As Integer, ByVal TipoCol() As Integer, ByVal TextoPie() As String, ByVal MaxCaracteres() As Integer, ByVal FilaInicial As Integer, ByVal Horizontal As Boolean)
        G = Grid : Ultima = UltimaFila : Titulo = NTitulo : SubTitulo = NSubTitulo : TamLetra = NTamLetra : TamTitulos = NTamTitulos : ConTotales = NConTotales
        Cols = Columnas : Anchos = AnchoCol : Saltos = SaltoCol : Tipos = TipoCol : Pie = TextoPie : MaxCar = MaxCaracteres : Primera = FilaInicial
        Dim pd As New PrintDocument
        pd.DefaultPageSettings.Landscape = Horizontal
        pd.DocumentName = Titulo
        AddHandler pd.BeginPrint, Sub(s, e)
                                      Fila = Primera : Pagina = 1 : ReDim Sumas(UBound(Cols))
                                  End Sub
        AddHandler pd.PrintPage, Sub(s, e) Facturacion.PaginaImpresa(e, AddressOf Dibujar)
        Try
            If AImpresora Then
                Dim Dlg As New PrintDialog With {.UseEXDialog = True, .Document = pd}
                If Dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                pd.PrintController = New StandardPrintController()
                pd.Print()
            Else
                Dim Vista As New PrintPreviewDialog With {.Document = pd}
                Vista.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox("Ha ocurrido un error al imprimir", MsgBoxStyle.Critical, "Error de impresora")
        End Try
    End Sub

    Private Function Xs(ByVal x As Single) As Single()
        Dim r(UBound(Cols)) As Single
        For i As Integer = 0 To UBound(Cols)
            x += Saltos(i) : r(i) = x
        Next
        Return r
    End Function

    Private Sub Celda(ByVal ev As PrintPageEventArgs, ByVal t As String, ByVal f As Font, ByVal i As Integer, ByVal x As Single, ByVal y As Single)
        If MaxCar(i) > 0 Then t = Left(t, MaxCar(i))
        Dim Sf As New StringFormat With {.Alignment = If(Tipos(i) = 1, StringAlignment.Far, StringAlignment.Near), .Trimming = StringTrimming.Character}
        ev.Graphics.DrawString(t, f, Brushes.Black, New RectangleF(x, y, Anchos(i), f.GetHeight(ev.Graphics)), Sf)
    End Sub

    Private Sub Dibujar(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim x As Single = ev.MarginBounds.Left - 70, y As Single = ev.MarginBounds.Top - 70
        Dim f As New Font("Arial", TamLetra, FontStyle.Regular), fb As New Font("Arial", TamTitulos, FontStyle.Bold), ft As New Font("Arial", 12, FontStyle.Bold)
        Dim Cen As New StringFormat(StringFormatFlags.NoClip) With {.Alignment = StringAlignment.Center}
        Dim X1() As Single = Xs(x), h As Single = f.GetHeight(ev.Graphics)
        y = New Facturacion().TituloReportes(ev, y, x, 0, 0, 0, Pagina, 1)
        ev.Graphics.DrawString(Titulo, ft, Brushes.Blue, New RectangleF(x, y, ev.MarginBounds.Width + 140, ft.GetHeight(ev.Graphics)), Cen)
        y += ft.GetHeight(ev.Graphics) + 2
        If SubTitulo <> "" Then ev.Graphics.DrawString(SubTitulo, fb, Brushes.Black, New RectangleF(x, y, ev.MarginBounds.Width + 140, fb.GetHeight(ev.Graphics)), Cen) : y += fb.GetHeight(ev.Graphics) + 2
        y += 8
        For i As Integer = 0 To UBound(Cols)
            Celda(ev, G.Columns(Cols(i)).HeaderText, fb, i, X1(i), y)
        Next
        y += fb.GetHeight(ev.Graphics) + 2
        ev.Graphics.DrawLine(Pens.Gray, x, y, X1(UBound(X1)) + Anchos(UBound(Anchos)), y)
        y += 4
        While Fila <= Ultima And y + h < ev.MarginBounds.Bottom + 50
            For i As Integer = 0 To UBound(Cols)
                Dim v As Object = G.Item(Cols(i), Fila).Value
                If Tipos(i) = 1 AndAlso IsNumeric(v) Then Sumas(i) += CDbl(v)
                Celda(ev, v & "", f, i, X1(i), y)
            Next
            y += h : Fila += 1
        End While
        If Fila <= Ultima Then
            ev.Graphics.DrawString("Continua en la siguiente pagina ... ", f, Brushes.Black, x, y)
            Pagina += 1 : ev.HasMorePages = True : Return
        End If
        ev.Graphics.DrawLine(Pens.Gray, x, y + 2, X1(UBound(X1)) + Anchos(UBound(Anchos)), y + 2)
        y += 6
        If Pie IsNot Nothing AndAlso Pie.Any(Function(p) p <> "") Then
            For i As Integer = 0 To Math.Min(UBound(Cols), UBound(Pie))
                Celda(ev, Pie(i), fb, i, X1(i), y)
            Next
            y += fb.GetHeight(ev.Graphics)
        End If
        If ConTotales Then
            For i As Integer = 0 To UBound(Cols)
                If Tipos(i) = 1 Then Celda(ev, My_Formati(Sumas(i), DecTot, 1), fb, i, X1(i), y)
            Next
        End If
        ev.HasMorePages = False
    End Sub
End Class

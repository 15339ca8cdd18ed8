Imports System.Drawing.Printing

''' <summary>
''' Documents of the ventas table in a date range, with totals by document type; the total report
''' is printed at day end and from the menu.
''' </summary>
Public Class RventasNew

    ''' <summary>
    ''' These filters from the last call are kept so that btnbuscar can reload with the same type,
    ''' client, currency, seller and annulled setting.
    ''' </summary>
    Private mTipo As String = "Todos"
    Private mCliente As String = ""
    Private mMoneda As String = ""
    Private mVendedor As Integer = 0
    Private mAnulados As Boolean = False
    ''' <summary>
    ''' The printable totals report, rebuilt by Resumir whenever a query succeeds, even one with no
    ''' rows; it stays empty until the first such query.
    ''' </summary>
    Private Lineas As New List(Of String)

    Friend Sub SetDatosIniciales(ByVal ntipo As String, ByVal ncliente As String, ByVal nfecha1 As String, ByVal nfecha2 As String, ByVal ntitulo As String, ByVal ncriterio As String, ByVal nextra As String, ByVal nmoneda As String, ByVal nmodo As Integer)
        Me.Text = ntitulo
        ' The bare title is kept in Tag so that btnbuscar can rebuild the caption on each search
        ' without stacking period texts.
        lblOpcione.Tag = ntitulo
        mTipo = If(ntipo = "", "Todos", ntipo)
        mCliente = ncliente
        mMoneda = nmoneda
        lblCriterio.Text = If(ncriterio = "", "Todos", ncriterio)
        ' Setting the text from code does not move the dates, because
        ' CmbMoving_SelectedIndexChanged acts only when the combo has focus; the dates below stay
        ' as given.
        CmbMoving.Text = "HOY"
        Date1.Value = CDate(nfecha1)
        Date2.Value = CDate(nfecha2)
    End Sub

    ''' <summary>
    ''' Loads the documents from nfecha1 to nfecha2. ntipo filters ftipo and ncriterio fcondicion
    ''' ("Todos" = no filter); annulled documents only with SiAnulados. True when any was found.
    ''' </summary>
    Friend Function CargarRepDocs(ByVal ntipo As String, ByVal ncliente As String, ByVal nfecha1 As String, ByVal nfecha2 As String, ByVal nperiodo As String, ByVal ncriterio As String, ByVal SiTotales As Boolean, ByVal SiAnulados As Boolean, ByVal nmoneda As String, ByVal nvendedor As Integer) As Boolean
        ' The filters are stored before connecting, so a later search reuses them even if this one
        ' fails.
        mTipo = ntipo : mCliente = ncliente : mMoneda = nmoneda : mVendedor = nvendedor : mAnulados = SiAnulados
        ' A failed connection returns False just like an empty period, so btnbuscar reports that
        ' no documents exist.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        Try
            Dim filtro As String = " where fdate between @f1 and @f2"
            ' MyCommand is shared, so old parameters are cleared first; each optional filter below
            ' adds its clause and its parameter together.
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@f1", CDate(nfecha1).Date)
            ' Both bounds are stripped to the date and BETWEEN includes both ends, so one day
            ' gives nfecha1 = nfecha2.
            MyCommand.Parameters.AddWithValue("@f2", CDate(nfecha2).Date)
            If ntipo <> "" And ntipo <> "Todos" Then filtro &= " and ftipo=@tipo" : MyCommand.Parameters.AddWithValue("@tipo", ntipo)
            If ncriterio <> "" And ncriterio <> "Todos" Then filtro &= " and fcondicion=@cond" : MyCommand.Parameters.AddWithValue("@cond", ncriterio)
            If ncliente <> "" Then filtro &= " and fclienterif=@rif" : MyCommand.Parameters.AddWithValue("@rif", ncliente)
            If nvendedor > 0 Then filtro &= " and fidvende=@vende" : MyCommand.Parameters.AddWithValue("@vende", nvendedor)
            ' Annulled documents are recognised by the client name 'Anulado'.
            If Not SiAnulados Then filtro &= " and fclienten<>'Anulado'"
            MyData = New DataTable
            MyCommand.Connection = CoN
            ' Base adds the four bases and Impuesto the three tax values; the date, type, number
            ' order sets both the grid order and the group order in Resumir.
            MyCommand.CommandText = "select fdate as Fecha, ftipo as Tipo, fnumero as Numero, fclienterif as Rif, fclienten as Cliente, fcondicion as Condicion, (fbase1+fbase2+fbase3+fbase4) as Base, fexento as Exento, (fvaliv1+fvaliv2+fvaliv3) as Impuesto, ftotal as Total from ventas" & filtro & " order by fdate, ftipo, fnumero"
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            ' The parameters are cleared again so the next user of the shared command does not
            ' inherit them.
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            dbr.DataSource = MyData
            ' Resumir totals the same table that the grid shows.
            Resumir(MyData, nfecha1, nfecha2)
            Return MyData.Rows.Count > 0
        Catch ex As Exception
            ' The error path also resets the shared parameters and closes the connection before
            ' reporting failure.
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A DBNull amount counts as 0, so a null Exento or tax value adds nothing instead of throwing.
    ''' </summary>
    Private Shared Function Num(ByVal v As Object) As Double
        Return If(IsDBNull(v), 0, CDbl(v))
    End Function

    ' Totals by document type, kept in Lineas for printing.
    Private Sub Resumir(ByVal datos As DataTable, ByVal nfecha1 As String, ByVal nfecha2 As String)
        Lineas.Clear()
        Lineas.Add(NombreEmpresa.ToString)
        ' btnbuscar sets this label before loading, so the printed caption carries the period and
        ' its dates.
        Lineas.Add(lblOpcione.Text)
        Lineas.Add("Desde " & CDate(nfecha1).ToShortDateString & " hasta " & CDate(nfecha2).ToShortDateString & "   " & mMoneda)
        Lineas.Add(New String("-"c, 72))
        Lineas.Add("Tipo  Docs        Base      Exento    Impuesto         Total")
        ' g holds the running Base, Exento, Impuesto and Total; gn counts the documents.
        Dim g(3) As Double, gn As Integer = 0
        ' Groups come out in the order their type first appears; rows are sorted by date first, so
        ' that order is not alphabetical.
        For Each grupo In datos.Rows.Cast(Of DataRow)().GroupBy(Function(r) r("Tipo").ToString)
            Dim t() As Double = {grupo.Sum(Function(r) Num(r("Base"))), grupo.Sum(Function(r) Num(r("Exento"))),
                                 grupo.Sum(Function(r) Num(r("Impuesto"))), grupo.Sum(Function(r) Num(r("Total")))}
            ' The type is padded to 4 characters (longer ones are not cut), the count to 6, and
            ' each amount right-aligned in 12, so a type "AB" with 3 documents starts "AB" plus
            ' two spaces, then five spaces and "3".
            Lineas.Add(grupo.Key.PadRight(4) & grupo.Count.ToString.PadLeft(6) & String.Concat(t.Select(Function(v) My_Formati(v, DecTot, 1).PadLeft(12))))
            For i As Integer = 0 To 3 : g(i) += t(i) : Next
            gn += grupo.Count
        Next
        Lineas.Add(New String("-"c, 72))
        ' "TOTAL" (5) plus a count padded to 5 makes 10 characters, the same width as the type (4)
        ' plus count (6) columns above, so the amounts line up.
        Lineas.Add("TOTAL" & gn.ToString.PadLeft(5) & String.Concat(g.Select(Function(v) My_Formati(v, DecTot, 1).PadLeft(12))))
        ' The label shows the document count and the grand Total, g(3).
        lbltotales.Text = "Documentos: " & gn & "    Total " & mMoneda & " " & My_Formati(g(3), DecTot, 1)
    End Sub

    Private Sub ReporteDeTotalGeneralYFiscalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReporteDeTotalGeneralYFiscalToolStripMenuItem.Click
        ' There is nothing to print until a load has built Lineas.
        If Lineas.Count = 0 Then Exit Sub
        Try
            Dim doc As New PrintDocument
            ' StandardPrintController prints without showing the page-progress dialog.
            doc.PrintController = New StandardPrintController()
            ' Everything goes on one page, since HasMorePages is never set.
            AddHandler doc.PrintPage, Sub(s As Object, ev As PrintPageEventArgs)
                                          ' A monospaced font keeps the padded columns of Lineas
                                          ' aligned.
                                          Using f As New Font("Courier New", 9)
                                              For i As Integer = 0 To Lineas.Count - 1
                                                  ' Each line sits one font height below the previous
                                                  ' one, starting at the top margin.
                                                  ev.Graphics.DrawString(Lineas(i), f, Brushes.Black, ev.MarginBounds.Left, ev.MarginBounds.Top + i * f.GetHeight(ev.Graphics))
                                              Next
                                          End Using
                                      End Sub
            doc.Print()
        Catch ex As Exception
            MsgBox("¡No se pudo imprimir el reporte!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, lblOpcione.Text)
        End Try
    End Sub

    Private Sub CmbMoving_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbMoving.SelectedIndexChanged
        ' Only a user's choice acts; programmatic changes such as the one in SetDatosIniciales
        ' leave the dates alone.
        If Not CmbMoving.Focused Then Exit Sub
        ' The reference date is the cash date shown on Main, not the system clock.
        Dim d As Date = CDate(Main.LblFecaja.Text)
        Date2.Value = d
        Select Case CmbMoving.Text
            Case "HOY" : Date1.Value = d
            ' The week holds seven days including the cash date: from the 15th it starts on the
            ' 9th.
            Case "SEMANA" : Date1.Value = d.AddDays(-6)
            Case "MES" : Date1.Value = New Date(d.Year, d.Month, 1)
            Case "AÑO" : Date1.Value = New Date(d.Year, 1, 1)
        End Select
        ' Only RANGO enables the pickers; RANGO still resets Date2 to the cash date above and
        ' keeps Date1 as it was.
        Date1.Enabled = (CmbMoving.Text = "RANGO")
        Date2.Enabled = Date1.Enabled
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        ' The caption is the title from Tag plus the option and both dates, and it is set before
        ' loading so Resumir prints it.
        lblOpcione.Text = lblOpcione.Tag & " De " & CmbMoving.Text & " (" & Date1.Value.ToShortDateString & " - " & Date2.Value.ToShortDateString & ")"
        If Not CargarRepDocs(mTipo, mCliente, Date1.Value.ToString, Date2.Value.ToString, CmbMoving.Text, lblCriterio.Text, True, mAnulados, mMoneda, mVendedor) Then
            MsgBox("¡No existen documentos en el periodo indicado!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub RventasNew_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The first search runs by itself as soon as the form appears, with the dates set by
        ' SetDatosIniciales.
        btnbuscar.PerformClick()
    End Sub
End Class

' Stands in for the fiscal printer (the serial/IP device behind Fiscales): it accepts every document, keeps its own
' counters and serial in FiscalPrinter/contadores.txt and writes what it prints to FiscalPrinter/impreso.txt.
Public Class FiscalPrinterStandIn
    Private Shared ReadOnly Carpeta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FiscalPrinter")
    Private ReadOnly Cont As New Dictionary(Of String, String)
    Public ReadOnly Property Modelo As String
    Public ReadOnly Property Puerto As String
    Public Property Abierto As Boolean

    Public Sub New(ByVal NModelo As String, ByVal NPuerto As String)
        Modelo = NModelo : Puerto = NPuerto
    End Sub

    Public Function Abrir() As Boolean
        IO.Directory.CreateDirectory(Carpeta)
        Dim f As String = IO.Path.Combine(Carpeta, "contadores.txt")
        Cont.Clear()
        If IO.File.Exists(f) Then
            For Each l As String In IO.File.ReadAllLines(f)
                Dim p As Integer = l.IndexOf("="c)
                If p > 0 Then Cont(l.Substring(0, p)) = l.Substring(p + 1)
            Next
        End If
        If Not Cont.ContainsKey("SERIAL") Then Cont("SERIAL") = "Z1B" & New Random().Next(1000000, 9999999).ToString : Guardar()
        Abierto = True
        Return True
    End Function

    Public Sub Cerrar()
        Abierto = False
    End Sub

    Public ReadOnly Property Serial As String
        Get
            Return Cont("SERIAL")
        End Get
    End Property

    Public Function Ultimo(ByVal Tipo As String) As Integer
        If Cont.ContainsKey(Tipo) Then Return CInt(Cont(Tipo))
        Return 0
    End Function

    Public Function FechaHora() As Date
        Return Now
    End Function

    ' Tipo: FAC, NCR, NDB, NOF (non-fiscal) or Z. A Copia > 0 reprints that number and advances no counter.
    Public Function Imprimir(ByVal Tipo As String, ByVal Lineas As IEnumerable(Of String), Optional ByVal Copia As Integer = 0) As Integer
        If Not Abierto Then Return 0
        Dim n As Integer = Copia
        If n = 0 Then n = Ultimo(Tipo) + 1 : Cont(Tipo) = n.ToString : Guardar()
        Dim sb As New Text.StringBuilder
        sb.AppendLine("==== " & If(Copia > 0, "COPIA ", "") & Tipo & " " & n.ToString("00000000") & "  " & Format(Now, "dd/MM/yyyy HH:mm:ss") & "  SERIAL " & Serial & "  " & Modelo & " @ " & Puerto)
        For Each l As String In Lineas
            sb.AppendLine(l)
        Next
        IO.File.AppendAllText(IO.Path.Combine(Carpeta, "impreso.txt"), sb.ToString)
        Return n
    End Function

    Public Function CierreZ() As Integer
        Return Imprimir("Z", {"REPORTE Z", "ULTIMA FACTURA " & Ultimo("FAC"), "ULTIMA NOTA DE CREDITO " & Ultimo("NCR"), "ULTIMA NOTA DE DEBITO " & Ultimo("NDB")})
    End Function

    Private Sub Guardar()
        IO.File.WriteAllLines(IO.Path.Combine(Carpeta, "contadores.txt"), Cont.Select(Function(k) k.Key & "=" & k.Value).ToArray)
    End Sub
End Class

' Stands in for the digital-invoice server (not here): it accepts each document sent, numbers it by type with a
' counter persisted in DigitalInvoice/contadores.txt, keeps the received document in DigitalInvoice/recibidos.txt
' and answers "OK|number|control|uuid|date" (or "ERR|reason").
Public Class DigitalInvoiceServiceStandIn
    Private Shared ReadOnly Carpeta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DigitalInvoice")

    Public Function Emitir(ByVal TipoDoc As Integer, ByVal Numero As String, ByVal Documento As String) As String
        If Documento Is Nothing OrElse Documento.Trim = "" Then Return "ERR|Documento vacío"
        IO.Directory.CreateDirectory(Carpeta)
        Dim f As String = IO.Path.Combine(Carpeta, "contadores.txt")
        Dim Cont As New Dictionary(Of String, Integer)
        If IO.File.Exists(f) Then
            For Each l As String In IO.File.ReadAllLines(f)
                Dim p() As String = l.Split("="c)
                If p.Length = 2 Then Cont(p(0)) = CInt(p(1))
            Next
        End If
        Dim k As String = "T" & TipoDoc
        Dim n As Integer
        If Val(Numero) > 0 Then
            n = CInt(Val(Numero))
        Else
            n = If(Cont.ContainsKey(k), Cont(k), 0) + 1
            Cont(k) = n
            Cont("CTRL") = If(Cont.ContainsKey("CTRL"), Cont("CTRL"), 0) + 1
            IO.File.WriteAllLines(f, Cont.Select(Function(c) c.Key & "=" & c.Value).ToArray)
        End If
        Dim Resp As String = "OK|" & n.ToString("00000000") & "|00-" & If(Cont.ContainsKey("CTRL"), Cont("CTRL"), 0).ToString("00000000") & "|" & Guid.NewGuid.ToString & "|" & Format(Now, "yyyy-MM-dd HH:mm:ss")
        IO.File.AppendAllText(IO.Path.Combine(Carpeta, "recibidos.txt"), "==== " & Resp & vbCrLf & Documento & vbCrLf)
        Return Resp
    End Function
End Class

Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web.Script.Serialization

''' <summary>
''' Local registration of this copy (demo or activated licence) and the request to the activation
''' server. The record is RutaMain\EmpFolder\Data\isoafS099.tmp (removed by Sayjello), one line
''' encoded with Correo, tab fields: kind (DEMO/LIC), rif, date, hardware code[, server data,
''' POS flag, plan, licence, certificate].
''' </summary>
Public Class ParamOnlyD3xD
    ''' <summary>
    ''' Length of the demo window in days; the licence probe allows dates from registration up to,
    ''' but not including, the registration date plus this.
    ''' </summary>
    Friend Const DiasDemo As Integer = 30

    Friend Shared Function ArchivoRegistro() As String
        Return RutaMain.ToString & EmpFolder & "Data\isoafS099.tmp"
    End Function

    ''' <summary>
    ''' Returns Nothing when the file is missing, decrypts to empty text or fails to read, so
    ''' callers only test for Nothing and the field count.
    ''' </summary>
    Friend Shared Function LeerRegistro() As String()
        Try
            If Not File.Exists(ArchivoRegistro()) Then Return Nothing
            ' The whole file is decrypted with Correo, which is the counterpart of the
            ' EncriptarCadena call in Escribir.
            Dim s As String = New Correo().DesEncriptarCadena(File.ReadAllText(ArchivoRegistro()))
            If s = "" Then Return Nothing
            Return Split(s, vbTab)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fields are joined with tabs, encrypted and written whole, replacing any earlier
    ''' registration; any IO error gives False.
    ''' </summary>
    Private Shared Function Escribir(ParamArray campos() As String) As Boolean
        Try
            Dim dir As String = RutaMain.ToString & EmpFolder & "Data"
            ' Creates the Data folder on the first registration.
            If Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            File.WriteAllText(ArchivoRegistro(), New Correo().EncriptarCadena(Join(campos, vbTab)))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Registers the 30-day demo from today; refused when this copy already has a registration.</summary>
    Public Function MakeDeCositasNew(ByVal rif As String) As Boolean
        ' Any existing record, demo or licence, blocks a new demo, so its start date cannot be
        ' reset.
        If File.Exists(ArchivoRegistro()) Then Return False
        ' The yyyy-MM-dd date matches the exact format the probe parses.
        Return Escribir("DEMO", rif.ToUpper, Today.ToString("yyyy-MM-dd"), GetHardCode())
    End Function

    ''' <summary>Code of this machine: hash of its name and network hardware addresses.</summary>
    Public Function GetHardCode() As String
        Dim macs As New List(Of String)
        Try
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                ' Only Ethernet and Wi-Fi adapters count toward the code.
                If ni.NetworkInterfaceType = NetworkInterfaceType.Ethernet Or ni.NetworkInterfaceType = NetworkInterfaceType.Wireless80211 Then
                    Dim m As String = ni.GetPhysicalAddress().ToString()
                    ' Empty and all-zero addresses are skipped.
                    If m <> "" AndAlso m.Trim("0"c) <> "" Then macs.Add(m)
                End If
            Next
        Catch ex As Exception
        End Try
        ' Sorting makes the first address independent of enumeration order; only that smallest
        ' address is hashed.
        macs.Sort()
        ' The hash input is the upper-cased machine name, a pipe, then the first address, or
        ' nothing when none was found or enumeration failed.
        Dim h As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName.ToUpper & "|" & If(macs.Count > 0, macs(0), "")))
        ' The first 8 hash bytes become 16 hex characters without dashes.
        Return BitConverter.ToString(h, 0, 8).Replace("-", "")
    End Function

    Public Function GetIpLocal() As String
        Try
            For Each a As IPAddress In Dns.GetHostAddresses(Dns.GetHostName())
                ' Returns the first IPv4 address that is not loopback.
                If a.AddressFamily = Sockets.AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a) Then Return a.ToString
            Next
        Catch ex As Exception
        End Try
        ' Used when no such address exists or the DNS lookup fails.
        Return "127.0.0.1"
    End Function

    ''' <summary>
    ''' Sends the activation (tipo 0) or validation (tipo 1) request. Reply "codex|success|message||datevence|continua|plan";
    ''' codex 201 is success.
    ''' </summary>
    Public Function PrepararDataAndEnviar(ByVal tipo As Byte, ByVal instalacion As Byte, ByVal espos As Byte, ByVal hardcode As String, ByVal licencia As String,
                                          ByVal certificado As String, ByVal rif As String, ByVal empresa As String, ByVal pais As Integer, ByVal estado As String,
                                          ByVal ciudad As String, ByVal direccion As String, ByVal sucursal As String, ByVal telefono As String, ByVal correo As String,
                                          ByVal ip As String, ByVal equipo As String, ByVal version As String, ByVal nombrepc As String) As String
        Dim datos As New Dictionary(Of String, Object) From {
            {"tipo", tipo}, {"instalacion", instalacion}, {"espos", espos}, {"hardcode", hardcode}, {"licencia", licencia}, {"certificado", certificado},
            {"rif", rif}, {"empresa", empresa}, {"pais", pais}, {"estado", estado}, {"ciudad", ciudad}, {"direccion", direccion}, {"sucursal", sucursal},
            {"telefono", telefono}, {"correo", correo}, {"ip", ip}, {"equipo", equipo}, {"version", version}, {"nombrepc", nombrepc}}
        Try
            Dim js As New JavaScriptSerializer
            ' The dictionary is sent as JSON, and the reply is read into RespuestaServidor.
            Dim r As RespuestaServidor = js.Deserialize(Of RespuestaServidor)(ServidorActivacion.ActivationServer.Enviar(js.Serialize(datos)))
            ' The fourth field is left empty, so callers index 0 codex, 4 datevence, 5 continua
            ' and 6 plan.
            Return r.codex & "|" & r.success & "|" & r.message & "||" & r.datevence & "|" & r.continua & "|" & r.plan
        Catch ex As Exception
            ' Any failure yields code 0, never 201, so the probe treats the licence as
            ' unconfirmed.
            Return "0|false|No hay comunicación con el servidor de activación||||0"
        End Try
    End Function

    ''' <summary>Records the licence the activation server granted (server data, plan, licence, certificate).</summary>
    Public Function MakeaFileDone(ByVal datosServidor As String, ByVal rif As String, ByVal espos As Byte, ByVal fecha As String, ByVal nplan As Byte,
                                  ByVal licencia As String, ByVal certificado As String) As Boolean
        ' Fields 5 to 8 (POS flag, plan, licence, certificate) are what the probe reads back; the
        ' hardware code binds the record to this machine.
        Return Escribir("LIC", rif.ToUpper, fecha, GetHardCode(), datosServidor, CStr(espos), CStr(nplan), licencia, certificado)
    End Function
End Class

' Client for a remote price and point-of-sale HTTP service that exchanges comma-separated,
' JSON-like text with it, and keeps numbered voucher text files in a "vc_i1" subfolder of the temp
' directory. GetCommVpos, PostCommVpos and DeleteCommVpos send the requests and turn exceptions
' into a fixed-shape JSON error string instead of throwing. AdministraResultados and
' AdministraResultadoLocal split a reply on commas and colons and leave its later fields, joined
' by "|", in LocalAnswer for the caller to read right after. ChecK_Status_Run must load the
' terminal settings through AbreConfInicial before it queries the service, and it caches the
' returned value in LKeyWork_suf so later calls skip the request. File number 1 is shared by every
' routine that opens a file, so those calls cannot overlap.
Imports System.IO
Imports System.Net
Imports System.Text

Public Class cryptomonedas

    ''' <summary>
    ''' Filled by AbreConfInicial from fields 0 to 2 of the configuration line, then sent as the
    ''' KeyID, PublicKeyId and Terminal query values in ChecK_Status_Run.
    ''' </summary>
    Private LuKeyID As String = ""
    Private LuPublicKeyID As String = ""
    Private Luterminal As String = ""
    ''' <summary>
    ''' Stays empty until ChecK_Status_Run reads a 201 reply; any non-empty value makes later
    ''' ChecK_Status_Run calls return True at once.
    ''' </summary>
    Private LKeyWork_suf As String = ""
    Private SiCarguelallave As Integer = 0
    Private PinpadReady As Integer = 0
    ''' <summary>
    ''' Base address for GET and DELETE requests; AbreConfInicial replaces it with field 3 of the
    ''' configuration line when that line has at least four fields.
    ''' </summary>
    Private DirWebMain As String = "http://api-price.petro.gob.ve/price/"


    ''' <summary>
    ''' Cleared at the start of each AdministraResultados or AdministraResultadoLocal call, so it
    ''' only holds the fields of the most recently parsed reply.
    ''' </summary>
    Friend LocalAnswer As String = ""


    ''' <summary>
    ''' Posts a fixed body asking for the PTR coin in USD and BS, and returns the raw reply text or
    ''' the error JSON built by PostCommVpos.
    ''' </summary>
    Friend Function Establecer(aldata As String) As String

        Dim lestring As String = "{ coins: [""PTR""],fiats: [""USD"",""BS""]}"
        Dim txt As String = PostCommVpos("http://petroapp-price.petro.gob.ve/price/", lestring)

        Return txt

    End Function

    ''' <summary>
    ''' aldata goes unchanged as the body of a DELETE to DirWebMain plus "pos"; the result is the
    ''' reply text, "Ninguna" or an error JSON.
    ''' </summary>
    Friend Function Set_Delette(aldata As String) As String

        Dim txt As String = DeleteCommVpos(DirWebMain & "pos", aldata)


        Return txt
    End Function

    ''' <summary>
    ''' Zero is rejected before any file access; the number must name a file written earlier by
    ''' Save_TiquetePos.
    ''' </summary>
    Friend Function Imprime_Voucher(d3xdnro As Integer) As String

        If d3xdnro = 0 Then Return PreparaErrAnswer(199, "Número de Voucher Incorrecto")

        ' Same path scheme as Save_TiquetePos: the temp folder, "\vc_i1\", the voucher number and
        ' ".txt".
        Dim lnomf As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\vc_i1\" & d3xdnro & ".txt"
        If My.Computer.FileSystem.FileExists(lnomf) = False Then Return PreparaErrAnswer(199, "No Existe el Número de Voucher")

        ' Colons are removed so the path has the same form Save_TiquetePos returns, e.g.
        ' "C:\T\vc_i1\7.txt" becomes "****C\T\vc_i1\7.txt|".
        ReciboAllPos("****" & Replace(lnomf, ":", "") & "|")


        Return PreparaErrAnswer(201, "Resultado Satisfactorio - Voucher Impreso")

    End Function

    ''' <summary>
    ''' Returns the voucher text in the message field (field 3) of a PreparaErrAnswer string with
    ''' code 201, so callers read it the same way as an error message.
    ''' </summary>
    Friend Function Muestra_Voucher(d3xdnro As Integer) As String

        If d3xdnro = 0 Then Return PreparaErrAnswer(199, "Número de Voucher Incorrecto")

        Dim lnomf As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\vc_i1\" & d3xdnro & ".txt"
        If My.Computer.FileSystem.FileExists(lnomf) = False Then Return PreparaErrAnswer(199, "No Existe el Número de Voucher")

        Try

            Dim ltxv As String = ""
            ' Read errors are swallowed here, so a failed read still returns code 201 with
            ' whatever lines were read, possibly none.
            Try
                ' File number 1 is also used by AbreConfInicial, CierraConfVpos and
                ' Save_TiquetePos.
                FileOpen(1, lnomf.ToString, OpenMode.Input)
                Dim newtext(6) As String
                While EOF(1) = False

                    ' Every line, the last one included, is followed by CRLF.
                    ltxv += LineInput(1) & vbCrLf

                End While
                FileClose(1)
            Catch ex As Exception

            Finally
                FileClose(1)
            End Try


            Return PreparaErrAnswer(201, ltxv)

        Catch ex As Exception

            Return PreparaErrAnswer(199, "No se encontraron los Datos")

        End Try

    End Function

    ''' <summary>
    ''' Loads the configuration, asks the service for the terminal status with the stored keys, and
    ''' on a 201 reply caches the value of the first field after the success flag.
    ''' </summary>
    Friend Function ChecK_Status_Run() As Boolean

        If LKeyWork_suf <> "" Then Return True

        ' Without a readable configuration file no request is made and the result is False.
        If AbreConfInicial() = False Then Return False


        ' The values are appended as they are, with no encoding.
        Dim lestring As String = "pos?KeyID=" & LuKeyID & "&PublicKeyId=" & LuPublicKeyID & "&Terminal=" & Luterminal & "&EMVKey=false"
        Dim txt As String = GetCommVpos(DirWebMain, lestring)

        Dim ablee As Boolean = False
        ' True only when the first field of the reply has the value "true"; LocalAnswer then
        ' starts at the reply's second field.
        If AdministraResultadoLocal(txt) Then
            Dim lavector As String() = Split(LocalAnswer, "|")

            ' Example: a reply {"ok":true,"k":"ABC","c":201} gives LocalAnswer
            ' "k":"ABC"|"c":201|..., so q is ["c","201"], Val gives 201 and LKeyWork_suf becomes
            ' ABC. A value that holds a colon is cut at that colon.
            Dim q As String() = Split(Replace(lavector(1), """", ""), ":")
            If Val(q(1)) = 201 Then
                Dim qs As String() = Split(Replace(lavector(0), """", ""), ":")

                LKeyWork_suf = qs(1)
                ablee = True

            End If

        End If


        Return ablee

    End Function

    ''' <summary>
    ''' Address and parameters are joined into a single URL and sent with the default GET method;
    ''' the whole reply body is returned unparsed.
    ''' </summary>
    Public Function GetCommVpos(laadressStr As String, paramSTR As String) As String


        Try

            Dim lacon As String = laadressStr & paramSTR

            Dim request As WebRequest = WebRequest.Create(lacon)
            request.ContentType = "application/x-www-form-urlencoded"
            'GET the Response
            Using response As WebResponse = request.GetResponse()
                Dim dataStream As Stream = response.GetResponseStream()
                ' The whole reply text is returned to the parsers.
                Using reader As New StreamReader(dataStream)
                    Return reader.ReadToEnd()
                End Using
            End Using

        Catch ex As Exception

            ' HTTP error statuses make GetResponse throw a WebException, so they come back here as
            ' JSON whose codRespuesta is "ErrCom".
            Return PreparaErrorJsonA(1, " // Get PR-" & Err.Number & " " & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Sends paramSTR as a JSON POST body; the request is built outside the Try, so an invalid
    ''' address throws to the caller instead of returning error JSON.
    ''' </summary>
    Private Function PostCommVpos(laadressStr As String, paramSTR As String) As String
        Dim laurl As String = laadressStr
        Dim request As WebRequest = WebRequest.Create(laurl)
        request.Method = "POST"
        request.ContentType = "application/json"

        Dim paramSTR0 As New String(paramSTR)
        ' ASCIIEncoding sends any character outside ASCII, such as accented letters, as "?".
        Dim encoding = New ASCIIEncoding()
        Dim byteArray As Byte() = encoding.GetBytes(paramSTR0)

        Try


            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            ' Get the response.
            Using response As WebResponse = request.GetResponse()
                ' Display the status.
                Dim lestring As String = "Ninguna"

                ' Only status 200 replaces the return value with the body; any other status that
                ' reaches here returns "Ninguna".
                Select Case CType(response, HttpWebResponse).StatusCode

                    Case 200 'Success

                        Dim dataStream2 As Stream = response.GetResponseStream()
                        Dim reader As New StreamReader(dataStream2)

                        Dim responseFromServer As String = reader.ReadToEnd()
                        lestring = responseFromServer

                    Case 102 'ERR_CONNECTION_REFUSED

                        PreparaErrorJsonA(1, " // Post " & CType(response, HttpWebResponse).StatusCode & " ERR_CONNECTION_REFUSED")

                    Case 403 'datos invalidos

                        PreparaErrorJsonA(1, " // Post " & CType(response, HttpWebResponse).StatusCode & " Datos Invalidos")

                End Select


                Return lestring
            End Using

        Catch ex As Exception

            ' codRespuesta carries Err.Number as text, and the message carries Err.Description
            ' without the "Error del Servicio" prefix, unless the number is 1.
            Return PreparaErrorJsonA(Err.Number, Err.Description)

        End Try

    End Function

    ''' <summary>
    ''' Same flow as PostCommVpos, but with a DELETE method, a form content type and a UTF-8 body,
    ''' so non-ASCII characters are kept.
    ''' </summary>
    Private Function DeleteCommVpos(laadressStr As String, paramSTR As String) As String

        Dim laurl As String = laadressStr
        Dim request As WebRequest = WebRequest.Create(laurl)
        request.Method = "DELETE"
        request.ContentType = "application/x-www-form-urlencoded"

        Dim paramSTR0 As New String(paramSTR)
        Dim encoding = New UTF8Encoding()
        Dim byteArray As Byte() = encoding.GetBytes(paramSTR0)


        Try


            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using response As WebResponse = request.GetResponse()
                ' Display the status.
                Dim lestring As String = "Ninguna"

                Select Case CType(response, HttpWebResponse).StatusCode

                    Case 200 'Success

                        Dim dataStream2 As Stream = response.GetResponseStream()
                        Dim reader As New StreamReader(dataStream2)

                        Dim responseFromServer As String = reader.ReadToEnd()
                        lestring = responseFromServer

                    Case 102 'ERR_CONNECTION_REFUSED

                        PreparaErrorJsonA(1, " // Delete " & CType(response, HttpWebResponse).StatusCode & " ERR_CONNECTION_REFUSED")

                    Case 403 'datos invalidos

                        PreparaErrorJsonA(1, " // Post " & CType(response, HttpWebResponse).StatusCode & " Datos Invalidos")

                End Select

                Return lestring
            End Using

        Catch ex As Exception

            Return PreparaErrorJsonA(Err.Number, Err.Description)

        End Try

    End Function

    ''' <summary>
    ''' Code 1 becomes "ErrCom" with the message prefixed by "Error del Servicio"; any other code is
    ''' written as its number. Every call yields the same keys in the same order, with empty values
    ''' apart from numSeq 0, existeCopiaVoucher false and codigoAdquiriente "000". nmensaje is
    ''' inserted unescaped, so a comma in it shifts every later field when the text is split on
    ''' commas.
    ''' </summary>
    Friend Function PreparaErrorJsonA(ulo As Integer, nmensaje As String) As String
        Dim elvalor As String = "MNotCont"
        Dim elvnmsg As String = "nmensaje"

        If ulo = 1 Then
            elvalor = "ErrCom"
            elvnmsg = "Error del Servicio " & nmensaje
        Else
            elvalor = ulo
            elvnmsg = nmensaje
        End If

        Return "{" &
        """codRespuesta"":""" & elvalor & """," &
        """mensajeRespuesta"":""" & elvnmsg & """," &
        """nombreVoucher"":""" & "" & """," &
        """numSeq"":0," &
        """numeroTarjeta"":""" & "" & """," &
        """cedula"":""" & "" & """," &
        """montoTransaccion"":""" & "" & """," &
        """montoAvance"":""" & "" & """," &
        """montoServicios"":""" & "" & """," &
        """montoServiciosAprobado"":""" & "" & """," &
        """tipoCuenta"":""" & "" & """," &
        """tipoTarjeta"":"" ""," &
        """fechaExpiracion"":""" & "" & """," &
        """existeCopiaVoucher"":false," &
        """fechaTransaccion"":""" & "" & """," &
        """horaTransaccion"":""" & "" & """," &
        """terminalVirtual"":""" & "" & """," &
        """tipoTransaccion"":""" & "" & """," &
        """numeroAutorizacion"":""" & "" & """," &
        """codigoAfiliacion"":""" & "" & """," &
        """tid"":""" & "" & """," &
        """numeroReferencia"":""" & "" & """," &
        """nombreAutorizador"":""" & "" & """," &
        """codigoAdquiriente"":""" & "000" & """," &
        """numeroLote"":""" & "" & """," &
        """tipoProducto"":""" & "" & """," &
        """bancoEmisorCheque"":""" & "" & """," &
        """numeroCuenta"":""" & "" & """," &
        """numeroCheque"":""" & "" & """," &
        """archivoCierre"":""" & "" & """" & "}"

    End Function

    ''' <summary>
    ''' Builds a pipe-delimited answer: the code in field 0, an empty field 1, "TRANSACC" in field 2
    ''' and the message in field 3, then two zeros, a run of empty fields and a final 0 with a
    ''' trailing pipe. A pipe inside nmensaje shifts the later fields.
    ''' </summary>
    Friend Function PreparaErrAnswer(ulo As Integer, nmensaje As String) As String
        Dim elvalor As String = "MNotCont"
        Dim elvnmsg As String = "nmensaje"
        ' The Integer code is converted implicitly to its decimal text.
        elvalor = ulo
        elvnmsg = nmensaje

        Return elvalor & "|" &
        "|" & "TRANSACC" & "|" &
        elvnmsg & "|" &
        0 & "|" &
        0 & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        "" & "|" &
        0 & "|"


    End Function

    ''' <summary>
    ''' Braces are removed and the text is split at every comma, nested or quoted ones included. The
    ''' 14 padding commas add 14 empty parts, and indexes up to 27 are read, so the reply itself
    ''' needs at least 13 commas or the indexing throws to the caller.
    ''' </summary>
    Friend Function AdministraResultados(errltexto As String) As Boolean

        LocalAnswer = ""
        ' Empty input returns False and leaves LocalAnswer empty, with no message box.
        If errltexto = "" Then Return False


        Dim lavector0 As String() = Split(Replace(Replace(errltexto & ",,,,,,,,,,,,,,", "{", ""), "}", ""), ",")

        If lavector0(0) <> "" Then


            ' The first field must contain a colon; e.g. "success":true loses its quotes and
            ' splits into ["success","true"].
            Dim resx As String() = Split(Replace(lavector0(0), """", ""), ":")

            LocalAnswer = lavector0(1) & "|" &
            lavector0(2) & "|" &
            lavector0(3) & "|" &
            lavector0(4) & "|" &
            lavector0(5) & "|" &
            lavector0(6) & "|" &
            lavector0(7) & "|" &
            lavector0(8) & "|" &
            lavector0(9) & "|" &
            lavector0(10) & "|" &
            lavector0(11) & "|" &
            lavector0(12) & "|" &
            lavector0(13) & "|" &
            lavector0(14) & "|" &
            lavector0(15) & "|" &
            lavector0(16) & "|" &
            lavector0(17) & "|" &
            lavector0(18) & "|" &
            lavector0(19) & "|" &
            lavector0(20) & "|" &
            lavector0(21) & "|" &
            lavector0(22) & "|" &
            lavector0(23) & "|" &
            lavector0(24) & "|" &
            lavector0(25) & "|" &
            lavector0(26) & "|" &
            lavector0(27)


            Dim tam = resx(1)
            Select Case tam

                Case = "true"

                    Return True

                Case Else

                    ' The numeric status is read from the value of field 3: for "status":401,
                    ' DevStrSecond gives 401 and the authentication message box is shown. Any
                    ' branch that shows a box returns False afterwards.
                    Select Case Val(Replace(DevStrSecond(lavector0(3), 1), """", ""))

                        Case = 400
                            MsgBox("¡Error al validar los datos enviados!", MsgBoxStyle.Exclamation, "Error de Validación ")
                        Case = 401
                            MsgBox("¡Error de autenticación, ha ocurrido un error con las llaves utilizadas!", MsgBoxStyle.Exclamation, "Error de Autenticación")
                        Case = 403
                            MsgBox("¡Transsacción Rechazada por el banco!", MsgBoxStyle.Exclamation, "Error de Autenticación")
                        Case = 500
                            MsgBox("¡Ha Ocurrido un error interno dentro del servidor!", MsgBoxStyle.Exclamation, "Error de Servidor")
                        Case = 503
                            MsgBox("¡Ha Ocurrido un error al procesar los parámetros de entrada. Revise los datos enviados y vuelva a intentarlo!", MsgBoxStyle.Exclamation, "Error de Procesamiento")
                        Case Else
                            MsgBox("¡Error Tipicado " & Replace(lavector0(0) & " " & lavector0(1) & " " & lavector0(2) & " " & lavector0(3) & " " & lavector0(4) & " " & lavector0(5), """", "") & "!", MsgBoxStyle.Exclamation, "Error no documentado")
                    End Select
            End Select

            Return False

        Else

            Dim vectorx As String() = Split(lavector0(1), ":")

            MsgBox(Replace(vectorx(1), """", ""), MsgBoxStyle.Exclamation, "Sin Resultados")

            Return False

        End If

    End Function

    ''' <summary>
    ''' Same parsing as AdministraResultados, but 28 padding commas cover every index it reads, and
    ''' LocalAnswer holds fields 1 to 18, each followed by "|". ChecK_Status_Run relies on fields 1
    ''' and 2 of that result.
    ''' </summary>
    Private Function AdministraResultadoLocal(errltexto As String) As Boolean

        LocalAnswer = ""
        If errltexto = "" Then Return False


        ' With 28 extra parts, even a reply that has no commas splits into 29 parts, which covers
        ' index 18.
        Dim lavector0 As String() = Split(Replace(Replace(errltexto & ",,,,,,,,,,,,,,,,,,,,,,,,,,,,", "{", ""), "}", ""), ",")

        If lavector0(0) <> "" Then


            Dim resx As String() = Split(Replace(lavector0(0), """", ""), ":")

            LocalAnswer = lavector0(1) & "|" &
            lavector0(2) & "|" &
            lavector0(3) & "|" &
            lavector0(4) & "|" &
            lavector0(5) & "|" &
            lavector0(6) & "|" &
            lavector0(7) & "|" &
            lavector0(8) & "|" &
            lavector0(9) & "|" &
            lavector0(10) & "|" &
            lavector0(11) & "|" &
            lavector0(12) & "|" &
            lavector0(13) & "|" &
            lavector0(14) & "|" &
            lavector0(15) & "|" &
            lavector0(16) & "|" &
            lavector0(17) & "|" &
            lavector0(18) & "|"


            Dim tam = resx(1)
            Select Case tam

                Case = "true"

                    Return True

                Case Else

                    Select Case Val(Replace(DevStrSecond(lavector0(3), 1), """", ""))

                        Case = 400
                            MsgBox("¡Error al validar los datos enviados!", MsgBoxStyle.Exclamation, "Error de Validación ")
                        Case = 401
                            MsgBox("¡Error de autenticación, ha ocurrido un error con las llaves utilizadas!", MsgBoxStyle.Exclamation, "Error de Autenticación")
                        Case = 403
                            MsgBox("¡Transsacción Rechazada por el banco!", MsgBoxStyle.Exclamation, "Error de Autenticación")
                        Case = 500
                            MsgBox("¡Ha Ocurrido un error interno dentro del servidor!", MsgBoxStyle.Exclamation, "Error de Servidor")
                        Case = 503
                            MsgBox("¡Ha Ocurrido un error al procesar los parámetros de entrada. Revise los datos enviados y vuelva a intentarlo!", MsgBoxStyle.Exclamation, "Error de Procesamiento")
                        Case Else
                            MsgBox("¡Error Tipicado " & Replace(lavector0(0) & " " & lavector0(1) & " " & lavector0(2) & " " & lavector0(3) & " " & lavector0(4) & " " & lavector0(5), """", "") & "!", MsgBoxStyle.Exclamation, "Error no documentado")
                    End Select
            End Select

            Return False

        Else

            Dim vectorx As String() = Split(lavector0(1), ":")

            MsgBox(Replace(vectorx(1), """", ""), MsgBoxStyle.Exclamation, "Sin Resultados")

            Return False

        End If

    End Function

    ''' <summary>
    ''' Braces are kept here, so the first key keeps its "{": after the quotes are removed,
    ''' {"codRespuesta":"00" splits into ["{codRespuesta","00"]. Only "00" counts as success, and
    ''' the listed codes each show their own message box.
    ''' </summary>
    Private Function AdministraResultadoViejo(errltexto As String) As Boolean
        LocalAnswer = ""
        If errltexto <> "" Then

            ' 30 padding commas give at least 31 parts, which covers the highest index read, 30.
            Dim lavector0 As String() = Split(errltexto & ",,,,,,,,,,,,,,,,,,,,,,,,,,,,,,", ",")

            If lavector0(0) <> "" Then


                Dim resx As String() = Split(Replace(lavector0(0), """", ""), ":")

                LocalAnswer = lavector0(1) & "|" &
                lavector0(2) & "|" &
                lavector0(3) & "|" &
                lavector0(4) & "|" &
                lavector0(5) & "|" &
                lavector0(6) & "|" &
                lavector0(7) & "|" &
                lavector0(8) & "|" &
                lavector0(9) & "|" &
                lavector0(10) & "|" &
                lavector0(11) & "|" &
                lavector0(12) & "|" &
                lavector0(13) & "|" &
                lavector0(14) & "|" &
                lavector0(15) & "|" &
                lavector0(16) & "|" &
                lavector0(17) & "|" &
                lavector0(18) & "|" &
                lavector0(19) & "|" &
                lavector0(20) & "|" &
                lavector0(21) & "|" &
                lavector0(22) & "|" &
                lavector0(23) & "|" &
                lavector0(24) & "|" &
                lavector0(25) & "|" &
                lavector0(26) & "|" &
                lavector0(27) & "|" &
                lavector0(28) & "|" &
                lavector0(29) & "|" &
                lavector0(30)


                Dim tam = resx(1)
                Select Case tam

                    Case = "00"

                        Return True

                    Case = "MComFail" ' MComFail - Array de llegada: 99, No se pudo completar la transaccion solicitada, MComFail
                        MsgBox("¡No hay comunicación con el Servicio Merchant!", MsgBoxStyle.Exclamation, "Sin Comunicación del servicio")
                        Return False
                    Case = "MNotCont" ' MNotCont - Array de llegada: MNotCont, El servicio Merchant no esta contratado, Servicio No Contratado
                        MsgBox("¡No esta contratado el servicio!", MsgBoxStyle.Exclamation, "Servicio no contratado")
                        Return False
                    Case = "UvSVErr" ' UvSVErr - Array de llegada: UvSVErr, Violacion de Seguridad del VPosWebServer, MComFail
                        MsgBox("¡Violación de Seguridad del VPosWebServer!", MsgBoxStyle.Exclamation, "Error de Seguridad")
                        Return False
                    Case = "CRefusErr" ' CRefusErr - Array de llegada: CRefusErr,Conexión no establecida con el Servidor Merchant Remote, MComFail
                        MsgBox("¡Conexión No establecida con el Servidor Merchant Remote!", MsgBoxStyle.Exclamation, "Servicio no encontrado")
                        Return False
                    Case = "99" ' - Array de llegada: 99, No se pudo completar la transaccion solicitada, MComFail
                        MsgBox("¡No se pudo completar la transacción solicitada!", MsgBoxStyle.Exclamation, "Resultado fallido")
                        Return False

                    ' Unlisted codes return False with no message box; e.g. the "ErrCom" code from
                    ' PreparaErrorJsonA(1, ...) lands here.
                    Case Else

                        Return False


                End Select

            Else

                Dim vectorx As String() = Split(lavector0(1), ":")

                MsgBox(Replace(vectorx(1), """", ""), MsgBoxStyle.Exclamation, "Sin Resultados")

                Return False

            End If
        Else
            Return False
        End If

    End Function

    Private Function VerificarStatus(errltexto As String) As Boolean

        Dim LStr As String = ""

        If errltexto <> "" Then


            Dim lavector0 = Split(Replace(Replace(errltexto & ",,,,,,,,,,,,,,,", "{", ""), "}", ""), ",")

            If lavector0(0) <> "" Then

                Dim lvector1 As String() = Split(Replace(lavector0(0) & ":", """", ""), ":")

                LStr += lvector1(1) & "|"

            End If

            If lavector0(1) <> "" Then


                Dim lvector2 As String() = Split(Replace(lavector0(1) & ":", """", ""), ":")

                LStr += lvector2(1) & "|"

            End If

            If lavector0(2) <> "" Then

                Dim lvector3 As String() = Split(Replace(lavector0(2) & ":", """", ""), ":")

                LStr += lvector3(1) & "|"

            End If


        Else
            Return False
        End If

        Return CType(LStr, Boolean)

    End Function

    ''' <summary>
    ''' Reads the configuration file in the RutaLocal folder; a missing file gives False, and an I/O
    ''' error is caught and gives False.
    ''' </summary>
    Friend Function AbreConfInicial() As Boolean

        Dim Lnfile As String = RutaLocal.ToString + "clmalm11.dat"
        If My.Computer.FileSystem.FileExists(Lnfile) = False Then Return False

        Try

            FileOpen(1, Lnfile, OpenMode.Input)
            Dim Newtext As String = ""
            ' Only the last line is kept, without its first character, which is the "x" prefix
            ' written by CierraConfVpos.
            While EOF(1) = False

                Dim qy As String = LineInput(1)
                Newtext = Mid(qy, 2)
            End While
            FileClose(1)
            Dim vector As String() = Split(Newtext, "|")

            ' At least four pipe fields are needed: "xA|B|C|D" sets LuKeyID A, LuPublicKeyID B,
            ' Luterminal C and DirWebMain D. With fewer fields the stored values stay unchanged,
            ' yet the result is still True.
            If UBound(vector) > 2 Then
                DirWebMain = vector(3)
                LuKeyID = vector(0)
                LuPublicKeyID = vector(1)
                Luterminal = vector(2)

            End If

            Return True
        Catch ex As Exception

            Return False

        Finally
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the configuration file with a single line, "x" followed by nptovpos. To be read
    ''' back by AbreConfInicial, nptovpos must be KeyID|PublicKeyID|Terminal|base address.
    ''' </summary>
    Friend Function CierraConfVpos(nptovpos As String) As Boolean
        Try

            FileOpen(1, RutaLocal.ToString + "clmalm11.dat", OpenMode.Output)
            PrintLine(1, "x" & nptovpos)
            FileClose(1)
            Return True
        Catch ex As Exception
            Return False
        Finally
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' The argument is converted to a ComboBox, so any other object type throws. The ComboBox
    ''' created on the declaration line is replaced at once, and the nine entries are added in a
    ''' fixed order that sets the index callers see.
    ''' </summary>
    Friend Sub Funciones_listadas(oblo As Object)

        Dim ocmb As New ComboBox

        ocmb = oblo
        ocmb.Items.Clear()
        ocmb.Items.Add("Compra con Tarjeta Débito")
        ocmb.Items.Add("Compra con Tarjeta Crédito")
        ocmb.Items.Add("Anulación Tarjeta Débito")
        ocmb.Items.Add("Anulación Tarjeta Crédito")
        ocmb.Items.Add("Verificar PinPad")
        ocmb.Items.Add("Obtener Serial del PinPad")
        ocmb.Items.Add("Imprimir Ultimo Voucher")
        ocmb.Items.Add("Imprimir Voucher por Nro. D3xD")
        ocmb.Items.Add("Mostrar Voucher por Nro. D3xD")

    End Sub

    ''' <summary>
    ''' The extra ":" keeps index 1 present even without a colon: "afil:123" gives "123", and "abc"
    ''' gives "". Any index past the end returns "" from the catch.
    ''' </summary>
    Friend Function DevStrSecond(alm As String, nint As Integer) As String

        Dim vect As String() = Split(alm & ":", ":")

        Try

            Return vect(nint)

        Catch ex As Exception
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' ento must be a pipe-delimited reply with at least 27 fields, since index 26 is read; quotes
    ''' are stripped before the fields are used. The method writes a receipt of 40-character lines
    ''' to the next numbered voucher file and returns its path without the drive colon, or "" on
    ''' empty input or any failure.
    ''' </summary>
    Friend Function Save_TiquetePos(ento As String) As String

        Dim lnomball As String = "", lacop As String = "", lsuma As Boolean = False

        If ento = "" Then Return ""

        Try


            Dim direct As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\vc_i1\"
            If My.Computer.FileSystem.DirectoryExists(direct) = False Then My.Computer.FileSystem.CreateDirectory(direct)

            Dim ltr As String() = Split(Replace(ento, """", ""), "|")


            ' Left truncates every receipt line to this width.
            Dim suclen As Integer = 40

            Dim ds As New Prod_listados
            Dim ltxv As String = vbCrLf & ds.DevOperadorBanciorSTR(Val(ltr(26))) & vbCrLf

            ltxv += Left(" " & ltr(0), suclen) & vbCrLf
            ltxv += Left(NombreEmpresa.ToString, suclen) & vbCrLf


            ' A company name longer than 40 characters gets a second line with characters 41 to
            ' 80; anything past 80 is dropped.
            If NombreEmpresa.ToString.Length > 40 Then
                ltxv += Mid(NombreEmpresa.ToString, suclen + 1, suclen) & vbCrLf
            End If

            ltxv += Left(IDpais.ToString & " " & RifEmpresa.ToString & " AFIL: " & DevStrSecond(ltr(15), 1), suclen) & vbCrLf

            ltxv += Left("TER:" & ltr(16) & " LOTE:" & ltr(9) & " REF:" & ltr(4), suclen) & vbCrLf
            ltxv += Left("NRO.CTA:" & ltr(23), suclen) & vbCrLf

            ltxv += Left("FECHA:" & ltr(12) & " APROB:" & ltr(8), suclen) & vbCrLf
            ltxv += Left("TVR:" & ltr(19) & " ARQ:" & ltr(17), suclen) & vbCrLf
            ltxv += Left("TC:" & ltr(18) & " TSI:" & ltr(22) & " NA:" & ltr(21), suclen) & vbCrLf
            ltxv += Left("AID:" & ltr(20) & " " & ltr(25) & " " & ltr(24), suclen) & vbCrLf

            ' lsuma is set right after the counter is increased, so the catch block only undoes an
            ' increase that really happened.
            Dim xpto As Integer = AumentarNumbers("k")
            lsuma = True
            ltxv += Left("SEC:" & ltr(7) & " NRO. D3XD:" & xpto, suclen) & vbCrLf

            Dim qut As String = ""
            ' Only a "COMPRA" reply shows an amount, and only when field 1 is "APROBADO"; every
            ' other type prints field 1 as it is.
            If ltr(0) = "COMPRA" Then

                If ltr(1) = "APROBADO" Then

                    ' Field 13 is read as an amount in cents: "12345" prints as 123,45 after the
                    ' Mone prefix. A value shorter than two characters gives a negative length to
                    ' Left, which throws, so the counter is undone and "" is returned.
                    qut = "MONTO " & Mone.ToString & Left(ltr(13), Len(ltr(13)) - 2) & "," & Right(ltr(13), 2)

                Else
                    qut = "RECHAZADO " & ltr(1)
                End If

            Else

                qut = ltr(1)

            End If

            ltxv += Left(qut, suclen) & vbCrLf

            ltxv += Left(ltr(2), suclen) & vbCrLf

            ' The signature line is added only when field 25 is exactly "CREDITO".
            If ltr(25) = "CREDITO" Then
                ltxv += Left("Firma:___________________ CI ___________", suclen) & vbCrLf
            End If

            ' The voucher number from the counter becomes the file name, which Imprime_Voucher and
            ' Muestra_Voucher later rebuild from the same number.
            lnomball = direct & xpto & ".txt"

            FileOpen(1, lnomball, OpenMode.Output)
            PrintLine(1, ltxv)
            FileClose(1)

            ' Drops the second character, the drive colon: "C:\T\vc_i1\7.txt" becomes
            ' "C\T\vc_i1\7.txt", the same form Imprime_Voucher builds with Replace.
            lacop = Left(lnomball, 1) & Mid(lnomball, 3)

            Return lacop


        Catch ex As Exception

            ' Any exception in the block ends here: the file number is closed,
            ' DisminuirNumbers("k") is called only if the number was increased, and the caller gets "" instead of a path.
            FileClose(1)
            If lsuma Then DisminuirNumbers("k")
            Return ""

        End Try

    End Function

End Class

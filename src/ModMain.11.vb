' Copies pseudo-product, service, client and supplier records as insert text and handles several
' local files. Each Get_StrucFor routine opens the shared connection CoN and reads one row through
' the shared MyCommand, MyAdapter and MyData. It then closes the connection, empties the
' module-wide AquiCopiasParam builder, calls a Crear routine with ilugar 1, and returns whatever
' that builder holds afterwards. The other routines read fiscal flags from PF.ini, append
' tab-separated lines to text files, load images into memory and convert amounts by an exchange
' rate. One routine reads a date from an encrypted file and may hide four main menus until a
' matching key is typed. All of these routines share one command, one table and one builder, so
' two of them must not run at the same time.
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.IO
Imports ZXing
Imports ZXing.QrCode

Imports ZXing.Windows.Compatibility
Imports System.Web.Script.Serialization

Partial Module ModMain




    Friend Function Get_StrucForCreatePseudo(ByVal bfind As String) As String

        ' If the connection cannot be opened, this returns an empty string. Every failure path
        ' below also returns an empty string, so callers must treat it as nothing to copy.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""

        MyData = New DataTable
        MyCommand.Connection = CoN
        ' The code is passed as a parameter. When several rows match, only the first row is used.
        MyCommand.CommandText = "select * FROM pseudoprod where pcodeasoc=@bfind"
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", bfind)
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                ' Declares seven slots, 0 to 6. Only slots 0 through 5 are filled from the row.
                Dim Astruc(6) As String
                Astruc(0) = MyData.Rows(0).Item("pcodeasoc").ToString.ToUpper
                Astruc(1) = MyData.Rows(0).Item("pcodemain").ToString.ToUpper
                Astruc(2) = MyData.Rows(0).Item("pdescribeextra").ToString
                Astruc(3) = MyData.Rows(0).Item("pqtyby").ToString
                Astruc(4) = MyData.Rows(0).Item("priceunit").ToString
                Astruc(5) = MyData.Rows(0).Item("pmore").ToString
                ' The connection is closed here because only the read needed it. The creation call
                ' below works from the copied strings alone.
                CN_Close(CoN)
                ' Emptying the builder first means the returned text holds only what the creation
                ' call adds.
                AquiCopiasParam.Length = 0
                Dim tres As Integer = 0

                ' Val always reads a period as the decimal point and stops at the first character
                ' it cannot parse. So "12.5" gives 12.5, "12,5" gives 12, and empty text gives 0.
                tres = CrearPseudoCodigoNuevo(1, Astruc(0), Astruc(1), Astruc(2), Astruc(3), Val(Astruc(4)), Val(Astruc(5)))
                ' Whatever the creation call left in AquiCopiasParam is the result. An empty
                ' builder gives an empty string.
                If AquiCopiasParam.ToString.Length > 0 Then
                    Return AquiCopiasParam.ToString
                Else
                    Return ""
                End If
            Else
                CN_Close(CoN)
                Return ""
            End If
        Catch ex As Exception
            ' Any failure while filling the table or during the creation call is reported as an
            ' empty result.
            CN_Close(CoN)
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Builds one INSERT for servicios. Code, description and department are upper-cased, and
    ''' several columns get fixed values: spret, sventa5 and the counters 0, smedida 'UNI',
    ''' schistoric 0, stasac 0. With ilugar 0 the statement is run through CrearVarios, returning 1
    ''' on success and 0 otherwise. With any other ilugar it is appended to AquiCopiasParam and the
    ''' function returns 1.
    ''' </summary>
    Friend Function CrearServicioNuevo(ByVal ilugar As Single, ByVal pcode As String, ByVal pdescribe As String, ByVal pdepartamento As String, ByVal pgarantia As String, ByVal pextras As String, ByVal pcosto As Double, ByVal pcostoreal As Double, ByVal pgastos As Double, ByVal pdesc1 As Double, ByVal pventa1 As Double, ByVal pporc1 As Double, ByVal pventa2 As Double, ByVal pporc2 As Double, ByVal pventa3 As Double, ByVal pporc3 As Double, ByVal pventa4 As Double, ByVal pporc4 As Double, ByVal lpiva As Integer, ByVal pdescuenta As Double, ByVal pcomision As Double, ByVal pcomiindep As Short, ByVal pmoneydif As Short) As Integer
        ' Every Double goes through PrepararMontosDBLparaDB before it is concatenated. lpiva,
        ' pcomiindep and pmoneydif are written as plain integers. pcomiindep fills the semptychk
        ' column.
        Dim ss = "INSERT INTO servicios(scode, sdescribe, sdepartamento,spret,sventa5, sgarantia, sextras, scosto, scostoreal, sgastos, sdesc1, sventa1, sporc1, sventa2, sporc2, sventa3, sporc3, sventa4, sporc4, smedida, siva,sserialchk, ssalidasx, stotalsalidas, shoy, stotalhoy, sehoy, setotalhoy, sdescuenta, scomision,schistoric,semptychk,smoneydif,stasac) VALUES('" & TextoSql(pcode.ToUpper) & "','" & TextoSql(pdescribe.ToUpper) & "','" & TextoSql(pdepartamento.ToUpper) & "',0,0,'" & TextoSql(pgarantia) & "','" & TextoSql(pextras) & "'," & PrepararMontosDBLparaDB(pcosto) & "," & PrepararMontosDBLparaDB(pcostoreal) & "," & PrepararMontosDBLparaDB(pgastos) & "," & PrepararMontosDBLparaDB(pdesc1) & "," & PrepararMontosDBLparaDB(pventa1) & "," & PrepararMontosDBLparaDB(pporc1) & "," & PrepararMontosDBLparaDB(pventa2) & "," & PrepararMontosDBLparaDB(pporc2) & "," & PrepararMontosDBLparaDB(pventa3) & "," & PrepararMontosDBLparaDB(pporc3) & "," & PrepararMontosDBLparaDB(pventa4) & "," & PrepararMontosDBLparaDB(pporc4) & ",'UNI'," & lpiva & ",0,0,0,0,0,0,0," & PrepararMontosDBLparaDB(pdescuenta) & "," & PrepararMontosDBLparaDB(pcomision) & ",0," & pcomiindep & "," & pmoneydif & ",0)"
        ' The builder is emptied in both branches, so after an ilugar other than 0 it holds
        ' exactly this one statement.
        AquiCopiasParam.Length = 0
        If ilugar = 0 Then
            If CrearVarios(ss, 1) Then
                Return 1
            Else
                Return 0
            End If
        Else
            AquiCopiasParam.Append(ss)
        End If
        Return 1

    End Function

    ''' <summary>
    ''' Removes single quotes first, then doubles each backslash. For example, D'A\B becomes DA\\B.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "'", ""), "\", "\\")
    End Function

    Friend Function Get_StrucForCreateServicios(ByVal bfind As String) As String

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * FROM servicios where scode=@bfind"
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", bfind)
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then

                ' Declares 28 slots, 0 to 27. Numeric columns pass through Reemplazardecimales
                ' before their text is handed to CrearServicioNuevo.
                Dim Astruc(27) As String

                Astruc(0) = MyData.Rows(0).Item("scode").ToString.ToUpper
                Astruc(1) = MyData.Rows(0).Item("sdescribe").ToString.ToUpper
                Astruc(2) = MyData.Rows(0).Item("sdepartamento").ToString
                Astruc(3) = MyData.Rows(0).Item("sgarantia").ToString
                Astruc(4) = MyData.Rows(0).Item("sextras").ToString

                Astruc(5) = Reemplazardecimales(MyData.Rows(0).Item("spret").ToString)
                Astruc(6) = Reemplazardecimales(MyData.Rows(0).Item("scosto").ToString)
                Astruc(7) = Reemplazardecimales(MyData.Rows(0).Item("scostoreal").ToString)
                Astruc(8) = Reemplazardecimales(MyData.Rows(0).Item("sgastos").ToString)
                Astruc(9) = Reemplazardecimales(MyData.Rows(0).Item("sdesc1").ToString)
                Astruc(10) = Reemplazardecimales(MyData.Rows(0).Item("sventa1").ToString)
                Astruc(11) = Reemplazardecimales(MyData.Rows(0).Item("sporc1").ToString)
                Astruc(12) = Reemplazardecimales(MyData.Rows(0).Item("sventa2").ToString)
                Astruc(13) = Reemplazardecimales(MyData.Rows(0).Item("sporc2").ToString)
                Astruc(14) = Reemplazardecimales(MyData.Rows(0).Item("sventa3").ToString)
                Astruc(15) = Reemplazardecimales(MyData.Rows(0).Item("sporc3").ToString)
                Astruc(16) = Reemplazardecimales(MyData.Rows(0).Item("sventa4").ToString)
                Astruc(17) = Reemplazardecimales(MyData.Rows(0).Item("sporc4").ToString)
                Astruc(18) = Reemplazardecimales(MyData.Rows(0).Item("sventa5").ToString)
                Astruc(19) = MyData.Rows(0).Item("smedida").ToString
                ' Val turns the tax column into a number, which is stored back as text. "16" stays
                ' "16", and empty text becomes "0".
                Astruc(20) = Val(MyData.Rows(0).Item("siva").ToString)
                Astruc(21) = MyData.Rows(0).Item("sserialchk").ToString
                Astruc(22) = MyData.Rows(0).Item("semptychk").ToString
                Astruc(23) = Reemplazardecimales(MyData.Rows(0).Item("scomision").ToString)
                Astruc(24) = Reemplazardecimales(MyData.Rows(0).Item("sdescuenta").ToString)
                Astruc(25) = MyData.Rows(0).Item("smoneydif").ToString
                Astruc(26) = Reemplazardecimales(MyData.Rows(0).Item("stasac").ToString)

                CN_Close(CoN)
                AquiCopiasParam.Length = 0
                Dim tres As Integer = 0

                ' Slots 6 to 17 fill the Double parameters by implicit string conversion, so text
                ' that does not convert lands in the Catch and gives an empty result. Note the
                ' order at the end: pdescuenta gets slot 24, pcomision gets slot 23, and Val of
                ' semptychk fills pcomiindep.
                tres = CrearServicioNuevo(1, Astruc(0), Astruc(1),
                  Astruc(2), Astruc(3), Astruc(4), Astruc(6), Astruc(7), Astruc(8), Astruc(9), Astruc(10), Astruc(11), Astruc(12), Astruc(13), Astruc(14), Astruc(15), Astruc(16), Astruc(17), Val(Astruc(20)), Astruc(24), Astruc(23),
                Val(Astruc(22)), Val(Astruc(25)))

                If AquiCopiasParam.ToString.Length > 0 Then
                    Return AquiCopiasParam.ToString
                Else
                    Return ""
                End If

            Else
                CN_Close(CoN)
                Return ""
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try

    End Function



    Friend Function Get_StrucForCreateClientes(ByVal bfind As String) As String

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * FROM clientes where crif=@bfind "
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", bfind)
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                ' Slot 0 stays empty; the fields start at slot 1.
                Dim Astruc(12) As String
                ' The key is upper-cased and its hyphens are removed, so j-1234-5 becomes J12345.
                Astruc(1) = Replace(MyData.Rows(0).Item("crif").ToString.ToUpper, "-", "")

                Astruc(2) = MyData.Rows(0).Item("cnombre").ToString.ToUpper
                Astruc(3) = MyData.Rows(0).Item("cdireccion").ToString
                Astruc(4) = MyData.Rows(0).Item("csocialred").ToString
                Astruc(5) = MyData.Rows(0).Item("ctelefono").ToString
                Astruc(6) = MyData.Rows(0).Item("ccorreo").ToString
                Astruc(7) = MyData.Rows(0).Item("cestado").ToString
                ' caplicaiva goes through Val, so empty or non-numeric text becomes "0".
                Astruc(8) = Val(MyData.Rows(0).Item("caplicaiva").ToString)
                Astruc(9) = MyData.Rows(0).Item("ccontribuy").ToString
                Astruc(10) = MyData.Rows(0).Item("cidentifica").ToString
                Astruc(11) = MyData.Rows(0).Item("cjuridic").ToString
                CN_Close(CoN)
                AquiCopiasParam.Length = 0
                ' The date text comes from the main form's LblFecaja label. The trailing arguments
                ' are fixed zeros and empty strings, and only AquiCopiasParam is read afterwards.
                Dim tres As Boolean = CrearClienteNuevo(1, Astruc(1), Astruc(2), Astruc(3), Astruc(4), Astruc(5), Astruc(6), Val(Astruc(7)), Astruc(8), _
                                Main.LblFecaja.Text, 0, 0, 0, 0, 0, Val(Astruc(9)), Val(Astruc(10)), Val(Astruc(11)), 0, "", "", "")

                If AquiCopiasParam.ToString.Length > 0 Then
                    Return AquiCopiasParam.ToString
                Else
                    Return ""
                End If
            Else
                CN_Close(CoN)
                Return ""
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try

    End Function


    Friend Function Get_StrucForCreateProveedores(ByVal bfind As String) As String

        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return ""

        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select * FROM proveedores where srif=@bfind "
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", bfind)
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                ' Declares 20 slots. Slot 0 is unused, and slots 1 to 17 hold the row's columns.
                Dim Astruc(19) As String
                ' As with clients, the key is upper-cased and loses its hyphens before the
                ' creation call.
                Astruc(1) = Replace(MyData.Rows(0).Item("srif").ToString.ToUpper, "-", "")
                Astruc(2) = MyData.Rows(0).Item("snombre").ToString.ToUpper
                Astruc(3) = MyData.Rows(0).Item("sobserva").ToString
                Astruc(4) = MyData.Rows(0).Item("stelefono").ToString
                Astruc(5) = MyData.Rows(0).Item("sdireccion").ToString
                Astruc(6) = MyData.Rows(0).Item("scorreo").ToString
                Astruc(7) = MyData.Rows(0).Item("scorreo1").ToString
                Astruc(8) = MyData.Rows(0).Item("svendedor").ToString
                Astruc(9) = MyData.Rows(0).Item("spaginaweb").ToString
                Astruc(10) = MyData.Rows(0).Item("scuenta1").ToString
                Astruc(11) = MyData.Rows(0).Item("scuenta2").ToString
                Astruc(12) = MyData.Rows(0).Item("sbanco1").ToString
                Astruc(13) = MyData.Rows(0).Item("sbanco2").ToString
                Astruc(14) = MyData.Rows(0).Item("otros").ToString
                Astruc(15) = MyData.Rows(0).Item("svarios").ToString
                Astruc(16) = MyData.Rows(0).Item("scodeint").ToString
                Astruc(17) = MyData.Rows(0).Item("smontorettax").ToString
                CN_Close(CoN)
                AquiCopiasParam.Length = 0
                ' Address (slot 5) is passed before phone (slot 4), the reverse of the order they
                ' were read in. smontorettax goes through PrepararMontosDBLparaDB, and scodeint
                ' goes through Val.
                Dim tres As Boolean = CrearProveedorNuevo(1, Astruc(1), Astruc(2), Astruc(3), Astruc(5), Astruc(4), Astruc(6), Astruc(7), Astruc(8), Astruc(9), Astruc(10), Astruc(11), Astruc(12), Astruc(13), Astruc(14), Astruc(15), Val(Astruc(16)), PrepararMontosDBLparaDB(Astruc(17)), 0, 0, 0, _
                                Main.LblFecaja.Text, 0)

                If AquiCopiasParam.ToString.Length > 0 Then
                    Return AquiCopiasParam.ToString
                Else
                    Return ""
                End If
            Else
                CN_Close(CoN)
                Return ""
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try

    End Function


    Friend Function Abrir_resumen(ByVal nfile As String) As Boolean

    End Function
    Friend Function Guardar_Resumen(ByVal nfile As String) As Boolean

    End Function
    Friend Sub Sayjello()
        ' The second file is deleted only when the first one existed. Any file-system error is
        ' ignored.
        Try
            If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Data\isoafS099.tmp") = True Then
                My.Computer.FileSystem.DeleteFile(RutaMain.ToString & EmpFolder & "Data\isoafS099.tmp")
                If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Data\rdmclobis2399.dll") = True Then
                    My.Computer.FileSystem.DeleteFile(RutaMain.ToString & EmpFolder & "Data\rdmclobis2399.dll")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ' <summary>
    ' Lee y carga los datos de configuración fiscal desde el archivo PF.ini (usando IO).
    ' </summary>
    Friend Sub OpenFiscalIconf()

        ' Inicializa variables con sus valores por defecto para seguridad.
        Fis1 = False
        Fis2 = False
        Fis3 = False
        Fis4 = False
        Fis5 = False
        Fis6 = False
        Fis7 = False
        Fis8 = False
        CodPartfis = 0

        ' --- Lectura de archivo INI con IO ---
        Dim ruta As String = Path.Combine(RutaLocal.ToString(), "Center\PF.ini")

        ' Si el archivo no existe, salimos de la función.
        If Not File.Exists(ruta) Then
            Return
        End If

        Try
            ' Lee todo el contenido del archivo.
            Dim allText As String = File.ReadAllText(ruta)

            ' Validamos que el contenido comience con el carácter esperado.
            If allText.StartsWith("#") Then
                ' Quitamos el carácter "#" y dividimos la cadena por "|".
                Dim values As String() = allText.Substring(1).Split("|"c)

                ' Verificamos que tengamos al menos el número esperado de valores.
                If values.Length >= 10 Then
                    ' values(0) is the text between # and the first |, and it is skipped. Any
                    ' nonzero field sets its flag. For example, #x|1|0|0|0|0|1|5|0|1 sets Fis1,
                    ' Fis6 and Fis8, and sets CodPartfis to 5.
                    Fis1 = CInt(values(1)) <> 0
                    Fis2 = CInt(values(2)) <> 0
                    Fis3 = CInt(values(3)) <> 0
                    Fis4 = CInt(values(4)) <> 0
                    Fis5 = CInt(values(5)) <> 0
                    Fis6 = CInt(values(6)) <> 0
                    ' CodPartfis is read only when Fis6 is set; otherwise it keeps the 0 set
                    ' above. A non-numeric field makes CInt throw, which keeps the flags already
                    ' set and leaves the rest False.
                    If Fis6 = True Then CodPartfis = CShort(CInt(values(7)))

                    Fis7 = CInt(values(8)) <> 0
                    Fis8 = CInt(values(9)) <> 0

                End If
            End If
        Catch ex As Exception
            ' Si hay un error de lectura, muestra un mensaje.
            MessageBox.Show("Error al leer la configuración fiscal: " & ex.Message, "Error de Configuración IO")
        End Try

    End Sub

    Friend Sub ExactlyVende(ByVal mia As String, ByVal LLlista As String)
        Try
            ' Appends one line to Cuentas\<mia>.Ss1: the text, a tab, then the time of day. It
            ' uses file number 1, so that number must not be open elsewhere. Errors only close the
            ' file.
            FileOpen(1, RutaMain.ToString & EmpFolder & "Cuentas\" & mia & ".Ss1", OpenMode.Append)
            PrintLine(1, LLlista & vbTab & TimeOfDay)
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' Divides the amount by the rate only when chformat differs from Mone and the rate is
    ''' positive. So 100 at rate 4 gives 25. A zero amount, the same currency, or a rate of zero or
    ''' less returns the amount unchanged.
    ''' </summary>
    Friend Function LTmonedaCH(ByVal tcambioA As Double, ByVal dimas As Double, ByVal chformat As String) As Double

        Dim fimas As Double = 0
        If dimas = 0 Then
            Return dimas
        End If
        Try
            If chformat <> Mone.ToString And tcambioA > 0 Then
                fimas = dimas / tcambioA
                Return fimas
            Else
                Return dimas
            End If
        Catch ex As Exception
            Return dimas
        End Try
    End Function
    Public Function ReturnImage(ByVal icode As String, ByVal rutaca As String, ByVal eformat As String) As System.Drawing.Image
        Try
            ' The path is plain concatenation, so rutaca needs its trailing separator and eformat
            ' its leading dot, as in C:\img\ & A1 & .jpg.
            If My.Computer.FileSystem.FileExists(rutaca & icode & eformat) Then
                Dim nivfile As New FileStream(rutaca & icode & eformat, FileMode.Open, FileAccess.Read)
                Dim imagePicture As Image
                Try
                    Using srcImage As Image = Image.FromStream(nivfile)
                        ' The picture is copied into a new Bitmap so the stream can be closed. An
                        ' image made by FromStream would otherwise need its stream kept open for
                        ' its whole life.
                        imagePicture = New System.Drawing.Bitmap(srcImage)
                    End Using
                Finally
                    nivfile.Close()
                    nivfile.Dispose()
                End Try
                Return imagePicture
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' A missing file or an undecodable image both give Nothing.
            Return Nothing
        End Try
    End Function
    Friend Sub Cobremos()
        ' If this file is absent, no check is made and the menus stay as they are.
        Dim file1 As String = RutaMain.ToString & EmpFolder & "Ventas\" & "fxm2124.cts"
        If My.Computer.FileSystem.FileExists(file1) = False Then Exit Sub
        Try
            FileOpen(1, file1, OpenMode.Input)
            Dim Cranci As New Correo
            Dim str1 As String = ""
            ' Every line is decrypted, but only the last one is kept in str1.
            While Not EOF(1)
                str1 = Cranci.DesEncriptarCadena(LineInput(1))
            End While
            Dim dataArr(4) As String
            ' The fields are tab-separated: 0 is a date, 1 is the key, and 2 is the text shown to
            ' the user. Fewer than three fields makes an index throw, which the Catch absorbs.
            dataArr = Split(str1, vbTab)
            FileClose(1)
            ' The lock applies when the stored date is today or earlier. A later date leaves the
            ' menus untouched.
            If EformatTime(dataArr(0)) <= Today.Date Then
                'Bloquea el programa.
                Main.mnuventas.Visible = False
                Main.mnucaja.Visible = False
                Main.mnubuscarT.Visible = False
                Main.mnureportes.Visible = False

                MsgBox("¡Su programa ha sido bloqueado por falta de pago!" & vbNewLine & "Comuniquese con: " & vbNewLine & dataArr(2), MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, "Licencia Bloqueda por pago")
                Dim clv1 As String = InputBox("¡Introduzca su clave de desbloqueo!", "Programa Bloqueado por falta de pago")
                ' The comparison ignores case. A cancelled InputBox returns an empty string, which
                ' only matches an empty stored key.
                If clv1.ToUpper = dataArr(1).ToUpper Then
                    Main.mnuventas.Visible = True
                    Main.mnucaja.Visible = True
                    Main.mnubuscarT.Visible = True
                    Main.mnureportes.Visible = True
                    MsgBox("¡Programa desbloqueado satisfactoriamente!", MsgBoxStyle.Information Or MsgBoxStyle.SystemModal, "Programa Desbloqueado")
                    ' Deleting the file after a correct key means later calls exit at the
                    ' existence check.
                    My.Computer.FileSystem.DeleteFile(file1)
                Else
                    MsgBox("¡Comuniquese con " & dataArr(2) & "!", MsgBoxStyle.Question Or MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, "Bloqueado por falta de pago")
                    Dim notImp = New Fiscales
                    ' On a wrong key the menus stay hidden, and Set_CerrarPuertos is called on a
                    ' new Fiscales with ImpFact.
                    notImp.Set_CerrarPuertos(ImpFact.ToString)
                End If
            End If
        Catch ex As Exception
            ' The file is closed here because an error can happen before the FileClose after the
            ' read loop.
            FileClose(1)
        End Try
    End Sub

    Friend Function Save_RETENCIÓN_line(ByVal sss1 As String, ByVal eLineup As String) As Boolean
        ' Creates the Update folder first so the append below has somewhere to write.
        If My.Computer.FileSystem.DirectoryExists(RutaMain.ToString & "Update\") = False Then
            My.Computer.FileSystem.CreateDirectory(RutaMain.ToString & "Update\")
        End If
        Try
            FileOpen(1, RutaMain.ToString & "Update\" & sss1 & ".sls", OpenMode.Append)

            ' Each call adds one line marked Sin Procesar, followed by a tab and the given text,
            ' to Update\<sss1>.sls.
            PrintLine(1, "Sin Procesar" & vbTab & eLineup)
            FileClose(1)
            Return True
        Catch ex As Exception
            ' On failure the error number and message go to Errores_locales and the result is
            ' False. Finally closes file 1 on both paths.
            Call Errores_locales(Err.Number, ex.Message, "Guardando Relación")
            Return False
        Finally
            FileClose(1)
        End Try
    End Function

End Module

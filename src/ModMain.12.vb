' Gathers shared helpers for the main module: a remote version lookup, a check of an e-mail text
' box, receipt printing, one-line settings files, balloon tips and help pages, grid shading, image
' resizing, importing combo files into the database, and tax and order queries. Receipt printing
' takes one of two paths, chosen by the global Pfiscal flag. The database methods share the
' module-wide CoN, MyCommand, MyAdapter and MyData. They proceed only after ConectaLe succeeds,
' and close through CN_Close on both success and error. The legacy file helpers all use file
' number 1, so none of them may run while another holds that number open.
Imports System.Net
Imports System.Text
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Module ModMain
    '''<summary>
    ''' Esta función devuelve la Version del Producto Posteada-
    '''</summary>
    Friend Function VersionProductoDordaBex(ByVal alove As String) As String
        ' Downloads an XML catalogue and flattens it into one string, then returns the value whose
        ' element name shares its first six characters with alove. Every failure returns "No
        ' Disponible", whether it is a network error, a parse error or no match.
        Dim xi As WebRequest = WebRequest.Create("http://www.softvendor.example/vistas/productos/sist1.xml")
        Dim sB1 As New StringBuilder
        Try
            Using WR1 As WebResponse = xi.GetResponse
                Dim sTRE1 As System.IO.Stream = WR1.GetResponseStream

                ' Bueno pues aqui vamos a bajarnos el fichero.xml, como si estuviesemos leyendo un fichero.txt
                Dim xm1 As New XmlDocument
                Dim l1 As New XmlTextReader(sTRE1)
                ' Clearing the resolver stops the reader from fetching external DTDs or entities
                ' that the remote document references.
                l1.XmlResolver = Nothing
                Dim fr1 As String = ""
                ' Each element start stores the prefix "//name" plus a tab, and each text node
                ' appends that prefix, its value and "//". So
                ' <PRD001>1.2</PRD001><PRD002>2.0</PRD002> builds
                ' "//PRD001<tab>1.2////PRD002<tab>2.0//".
                While l1.Read
                    Select Case l1.NodeType
                        Case XmlNodeType.Element
                            fr1 = "//" & l1.Name & vbTab
                        Case XmlNodeType.Text
                            sB1.Append(fr1 & l1.Value & "//")
                        Case XmlNodeType.EndElement
                    End Select
                End While

                ' Empty only when the document had no text nodes at all.
                If sB1.Length < 1 Then Return "No Disponible"

                ' consigues el producto contenido en el vector
                Dim vFat1(10) As String
                Dim vFat2(10) As String
                ' The array from Split replaces the 11-slot one. The loop below reads indices 0 to
                ' 10, so a catalogue that splits into fewer than eleven pieces throws, and the
                ' empty Catch turns that into "No Disponible".
                vFat1 = Split(sB1.ToString, "//")
                Dim ChoqueCall As String = "No Disponible"
                For i As Integer = 0 To 10
                    ' Compares prefixes, and the last match wins. For alove "PRD001-X" the piece
                    ' "PRD001<tab>1.2" matches and yields "1.2". An empty alove matches the empty
                    ' pieces, and reading index 1 of their one-element split throws, which ends in
                    ' "No Disponible".
                    If Left(vFat1(i), 6) = Left(alove, 6) Then
                        vFat2 = Split(vFat1(i), vbTab)
                        ChoqueCall = vFat2(1)
                    End If
                Next
                Return ChoqueCall
            End Using
        Catch ex As Exception
        End Try
        Return "No Disponible"
    End Function
    Friend Function checkMail(ByVal OB As Object) As Boolean
        Dim oB5 As New TextBox
        oB5 = OB
        If oB5.Text.Length < 7 Then
            MsgBox("¡El correo Electrónico es Obligatorio!", MsgBoxStyle.Exclamation, "Datos Incompletos")
            oB5.Focus()
            Return False
        End If
        If InStr(oB5.Text, "@") = 0 Then
            MsgBox("¡El correo Electrónico escrito esta Incorrecto!", MsgBoxStyle.Exclamation, "Datos Incompletos")
            oB5.Focus()
            Return False
        End If
        If InStr(oB5.Text, ",") > 0 Then
            MsgBox("¡El caracter "","" No esta permitido, para separar utilice "";""!", MsgBoxStyle.Exclamation, "Caracter No Valido")
            oB5.Focus()
            Return False
        End If
        oB5.Text = Replace(Replace(oB5.Text.ToLower.ToLower, " ", ""), "'", "")
        Return True
    End Function
    Friend Function RecibosGenerales(ByVal NroRecibo As Integer, ByVal alldata As Object) As String
        Dim IsPos As Boolean = False
        If ImpReci.ToString = "Selección de Impresoras Instaladas" Then IsPos = False

        If Pfiscal Then IsPos = True

        ' Pfiscal alone decides the printer path. Non-fiscal receipts go through Facturacion using
        ' tipoRecibo, and fiscal receipts through Fiscales on the ImpFact printer.
        If Pfiscal = False Then
            Dim FC1 As New Facturacion
            Return FC1.RecibosAll(tipoRecibo.ToString, NroRecibo, alldata)
        Else
            Dim FC2 As New Fiscales
            Return FC2.Set_ReciboAll(ImpFact.ToString, NroRecibo, alldata)
        End If
    End Function
    ''' <summary>
    ''' Takes "|"-separated records. The loop stops one short of the last piece, so the input is
    ''' expected to end with "|". Any exception, such as a record with fewer than five "*" fields,
    ''' abandons the remaining records and returns False, even if some already printed.
    ''' </summary>
    Friend Function ReciboAllPos(ByVal nvaouchers As String) As Boolean
        Dim POT As New MchSePotocols
        Dim nro As String = ""
        If nvaouchers = "" Then Return False
        Dim myt() As String = Split(nvaouchers, "|")
        Dim cont_recibo As Integer = 0
        Try
            For p As Integer = 0 To UBound(myt) - 1
                Dim fg1() As String = Split(myt(p), vbTab)
                nro = fg1(0)
                Dim xar() As String = Split(nro, "*")
                ' The fifth "*" field is a path stored without its drive colon.
                ' "C\\recibos\\r1.txt" becomes "C\recibos\r1.txt" and then "C:\recibos\r1.txt".
                nro = xar(4)
                Dim vol2 As String = Replace(nro, "\\", "\")
                vol2 = Left(vol2, 1) & ":" & Mid(vol2, 2)
                Dim vol1 As String = vol2
                If Pfiscal = False Then
                    Dim Facturar2 As New Facturacion
                    ' On the non-fiscal path ReciboPos returns an Integer that is added as-is,
                    ' while the fiscal path counts each True as one.
                    cont_recibo += Facturar2.ReciboPos(ImpPedi.ToString, vol2)
                Else
                    ' The pause comes before every fiscal receipt, including the first, so five
                    ' receipts take at least ten seconds.
                    Threading.Thread.Sleep(2000)  '2 segundos de espera
                    Dim CG3 As New Fiscales
                    Dim resp_RPOS As Boolean = CG3.Set_RecibosPOS(ImpFact.ToString, vol2)
                    If resp_RPOS Then cont_recibo += 1
                End If
            Next
            ' Returns True if at least one receipt was counted.
            If cont_recibo >= 1 Then Return True Else Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the .cpl file in the company data folder with a single line, the marker "Ü"
    ''' followed by the lowercased text. It returns False if the open or write throws, for example
    ''' when file number 1 is already in use.
    ''' </summary>
    Friend Function Save_ListaSAFE_validado(ByVal what_save As String, ByVal ento As String) As Boolean
        Try
            FileOpen(1, RutaMain.ToString & EmpFolder & "data\" & ento & ".cpl", OpenMode.Output)
            PrintLine(1, "Ü" & what_save.ToLower)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads every line but keeps only the last, dropping its first character, which is the marker
    ''' written by the save method. An empty file yields "" and any error yields Nothing, so callers
    ''' can tell a missing file from an empty one.
    ''' </summary>
    Friend Function Open_ListaSAFE_validado(ByVal ento As String) As String
        Dim myerw As String = ""
        Try
            FileOpen(1, RutaMain.ToString & EmpFolder & "data\" & ento & ".cpl", OpenMode.Input)
            Do While Not EOF(1)
                myerw = Mid(LineInput(1), 2)
            Loop
            FileClose(1)
            Return myerw
        Catch ex As Exception
            FileClose(1)
            Return Nothing
        End Try
    End Function
    ' The last balloon of TopText or MensajeEmergenteTopText, disposed when the next one is shown.
    Private TopTextTip As ToolTip
    ''' <summary>
    ''' Disposes the previous balloon before creating the new one, so at most one stays alive. A
    ''' positive als is the display time in milliseconds, and zero shows the tip without a timeout.
    ''' If lug cannot be cast to a window, the error is swallowed and nothing shows.
    ''' </summary>
    Friend Sub TopText(ByVal msg As String, ByVal lug As Object, Optional ByVal als As Integer = 0)
        If TopTextTip IsNot Nothing Then TopTextTip.Dispose()
        Dim xb As New ToolTip
        TopTextTip = xb
        Try
            xb.IsBalloon = True
            xb.ToolTipIcon = ToolTipIcon.Info
            If als > 0 Then
                xb.Show(msg, CType(lug, IWin32Window), als)
            Else
                xb.Show(msg, CType(lug, IWin32Window))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The key "LoNuevo" opens the Lomasnuevo address in web1, but only when a network is
    ''' available, and errors are swallowed. Any other key opens the local help page
    ''' "Ayuda\&lt;key&gt;.htm".
    ''' </summary>
    Friend Sub Showhelp1(ByVal dima As String, Optional ByVal anclaje As String = "")
        If dima = "LoNuevo" Then
            If My.Computer.Network.IsAvailable Then
                Try
                    web1.Text = "Ultimas modificaciones del Producto"
                    web1.EsconderBarra(False)
                    web1.wbro1.Navigate(Lomasnuevo)
                    web1.Show()
                Catch ex As Exception
                End Try
            End If

        Else
            Dim lina As String = RutaMain.ToString & "Ayuda\" & dima & ".htm"
            ' The existence check runs on the bare file path, and anclaje (for example "#tema") is
            ' appended only when navigating.
            If My.Computer.FileSystem.FileExists(lina) Then
                web1.Text = "Ayuda Sistemas DordaBex - Gym  Vers. 1.0.10 Tema (" & dima & ")"
                web1.EsconderBarra(False)
                web1.wbro1.Navigate(lina & anclaje)
                web1.Show()
            Else
                MsgBox("¡No se ha encontrado el Indice de Ayuda!", MsgBoxStyle.Exclamation, "Ayuda Local")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shades rows alternately, starting with cosa1 on row 0, then white on row 1, cosa1 on row 2,
    ''' and so on. Colours are set on every cell's own style, so they override row and column
    ''' defaults. Errors such as a null grid are swallowed.
    ''' </summary>
    Friend Sub ColorearInterFilas(ByVal spp As DataGridView, ByVal cosa1 As Color)
        Try
            Dim iar3 As Boolean = False
            For i1 As Integer = 0 To spp.Rows.Count - 1
                Dim cols As Integer
                If iar3 = False Then
                    For cols = 0 To spp.ColumnCount - 1
                        spp.Item(cols, i1).Style.BackColor = cosa1
                    Next
                    iar3 = True
                Else
                    For cols = 0 To spp.ColumnCount - 1
                        spp.Item(cols, i1).Style.BackColor = Color.White
                    Next
                    iar3 = False
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Colours every cell of row nfilas. An out-of-range row index throws on the first cell, and
    ''' the swallowed exception leaves the grid unchanged.
    ''' </summary>
    Friend Sub ColorearUnaLinea(ByVal spp As DataGridView, ByVal nfilas As Integer, ByVal cosa1 As Color)
        Try
            Dim cols As Integer
            For cols = 0 To spp.ColumnCount - 1
                spp.Item(cols, nfilas).Style.BackColor = cosa1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Scales an image to fit inside ancho by alto while keeping its proportions. It centres the
    ''' result on a white canvas and saves it as JPEG at UBICACIONsAVED, replacing any existing
    ''' file. An empty or Nothing path returns False. Loading the source happens before the Try, so
    ''' an unreadable source propagates to the caller.
    ''' </summary>
    Friend Function CambiarImagePr(ByVal IMGNAME As String, ByVal ancho As Integer, ByVal alto As Integer, ByVal UBICACIONsAVED As String) As Boolean
        If IMGNAME = Nothing Or UBICACIONsAVED = Nothing Then Return False
        ' Hay que pasarle el ancho y el alto que queremos que tenga la copia
        Dim img As New Bitmap(IMGNAME)

        '' Ahora creamos la instancia de la imagen con las nuevas dimensiones.
        Dim newAncho As Integer = ancho
        Dim newAlto As Integer = alto
        Dim copy As New Bitmap(newAncho, newAlto)

        '' Obtenemos el objeto grafico del nuevo bitmap
        Dim grafico As Graphics = Graphics.FromImage(copy)
        Try
            Dim nuevoAnchoImg As Integer
            Dim nuevoAltoImg As Integer
            Dim xImg1 As Integer
            Dim yImg1 As Integer
            '' Ahora procedemos a usar nuestra imagen original para crear a partir
            ' de ella las nuevas dimensiones.
            If img.Width / img.Height > ancho / alto Then
                '' Ahora obtenemos la proporcion entre el alto y el factor de conversion.
                nuevoAltoImg = newAncho * img.Height / img.Width
                nuevoAnchoImg = newAncho
                yImg1 = alto / 2 - nuevoAltoImg / 2
                xImg1 = 0
            Else
                nuevoAnchoImg = newAlto * img.Width / img.Height
                nuevoAltoImg = newAlto
                xImg1 = ancho / 2 - nuevoAnchoImg / 2
                yImg1 = 0
            End If
            grafico.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            grafico.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            '' Limpiamos el fondo del grafico y los establecemos en blanco
            grafico.Clear(Color.White)

            '' Procededos a cargar la imagen desde el archivo usando el objeto grafico
            grafico.DrawImage(img, New Rectangle(xImg1, yImg1, nuevoAnchoImg, nuevoAltoImg), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
            img.Dispose()
            grafico.Dispose()
            '' Si todo va bien hasta aqui, ya tenemos en nuestra instancia copy el bitmap
            ' con las nuevas dimensiones. Ahora vamos a guardarlo en un archivo.
            Dim nuevaImg As New Bitmap(copy)
            copy.Dispose()
            ' FileMode.Create truncates an existing file, so a failed Save can leave a partial
            ' JPEG behind.
            Using Archivo As New IO.FileStream(UBICACIONsAVED, IO.FileMode.Create)
                nuevaImg.Save(Archivo, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using
            '' Por ultimo, limpiamos memoria de las instancias de la clase

            nuevaImg.Dispose()
            Return True
        Catch ex As Exception
            img.Dispose()
            grafico.Dispose()
            copy.Dispose()
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' For every product with pden '1' that has a "CB&lt;pcode&gt;.lss" file in the company data
    ''' folder, it imports that file. The file is deleted only when the import reports success, so a
    ''' failed file is retried on the next run. Returns True only if at least one file was migrated,
    ''' and False when the connection fails.
    ''' </summary>
    Friend Function migradorCombos() As Boolean
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select pcode FROM productos where pden ='1';"
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim cont1 As Integer = 0
            If MyData.Rows.Count > 0 Then
                For a As Integer = 0 To MyData.Rows.Count - 1
                    If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Data\CB" & MyData.Rows(a).Item("pcode").ToString & ".lss") = True Then
                        If ABuscaComb(MyData.Rows(a).Item("pcode").ToString) = True Then
                            If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Data\CB" & MyData.Rows(a).Item("pcode").ToString & ".lss") Then My.Computer.FileSystem.DeleteFile(RutaMain.ToString & EmpFolder & "Data\CB" & MyData.Rows(a).Item("pcode").ToString & ".lss")
                            cont1 += 1
                        End If
                    End If
                Next

            End If
            CN_Close(CoN)
            If cont1 > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the tab-separated .lss file and inserts one combosS row per line whose first field is
    ''' "º", using today's date and 0 for cventa2. Decimal commas become dots, so "12,50" is stored
    ''' as "12.50". Returns True once the whole file is read, whatever each insert returned. A line
    ''' with fewer than eight fields throws and returns False, and the file is then kept.
    ''' </summary>
    Private Function ABuscaComb(ByVal ante As String) As Boolean
        Dim tl1 As String = RutaMain.ToString & EmpFolder & "Data\CB" & ante & ".lss"
        Try
            FileOpen(1, tl1, OpenMode.Input)
            Do While Not EOF(1)
                Dim beta(13) As String
                beta = Split(LineInput(1), vbTab)
                ' Field mapping: 3 is the description, 2 the component code, 6 pdepaid (through
                ' Val), 7 the department, 4 the cost, 5 the sale price and 1 the percentage. The
                ' combo's own code ante fills ccode1.
                If beta(0) = "º" Then
                    If CrearVarios("INSERT INTO combosS(cdescribe, ccode1, ccode2, pdepaid, cdepartamento, ccosto, cventa1, cporc1, cventa2, cfechaV) VALUES('" & MySqlHelper.EscapeString(beta(3)) & "', '" & MySqlHelper.EscapeString(Replace(ante, "'", "")) & "', '" & MySqlHelper.EscapeString(Replace(beta(2), "'", "")) & "', '" & Val(beta(6)) & "', '" & MySqlHelper.EscapeString(beta(7)) & "', '" & MySqlHelper.EscapeString(Replace(beta(4), ",", ".")) & "', '" & MySqlHelper.EscapeString(Replace(beta(5), ",", ".")) & "', '" & MySqlHelper.EscapeString(Replace(beta(1), ",", ".")) & "', " & Replace(0, ",", ".") & ", '" & FechaFormatedYMD(Today.Date) & "');", 0) Then
                        Dim cont1 As Integer
                        cont1 += 1
                    End If
                End If
            Loop
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        Finally
            FileClose(1)
        End Try
    End Function
    ''' <summary>
    ''' A deadonde of 4 reads scosto from servicios by scode, and any other value reads pcosto from
    ''' productos by pcode. Returns the first row's value after Reemplazardecimales. No row, no
    ''' connection and errors all return 0, the same as a real zero cost.
    ''' </summary>
    Public Function UpdatePriceCosto(ByVal bfind As String, ByVal deadonde As Integer) As Double
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return 0
        MyData = New DataTable
        MyCommand.Connection = CoN
        If deadonde = 4 Then '  servi
            MyCommand.CommandText = "select scosto from servicios where scode ='" & MySqlHelper.EscapeString(bfind) & "';"
        Else
            MyCommand.CommandText = "select pcosto from productos where pcode ='" & MySqlHelper.EscapeString(bfind) & "';"
        End If
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim cconsulta As Double
            If MyData.Rows.Count > 0 Then
                If deadonde = 4 Then '  servi
                    cconsulta = Reemplazardecimales(MyData.Rows(0).Item("scosto").ToString)
                Else
                    cconsulta = Reemplazardecimales(MyData.Rows(0).Item("pcosto").ToString)
                End If
            Else
                cconsulta = 0
            End If
            CN_Close(CoN)
            Return cconsulta
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Codes 0 to 2 are the three taxpayer categories without withholding, and codes 3 to 5 are the
    ''' same categories with IsAgenteRetIva set. Only codes 0 and 3 set IsContribuyente. Any other
    ''' code falls back to code 0's settings.
    ''' </summary>
    Friend Sub CoContribuy(ByVal lup As Integer)
        If lup = 0 Then 'Contribuyente Ordinario.
            IsContribuyente = True
            IsAgenteRetIva = False
            MyContribuyentE = 0
        ElseIf lup = 1 Then 'Contribuyente Formal.
            IsContribuyente = False
            IsAgenteRetIva = False
            MyContribuyentE = 1
        ElseIf lup = 2 Then 'No Contribuyente, No Responsable.
            IsContribuyente = False
            IsAgenteRetIva = False
            MyContribuyentE = 2
        ElseIf lup = 3 Then 'Contribuyente Ordinario.
            IsContribuyente = True
            IsAgenteRetIva = True
            MyContribuyentE = 3
        ElseIf lup = 4 Then 'Contribuyente Formal.
            IsContribuyente = False
            IsAgenteRetIva = True
            MyContribuyentE = 4
        ElseIf lup = 5 Then 'No Contribuyente, No Responsable.
            IsContribuyente = False
            IsAgenteRetIva = True
            MyContribuyentE = 5
        Else
            IsContribuyente = True
            IsAgenteRetIva = False
            MyContribuyentE = 0
        End If
    End Sub
    ''' <summary>
    ''' Country codes 32, 170 and 214 have labels only for lup 0 and 1. Code 862 and every unlisted
    ''' code share the same six labels. Any lup without a label returns "".
    ''' </summary>
    Friend Function ElTipo_Contribuyente(ByVal lup As Short, ByVal Midpais As Integer) As String
        If Midpais = 32 Then
            If lup = 0 Then 'Contribuyente Ordinario.
                Return "REGIMEN GENERAL (RESPONSABLE INSCRIPTO)"
            ElseIf lup = 1 Then 'Contribuyente Formal.
                Return "REGIMEN SIMPLIFICADO (MONOTRIBUTISTA)"
            Else
                Return ""
            End If
        ElseIf Midpais = 170 Then
            If lup = 0 Then 'Contribuyente Ordinario.
                Return "REGIMEN COMUN"
            ElseIf lup = 1 Then 'Contribuyente Formal.
                Return "REGIMEN SIMPLIFICADO"
            Else
                Return ""
            End If

        ElseIf Midpais = 862 Then
            If lup = 0 Then 'Contribuyente Ordinario.
                Return "CONTRIBUYENTE ORDINARIO"
            ElseIf lup = 1 Then 'Contribuyente Formal.
                Return "CONTRIBUYENTE FORMAL"
            ElseIf lup = 2 Then 'No Contribuyente, No Responsable.
                Return "CONTRIBUYENTE NO SUJETO"
            ElseIf lup = 3 Then 'Contribuyente Ordinario.
                Return "CONTRIBUYENTE ORDINARIO Y AGT. DE RETENCION"
            ElseIf lup = 4 Then 'Contribuyente Formal.
                Return "CONTRIBUYENTE FORMAL Y AGT. DE RETENCION"
            ElseIf lup = 5 Then 'No Contribuyente, No Responsable.
                Return "CONTRIBUYENTE NO SUJETO Y AGT. DE RETENCION"
            Else
                Return ""
            End If
        ElseIf Midpais = 214 Then
            If lup = 0 Then 'Contribuyente Ordinario.
                Return "FISCAL"
            ElseIf lup = 1 Then 'Contribuyente Formal.
                Return "NO FISCAL"
            Else
                Return ""
            End If
        Else

            If lup = 0 Then 'Contribuyente Ordinario.
                Return "CONTRIBUYENTE ORDINARIO"
            ElseIf lup = 1 Then 'Contribuyente Formal.
                Return "CONTRIBUYENTE FORMAL"
            ElseIf lup = 2 Then 'No Contribuyente, No Responsable.
                Return "CONTRIBUYENTE NO SUJETO"
            ElseIf lup = 3 Then 'Contribuyente Ordinario.
                Return "CONTRIBUYENTE ORDINARIO Y AGT. DE RETENCION"
            ElseIf lup = 4 Then 'Contribuyente Formal.
                Return "CONTRIBUYENTE FORMAL Y AGT. DE RETENCION"
            ElseIf lup = 5 Then 'No Contribuyente, No Responsable.
                Return "CONTRIBUYENTE NO SUJETO Y AGT. DE RETENCION"
            Else
                Return ""
            End If
        End If

    End Function
    ''' <summary>
    ''' Runs only when a network is available, passes RifEmpresa and False, and ignores any
    ''' exception.
    ''' </summary>
    Friend Sub ElprotoMilaloncito()
        If My.Computer.Network.IsAvailable Then
            Try
                Dim a1 As New ParamOnlyDordaBex
                a1.YesIniciarParamDataD3All(RifEmpresa.ToString, False)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Finds open orders (status 0, type 0) with a zero total whose jfecha differs from the text of
    ''' the main form's LblFecaja label, and takes the first row's jid. Returns 0 when there is
    ''' none, when the connection or query fails, or when VerificarSiexisteMediodePagoPrevio reports
    ''' True for that id.
    ''' </summary>
    Friend Function BuscarEnPedidosOciosos() As Integer
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return 0
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim luyo1 As String = " where jstatus=0 and jtotal=0 and jtipo=0 and jfecha<>'" & MySqlHelper.EscapeString(My.Forms.Main.LblFecaja.Text) & "'"
        MyCommand.CommandText = "select jid from listadopedidos" & luyo1
        MyAdapter.SelectCommand = MyCommand
        Try
            Dim lastcode As Integer = 0
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then lastcode = Val(MyData.Rows(0).Item("jid").ToString)
            CN_Close(CoN)
            If VerificarSiexisteMediodePagoPrevio(lastcode, 0) Then lastcode = 0 : Return 0
            Return lastcode
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of open orders (status 0, type 0) with a positive total. A failed
    ''' connection or query also returns 0, the same as having none.
    ''' </summary>
    Friend Function BuscarPedidosConProductos() As Integer
        If Not ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then Return 0
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim luyo1 As String = " where jstatus=0 and jtipo=0 and jtotal>0"
        MyCommand.CommandText = "select jid from listadopedidos " & luyo1 & ";"
        MyAdapter.SelectCommand = MyCommand
        Dim lastcode As Integer = 0
        Try
            MyAdapter.Fill(MyData)
            lastcode = MyData.Rows.Count
            CN_Close(CoN)
            Return lastcode
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function
End Module

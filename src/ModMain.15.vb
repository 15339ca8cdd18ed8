' Sets up a sales-line grid and writes purchase-book and sales-header rows to MySQL. ELocal_inicia
' gives a DataGridView a fixed column layout, hides internal columns based on the touch-menu and
' alternate-currency flags, and restores column widths from a local file.
' BuscarDocumentoEnLibrodeCompras and Inst_Add_LibroCompras read and write the lbcompras table and
' normalize the supplier rif the same way, so a lookup can find a row that was inserted earlier.
' Inst_int_Ventas inserts one VENTAS row and retries once after showing a progress dialog. The
' lookup and the sales insert each build their own connection from the same shared server,
' database, credential and timeout settings.
Imports MySql.Data.MySqlClient
Imports System.MidpointRounding
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports zxing
Imports System.Drawing.Imaging
Imports System.Threading

Partial Module ModMain


    ''' <summary>
    ''' Prepares a DataGridView that is passed in as Object; the cast throws if obji is not a
    ''' DataGridView. Columns are addressed by position throughout, so the order in which they are
    ''' added here is the index contract for any code that reads cells by number.
    ''' </summary>
    Friend Sub ELocal_inicia(obji As Object)


        With CType(obji, DataGridView)
            ' A grid with more than one column counts as already set up and is left untouched, so
            ' repeated calls don't duplicate or reset columns. A grid with zero or one column is
            ' cleared and rebuilt.
            If .ColumnCount > 1 Then Exit Sub
            .Columns.Clear()
            ' This is the Add(name, header) overload: the integer becomes the column name ("0",
            ' "1", ...) and the text becomes the visible header. Indexes 0 to 37 give 38 columns.
            .Columns.Add(0, "Cantidad")
            .Columns.Add(1, "Codigo")
            .Columns.Add(2, "Detalle")
            ' The price and subtotal headers include the currency text from Mone; the full-price
            ' columns 34 and 35 use Monex1 instead.
            .Columns.Add(3, "Precio " & Mone.ToString)
            .Columns.Add(4, "Sub Total " & Mone.ToString)
            .Columns.Add(5, "Impuesto")
            .Columns.Add(6, "Medida")
            .Columns.Add(7, GarantiaCampo.ToString)
            .Columns.Add(8, "Departamento")
            .Columns.Add(9, "Otros")
            .Columns.Add(10, "Seriales")
            .Columns.Add(11, "Costo")
            .Columns.Add(12, "Obligar")
            .Columns.Add(13, "CCE")
            .Columns.Add(14, "VenceLote")
            .Columns.Add(15, "Ubica")
            .Columns.Add(16, "Desc")
            .Columns.Add(17, "Comi")
            .Columns.Add(18, "Lote")
            .Columns.Add(19, "F.Lote")
            .Columns.Add(20, "T")
            .Columns.Add(21, "C")
            .Columns.Add(22, "Pres")
            .Columns.Add(23, "Qty")
            .Columns.Add(24, "Utcode")
            .Columns.Add(25, "VTax")
            .Columns.Add(26, "IDMultiSell")
            .Columns.Add(27, "Thirds")
            .Columns.Add(28, "Referencia")
            .Columns.Add(29, "Sub-Departamento")
            .Columns.Add(30, "Devuelto")
            .Columns.Add(31, "Id Afiliado")
            .Columns.Add(32, "Clave Afiliado")
            .Columns.Add(33, "FechaProxima")
            .Columns.Add(34, "Precio Full " & Monex1.ToString)
            .Columns.Add(35, "Total Full " & Monex1.ToString)
            .Columns.Add(36, "IdSignatureItem")
            .Columns.Add(37, "Qty Piezas")
            ' Columns 36 and 37 are hidden in every mode.
            .Columns.Item(37).Visible = False
            .Columns.Item(36).Visible = False


            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(34).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(35).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ' Touch-menu mode hides detail columns such as measure, department, serials, location,
            ' discount, commission and lot. In that mode the alternate-currency columns 34 and 35
            ' are shown when PvpEnOtraMOneda is on and otherwise keep the visibility they were
            ' added with. Outside touch mode they are always hidden.
            If PermitirMenuTactil = True Then
                If PvpEnOtraMOneda = True Then

                    .Columns.Item(34).Visible = True
                    .Columns.Item(35).Visible = True
                End If

                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False
                .Columns(10).Visible = False
                .Columns(15).Visible = False
                .Columns(16).Visible = False
                .Columns(17).Visible = False
                .Columns(18).Visible = False
                .Columns(22).Visible = False
                .Columns(23).Visible = False
                .Columns(24).Visible = False
                .Columns(25).Visible = False
                .Columns(26).Visible = False
            Else
                .Columns.Item(34).Visible = False
                .Columns.Item(35).Visible = False
            End If

            ' These columns (cost, flags, lot date, third-party, reference, affiliate data, next
            ' date) are hidden regardless of mode.
            .Columns.Item(11).Visible = False
            .Columns.Item(12).Visible = False
            .Columns.Item(13).Visible = False
            .Columns.Item(14).Visible = False
            .Columns.Item(19).Visible = False
            .Columns.Item(20).Visible = False
            .Columns.Item(21).Visible = False
            .Columns.Item(27).Visible = False
            .Columns.Item(28).Visible = False
            .Columns.Item(29).Visible = False
            .Columns.Item(30).Visible = False
            .Columns.Item(31).Visible = False
            .Columns.Item(32).Visible = False
            .Columns.Item(33).Visible = False
            ' Holds one width per column: 38 slots for indexes 0 to 37. CountVar starts at 0, the
            ' Integer default.
            Dim var(37) As Integer
            Dim CountVar As Integer
            ' Saved widths are read from B2S1LI.DAT under RutaLocal, one number per line in column
            ' order. Without the file the grid keeps its default widths.
            If My.Computer.FileSystem.FileExists(RutaLocal.ToString & "B2S1LI.DAT") = True Then
                Try

                    FileOpen(1, RutaLocal.ToString & "B2S1LI.DAT", OpenMode.Input)
                    Do While Not EOF(1)

                        ' Val turns each line into a number, giving 0 for non-numeric text, and
                        ' the Double is rounded into the Integer slot. A file with more than 38
                        ' lines overruns var and throws, which sends control to the fallback
                        ' widths.
                        var(CountVar) = Val(LineInput(1))
                        CountVar = CountVar + 1
                    Loop

                    ' Every column takes the width from its slot; slots the file did not fill are
                    ' still 0.
                    For CountVar = 0 To .ColumnCount - 1

                        .Columns.Item(CountVar).Width = Val(var(CountVar))
                    Next

                    FileClose(1)
                Catch ex As Exception
                    ' Any failure while reading or applying widths sets fixed widths for columns 0
                    ' to 20 only; columns 21 to 37 keep whatever width they already had.
                    .Columns.Item(0).Width = 100
                    .Columns.Item(1).Width = 50
                    .Columns.Item(2).Width = 220
                    .Columns.Item(3).Width = 100
                    .Columns.Item(4).Width = 50
                    .Columns.Item(5).Width = 70
                    .Columns.Item(6).Width = 60
                    .Columns.Item(7).Width = 100
                    .Columns.Item(8).Width = 100
                    .Columns.Item(9).Width = 100
                    .Columns.Item(10).Width = 100
                    .Columns.Item(11).Width = 0
                    .Columns.Item(12).Width = 50
                    .Columns.Item(13).Width = 50
                    .Columns.Item(14).Width = 50
                    .Columns.Item(15).Width = 0
                    .Columns.Item(16).Width = 0
                    .Columns.Item(17).Width = 0
                    .Columns.Item(18).Width = 0
                    .Columns.Item(19).Width = 0
                    .Columns.Item(20).Width = 0
                Finally
                    ' File number 1 is closed again here so the handle is released even when the
                    ' loop throws before the close inside the Try.
                    FileClose(1)
                End Try
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns True when at least one lbcompras row matches. Any connection or query error is
    ''' logged and thrown to the caller.
    ''' </summary>
    Friend Function BuscarDocumentoEnLibrodeCompras(nref As Integer, ndate As String, nrodoc As String, nproveerif As String) As Boolean
        ' Connection settings come from shared module values; each call opens and disposes its own
        ' connection.
        Dim MyConnectStringBuilder As New MySqlConnectionStringBuilder
        MyConnectStringBuilder.Server = Ser_localHost
        MyConnectStringBuilder.Database = DBGlobal
        MyConnectStringBuilder.UserID = UserD3xDRoot
        MyConnectStringBuilder.Password = PassD3xDRoot
        MyConnectStringBuilder.ConnectionTimeout = TimeOutMainSql
        Try
            Dim SelecCount As Boolean = False
            Using MyconnectLBF As New MySqlConnection(MyConnectStringBuilder.ToString)
                MyconnectLBF.Open()
                Dim strFiWhere As String = "lbfecha=@lbfecha and " _
                    & "lbnfac=@lbnfac and lbrif=@lbrif"
                ' A positive reference replaces the whole filter with a match on lbref alone, and
                ' date, document number and rif are ignored. With nref 0 or negative, all three of
                ' those fields must match.
                If nref > 0 Then
                    strFiWhere = "lbref=" & nref
                End If
                Dim insFactura As String = "SELECT lbref FROM lbcompras WHERE " & strFiWhere
                Dim cmdF As New MySqlCommand(insFactura, MyconnectLBF)
                ' The parameters are bound in both cases. The reference-only query doesn't use
                ' them, but their values are still computed, so ndate and nproveerif are evaluated
                ' either way.
                cmdF.Parameters.AddWithValue("@lbfecha", FechaFormatedYMD(ndate))
                cmdF.Parameters.AddWithValue("@lbnfac", nrodoc & "")
                ' Hyphens are removed to match how Inst_Add_LibroCompras stores lbrif, so J-123
                ' and J123 compare equal. A Nothing rif throws here and reaches the caller.
                cmdF.Parameters.AddWithValue("@lbrif", nproveerif.Replace("-", ""))
                Using ReadSelec As MySqlDataReader = cmdF.ExecuteReader
                    ' The reader is drained and any returned row sets the flag; neither the row
                    ' count nor the lbref values are used.
                    While ReadSelec.Read
                        SelecCount = True
                    End While
                    MyconnectLBF.Close()
                End Using
            End Using
            Return SelecCount
        Catch ex As Exception
            Errores_locales("Libro de compras", ex.Message, "Buscando documento")
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Writes one purchase-book row by passing literal SQL to CrearVarios and returns True only
    ''' when CrearVarios returns True. Text fields have quotes removed, are cut to column sizes and
    ''' are escaped; amounts go through PrepararMontosDBLparaDB and dates through FechaFormatedYMD.
    ''' </summary>
    Public Function Inst_Add_LibroCompras(lbref As String, lbfecha As String,
                                       lbfechaa As String, lbrif As String,
                                       lbnombre As String, lbnfac As String,
                                       lbnnc As String, lbctrl As String,
                                       lbtipo As Integer, lbanula As Integer,
                                       lbnafec As String, lbtotal As Double,
                                       lbtotalImport As Double, lbexento As Double,
                                       lbbase1 As Double, lbiva1 As Double,
                                       lbbase2 As Double, lbiva2 As Double,
                                       lbbase3 As Double, lbiva3 As Double,
                                       lbvaliv1 As Double, lbvaliv2 As Double,
                                        lbvaliv3 As Double, lbbaseimport As Double,
                                       lbivaimport As Double, lbreten As Double,
                                        lBasePercibido As Double, lBaseIgtf As Double,
                                       lrete1 As String, lrete2 As String,
                                       lgasto As Integer, lplanilla As String, lexpediente As String) As Boolean
        '//DESGLOCE2023 AGREGAR EN TABLA DE COMPRAS
        Dim lbbase4 As Double = 0.00
        ' lbbase4, lbiva4 and lbvaliv4 are fixed at 0, so the fourth tax band is always written as
        ' zero.
        Dim lbiva4 As Double = 0.00
        Dim lbvaliv4 As Double = 0.00
        ' The values are matched to columns by position: lBasePercibido fills lbimport1, lBaseIgtf
        ' fills lbimport2, and this zero fills lbimport3.
        Dim totalImpuesto6 As Double = 0.00
        '//DESGLOCE2023 END
        Dim inserInLBC As String = "INSERT INTO lbcompras(lbref,lbfecha,lbfechaa,lbrif," _
                        & "lbnombre,lbnfac,lbnnc,lbctrl,lbtipo,lbanula,lbnafec,lbtotal,lbtotalImport,lbexento," _
                        & "lbbase1,lbiva1,lbbase2,lbiva2,lbbase3,lbiva3,lbbase4,lbiva4,lbvaliv1,lbvaliv2,lbvaliv3,lbvaliv4,lbbaseimport,lbivaimport,lbreten,lbimport1,lbimport2,lbimport3,lrete1,lrete2,lgasto,lplanilla,lexpediente) VALUES(" _
                        & "'" & MySqlHelper.EscapeString(lbref & "") & "','" & MySqlHelper.EscapeString(FechaFormatedYMD(lbfecha) & "") & "','" & MySqlHelper.EscapeString(FechaFormatedYMD(lbfechaa) & "") & "','" & MySqlHelper.EscapeString(Left(lbrif.Replace("'", "").Replace("-", ""), 22)) & "','" _
                        & MySqlHelper.EscapeString(Left(lbnombre.Replace("'", ""), 150)) & "','" & MySqlHelper.EscapeString(Left(lbnfac.Replace("'", ""), 20)) & "','" & MySqlHelper.EscapeString(Left(lbnnc.Replace("'", ""), 20)) & "','" & MySqlHelper.EscapeString(Left(lbctrl.Replace("'", ""), 20)) & "'," _
                        & lbtipo & "," & lbanula & ",'" & MySqlHelper.EscapeString(Left(lbnafec.Replace("'", ""), 20)) & "'," & PrepararMontosDBLparaDB(lbtotal) & "," & PrepararMontosDBLparaDB(lbtotalImport) & "," & PrepararMontosDBLparaDB(lbexento) & "," & PrepararMontosDBLparaDB(lbbase1) & "," & PrepararMontosDBLparaDB(lbiva1) & "," _
                        & PrepararMontosDBLparaDB(lbbase2) & "," & PrepararMontosDBLparaDB(lbiva2) & "," & PrepararMontosDBLparaDB(lbbase3) & "," & PrepararMontosDBLparaDB(lbiva3) & "," & PrepararMontosDBLparaDB(lbbase4) & "," & PrepararMontosDBLparaDB(lbiva4) & "," & PrepararMontosDBLparaDB(lbvaliv1) & "," _
                        & PrepararMontosDBLparaDB(lbvaliv2) & "," & PrepararMontosDBLparaDB(lbvaliv3) & "," & PrepararMontosDBLparaDB(lbvaliv4) & "," & PrepararMontosDBLparaDB(lbbaseimport) & "," & PrepararMontosDBLparaDB(lbivaimport) & "," & PrepararMontosDBLparaDB(lbreten) & "," _
                        & PrepararMontosDBLparaDB(lBasePercibido) & "," & PrepararMontosDBLparaDB(lBaseIgtf) & "," & PrepararMontosDBLparaDB(totalImpuesto6) & ",'" & MySqlHelper.EscapeString(Left(lrete1.Replace("'", ""), 22)) & "','" & MySqlHelper.EscapeString(Left(lrete2.Replace("'", ""), 22)) & "'," & lgasto & ",'" & MySqlHelper.EscapeString(Left(LimpiarINjection(lplanilla), 20)) & "','" & MySqlHelper.EscapeString(Left(LimpiarINjection(lexpediente), 20)) & "')"
        ' Quotes and hyphens are removed from the rif before it is cut to 22 characters, so
        ' "J-12345678-9" is stored as "J123456789", the same form the lookup searches for. lbref
        ' is escaped but not shortened. A Nothing argument for any text field other than lbref
        ' throws when .Replace is called, before CrearVarios runs.
        If CrearVarios(inserInLBC, 0) = True Then
            Return True
        Else
            ' The logged detail is the SQL statement itself, so the log shows the failing values.
            Errores_locales("Libro de compras", inserInLBC, "Almacenando Items de venta")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inserts one VENTAS header row and returns True on success. Most text goes in as parameters,
    ''' while amounts and integer flags are concatenated into the SQL. The fhora argument is not
    ''' used; the time comes from the server's CURTIME().
    ''' </summary>
    Public Function Inst_int_Ventas(fpedid As Integer, fdoc As String,
                                    fcontrol As String, fnafect As String,
                                    fechavende As String, ftipo As String,
                                    fhora As String, clId As Integer,
                                    clname As String, clrif As String,
                                    cldir As String, cltel As String,
                                    msgonFct As String, fcostot As Double,
                                    ftotal As Double, fpdesc As Double,
                                    fprec As Double, fbase1 As Double,
                                    fbase2 As Double, fbase3 As Double,
                                    fbase4 As Double, fexento As Double,
                                    fiva1 As Double, fiva2 As Double,
                                    fiva3 As Double,
                                    fvaliva1 As Double, fvaliva2 As Double,
                                    fvaliva3 As Double,
                                    fbase1T As Double, fbase2T As Double,
                                    fbase3T As Double, fbase4T As Double,
                                    fexentoT As Double, fTotalThirds As Double,
                                    fdesc As Double, frec As Double, FTotCredit As Double, FtcambioA As Double,
                                    fcondicion As String, fvencimiento As String,
                                    ftransporte As String, fidvende As Integer,
                                    fvende As String, fcajas As String,
                                    fcodetipo As String, fserialprinter As String,
                                    fcobros As Double, EntroenCaja As Integer, Fimport As Integer, fuuid As String, fcheckpos As Integer, Fmonel As String, fechaPayCredit As String, TaxIGTF As Double, BsPropina As Double, fpropina2 As Double, Nestation As String, Noperador As String, idnamethirds As Integer) As Boolean

        ' These locals are constants: fMultimoneda4 goes to fmonid, fserial4 to fnumret, fmoneda1
        ' to fncd, and exento6 to fotrimp. base4 and Frete below fill fempty2 and fempty3 with 0.
        Dim fMultimoneda4 As Integer = 0
        Dim fserial4 As String = ""
        Dim fmoneda1 As Double = 0.00
        ' Several arguments fill columns with different names: FtcambioA goes to fameri,
        ' EntroenCaja to fche, FTotCredit to fpco, TaxIGTF to fespec, BsPropina to facumul,
        ' Noperador to fuser, Nestation to fequipo, fserialprinter to ffctcontrol, and DateDefault
        ' to fretisrl. The first 12 characters of lAZz go to fempty, and fretiva, fretpago1 and
        ' fretis are written as 0.
        Dim exento6 As Double = 0.00
        '//DESGLOCE2023
        Dim base4 As Double = 0.00
        ' MySQL computes fdetallepago as SHA2 of fpedid, an underscore and ftotal. Because both
        ' columns come earlier in the value list, MySQL uses this row's values: fpedid 15 hashes
        ' "15_" followed by the stored total. fdate and fdatea both come from fechavende.
        Dim Frete As Double = 0.00
        '//DESGLOCE2023 END
        Dim insertvent As String = "INSERT INTO VENTAS(fpedid,fnumero,fnfact2,fnafec,fdate," _
                            & "ftipo,fhora,fclienteid,fclienten,fclienterif" _
                            & ",fclientedir,fclientetele,fmensaje,fcostot," _
                            & "ftotal,fpdesc,fprec,fbase1,fbase2,fbase3,fbase4,fexento,fiva1,fiva2,fiva3,fvaliv1,fvaliv2,fvaliv3,fbase1t,fbase2t,fbase3t,fbase4t,fexentot,ftotalthirds,fotrimp,fdescuento,frecargo,fameri,fche,fncd,fpco,fcondicion,fvencimiento,ftransporte,fidvende,fvende,fcajas,fuser,fequipo,fcodetipo,ffctcontrol,fempty,fcobros,fretiva,fretpago1,fretis,fespec,facumul,fmonid,fretisrl,fnumret,fmoneda,fdatea,fdetallepago,fexport,fuuid,fcheckpos,fdatepago,fpropina2,idnamethirds,fempty2,fempty3) VALUES(" _
        & Val(fpedid) & ",@fdoc,@fcontrol,@fnafect,@fdate,@ftipo" _
        & ",CURTIME()," _
        & Val(clId) & ",@clname" _
        & ",@clrif" _
        & ",@cldir" _
        & ",@cltel" _
        & ",@msgonFct" _
        & "," & PrepararMontosDBLparaDB(fcostot) & "," _
        & PrepararMontosDBLparaDB(ftotal) & "," _
        & PrepararMontosDBLparaDB(fpdesc) & "," _
        & PrepararMontosDBLparaDB(fprec) & "," _
        & PrepararMontosDBLparaDB(fbase1) & "," _
        & PrepararMontosDBLparaDB(fbase2) & "," _
        & PrepararMontosDBLparaDB(fbase3) & "," _
        & PrepararMontosDBLparaDB(fbase4) & "," _
        & PrepararMontosDBLparaDB(fexento) & "," _
        & PrepararMontosDBLparaDB(fiva1) & "," _
        & PrepararMontosDBLparaDB(fiva2) & "," _
        & PrepararMontosDBLparaDB(fiva3) & "," _
        & PrepararMontosDBLparaDB(fvaliva1) & "," _
        & PrepararMontosDBLparaDB(fvaliva2) & "," _
        & PrepararMontosDBLparaDB(fvaliva3) & "," _
        & PrepararMontosDBLparaDB(fbase1T) & "," _
        & PrepararMontosDBLparaDB(fbase2T) & "," _
        & PrepararMontosDBLparaDB(fbase3T) & "," _
        & PrepararMontosDBLparaDB(fbase4T) & "," _
        & PrepararMontosDBLparaDB(fexentoT) & "," _
        & PrepararMontosDBLparaDB(fTotalThirds) & "," _
        & PrepararMontosDBLparaDB(exento6) & "," _
        & PrepararMontosDBLparaDB(fdesc) & "," _
        & PrepararMontosDBLparaDB(frec) & "," _
        & PrepararMontosDBLparaDB(FtcambioA) & "," _
        & EntroenCaja & "," _
        & PrepararMontosDBLparaDB(fmoneda1) & "," _
        & PrepararMontosDBLparaDB(FTotCredit) & "," _
        & "@fcondicion,@fvencimiento," _
        & "@ftransporte,'" _
        & Val(fidvende) & "'," _
        & "@fvende," _
        & "@fcajas," _
        & "@Noperador," _
        & "@Nestation," _
        & "@fcodetipo," _
        & "@fserialprinter,'" _
        & Left(lAZz, 12) & "'," _
        & PrepararMontosDBLparaDB(fcobros) & ",0,0,0," _
        & PrepararMontosDBLparaDB(TaxIGTF) & "," _
        & PrepararMontosDBLparaDB(BsPropina) & "," _
        & fMultimoneda4 & ",'" _
        & FechaFormatedYMD(DateDefault) & "','" _
        & fserial4 & "'," _
        & "@Fmonel," _
        & "@fdatea,SHA2(CONCAT(fpedid, '_', ftotal), 256)," & Fimport & ",@fuuid," & fcheckpos & ",@fdatepago," & PrepararMontosDBLparaDB(fpropina2) & "," & idnamethirds & "," & PrepararMontosDBLparaDB(base4) & "," & PrepararMontosDBLparaDB(Frete) & ")"
        ' Counts failed attempts; the loop stops after the second one.
        Dim enLoop As Byte = 0
        Dim MyConnectStringBuilder As New MySqlConnectionStringBuilder
        MyConnectStringBuilder.Server = Ser_localHost
        MyConnectStringBuilder.Database = DBGlobal
        MyConnectStringBuilder.UserID = UserD3xDRoot
        MyConnectStringBuilder.Password = PassD3xDRoot
        MyConnectStringBuilder.ConnectionTimeout = TimeOutMainSql
        ' Each pass resets the result to False and opens a new connection, and success exits at
        ' once. After a first failure the error is logged, the dialog is shown, the thread waits 2
        ' seconds and the insert runs again. A second failure makes enLoop 2, and the function
        ' returns False.
        Do
            Inst_int_Ventas = False
            Try

                Using MyconnectCOMADD As New MySqlConnection(MyConnectStringBuilder.ToString)
                    MyconnectCOMADD.Open()
                    Dim cmdCom As New MySqlCommand(insertvent, MyconnectCOMADD)
                    cmdCom.Parameters.AddWithValue("@fdoc", fdoc & "")
                    cmdCom.Parameters.AddWithValue("@fcontrol", fcontrol & "")
                    cmdCom.Parameters.AddWithValue("@fnafect", fnafect & "")
                    cmdCom.Parameters.AddWithValue("@fdate", FechaFormatedYMD(fechavende))
                    cmdCom.Parameters.AddWithValue("@ftipo", ftipo & "")
                    ' Single quotes are removed before the text is cut, so a 145-character name
                    ' containing 5 quotes becomes 140 characters and is kept whole.
                    cmdCom.Parameters.AddWithValue("@clname", Left(Replace(clname, "'", ""), 140))
                    cmdCom.Parameters.AddWithValue("@clrif", Left(Replace(clrif, "'", ""), 22))
                    cmdCom.Parameters.AddWithValue("@cldir", Left(Replace(cldir, "'", ""), 200))
                    cmdCom.Parameters.AddWithValue("@cltel", Left(Replace(cltel, "'", ""), 70))
                    cmdCom.Parameters.AddWithValue("@msgonFct", Left(Replace(msgonFct, "'", ""), 100))
                    cmdCom.Parameters.AddWithValue("@fcondicion", fcondicion & "")
                    cmdCom.Parameters.AddWithValue("@fvencimiento", fvencimiento & "")
                    cmdCom.Parameters.AddWithValue("@ftransporte", Left(Replace(ftransporte, "'", ""), 20))
                    cmdCom.Parameters.AddWithValue("@fvende", Left(Replace(fvende, "'", ""), 70))
                    ' fcajas uses the String.Replace method, so a Nothing value throws here. The
                    ' exception is caught like a database error and counts as a failed attempt.
                    cmdCom.Parameters.AddWithValue("@fcajas", Left(fcajas.Replace("'", ""), 6))
                    cmdCom.Parameters.AddWithValue("@Noperador", Left(Noperador, 50))
                    cmdCom.Parameters.AddWithValue("@Nestation", Left(Nestation, 50))
                    cmdCom.Parameters.AddWithValue("@fcodetipo", Left(fcodetipo, 4))
                    cmdCom.Parameters.AddWithValue("@fserialprinter", Left(Replace(fserialprinter, "'", ""), 20))
                    cmdCom.Parameters.AddWithValue("@Fmonel", Left(Fmonel, 5))
                    cmdCom.Parameters.AddWithValue("@fdatea", FechaFormatedYMD(fechavende))
                    cmdCom.Parameters.AddWithValue("@fuuid", Left(fuuid, 100))
                    cmdCom.Parameters.AddWithValue("@fdatepago", FechaFormatedYMD(fechaPayCredit))
                    cmdCom.ExecuteNonQuery()

                    MyconnectCOMADD.Close()
                    ' The result becomes True only after the command has run and the connection
                    ' has closed; an exception earlier in the block leaves it False.
                    Inst_int_Ventas = True
                End Using
            Catch ex As Exception
                enLoop = enLoop + 1
                Errores_locales("", ex.Message, "")
            End Try
            If Inst_int_Ventas = True Then Exit Do
            If enLoop <> 1 Then Exit Do
            ' ShowDialog blocks, so the retry waits until the user closes ErrorProcesos, and then
            ' pauses another 2 seconds.
            ErrorProcesos.DibujarProceso(0, "Creando registro en Base de datos")
            ErrorProcesos.ShowDialog()
            Thread.Sleep(2000)
        Loop
    End Function
End Module

' Moves cash amounts and operator sessions in the MySQL database, and mirrors many of those moves
' as pipe-separated lines appended to text files under RutaMain plus EmpFolder. Fund changes run
' as in-place UPDATE statements that take their arithmetic sign as text. Each positive amount per
' currency is then logged to a dated file whose name comes from the date in Main.LblFecaja. Most
' queries share the CoN connection and the MyCommand, MyAdapter and MyData objects; each query
' connects through ConectaLe and closes with CN_Close before returning, so these calls run one
' after another. Login fills Quien_es, whose first two characters later decide in LimitarUsuarios
' whether privileges are checked.
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Threading.Thread

Partial Module ModMain



    ''' <summary>
    ''' Null becomes an empty string. Other text goes through MySqlHelper.EscapeString, so quotes
    ''' can sit inside the single-quoted literals that the functions here build by concatenation.
    ''' </summary>
    Private Function EscaparTextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(valor)
    End Function

    'Agregar Fondos a caja general
    Friend Function AddFondoValor(ByVal simbolo As String, ByVal nfondo1 As Double, ByVal nfondo2 As Double, ByVal nfondo3 As Double, ByVal ncerrado As Double, ByVal DescribeDatos As String, ByVal ingresoEgreso As Byte) As Boolean
        ' Makes sure fondocajachican has a row before the UPDATE below, which only touches
        ' vdecovi=10. The Boolean result is ignored here, so a failed check still lets the update
        ' run.
        CheckCajaChicaExist()
        Dim FondoMoney As String = ""

        ' simbolo is pasted in as the SQL operator: with "-" and nfondo1 of 50, the first clause
        ' reads vcash1=vcash1- followed by the formatted 50. All four columns change in one
        ' statement, including those whose amount is zero.
        FondoMoney = "Update fondocajachican set vcash1=vcash1" + simbolo + PrepararMontosDBLparaDB(nfondo1) + ",vcash2=vcash2" + simbolo + PrepararMontosDBLparaDB(nfondo2) + ",vcash3=vcash3" + simbolo + PrepararMontosDBLparaDB(nfondo3) + ",vclose=vclose" + simbolo + PrepararMontosDBLparaDB(ncerrado) + " where vdecovi=10"

        If CrearVarios(FondoMoney, 0) = False Then
            Return False
        Else
            ' The label text is converted to a date implicitly, so it must hold a date the current
            ' culture can parse, or an exception escapes this function.
            Dim rtaFecha As DateTime = Main.LblFecaja.Text
            ' One log file per month: month 3 of year Y gives fvcce10_03-Y.hab, and lines are only
            ' appended to it.
            Dim nRuta As String = RutaMain.ToString + EmpFolder + "Servicios\fvcce10_" + Format(rtaFecha.Month, "00") + "-" + rtaFecha.Year.ToString + ".hab"

            ingresoEgreso = 1

            'moneda principal
            If nfondo1 > 0 Then
                ' Only positive amounts are logged, one line per currency: the Ü marker, then
                ' sign, date, description, currency value, amount and flag, separated by pipes.
                GuardarCualquierDato_Append(nRuta, "Ü" + simbolo + "|" + Main.LblFecaja.Text + "|" + DescribeDatos + "|" + Mone.ToString + "|" + nfondo1.ToString + "|" + ingresoEgreso.ToString + "|")
            End If

            If nfondo2 > 0 Then
                GuardarCualquierDato_Append(nRuta, "Ü" + simbolo + "|" + Main.LblFecaja.Text + "|" + DescribeDatos + "|" + Monex1.ToString + "|" + nfondo2.ToString + "|" + ingresoEgreso.ToString + "|")
            End If

            If nfondo3 > 0 Then
                GuardarCualquierDato_Append(nRuta, "Ü" + simbolo + "|" + Main.LblFecaja.Text + "|" + DescribeDatos + "|" + Monex2.ToString + "|" + nfondo3.ToString + "|" + ingresoEgreso.ToString + "|")
            End If

            If ncerrado > 0 Then
                GuardarCualquierDato_Append(nRuta, "Ü" + simbolo + "|" + Main.LblFecaja.Text + "|" + DescribeDatos + "|" + Monex2.ToString + "|" + ncerrado.ToString + "|" + ingresoEgreso.ToString + "|")
            End If

            Return True
        End If

    End Function


    ''' <summary>
    ''' Looks for any row in fondocajachican, not specifically vdecovi=10. Only when the table is
    ''' empty does it insert row 10 with all four balances at zero. Returns True if a row existed or
    ''' the insert succeeded, and False on a connection failure or an error.
    ''' </summary>
    Private Function CheckCajaChicaExist() As Boolean
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return False
        Else
            Try
                Dim opening As Boolean = False

                MyData = New DataTable
                MyCommand.Connection = CoN
                MyCommand.CommandText = "select vcash1 from fondocajachican"
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                If MyData.Rows.Count > 0 Then opening = True
                CN_Close(CoN)

                If opening = False Then
                    opening = CrearVarios("INSERT INTO fondocajachican(vdecovi,vcash1,vcash2,vcash3,vclose) VALUES(10,0,0,0,0)", 0)
                End If

                Return opening
            Catch ex As Exception
                CN_Close(CoN)
                Return False
            End Try
        End If
    End Function


    'Agregar Fondos a una caja y tambien al equipo vinculado
    Friend Function AddFondoaCajaEquipo(ByVal ncajaname As String, ByVal nusuario As String, ByVal simbolo As String, ByVal nfondo1 As Double, ByVal nfondo2 As Double, ByVal nfondo3 As Double, ByVal describedatos As String) As Boolean

        ' User and station are escaped before quoting. Both must match the same sesions row. The
        ' amounts use the same text-operator scheme as AddFondoValor.
        Dim FondoMoney As String = "update sesions set sfondo1=sfondo1" + simbolo + PrepararMontosDBLparaDB(nfondo1) + ",sfondo2=sfondo2" + simbolo + PrepararMontosDBLparaDB(nfondo2) + ",sfondo3=sfondo3" + simbolo + PrepararMontosDBLparaDB(nfondo3) + " where susuario='" + EscaparTextoSql(nusuario) + "' and sestacion='" + EscaparTextoSql(ncajaname) + "'"

        If CrearVarios(FondoMoney, 0) = False Then
            Return False
        Else
            Dim nRtaFecha As Date = Main.LblFecaja.Text
            Dim ruta As String = RutaMain.ToString + EmpFolder + "Servicios\Altrxs_" + Format(nRtaFecha.Day, "00") + "-" + Format(nRtaFecha.Month, "00") + "-" + nRtaFecha.Year.ToString + ".hab"

            ' Each positive amount goes to ReportarMovimientoEstationOperador with its currency
            ' value. Zero or negative amounts are not reported, although the update above already
            ' applied them.
            If nfondo1 > 0 Then Call ReportarMovimientoEstationOperador(nusuario, ncajaname, simbolo, nfondo1, Mone.ToString, describedatos)

            If nfondo2 > 0 Then Call ReportarMovimientoEstationOperador(nusuario, ncajaname, simbolo, nfondo2, Monex1.ToString, describedatos)

            If nfondo3 > 0 Then Call ReportarMovimientoEstationOperador(nusuario, ncajaname, simbolo, nfondo3, Monex2.ToString, describedatos)

            ' One summary line is appended to a per-day .res file whatever the amounts are: the **
            ' marker, sign, date, station, user, description, the three funds and three trailing
            ' zeros. Day 7 of month 3 gives 07-03-Y.
            Dim mNewRuta As String = RutaMain.ToString + EmpFolder + "Servicios\rpfullallxf10_" + Format(nRtaFecha.Day, "00") + "-" + Format(nRtaFecha.Month, "00") + "-" + nRtaFecha.Year.ToString + ".res"
            GuardarCualquierDato_Append(mNewRuta, "Ü" + "**" + "|" + simbolo + "|" + Main.LblFecaja.Text + "|" + ncajaname + "|" + nusuario + "|" + describedatos + "|" + nfondo1.ToString + "|" + nfondo2.ToString + "|" + nfondo3.ToString + "|" + 0.ToString + "|" + 0.ToString + "|" + 0.ToString)
            Return True
        End If

    End Function

    ''' <summary>
    ''' If either the shift operator or the station is empty, the sessions form is prepared with
    ''' blank values and shown modally. Both values are then checked again, so the result reflects
    ''' whatever that form left in them.
    ''' </summary>
    Friend Function VerificarOperadoresEnTurno() As Boolean
        Dim conditionOperador As Boolean = False
        If OperadorDiariodeTurno = "" Or EstacionDiarioTurno = "" Then

            SessionsFrm.PredefinirParametros("", "", False)
            SessionsFrm.ShowDialog()
        End If

        If OperadorDiariodeTurno = "" Or EstacionDiarioTurno = "" Then
            conditionOperador = False
        Else
            conditionOperador = True
        End If

        Return conditionOperador

    End Function


    ''' <summary>
    ''' Empty start or end text falls back to DateDefault. Each date is parsed with CDate and
    ''' rebuilt as FechaFormatedYMD plus an HH:mm:ss time, so text CDate can't parse throws out of
    ''' this function.
    ''' </summary>
    Friend Function CrearSesionOperadorEstacion(ByVal susuario As String, ByVal sestacion As String, ByVal sfondo1 As Double, ByVal sfondo2 As Double, ByVal sfondo3 As Double, ByVal sstatus As Byte, ByVal sinicio As String, ByVal sfin As String, ByVal skeep As Byte) As Boolean
        If sinicio = "" Then sinicio = DateDefault
        If sfin = "" Then sfin = DateDefault

        sinicio = FechaFormatedYMD(CDate(sinicio)) + " " + Format(CDate(sinicio), "HH:mm:ss")

        sfin = FechaFormatedYMD(CDate(sfin)) + " " + Format(CDate(sfin), "HH:mm:ss")

        Dim mCreation As String = "INSERT INTO sesions (susuario,sestacion,sfondo1,sfondo2,sfondo3,sstatus,sinicio,sfin,skeep) VALUES('" + EscaparTextoSql(susuario) + "','" + EscaparTextoSql(sestacion) + "'," + PrepararMontosDBLparaDB(sfondo1) + "," + PrepararMontosDBLparaDB(sfondo2) + "," + PrepararMontosDBLparaDB(sfondo3) + "," + sstatus.ToString + ",'" + sinicio + "','" + sfin + "'," + skeep.ToString + ")"

        Return CrearVarios(mCreation, 0)
    End Function

    ''' <summary>
    ''' Rewrites user, station and status of the session with id sids. Status 1 stores sfecha as the
    ''' start and resets the end to the fixed early date in the statement. Every other status stores
    ''' sfecha as the end and leaves the start unchanged.
    ''' </summary>
    Friend Function IniciarPausarFinalizarOperadorEstacion(ByVal sStatus As Byte, ByVal idsession As Integer, ByVal susuario As String, ByVal sestacion As String, ByVal sfecha As String, ByVal skeep As Byte) As Boolean

        If sfecha = "" Then sfecha = DateDefault
        sfecha = FechaFormatedYMD(CDate(sfecha)) + " " + Format(CDate(sfecha), "HH:mm:ss")

        Dim mExtraValue As String = ""
        If sStatus = 1 Then
            mExtraValue = ",sinicio='" + sfecha + "',sfin='1999-01-01',skeep=" + skeep.ToString
        Else
            mExtraValue = ",sfin='" + sfecha + "',skeep=" + skeep.ToString
        End If

        Dim mCreation As String = "UPDATE sesions SET susuario='" + EscaparTextoSql(susuario) + "',sestacion='" + EscaparTextoSql(sestacion) + "',sstatus=" + sStatus.ToString + mExtraValue + " where sids=" + idsession.ToString
        Return CrearVarios(mCreation, 0)
    End Function

    ''' <summary>
    ''' An empty user or key returns False before any connection is made. The query is
    ''' parameterized, and the server hashes the key with SHA2-256 to compare it with the password
    ''' column.
    ''' </summary>
    Friend Function IngresoSafeKeyPass(ByVal suer As String, ByVal ekey As String) As Boolean
        LimpiarINjection(suer)
        Dim resultado As Boolean
        If suer = "" Or ekey = "" Then
            Return False
        End If

        Dim mCorreo As New Correo

        Dim ConString As New MySqlConnectionStringBuilder
        ConString.Server = Ser_localHost
        ConString.Database = DBGlobal
        ConString.UserID = UserDordaBexRoot
        ConString.Password = PassDordaBexRoot
        ConString.ConnectionTimeout = TimeOutMainSql


        ' Any error is shown to the user and the function returns False, the default of resultado.
        Try
            Using mConex As New MySqlConnection(ConString.ToString)
                mConex.Open() ''apertura de  conexion a MyslqServer

                Dim mSql As String = "select permisos, logsg from usuarios where user=@usr and password=SHA2(@pwd, 256)"

                Dim mycmd As New MySqlCommand(mSql, mConex)
                mycmd.Parameters.AddWithValue("@usr", suer)
                mycmd.Parameters.AddWithValue("@pwd", ekey)
                Using mDRd As MySqlDataReader = mycmd.ExecuteReader
                    While (mDRd.Read)
                        ' Quien_es becomes the logsg number followed by the lowercased permisos;
                        ' logsg 22 with permisos "ABC" gives "22abc". If several rows match, the
                        ' last one read wins.
                        Quien_es = CStr(mDRd.GetInt32("logsg")) + LCase(mDRd.GetString("permisos"))
                        UsuarioEnMemoriaTemporal = suer.ToLower
                        resultado = True
                    End While
                    mConex.Close()
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Error al consultar la base de datos: " + ex.Message, MsgBoxStyle.Critical, "Ingreso")
        End Try

        ' resultado defaults to False and is set only inside the read loop, so no matching row or
        ' an error gives False.
        Return resultado
    End Function

    Friend Sub SetMsgMainTitle()
        ' Station and user names are cut to 15 characters and the company name to 70, which keeps
        ' the window title bounded.
        Dim mMsg As String = "Estación:( " + Left(EstacionDiarioTurno, 15) + ")..Usuario:( " + Left(OperadorDiariodeTurno, 15) + ").."
        Main.Text = "Sistemas DordaBex - Gym  HOMOLOGADO Ver.  1.0.10  " + Left(NombreEmpresa.ToString, 70) + ".. " + mMsg
    End Sub


    ''' <summary>
    ''' Returns nidcaja from the first stations row whose nequipo matches. A missing row, a failed
    ''' connection, an error or non-numeric content (through Val) all give 0, so callers can't tell
    ''' these cases apart.
    ''' </summary>
    Friend Function GetIdNombreCaja(ByVal nname As String) As Integer
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return 0
        Else
            Dim resul As Integer
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select nidcaja from stations where nequipo='" + EscaparTextoSql(nname) + "'"
            MyAdapter.SelectCommand = MyCommand
            Try
                resul = 0
                MyAdapter.Fill(MyData)
                If MyData.Rows.Count > 0 Then
                    Dim i As Integer = 0
                    resul = CInt(Val(MyData.Rows(i).Item("nidcaja").ToString))

                End If
                CN_Close(CoN)
                Return resul

            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' Moves every status 1 session to status 2. Only if that succeeds does it delete status 0
    ''' sessions that have all three funds at zero and an end before midnight one month before the
    ''' cash date. For example, a cash date on the 15th of month 4 removes those that ended before
    ''' the 15th of month 3.
    ''' </summary>
    Friend Function PausarTodosLosOperadores() As Boolean
        If CrearVarios("Update sesions set sstatus=2 where sstatus=1", 1) = True Then
            Dim mDateToBack As DateTime = DateAndTime.DateAdd(DateInterval.Month, -1, CDate(Main.LblFecaja.Text))
            Dim DateTimeCreate As New DateTime(mDateToBack.Year, mDateToBack.Month, mDateToBack.Day, 0, 0, 0)

            CrearVarios("delete from sesions where sfin<'" + FechaFormatedYMD(DateTimeCreate) + "' and sstatus=0 and sfondo1=0 and sfondo2=0 and sfondo3=0", 1) ''al cerrar sistemas borro las sesiones de sesiones Pausada-Terminada-Cero-Antiguas
        End If

    End Function


    ''' <summary>
    ''' IDBanco 0 returns False before anything changes. MasMenos True subtracts and False adds.
    ''' When SiModificaelBanco is True, the bank total changes first, and a failed update returns
    ''' before the file is touched.
    ''' </summary>
    Friend Function Set_Bancos_FeedLine(ByVal IDBanco As Integer, ByVal MasMenos As Boolean, ByVal valorToTal As Double, ByVal cfecha As String, ByVal ref As String, ByVal concept As String, ByVal SiModificaelBanco As Boolean, ByVal CtrPedido As Integer, ByVal DatosExtra As String) As Boolean
        'Ctr pedido indica el id de docventas para recalcular cobrado,ect...o en compras para egresos pendientes.
        If IDBanco = 0 Then Return False

        Dim simbolo As Char = "+"
        If MasMenos = True Then simbolo = "-"

        If SiModificaelBanco = True Then
            If CrearVarios("UPDATE banco SET btotal=btotal" + simbolo + PrepararMontosDBLparaDB(valorToTal) + " where bid=" + IDBanco.ToString, 0) = False Then Return False
        End If


        ' Tabs and CR-LF pairs are stripped so the concept cannot split the one-line record or
        ' collide with the tab before the sync flag.
        concept = LimpiarCaracterStrangeSTR(ReemP(concept.Replace(vbTab, "").Replace(vbCrLf, "")))

        ' Record layout: the { marker, then date, concept, reference, amount, sign, a constant 0,
        ' CtrPedido and DatosExtra, separated by pipes. ref and DatosExtra go in as given, so a
        ' pipe inside them adds fields.
        Dim DATALINE As String = "{" + cfecha + "|" + concept + "|" + ref + "|" + valorToTal.ToString + "|" + simbolo + "|" + 0.ToString + "|" + CtrPedido.ToString + "|" + DatosExtra

        'Abrimos el archivo para meter datos  en la vuelta
        Dim mDate As DateTime = CDate(cfecha)
        ' The file is per bank and month: bank id, the upper-cased first three letters of Dev_Mes
        ' for the month, a dash, the year and .bnk.
        Dim mRuta As String = Left(Dev_Mes(mDate.Month), 3).ToUpper + "-" + mDate.Year.ToString
        Dim lineadata As String = RutaMain.ToString + EmpFolder + "Servicios\" + IDBanco.ToString + mRuta + ".bnk"

        Dim Archivo As Object
        Archivo = FreeFile()
        Try

            ' The bank total may already be changed at this point, so a failed append returns
            ' False while the total stays modified.
            FileOpen(Archivo, lineadata, OpenMode.Append)
            PrintLine(Archivo, DATALINE + vbTab + 0.ToString) ''agrego el sync=0
            FileClose(Archivo)
            Return True
        Catch ex As Exception
            FileClose(Archivo)
            Return False

        End Try

    End Function


    ''' <summary>
    ''' True when the code is in produce_prd; otherwise it falls back to RevisarInReceta. The shared
    ''' connection is closed before that fallback, which reconnects through ConectaLe and reuses
    ''' MyData, MyCommand and MyAdapter. An exception exits with the Boolean default, False.
    ''' </summary>
    Friend Function RevisarInProduce(ByVal bfind As String) As Boolean
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return False
        Else
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select pxcode FROM produce_prd where pxcode='" + EscaparTextoSql(bfind) + "';"
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                If MyData.Rows.Count = 0 Then
                    CN_Close(CoN)
                    ''si no erxista verificar en receta
                    Return RevisarInReceta(bfind)
                Else
                    CN_Close(CoN)
                    Return True
                End If
            Catch ex As Exception
                CN_Close(CoN)
                Exit Function
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same pattern for formula_prd: True if a row has the code, and False if none does, on a
    ''' connection failure, or through Exit Function on an error.
    ''' </summary>
    Private Function RevisarInReceta(ByVal bfind As String) As Boolean
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return False
        Else
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select fpcode FROM formula_prd where fpcode='" + EscaparTextoSql(bfind) + "';"
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                If MyData.Rows.Count = 0 Then
                    CN_Close(CoN)
                    Return False
                Else
                    CN_Close(CoN)
                    Return True
                End If
            Catch ex As Exception
                CN_Close(CoN)
                Exit Function
            End Try
        End If
    End Function

    ''' <summary>
    ''' Code 3 has no branch. Like any other unlisted value it yields "Otro Documento", which
    ''' TipoDocCompraGastosINT maps back to 3, so the pair round-trips codes 0 to 5.
    ''' </summary>
    Friend Function TipoDocCompraGastosSTR(ByVal into As Short) As String
        If into = 0 Then Return "Factura"
        If into = 1 Then Return "Nota de Crédito"
        If into = 2 Then Return "Recibo"
        If into = 4 Then Return "Nota de Débito"
        If into = 5 Then Return "Nota de Entrega"
        Return "Otro Documento"
    End Function

    ''' <summary>
    ''' Any label not matched exactly, including different case or accents, returns 3.
    ''' </summary>
    Friend Function TipoDocCompraGastosINT(ByVal into As String) As Integer
        If into = "Factura" Then Return 0
        If into = "Nota de Crédito" Then Return 1
        If into = "Recibo" Then Return 2
        If into = "Nota de Débito" Then Return 4
        If into = "Nota de Entrega" Then Return 5
        Return 3
    End Function

    ''' <summary>
    ''' Each If tests the original into, not Condition, so mappings never chain: 4 becomes 2 and
    ''' stays 2, even though a later line maps 2 to 4. 2 and 3 become 4, 5 becomes 6, and all other
    ''' values pass through.
    ''' </summary>
    Friend Function ConvertTipoDocForDeuda(ByVal into As Integer) As Integer
        Dim Condition As Integer = into

        If into = 4 Then Condition = 2 ''NCD
        If into = 5 Then Condition = 6 'NE
        If into = 2 Then Condition = 4 'REcibo
        If into = 3 Then Condition = 4 'OTRO

        Return Condition
    End Function

    ''' <summary>
    ''' Only a Quien_es starting with 19, 21, 22 or 23 has the command checked by
    ''' ValidarPrivilegios. Everyone else, including an empty Quien_es, gets True.
    ''' </summary>
    Friend Function LimitarUsuarios(ByVal ncimand As Short) As Boolean

        Dim condition As Boolean = True
        Select Case Left(Quien_es, 2)
            Case "22"
                condition = ValidarPrivilegios(ncimand)
            Case "23"
                condition = ValidarPrivilegios(ncimand)
            Case "21"
                condition = ValidarPrivilegios(ncimand)
            Case "19"
                condition = ValidarPrivilegios(ncimand)
        End Select

        Return condition
    End Function

    ''' <summary>
    ''' Returns the highest id of the chosen series as text; for pedido, only docventas rows with
    ''' dv_freenow=0 count. A connection failure, an error, no rows or a NULL maximum all end as
    ''' "0".
    ''' </summary>
    Friend Function VerificarEstabilidadCorre(ByVal iSec As String) As String
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then
            Return 0
        Else
            Dim sql As String = Nothing
            ' The recognised keys are pedido, ajuste, trasl, gastos and compras. Any other key
            ' leaves sql as Nothing.
            If iSec = "pedido" Then
                sql = "select max(dv_idpedido) as id from docventas where dv_freenow=0;"
            ElseIf iSec = "ajuste" Then
                sql = "select max(trasref) as id from trajustes;"
            ElseIf iSec = "trasl" Then
                sql = "select max(trasref) as id from traslado;"
            ElseIf iSec = "gastos" Then
                sql = "select max(gref) as id from lista_gastos;"
            ElseIf iSec = "compras" Then
                sql = "select max(buy_codigo) as id from lista_compras;"
            End If

            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = sql
            MyAdapter.SelectCommand = MyCommand
            Try
                MyAdapter.Fill(MyData)
                Dim lnresul As String
                If MyData.Rows.Count > 0 Then
                    Dim lncorel = MyData.Rows(0).Item(0).ToString
                    ' Text longer than one million characters gives 0. Otherwise Val keeps the
                    ' leading number, so "123" gives "123" and "abc" gives "0".
                    If Len(lncorel) > 1000000 Then
                        lnresul = 0
                    Else
                        lnresul = Val(lncorel)
                    End If
                Else
                    lnresul = 0
                End If
                CN_Close(CoN)
                Return lnresul
            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns 0 for any text other than the two labels, matching the "No Genera Deuda" default of
    ''' DevolverDeudadefineSTR.
    ''' </summary>
    Friend Function DevolverDeudadefineINT(ByVal alol As String) As Short
        'alol es lo que hay en el combo de bancospro
        If alol = "Deuda indexada a Tasa de cambio" Then Return 2
        If alol = "Deuda en Moneda Principal" Then Return 1
        Return 0
    End Function

    Friend Function DevolverDeudadefineSTR(ByVal alol As Short) As String
        'alol viene el numero de deudadefinepay de la tabla de monedas
        If alol = 1 Then Return "Deuda en Moneda Principal"
        If alol = 2 Then Return "Deuda indexada a Tasa de cambio"
        Return "No Genera Deuda"
    End Function


    ''' <summary>
    ''' Sets dotros to '1c' on every dailydat row, with no WHERE clause.
    ''' </summary>
    Friend Function AplicarTareaAlFinalizar() As Boolean
        If CrearVarios("UPDATE dailydat SET dotros='1c'", 0) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The warning box is modal, so the work starts only after it is dismissed. Pending purchases
    ''' are applied through compraspro before that form is closed and disposed; delayed rates
    ''' follow. The success box appears only when the combined count is above zero.
    ''' </summary>
    Friend Function EjecutarTareasFinales() As Integer
        Dim losolnums As Integer = 0
        MsgBox("¡No cierre el sistema hasta que termine de aplicar las tareas adicionales!", MsgBoxStyle.Exclamation, "Tareas adicionales en curso")
        '' Aplicado las compras pendientes
        losolnums += compraspro.LeerComprasPorAplicarCompletas

        ''Cerrar Compras
        compraspro.Close()
        compraspro.Dispose()

        losolnums += AplicTasaCambioRetarda()

        If losolnums > 0 Then MsgBox("¡Se realizaron " + losolnums.ToString + " Tareas adicionales satisfactoriamente!", MsgBoxStyle.Information, "Cumplidas las tareas")

        Return losolnums
    End Function


    ''' <summary>
    ''' Reads delayed exchange rates from nchtas01.dat, one per line. A missing file returns 0.
    ''' </summary>
    Friend Function AplicTasaCambioRetarda() As Integer
        ''Verificar existencia del archivo de tasas atrasadas y aplicadas
        Dim Rutadataprincipal As String = RutaMain.ToString + EmpFolder + "Data\nchtas01.dat"
        If My.Computer.FileSystem.FileExists(Rutadataprincipal) = False Then
            Return 0
        End If

        ''Declarar variable obtenedora de las tasas de cambio
        Dim ncambios(11) As Double

        ' indicetasas starts at 0 and the array holds slots 0 to 11, so a file with more than 12
        ' lines raises an error that is caught below and returns 0 without applying anything.
        Dim indicetasas As Integer
        ''Variable archivo
        Dim Data_Deposito As Short = FreeFile()
        Try
            FileOpen(Data_Deposito, Rutadataprincipal, OpenMode.Input)
            While Not EOF(Data_Deposito)
                ' The first character of each line is dropped before parsing, and non-numeric
                ' remainders count as 0.
                Dim nline As String = Mid(LineInput(Data_Deposito), 2)
                If IsNumeric(nline) = False Then nline = 0
                ncambios(indicetasas) = CDbl(nline)
                indicetasas += 1
            End While
            FileClose(Data_Deposito)

            ''Aplicar tasas de cambio.
            If DefinirTasaCambioAllMonedas(ncambios(0), ncambios(1), ncambios(2), ncambios(3), ncambios(4), ncambios(5), ncambios(6), ncambios(7), ncambios(8), ncambios(9), ncambios(10)) = True Then
                My.Computer.FileSystem.DeleteFile(Rutadataprincipal)
                Return 1
            Else
                Return 0
            End If
        Catch ex As Exception
            FileClose(Data_Deposito)
            Return 0
        End Try
    End Function

End Module

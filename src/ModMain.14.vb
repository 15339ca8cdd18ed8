' Stores suppliers, customer visits and order data by building SQL statement text and passing it
' to CrearVarios. Small existence checks are read back through ConectaLe and the module's CoN,
' MyCommand, MyAdapter and MyData objects. Before text values are joined into a statement, they
' are cut with Left to a fixed width and passed through EscaparTextoSql. Amounts go through
' PrepararMontosDBLparaDB and dates through FechaFormatedYMD. An order is a header row in
' listadopedidos plus line rows in pedidos that share its jid, and each line is identified inside
' the order by jiditem. EvaluarItemsInlcudeYet returns that value from a grid, and
' ConsolidaItemsInPedido, ModificarExisteItemUpDown and BorrarItemEspecifico address a line by jid
' and jiditem.
Imports MySql.Data.MySqlClient
Imports TFHKANET
Imports DPFP
Imports DPFP.Capture
Imports DPFP.Processing
Imports DPFP.Verification
Imports System.Data.SqlClient
Imports System.Text
Imports System.Math
Imports System.Windows.Forms
Imports System.ServiceModel
Imports merchant
Imports System.Web

Partial Module ModMain


#Region "VARIABLES GLOBALES AdminIP"
#End Region

    '-----------------------------------------------------PARA BASES ONLINE------------------------------------------

    Friend Function RegistrarVisitaCliente(ByVal IdCustomer As Single, ByVal Fechal As String, ByVal HoraVisita As String, ByVal ctipo As Integer) As Boolean
        ' The stored timestamp joins the date from Fechal, reformatted by FechaFormatedYMD, with
        ' the current clock time from TimeOfDay. A visit entered for an earlier date therefore
        ' still carries the time of entry. The result is CrearVarios's success flag.
        If CrearVarios("INSERT INTO clientevisit(cvid,cdatein,catipe) values(" & IdCustomer & ",'" & FechaFormatedYMD(Fechal) & " " & Format(TimeOfDay, "HH:mm:ss") & "'," & ctipo & ")", 1) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Single quotes in every text argument are swapped for an acute accent before escaping, and
    ''' each value is cut to its column width; for example, crif keeps at most 22 characters. When
    ''' ilugar is 0 the insert runs at once. Any other value only stores the statement in
    ''' AquiCopiasParam and returns True without touching the database.
    ''' </summary>
    Friend Function CrearProveedorNuevo(ilugar As Single, crif As String, cnombre As String, cobserva As String, cdireccion As String, ctelefono As String, ccorreo As String, ccorreo1 As String, cvendedor As String,
                                        cpaginaweb As String, ctabank1 As String, ctabank2 As String, cnbank1 As String, cnbank2 As String, cotros As String, cvarios As String, cinternalcode As Integer,
                                        cmontotaxret As Double, Sdaycredit As Int16, Sfrecvisit As Int16, Sfrecdesp As Int16, Slasdateped As String, Sfreemain As Integer) As Boolean

        ' The four balance columns ssaldo to ssaldoc start at 0. Slasdateped goes through
        ' FechaFormatedYMD, cmontotaxret through PrepararMontosDBLparaDB, and the Int16 day counts
        ' are written as plain numbers.
        Dim SqlProveedor As String = "INSERT INTO proveedores(srif,snombre,sobserva,stelefono,sdireccion,scorreo,scorreo1,svendedor,spaginaweb,scuenta1,scuenta2,sbanco1,sbanco2,otros,svarios,ssaldo,ssaldoa,ssaldob,ssaldoc,scodeint,smontorettax,sdaycredit,sfrecvisit,sfrecdesp,slasdateped,sfreemain) values(" _
                          & "'" & EscaparTextoSql(Left(Replace(crif, "'", "´"), 22)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cnombre, "'", "´"), 140)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cobserva, "'", "´"), 200)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(ctelefono, "'", "´"), 120)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cdireccion, "'", "´"), 200)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(ccorreo, "'", "´"), 100)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(ccorreo1, "'", "´"), 100)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cvendedor, "'", "´"), 100)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cpaginaweb, "'", "´"), 100)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(ctabank1, "'", "´"), 22)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(ctabank2, "'", "´"), 22)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cnbank1, "'", "´"), 70)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cnbank2, "'", "´"), 70)) & "'" _
                          & ",'" & EscaparTextoSql(Left(Replace(cotros, "'", "´"), 70)) & "'" _
                           & ",'" & EscaparTextoSql(Left(Replace(cvarios, "'", "´"), 100)) & "',0,0,0,0," & cinternalcode & "," & PrepararMontosDBLparaDB(cmontotaxret) & "," & Sdaycredit & "," & Sfrecvisit & "," & Sfrecdesp & ",'" & FechaFormatedYMD(Slasdateped) & "'," & Sfreemain & ")"
        ' Clearing the buffer first means that after a deferred call AquiCopiasParam holds exactly
        ' this one statement, with nothing left over from earlier calls.
        AquiCopiasParam.Length = 0
        If ilugar = 0 Then
            If CrearVarios(SqlProveedor, 1) = True Then
                Return True
            Else
                Return False
            End If
        Else
            AquiCopiasParam.Append(SqlProveedor)
            Return True
        End If
    End Function
    '----------------------------  PEDIDOS


    Friend Function AddItemsInPedido(jid As Integer, jfecha As String, jcant As Double, jcode As String,
                                     jdescribe As String, jprecio As Double, jiva As String, jmedida As String,
                                     jgarantia As String, jdepartamento As String, jsubdepartamento As String,
                                     jref As String, jextras As String, jseriales As String, jcosto As Double,
                                     jdesc1 As Double, jcomision As Double, jidcliente As String, joblig As Integer,
                                     jcce As Integer, jlote As String, jfechavence As String, jubica As Integer,
                                     jtalla As Integer, jcolor As Integer, jmedempaque As String, jempaque As Double,
                                     jcodigoutf As String, jmultisellers As String, idAfiliados As Integer, idClaveafiliado As Integer,
                                     fechaafiliado As String, jiditem As String, jqtypiezas As Double) As Boolean
        ' MontoUsb stays 0 and is what goes into jsub_total, so the line subtotal is not computed
        ' here from quantity and price.
        Dim MontoUsb As Double
        Dim jnomcliente As String = ""
        Dim jvende As String = ""
        Dim jexiva As Integer = 0 'si el iva es no e xisten= 1 y no voy a registrar valores de IVA
        ' A non-numeric jmultisellers becomes 0 because it is concatenated unquoted into
        ' jmsellers. An empty string would otherwise leave ",," in the VALUES list and break the
        ' statement.
        If Not IsNumeric(jmultisellers) Then jmultisellers = 0
        MontoUsb = 0
        If Not IsNumeric(jmultisellers) Then jmultisellers = 0

        ' The VALUES list must match the column list one for one. jiva becomes a number via
        ' DevTaxNameINT. jidcliente goes through Val, so "12abc" is stored as '12' and text with
        ' no leading digits as '0'. jfechavence has its quotes removed, is trimmed and is cut to
        ' 10 characters. jnomcliente and jvende go in empty, jexiva puts 0 into jiden, and jprout
        ' gets 0.
        Dim ReFacturaN As String = "INSERT INTO pedidos(jid,jfecha,jcant,jcode,jdescribe,jprecio,jsub_total,jiva,jmedida,jgarantia,jdepartamento,jsubdepart,jref,jextras,jseriales,jcosto,jdesc1,jcomision,jidcliente,jotra1,jvende,jiden,joblig,jidtipo,jlote,jvacio2,jubica,jtalla,jcolor,jmedempaque,jempaque,jcodeut,jmsellers,jprout,jlitros,jgrados,jespecie,jiditem,jqtypiezas) VALUES(" _
       & jid & "," _
       & "'" & FechaFormatedYMD(jfecha) & "'," _
                & PrepararMontosDBLparaDB(jcant) & "," _
                & "'" & EscaparTextoSql(jcode.ToUpper) & "'," _
                & "'" & EscaparTextoSql(Left(jdescribe.ToUpper, 200)) & "'," _
                & PrepararMontosDBLparaDB(jprecio) & "," _
                & MontoUsb & "," _
                & DevTaxNameINT(jiva) & "," _
          & "'" & EscaparTextoSql(jmedida) & "'," _
                & "'" & EscaparTextoSql(Left(jgarantia, 70)) & "'," _
          & "'" & EscaparTextoSql(Left(jdepartamento, 70)) & "'," _
          & "'" & EscaparTextoSql(Left(jsubdepartamento, 70)) & "'," _
                & "'" & EscaparTextoSql(Left(jref, 15)) & "'," _
                & "'" & EscaparTextoSql(jextras) & "'," _
                & "'" & EscaparTextoSql(jseriales) & "'," _
                & PrepararMontosDBLparaDB(jcosto) & "," _
                & PrepararMontosDBLparaDB(jdesc1) & "," _
                & PrepararMontosDBLparaDB(jcomision) & "," _
                    & "'" & Val(jidcliente) & "'," _
                 & "'" & jnomcliente & "'," _
                 & "'" & jvende & "'," _
                 & jexiva & "," _
                 & joblig & "," _
                 & jcce & "," _
                & "'" & EscaparTextoSql(jlote) & "'," _
              & "'" & EscaparTextoSql(Left(Trim(Replace(jfechavence, "'", "")), 10)) & "'," _
                & jubica & "," _
                & jtalla & "," _
                & jcolor & "," _
          & "'" & EscaparTextoSql(Left(jmedempaque, 5)) & "'," _
                & PrepararMontosDBLparaDB(jempaque) & "," _
          & "'" & EscaparTextoSql(jcodigoutf) & "'," _
          & jmultisellers & "," _
          & 0 & "," _
          & idAfiliados & "," _
          & idClaveafiliado & "," _
          & "'" & EscaparTextoSql(Left(fechaafiliado, 20)) & "'," _
          & "'" & EscaparTextoSql(jiditem) & "'" _
        & "," & PrepararMontosDBLparaDB(jqtypiezas) & ")"


        If CrearVarios(ReFacturaN, 0) = True Then
            Return True
        Else
            Return False
        End If

    End Function

    Friend Function ConsolidaItemsInPedido(jid As Integer, jcant As Double, jcode As String, jiditem As String) As Boolean
        ' The quantity is added in the database rather than replaced: calling with jcant 2 on a
        ' line holding 5 leaves 7, and a second call leaves 9. Only rows matching jid, jcode and
        ' jiditem change.
        Dim ver = "UPDATE pedidos SET jcant=jcant+" & PrepararMontosDBLparaDB(jcant) &
                  " where jid=" & jid & " and jcode='" & EscaparTextoSql(jcode) & "' and jiditem='" & EscaparTextoSql(jiditem) & "'"
        Dim Permiso = False
        If CrearVarios(ver, 0) Then Permiso = True
        Return Permiso
    End Function

    Friend Function CrearelIndicedePedidos(jid As Integer, jfecha As String, jtotal As Double, jequipo As String,
                                           jstatus As Int16, jidcliente As Int32, jncliente As String, jrif As String,
                                           jdireccion As String, jtelefono As String, jmensaje As String, jvendeid As Integer,
                                           jdesc As Double, jrec As Double, jvacio As String, jvacio1 As String,
                                           jvacio2 As String, jvacio3 As String, jmail As String, jplace1 As String,
                                           jplace2 As String, jplace3 As String, jcountry As Integer) As Boolean
        ' jtipo is fixed at 0. The customer text fields have single quotes removed, not replaced
        ' as in the supplier insert, before they are truncated and escaped.
        Dim indice As String = "INSERT INTO listadopedidos (jid,jtipo,jfecha,jtotal,jequipo,jstatus,jidcliente,jnCliente,jrif1,jdireccion,jtelefono,jmensaje,jvendeid,jdesc,jrec,jvacio,jvacio1,jvacio2,jvacio3,jmail,jplace1,jplace2,jplace3,juscountry) VALUES(" _
                               & jid & "," _
                                & "0," _
                                & "'" & FechaFormatedYMD(jfecha) & "'," _
                                & PrepararMontosDBLparaDB(jtotal) & "," _
                                & "'" & EscaparTextoSql(Left(jequipo.ToUpper, 70)) & "'," _
                                & jstatus & "," _
                                & jidcliente & "," _
                                & "'" & EscaparTextoSql(Left(Replace(jncliente, "'", ""), 150)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jrif, "'", ""), 22)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jdireccion, "'", ""), 200)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jtelefono, "'", ""), 120)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jmensaje, "'", ""), 200)) & "'," _
                                & jvendeid & "," _
                                & PrepararMontosDBLparaDB(jdesc) & "," _
                                & PrepararMontosDBLparaDB(jrec) & "," _
                                & "'" & EscaparTextoSql(Left(Replace(jvacio, "'", ""), 22)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jvacio1, "'", ""), 70)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jvacio2, "'", ""), 30)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jvacio3, "'", ""), 30)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jmail, "'", ""), 70)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jplace1, "'", ""), 70)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jplace2, "'", ""), 70)) & "'," _
                                & "'" & EscaparTextoSql(Left(Replace(jplace3, "'", ""), 70)) & "'," _
                                & jcountry & ")"


        ' The insert's own result is ignored; success is judged by reading the header back with
        ' CheckIndicePedido. On a miss, the same insert is retried once. True therefore also
        ' results when a row with this jid already existed, and False means two attempts produced
        ' no readable row.
        CrearVarios(indice, 0)
        If CheckIndicePedido(jid) = True Then
            Return True
        Else
            CrearVarios(indice, 0)
            If CheckIndicePedido(jid) = True Then
                Return True
            Else
                Return False
            End If
        End If

    End Function
    ''' <summary>
    ''' Opens the connection with ConectaLe and returns True when listadopedidos has at least one
    ''' row with jid equal to ilon. A failed connection jumps to fallo and returns entro, which is
    ''' never assigned and so is False. A query error also returns False, so callers cannot tell
    ''' absence from failure.
    ''' </summary>
    Friend Function CheckIndicePedido(ilon As Integer) As Boolean
        Dim entro As Boolean

        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            GoTo fallo
        End If
        ' MyData is replaced with a fresh table on every call, and the command and adapter are
        ' repointed at this query, so whatever they held before is lost.
        MyData = New DataTable
        MyCommand.Connection = CoN

        MyCommand.CommandText = "select jid from listadopedidos where jid=" & ilon & ";"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim prueba As Boolean = False
            If MyData.Rows.Count > 0 Then prueba = True
            ' The connection is closed in both the success path and the Catch path before
            ' returning.
            CN_Close(CoN)
            Return prueba
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try


fallo:  Return entro
    End Function
    '-----------------------------------firebi
    Friend Function CheckIndiceApartado(ilon As Integer) As Boolean
        Dim entro As Boolean

        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then
            GoTo fallo
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN

        MyCommand.CommandText = "select caaparte from clientes where caaparte=" & ilon & ";"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            Dim prueba As Boolean = False
            If MyData.Rows.Count > 0 Then prueba = True
            CN_Close(CoN)
            Return prueba
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try


fallo:  Return entro
    End Function


    Friend Function RetornoItemsInventory(Npedido As Integer, Eltipo As Integer, Codi As String, Canti As Double,
                                          leubica As Integer, nlote As String, nlotefecha As String, ntalla As Integer,
                                          ncolor As Integer, Lqtyempaque As Double, MllevaSerial As Boolean) As Boolean
        ' The quantity released is Canti times the pack size, where a pack size of 1 or less
        ' counts as 1. For example, Canti 3 with Lqtyempaque 12 releases 36 units, while
        ' Lqtyempaque 0 or 0.5 releases 3.
        Dim Lempaque As Double = 1

        If Lqtyempaque > 1 Then
            Lempaque = Lqtyempaque
        End If
        Dim ComproS As New Stock
        ' The return is logged before any stock change, so the trace line appears even when the
        ' release later fails.
        TrazasLogs("Devolución de Item|Pedido: " & Npedido & "|" & Canti & " x " & Codi & " No disponible x " & My_Formati(0, DecTot, 1))
        ' Types 1 and 4 return True without touching stock, and type 5 jumps to derecho1 for the
        ' same result. Type 2 is released through Des_Combos_Compromete, and every other type
        ' falls through to Des_ComprometeProducts.
        If Eltipo = 1 Or Eltipo = 4 Then
            Return True
        ElseIf Eltipo = 5 Then
            GoTo derecho1
        ElseIf Eltipo = 2 Then
            Dim err As Integer = ComproS.Des_Combos_Compromete(Codi, Canti * Lempaque, leubica)
            ' Only a result of 1 counts as success. The lot quantity is then added back when a lot
            ' is given, and the size-color quantity when size or color is above 0, both at the
            ' same location.
            If err = 1 Then
                If nlote <> "" Then ComproS.SET_Add_lotes(Codi, nlote, nlotefecha, Canti * Lempaque, False, 0, leubica)
                If ntalla > 0 Or ncolor > 0 Then ComproS.SET_Add_TallaColor(Codi, ntalla, ncolor, Canti * Lempaque, 0, 0, leubica)
                Return True
            Else
                Return False
            End If
        End If
        Dim Res As Integer = ComproS.Des_ComprometeProducts(Codi, Canti * Lempaque, leubica)
        ' The same success rule applies to ordinary products: any result other than 1 returns
        ' False and skips the lot and size-color updates.
        If Res = 1 Then
            If nlote <> "" Then ComproS.SET_Add_lotes(Codi, nlote, nlotefecha, Canti * Lempaque, False, 0, leubica)
            If ntalla > 0 Or ncolor > 0 Then ComproS.SET_Add_TallaColor(Codi, ntalla, ncolor, Canti * Lempaque, 0, 0, leubica)
derecho1:   Return True
        Else
            Return False
        End If
    End Function
    Friend Function BorrarItemEspecifico(iTemSign As String, NroPedido As Integer) As Boolean
        Dim Borre As Boolean = False
        ' Removes only the line whose jiditem matches inside this order. The result is
        ' CrearVarios's success flag.
        If CrearVarios("DELETE FROM pedidos where jiditem='" & EscaparTextoSql(iTemSign) & "' and jid=" & NroPedido, 0) Then Borre = True
        Return Borre
    End Function
    Friend Function BorrarTodosLosItems(NroPedido As Integer) As Boolean
        Dim Borre As Boolean = False
        ' Deletes every line of the order from pedidos; the header row in listadopedidos is left
        ' as it is.
        If CrearVarios("DELETE FROM pedidos where jid=" & NroPedido, 0) Then Borre = True
        Return Borre
    End Function
    Friend Function ModificarExisteItemUpDown(iTemSign As String, lcant As Double, lprecio As Double, nroPedido As Integer) As Boolean
        Dim Modificar As Boolean = False
        ' Overwrites quantity and price with the given values, unlike ConsolidaItemsInPedido,
        ' which adds to the stored quantity.
        If CrearVarios("Update pedidos Set jcant=" & PrepararMontosDBLparaDB(lcant) & ",jprecio=" & PrepararMontosDBLparaDB(lprecio) & " where jiditem='" & EscaparTextoSql(iTemSign) & "' and jid=" & nroPedido, 0) Then Modificar = True
        Return Modificar
    End Function
    ''' <summary>
    ''' Looks on the grid for a line equal in code, type, price, serials, location, discount, lot,
    ''' size, color and third party, and returns that line's item sign from column 36. An empty
    ''' result means there was no code or no match.
    ''' </summary>
    Function EvaluarItemsInlcudeYet(enquelugar As Object, ecod As String, eprecio As Double, etipol As Int16, eseriales As String,
                                    elote As String, eubica As Integer, edesc As Double, etalla As Integer, ecolor As Integer, ethirds As Integer) As String
        Dim existe As String = ""
        If ecod = "" Then
            Return ""
        End If

        Dim i As Integer
        ' enquelugar must hold a DataGridView, or the assignment on the next line fails. The grid
        ' created here is discarded as soon as the argument is assigned.
        Dim LeGrid As DataGridView = New DataGridView
        LeGrid = enquelugar

        ' Rows are scanned from the top, and the first row matching on every field wins.
        For i = 0 To LeGrid.Rows.Count - 1
            ' Columns 13, 15, 20, 21 and 27 are compared through Val, so empty or non-numeric
            ' cells count as 0. Price and discount go through CDbl and must be exactly equal as
            ' doubles. Because And does not short-circuit, every condition is evaluated on every
            ' row, so a cell CDbl cannot convert raises an error even when the code differs. Code,
            ' serials and lot are compared as text.
            If LeGrid.Item(1, i).Value = ecod And
                    Val(LeGrid.Item(13, i).Value) = etipol And
                    CDbl(LeGrid.Item(3, i).Value) = eprecio And
                    LeGrid.Item(10, i).Value = eseriales And
                    Val(LeGrid.Item(15, i).Value) = eubica And
                    CDbl(LeGrid.Item(16, i).Value) = edesc And
                    LeGrid.Item(18, i).Value = elote And
                    Val(LeGrid.Item(20, i).Value) = etalla And
                    Val(LeGrid.Item(21, i).Value) = ecolor And
                    Val(LeGrid.Item(27, i).Value) = ethirds Then
                existe = LeGrid.Item(36, i).Value
                Exit For
            End If
        Next
        Return existe

    End Function

End Module

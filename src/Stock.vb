Imports System.Globalization
Imports MySql.Data.MySqlClient

''' <summary>
''' Stock reservations of sales orders. Reserving moves a quantity from the location's column
''' (0 = pexiste, 1-10 = pdeposito1-10) to pcomprometido; releasing moves it back. Combos (pden 1)
''' act on their parts in combosS (ccode1 combo, ccode2 part, cporc1 quantity per combo).
''' Results: 1 done, 2 not enough stock, 3 impossible, 4 a combo part short.
''' Lots and size/colour stock live in lotesprod and tallacolorprod (tables of the schema).
''' </summary>
Public Class Stock
    ''' <summary>
    ''' Each public method opens its own connection here and disposes it through Using; a failure to
    ''' open throws into that method's Catch, which returns 3 or False.
    ''' </summary>
    Private Shared Function Abrir() As MySqlConnection
        Dim s As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserDordaBexRoot,
            .Password = PassDordaBexRoot, .ConnectionTimeout = TimeOutMainSql}
        Dim cn As New MySqlConnection(s.ToString)
        cn.Open()
        Return cn
    End Function

    Private Shared Function Ejecutar(cn As MySqlConnection, tr As MySqlTransaction, sql As String, ParamArray v() As Object) As Integer
        Using cmd As New MySqlCommand(sql, cn, tr)
            For i As Integer = 0 To v.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, v(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Locations 1 to 10 pick a deposit column; anything else, including 0, negatives and 11, maps
    ''' to pexiste. Callers splice this name into SQL, so it comes only from this fixed mapping.
    ''' </summary>
    Private Shared Function Columna(ubica As Integer) As String
        If ubica >= 1 And ubica <= 10 Then Return "pdeposito" & ubica
        Return "pexiste"
    End Function

    ' "EX" is the local stock, "D1".."D10" the deposits.
    Private Shared Function UbicaDe(ubica As String) As Integer
        ' "D3" gives 3; "EX" or any text not starting with D gives 0; "D" alone or "DX" gives 0
        ' through Val; "D12" gives 12, which Columna sends to pexiste.
        If Left(UCase(ubica), 1) = "D" Then Return CInt(Val(Mid(ubica, 2)))
        Return 0
    End Function

    Private Shared Function Num(o As Object) As Double
        ' Nothing and DBNull count as 0; the invariant culture reads a text value such as "1.5" as
        ' 1.5 whatever the machine's locale.
        If o Is Nothing OrElse IsDBNull(o) Then Return 0
        Return Convert.ToDouble(o, CultureInfo.InvariantCulture)
    End Function

    ' Moves qty from the location to pcomprometido (a negative qty moves it back).
    Private Shared Function Mover(cn As MySqlConnection, tr As MySqlTransaction, code As String, qty As Double, ubica As Integer) As Integer
        ' A single UPDATE subtracts and adds the same @p1, so location plus reserved stays
        ' constant: qty 3 at location 2 takes 3 from pdeposito2 and adds 3 to pcomprometido. It
        ' checks no stock and affects 0 rows for an unknown code.
        Dim c As String = Columna(ubica)
        Return Ejecutar(cn, tr, "UPDATE productos SET " & c & "=" & c & "-@p1,pcomprometido=pcomprometido+@p1 WHERE pcode=@p0", code, qty)
    End Function

    ' Parts of a combo; existe and pcosto are NULL for a part that is not a product (a service).
    Private Shared Function Partes(cn As MySqlConnection, code As String, ubica As Integer) As DataTable
        Dim t As New DataTable
        ' The LEFT JOIN keeps parts with no product row, and existe is read from the location's
        ' column.
        Using cmd As New MySqlCommand("SELECT c.ccode2,c.cporc1,p.pcode,p." & Columna(ubica) & " AS existe,p.pcosto FROM combosS c LEFT JOIN productos p ON p.pcode=c.ccode2 WHERE c.ccode1=@p0", cn)
            cmd.Parameters.AddWithValue("@p0", code)
            Using da As New MySqlDataAdapter(cmd)
                da.Fill(t)
            End Using
        End Using
        Return t
    End Function

    ''' <summary>
    ''' Reserves a plain product: 3 for an unknown code or an error, 2 when stock is short and the
    ''' check applies, otherwise 1 once the row is updated.
    ''' </summary>
    Public Function Set_ComprometeProducts(code As String, qty As Double, ubica As Integer, VendeSinExistencia As Boolean) As Integer
        Try
            Using cn As MySqlConnection = Abrir()
                Using cmd As New MySqlCommand("SELECT " & Columna(ubica) & " FROM productos WHERE pcode=@p0", cn)
                    cmd.Parameters.AddWithValue("@p0", code)
                    Dim ex As Object = cmd.ExecuteScalar()
                    ' No row at all means an unknown code; a NULL column comes back as DBNull
                    ' instead and Num reads it as 0.
                    If ex Is Nothing Then Return 3
                    ' The check is skipped when either flag allows selling without stock;
                    ' otherwise stock 5 refuses qty 6 but allows qty 5.
                    If Not (VendeSinExistencia Or VenderSinExiste) And Num(ex) < qty Then Return 2
                End Using
                ' The stock read and this update run as separate statements, outside any
                ' transaction.
                Return If(Mover(cn, Nothing, code, qty, ubica) > 0, 1, 3)
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    Public Function Des_ComprometeProducts(code As String, qty As Double, ubica As Integer) As Integer
        Try
            Using cn As MySqlConnection = Abrir()
                ' A release checks no stock; the negated qty makes Mover move the quantity from
                ' pcomprometido back to the location.
                Return If(Mover(cn, Nothing, code, -qty, ubica) > 0, 1, 3)
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    Public Function Set_Combos_Compromete(code As String, qty As Double, ubica As Integer, VendeSinExistencia As Boolean) As Integer
        ' The per-part stock check runs only when neither flag allows selling without stock.
        Return Combo(code, qty, ubica, Not (VendeSinExistencia Or VenderSinExiste))
    End Function

    Public Function Des_Combos_Compromete(code As String, qty As Double, ubica As Integer) As Integer
        ' A release passes a negative quantity and never checks stock.
        Return Combo(code, -qty, ubica, False)
    End Function

    Private Function Combo(code As String, qty As Double, ubica As Integer, revisar As Boolean) As Integer
        Try
            Using cn As MySqlConnection = Abrir()
                Dim t As DataTable = Partes(cn, code, ubica)
                ' A combo with no rows in combosS cannot be handled and gives 3.
                If t.Rows.Count = 0 Then Return 3
                If revisar Then
                    For Each r As DataRow In t.Rows
                        ' Service parts are skipped; for qty 2, a part with cporc1 3 and existe 5
                        ' needs 6, so the call returns 4 and nothing moves.
                        If Not IsDBNull(r("pcode")) AndAlso Num(r("existe")) < qty * Num(r("cporc1")) Then Return 4
                    Next
                End If
                ' All part moves share one transaction, committed only after the last; an
                ' exception skips the commit, and disposing the uncommitted transaction rolls it
                ' back before 3 is returned.
                Using tr As MySqlTransaction = cn.BeginTransaction()
                    For Each r As DataRow In t.Rows
                        If Not IsDBNull(r("pcode")) Then Mover(cn, tr, r("ccode2").ToString, qty * Num(r("cporc1")), ubica)
                    Next
                    tr.Commit()
                End Using
                Return 1
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    ''' <summary>
    ''' An invoiced line: the reserved qty leaves pcomprometido and is booked as sold (psalidasx, phoy and
    ''' their amounts). Type 2 (combo) books its product parts, the amount shared by their cost; type 1
    ''' (service) books the service's own counters; other types hold no stock.
    ''' </summary>
    Public Function Set_VentaConfirmada(code As String, tipo As Integer, qty As Double, monto As Double) As Integer
        ' This statement is shared by plain products and by combo parts: the sold quantity leaves
        ' pcomprometido and is added to the period and today counters, with the amount in @p2.
        Const Sql As String = "UPDATE productos SET pcomprometido=pcomprometido-@p1,psalidasx=psalidasx+@p1,ptotalsalidas=ptotalsalidas+@p2,phoy=phoy+@p1,ptotalhoy=ptotalhoy+@p2 WHERE pcode=@p0"
        Try
            Using cn As MySqlConnection = Abrir()
                If tipo = 0 Then Return If(Ejecutar(cn, Nothing, Sql, code, qty, monto) > 0, 1, 3)
                If tipo = 1 Then Return If(Ejecutar(cn, Nothing, "UPDATE servicios SET ssalidasx=ssalidasx+@p1,stotalsalidas=stotalsalidas+@p2,shoy=shoy+@p1,stotalhoy=stotalhoy+@p2 WHERE scode=@p0", code, qty, monto) > 0, 1, 3)
                ' A type other than 0, 1 or 2 returns 1 and changes nothing.
                If tipo <> 2 Then Return 1
                ' Location 0 is used because only the parts and their costs are needed here, not a
                ' stock column.
                Dim t As DataTable = Partes(cn, code, 0)
                Dim costoTotal As Double = 0, n As Integer = 0
                For Each r As DataRow In t.Rows
                    ' costoTotal is the sum of cporc1 × pcosto over the product parts, and n
                    ' counts those parts.
                    If Not IsDBNull(r("pcode")) Then costoTotal += Num(r("cporc1")) * Num(r("pcosto")) : n += 1
                Next
                For Each r As DataRow In t.Rows
                    If IsDBNull(r("pcode")) Then Continue For
                    ' Each part's share follows its cost: monto 100 with part A (2 × 10 = 20) and
                    ' part B (1 × 30 = 30) gives costoTotal 50, so A gets 40 and B 60; when every
                    ' cost is 0 the amount splits evenly. These updates run outside any
                    ' transaction.
                    Ejecutar(cn, Nothing, Sql, r("ccode2").ToString, qty * Num(r("cporc1")), If(costoTotal > 0, monto * Num(r("cporc1")) * Num(r("pcosto")) / costoTotal, monto / n))
                Next
                ' When there are no product parts (n = 0) the loop above never divides, and 3 is
                ' returned.
                Return If(n > 0, 1, 3)
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    ''' <summary>Own consumption: takes qty out of the location and books it (and its amount) as adjusted.</summary>
    Public Function Set_AutoconsumoProducts(code As String, qty As Double, monto As Double, ubica As String, ndoc As Integer) As Integer
        Try
            Using cn As MySqlConnection = Abrir()
                ' "EX" maps to pexiste and "D4" to pdeposito4; no stock check is made and
                ' pcomprometido is untouched.
                Dim c As String = Columna(UbicaDe(ubica))
                Return If(Ejecutar(cn, Nothing, "UPDATE productos SET " & c & "=" & c & "-@p1,pajustadox=pajustadox+@p1,ptotalajustado=ptotalajustado+@p2 WHERE pcode=@p0", code, qty, monto) > 0, 1, 3)
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    ''' <summary>Own consumption of a combo: each product part as above; the amount is shared by the parts' cost.</summary>
    Public Function Set_AutoconsumoCombos(code As String, qty As Double, monto As Double, ubica As String, ndoc As Integer) As Integer
        Try
            Using cn As MySqlConnection = Abrir()
                ' The text location is converted once, so the parts are read from, and updated in,
                ' the same column.
                Dim u As Integer = UbicaDe(ubica)
                Dim c As String = Columna(u)
                Dim t As DataTable = Partes(cn, code, u)
                If t.Rows.Count = 0 Then Return 3
                Dim costoTotal As Double = 0, n As Integer = 0
                For Each r As DataRow In t.Rows
                    ' Unlike Set_VentaConfirmada the cost includes qty, but qty cancels in the
                    ' ratio below, so each part's share is the same.
                    If Not IsDBNull(r("pcode")) Then costoTotal += qty * Num(r("cporc1")) * Num(r("pcosto")) : n += 1
                Next
                Using tr As MySqlTransaction = cn.BeginTransaction()
                    For Each r As DataRow In t.Rows
                        If IsDBNull(r("pcode")) Then Continue For
                        Dim q As Double = qty * Num(r("cporc1"))
                        ' For qty 2 and monto 100, part A (cporc1 2, cost 10) gives q 4 and cost
                        ' 40, part B (cporc1 1, cost 30) gives q 2 and cost 60; costoTotal is 100,
                        ' so A gets 40 and B 60.
                        Dim m As Double = If(costoTotal > 0, monto * q * Num(r("pcosto")) / costoTotal, monto / n)
                        Ejecutar(cn, tr, "UPDATE productos SET " & c & "=" & c & "-@p1,pajustadox=pajustadox+@p1,ptotalajustado=ptotalajustado+@p2 WHERE pcode=@p0", r("ccode2").ToString, q, m)
                    Next
                    tr.Commit()
                End Using
                ' The result is 1 whenever the combo has rows, even if every part is a service and
                ' nothing was updated.
                Return 1
            End Using
        Catch ex As Exception
            Return 3
        End Try
    End Function

    Public Function SET_Remover_lote(code As String, lote As String, qty As Double, ubica As Integer) As Boolean
        Try
            Using cn As MySqlConnection = Abrir()
                ' Returns True only when a row for that code, lot and location matched; nothing is
                ' inserted when none does.
                Return Ejecutar(cn, Nothing, "UPDATE lotesprod SET lt_qty=lt_qty-@p2 WHERE lt_code=@p0 AND lt_lote=@p1 AND lt_ubica=@p3", code, lote, qty, ubica) > 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Adds qty to a lot; a new lot (or one not yet there) is inserted with its date and cost.</summary>
    Public Function SET_Add_lotes(code As String, lote As String, fechalote As String, qty As Double, NuevoLote As Boolean, costo As Double, ubica As Integer) As Boolean
        Try
            Using cn As MySqlConnection = Abrir()
                ' An existing lot only gets its quantity raised; with NuevoLote True, or when no
                ' row matches, the lot is inserted instead.
                If Not NuevoLote AndAlso Ejecutar(cn, Nothing, "UPDATE lotesprod SET lt_qty=lt_qty+@p2 WHERE lt_code=@p0 AND lt_lote=@p1 AND lt_ubica=@p3", code, lote, qty, ubica) > 0 Then Return True
                Dim f As Object = DBNull.Value
                ' A date that cannot be parsed is stored as NULL.
                If IsDate(fechalote) Then f = CDate(fechalote)
                Return Ejecutar(cn, Nothing, "INSERT INTO lotesprod(lt_code,lt_lote,lt_fecha,lt_qty,lt_costo,lt_ubica) VALUES(@p0,@p1,@p2,@p3,@p4,@p5)", code, lote, f, qty, costo, ubica) > 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function SET_Remove_TallaColor(code As String, talla As Integer, color As Integer, qty As Double, ubica As Integer) As Boolean
        Try
            Using cn As MySqlConnection = Abrir()
                ' Returns True only when that code, size, colour and location row exists; no row
                ' is ever created here.
                Return Ejecutar(cn, Nothing, "UPDATE tallacolorprod SET tc_qty=tc_qty-@p3 WHERE tc_code=@p0 AND tc_talla=@p1 AND tc_color=@p2 AND tc_ubica=@p4", code, talla, color, qty, ubica) > 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function SET_Add_TallaColor(code As String, talla As Integer, color As Integer, qty As Double, costo As Double, precio As Double, ubica As Integer) As Boolean
        Try
            Using cn As MySqlConnection = Abrir()
                ' A matching row keeps its stored cost and price; these two values are used only
                ' when the row is inserted.
                If Ejecutar(cn, Nothing, "UPDATE tallacolorprod SET tc_qty=tc_qty+@p3 WHERE tc_code=@p0 AND tc_talla=@p1 AND tc_color=@p2 AND tc_ubica=@p4", code, talla, color, qty, ubica) > 0 Then Return True
                Return Ejecutar(cn, Nothing, "INSERT INTO tallacolorprod(tc_code,tc_talla,tc_color,tc_qty,tc_costo,tc_precio,tc_ubica) VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6)", code, talla, color, qty, costo, precio, ubica) > 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

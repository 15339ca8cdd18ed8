' Converts colour names to packed RGB integers and translates between names and numeric IDs of
' size and colour records. The four lookup functions share the module's connection and query
' objects (CoN, MyCommand, MyAdapter, MyData). Each call opens CoN through ConectaLe with the root
' credentials, points MyCommand at it, sets the query text, fills a fresh MyData through MyAdapter
' and closes CoN before returning. A failed connection, a missing row or any exception all produce
' the same empty result: "" for names and 0 for IDs. Because these objects are module-wide, one
' lookup must finish before the next starts.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports ZXing.Rendering
Imports System.Reflection
Imports ZXing


Partial Module ModMain

    ' The same credentials as UserDordaBexRoot/PassDordaBexRoot, which LeerInicio sets.
    Friend Property UserD3xDRoot As String
        Get
            Return UserDordaBexRoot
        End Get
        Set(value As String)
            UserDordaBexRoot = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes go straight through to PassDordaBexRoot, so the two names can never
    ''' disagree.
    ''' </summary>
    Friend Property PassD3xDRoot As String
        Get
            Return PassDordaBexRoot
        End Get
        Set(value As String)
            PassDordaBexRoot = value
        End Set
    End Property

    ''' <summary>
    ''' The name is lower-cased before matching, so "ROJO" matches "rojo", but accents must match
    ''' exactly unless an unaccented spelling is listed, as with "marrón" and "marron". The result
    ''' is VB's packed RGB value, red + green×256 + blue×65536; for example "carmesí" gives 200 +
    ''' 20×256 + 60×65536 = 3937480. A Nothing argument throws when ToLower is called.
    ''' </summary>
    Friend Function eReturnCodeColores(ByVal idcolor As String) As Integer
        Select Case idcolor.ToLower
            Case Is = "rojo"
                Return RGB(255, 0, 0)
            Case Is = "carmesí"
                Return RGB(200, 20, 60)
            Case Is = "bermellón"
                Return RGB(227, 66, 51)
            Case Is = "escarlata"
                Return RGB(255, 36, 0)
            Case Is = "granate"
                Return RGB(128, 0, 0)
            Case Is = "carmín"
                Return RGB(150, 0, 24)
            Case Is = "amaranto"
                Return RGB(229, 43, 80)

            Case Is = "verde"
                Return RGB(0, 255, 0)
            Case Is = "chartreuse"
                Return RGB(127, 255, 0)
            Case Is = "kelly"
                Return RGB(76, 187, 23)
            Case Is = "verde agua"
                Return RGB(80, 200, 120)
            Case Is = "xanadu"
                Return RGB(115, 134, 120)
            Case Is = "jade"
                Return RGB(0, 168, 107)
            Case Is = "veronés"
                Return RGB(64, 130, 109)
            Case Is = "arlequín"
                Return RGB(68, 148, 74)
            Case Is = "espárrago"
                Return RGB(123, 160, 91)
            Case Is = "verde oliva"
                Return RGB(107, 142, 35)
            Case Is = "azul claro"
                Return RGB(176, 196, 222)
            Case Is = "verde cazador"
                Return RGB(53, 94, 59)

            Case Is = "azul cobalto"
                Return RGB(0, 71, 171)
            Case Is = "azul marino"
                Return RGB(18, 10, 143)
            Case Is = "azul petróleo"
                Return RGB(1, 70, 99)
            Case Is = "azul"
                Return RGB(0, 0, 250)
            Case Is = "zafiro"
                Return RGB(1, 49, 180)
            Case Is = "índigo"
                Return RGB(75, 0, 130)
            Case Is = "turquí"
                Return RGB(0, 0, 128)
            Case Is = "prusia"
                Return RGB(0, 49, 83)
            Case Is = "majorelle"
                Return RGB(96, 80, 220)
            Case Is = "klein"
                Return RGB(0, 47, 167)
            Case Is = "magenta"
                Return RGB(255, 0, 255)
            Case Is = "fucsia"
                Return RGB(263, 63, 146)
            Case Is = "morado"
                Return RGB(197, 75, 140)
            Case Is = "malva"
                Return RGB(224, 176, 255)
            Case Is = "lila"
                Return RGB(200, 162, 200)
            Case Is = "salmón"
                Return RGB(254, 195, 172)
            Case Is = "lavanda"
                Return RGB(230, 230, 250)
            Case Is = "rosa"
                Return RGB(255, 192, 203)
            Case Is = "cian", "cyan"
                Return RGB(0, 255, 255)
            Case Is = "turquesa"
                Return RGB(48, 213, 200)
            Case Is = "celeste"
                Return RGB(135, 206, 255)
            Case Is = "cerúleo"
                Return RGB(155, 196, 226)
            Case Is = "aguamarina"
                Return RGB(127, 255, 212)

            Case Is = "amarillo"
                Return RGB(255, 255, 0)
            Case Is = "limón", "lima"
                Return RGB(253, 232, 15)
            Case Is = "oro", "dorado", "gold"
                Return RGB(255, 215, 0)
            Case Is = "ámbar"
                Return RGB(255, 192, 5)
            Case Is = "caqui", "kaki"
                Return RGB(240, 230, 140)
            Case Is = "marrón", "marron"
                Return RGB(150, 75, 0)
            Case Is = "ocre"
                Return RGB(204, 119, 34)
            Case Is = "siena"
                Return RGB(184, 115, 51)
            Case Is = "borgoña"
                Return RGB(120, 0, 32)
            Case Is = "violeta"
                Return RGB(139, 0, 255)
            Case Is = "floral"
                Return RGB(181, 126, 220)
            Case Is = "amatista"
                Return RGB(153, 102, 204)
            Case Is = "púrpura", "purpura"
                Return RGB(102, 0, 153)
            Case Is = "naranja"
                Return RGB(255, 112, 40)
            Case Is = "coral"
                Return RGB(255, 127, 80)
            Case Is = "zanahoria"
                Return RGB(237, 145, 33)
            Case Is = "sésamo"
                Return RGB(255, 140, 105)
            Case Is = "albaricoque"
                Return RGB(251, 206, 177)
            Case Is = "beis", "beige"
                Return RGB(245, 222, 179)
            Case Is = "durazno", "piel"
                Return RGB(255, 200, 160)

            Case Is = "blanco", "nieve"
                Return RGB(255, 255, 255)
            Case Is = "lino"
                Return RGB(250, 240, 230)
            Case Is = "hueso"
                Return RGB(245, 245, 220)
            Case Is = "marfil"
                Return RGB(255, 253, 208)
            Case Is = "plata", "plateado", "silver"
                Return RGB(192, 192, 192)
            Case Is = "zinc"
                Return RGB(186, 196, 200)
            Case Is = "gris"
                Return RGB(128, 128, 128)
            Case Is = "negro", "black", "preto"
                Return RGB(0, 0, 0)

            ' These explicit "no colour" names give the same white as the Case Else branch below.
            ' Callers therefore cannot tell an unknown name from white.
            Case Is = "indefinido", "sin color"
                Return RGB(255, 255, 255)

            Case Else
                Return RGB(255, 255, 255)

        End Select

    End Function

    ''' <summary>
    ''' Returns the tatipo of the tyctallvinc row whose taid equals bfind. If several rows match,
    ''' the first one wins. If none match, the result is "".
    ''' </summary>
    Friend Function DevTallaName(bfind As Integer) As String
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            Return ""
        End If
        ' A new table on each call keeps rows from an earlier lookup out of this result.
        MyData = New DataTable
        MyCommand.Connection = CoN

        Dim Res As String = ""
        Try


            ' The integer is placed directly into the SQL text, so no parameters are used here.
            ' Clearing is still needed for the other lookups, because MyCommand is shared.
            MyCommand.CommandText = "Select tatipo from tyctallvinc where taid =" & bfind & ";"
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Res = MyData.Rows(0).Item("tatipo").ToString
                ' CoN is closed here and then again just below on the same path, so CN_Close is
                ' reached twice when a row is found.
                CN_Close(CoN)
            End If
            CN_Close(CoN)
            Return Res
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the taid for a tatipo name, or 0 when there is no match, the connection fails or an
    ''' error occurs.
    ''' </summary>
    Friend Function DevTallaID(bfind As String) As Integer
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            Return 0
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN

        Dim Res As Integer = 0
        Try


            MyCommand.CommandText = "Select taid from tyctallvinc where tatipo =@tatipo;"
            ' Parameters are cleared before adding @tatipo and again after Fill. This keeps the
            ' shared MyCommand from carrying stale parameters into the next query that reuses it.
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@tatipo", bfind)
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            If MyData.Rows.Count > 0 Then
                ' Val reads the leading digits of the text, so "12" gives 12, and text that does
                ' not start with a number gives 0. The value is then narrowed to Integer.
                Res = Val(MyData.Rows(0).Item("taid").ToString)
                CN_Close(CoN)
            End If
            CN_Close(CoN)
            Return Res
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' This is the colour counterpart of DevTallaID: it looks up tyccolorvinc by catipo and returns
    ''' caid. It returns 0 for an unknown name, a failed connection or an error.
    ''' </summary>
    Friend Function DevColorID(bfind As String) As Integer
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            Return 0
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN

        Dim Res As Integer = 0
        Try


            MyCommand.CommandText = "Select caid from tyccolorvinc where catipo =@catipo;"
            MyCommand.Parameters.Clear()
            ' The name is bound as a parameter, so quotes inside colour names do not break the
            ' query text.
            MyCommand.Parameters.AddWithValue("@catipo", bfind)
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            If MyData.Rows.Count > 0 Then
                ' Only the first matching row is used. Val turns a non-numeric caid into 0, which
                ' looks the same as "not found".
                Res = Val(MyData.Rows(0).Item("caid").ToString)
                CN_Close(CoN)
            End If
            CN_Close(CoN)
            Return Res
        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' This is the inverse of DevColorID: it maps a caid back to its catipo name. It returns ""
    ''' when nothing matches or the lookup fails.
    ''' </summary>
    Friend Function DevColorName(bfind As Integer) As String
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            Return ""
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN

        Dim Res As String = ""
        Try


            ' Like DevTallaName, the ID goes into the SQL as text with no parameters. Any
            ' parameters left on MyCommand would still travel with this query, which is why the
            ' name-based lookups clear them afterwards.
            MyCommand.CommandText = "Select catipo from tyccolorvinc where caid =" & bfind & ";"
            MyAdapter.Fill(MyData)
            If MyData.Rows.Count > 0 Then
                Res = MyData.Rows(0).Item("catipo").ToString
                CN_Close(CoN)
            End If
            CN_Close(CoN)
            Return Res
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function

End Module

' Translates a color name, written in Spanish, into a numeric code returned as a string, so the
' name can be stored or compared as an identifier; the module's other regions hold no code here.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Timers

Partial Module ModMain

#Region "COMBOBOX WATERMARK"

#End Region


#Region "COBROS"

#End Region

#Region "AUDIT TRAIL"

#End Region


#Region "CLASES SQL"

#End Region

#Region "OTROS"

    ''' <summary>
    ''' Returns the code as text ("0" through "77"), not as an Integer, so callers must convert it
    ''' themselves if they need a number. The codes go up by one in the order the names are listed,
    ''' from "sin color" at 0 to "indefinido" at 77.
    ''' </summary>
    Friend Function eReturnIDColor(idcolor As String) As String
        ' The whole input string must equal a label for that label's code to be returned. Leading
        ' or trailing spaces, or different accents, make it miss. Case handling follows the
        ' project's Option Compare setting.
        Select Case idcolor
            ' "sin color" gives "0", which is also what Case Else returns, so a caller gets the
            ' same code for this name as for any name that is not listed.
            Case "sin color"
                Return CStr(0)
            Case "rojo"
                Return CStr(1)
            Case "carmesí"
                Return CStr(2)
            Case "bermellón"
                Return CStr(3)
            Case "escarlata"
                Return CStr(4)
            Case "granate"
                Return CStr(5)
            Case "carmín"
                Return CStr(6)
            Case "amaranto"
                Return CStr(7)
            Case "verde"
                Return CStr(8)
            Case "chartreuse"
                Return CStr(9)
            Case "verde Kelly"
                Return CStr(10)
            Case "verde agua"
                Return CStr(11)
            Case "xanadu"
                Return CStr(12)
            Case "jade"
                Return CStr(13)
            Case "verde veronés"
                Return CStr(14)
            Case "arlequín"
                Return CStr(15)
            Case "espárrago"
                Return CStr(16)
            Case "verde oliva"
                Return CStr(17)
            Case "azul claro"
                Return CStr(18)
            Case "verde cazador"
                Return CStr(19)
            Case "azul cobalto"
                Return CStr(20)
            Case "azul marino"
                Return CStr(21)
            Case "azul petróleo"
                Return CStr(22)
            Case "azur"
                Return CStr(23)
            Case "zafiro"
                Return CStr(24)
            Case "índigo"
                Return CStr(25)
            Case "turquí"
                Return CStr(26)
            Case "azul de Prusia"
                Return CStr(27)
            Case "azul majorelle"
                Return CStr(28)
            Case "azul Klein"
                Return CStr(29)
            Case "magenta"
                Return CStr(30)
            Case "fucsia"
                Return CStr(31)
            Case "morado"
                Return CStr(32)
            Case "malva"
                Return CStr(33)
            Case "lila"
                Return CStr(34)
            Case "salmón"
                Return CStr(35)
            Case "lavanda"
                Return CStr(36)
            Case "rosa"
                Return CStr(37)
            Case "cian"
                Return CStr(38)
            Case "turquesa"
                Return CStr(39)
            Case "celeste"
                Return CStr(40)
            Case "cerúleo"
                Return CStr(41)
            Case "aguamarina"
                Return CStr(42)
            Case "amarillo"
                Return CStr(43)
            Case "limón o lima"
                Return CStr(44)
            ' Some labels hold two names joined by a comma, such as "oro, dorado". Only that full
            ' text, comma and space included, matches. Passing "oro" or "dorado" alone falls
            ' through to Case Else and returns "0".
            Case "oro, dorado"
                Return CStr(45)
            Case "ámbar"
                Return CStr(46)
            Case "caqui, kaki"
                Return CStr(47)
            Case "amarillo indio"
                Return CStr(48)
            Case "amarillo selectivo"
                Return CStr(49)
            Case "marrón"
                Return CStr(50)
            Case "marron caqui"
                Return CStr(51)
            Case "ocre"
                Return CStr(52)
            Case "siena"
                Return CStr(53)
            Case "siena pálido"
                Return CStr(54)
            Case "borgoña"
                Return CStr(55)
            Case "violeta"
                Return CStr(56)
            Case "lavanda floral"
                Return CStr(57)
            Case "amatista"
                Return CStr(58)
            ' This label starts with a capital P while most labels are lowercase. Under binary
            ' comparison, "púrpura" would not match it and would return "0", while "púrpura de
            ' Tiro" below would still match normally.
            Case "Púrpura"
                Return CStr(59)
            Case "púrpura de Tiro"
                Return CStr(60)
            Case "naranja"
                Return CStr(61)
            Case "coral"
                Return CStr(62)
            Case "zanahoria"
                Return CStr(63)
            Case "sésamo"
                Return CStr(64)
            Case "albaricoque"
                Return CStr(65)
            Case "beis, beige"
                Return CStr(66)
            Case "durazno, piel"
                Return CStr(67)
            Case "blanco"
                Return CStr(68)
            Case "nieve"
                Return CStr(69)
            Case "lino"
                Return CStr(70)
            Case "hueso"
                Return CStr(71)
            Case "marfil"
                Return CStr(72)
            Case "plata, plateado"
                Return CStr(73)
            Case "zinc"
                Return CStr(74)
            Case "gris"
                Return CStr(75)
            Case "negro"
                Return CStr(76)
            ' "indefinido" has its own code, 77, so an explicitly undefined color is kept apart
            ' from "sin color" and from unrecognised names, which all give "0".
            Case "indefinido"
                Return CStr(77)
            ' Any input that matches no label, including an empty string, returns "0". A Nothing
            ' argument also lands here, because VB compares Nothing as an empty string. The
            ' function therefore never throws and never returns an empty result.
            Case Else
                Return CStr(0)
        End Select
    End Function

#End Region

#Region "FUNCIONES PRINOZA"

#Region "CRIPTARE"

#End Region

#End Region

#Region "RESULTADOS VARIOS"

#End Region
End Module

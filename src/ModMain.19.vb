' Shared helpers for the main form and the payment dialog. Payment screens are driven by loading
' values into the labels of the PagoCtrlNew dialog and then showing it modally. The dialog reads
' those values back, so every label and Tag must be set before ShowDialog. The database check uses
' the module-level command, adapter, table and connection objects, and it needs ConectaLe to
' succeed before CoN is used. The remaining helpers cover formatting numbers and percentages,
' product-type codes, month and year boundaries, menu visibility from feature flags, licence
' gating, and appending return records to a monthly text file.
Partial Module ModMain


#Region "Variables General Sistema"




    'Empresa Activa

    'Nombre Apellido del usuario Global

#End Region

#Region "Funciones y Subrotinas Generales"


    ''' <summary>
    ''' Returns True when combosS has at least one row whose ccode2 equals bfind and whose pdepaid
    ''' satisfies the caller's condition. strexcluir is pasted verbatim after "pdepaid", so it must
    ''' carry both the operator and the value. bfind goes in as a parameter.
    ''' </summary>
    Friend Function RevisarinComb(ByVal bfind As String, ByVal strexcluir As String) As Boolean
        ' Returns False without querying when the connection cannot be opened, so callers cannot
        ' tell "not found" apart from "no connection".
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False

        ' A fresh table is created on each call so that rows from an earlier query on the shared
        ' MyData are not counted.
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select ccode2 FROM combosS where ccode2 = @bfind and pdepaid " & strexcluir & ";"
        ' The shared command keeps its parameters between calls, so they are cleared before @bfind
        ' is added again.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@bfind", bfind)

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
            ' The connection is closed before rethrowing, so a failed query still releases CoN and
            ' the caller receives the original exception.
            CN_Close(CoN)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Counts how many distinct characters from the set / \ * " ? ¿ : &lt; &gt; | occur in the
    ''' text, not how many times they occur. For example, "a/b/c?" gives 2 and an empty string gives
    ''' 0. A result above zero means the text holds at least one of them.
    ''' </summary>
    Friend Function FindInvalidCharacters(ncadena As String) As Integer
        Dim longitud As Int16
        ' InStr returns a 1-based position, or 0 when the character is absent, so any non-zero
        ' position counts as True.
        If InStr(1, ncadena, "/") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "\") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "*") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, Chr(34)) Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "?") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "¿") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, ":") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "<") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, ">") Then
            longitud = longitud + 1
        End If
        If InStr(1, ncadena, "|") Then
            longitud = longitud + 1
        End If

        Return longitud
    End Function


    ''' <summary>
    ''' Configures PagoCtrlNew for an incoming payment and shows it modally. Control returns only
    ''' after the dialog closes. itransaccion values 0 to 6 choose the caption. Any other value
    ''' leaves LblTipo.Text as it was.
    ''' </summary>
    Friend Sub PrepararDocsIngresosNew(ByVal itransaccion As Integer, ByVal iunica As Integer, ByVal iTotalPagar As Double,
                                       ByVal ititulo As String, ByVal intercoding As String, ByVal indoc As String, ByVal ifecha As String,
                                       ByVal itpagagado As Double, ByVal ideudainicial As Double, ByVal itafavorA As Double,
                                       ByVal itafavorB As Double, ByVal itafavorC As Double, ByVal itactbuttafavor As Boolean,
                                       ByVal idcustomer As Integer, ByVal cedulaTambien As String, ByVal idMonedaPay As Byte,
                                       ByVal nusuario As String, ByVal Ncaja As String, ByVal NtasaCambio As Double,
                                       ByVal CondicionarMOneda As Boolean)

        Dim d2enColones As Double

        ' Only iunica = 1 means a single document. Every other value is shown as several
        ' documents, and iunica is also kept on LblNrodoc.Tag.
        If iunica = 1 Then
            PagoCtrlNew.LblAmbito.Text = "Documento Unico"
        Else
            PagoCtrlNew.LblAmbito.Text = "Varios Documentos"
        End If

        Dim nameMoneda As String

        nameMoneda = DevMonedaSTR(idMonedaPay)

        PagoCtrlNew.Lbl1.Text = "Total Deuda"
        PagoCtrlNew.Lbl2.Text = "Total Ingreso"

        PagoCtrlNew.LblTipo.Tag = itransaccion
        ' 0 marks the operation as money coming in. The outgoing variant writes 1 to the same
        ' label.
        PagoCtrlNew.LblEntraoSale.Text = 0
        PagoCtrlNew.LblTipoDoc.Text = "COB"
        PagoCtrlNew.LblCedulaNro.Text = cedulaTambien

        ' The flag is stored as the text "1" or "0" in the label rather than as True/False.
        Dim bCondicionarMonedas As Byte = 0
        If CondicionarMOneda Then
            bCondicionarMonedas = 1
        End If

        PagoCtrlNew.LblCondicionarMonedas.Text = bCondicionarMonedas


        ' A zero rate is treated as "not supplied" and replaced by the collection rate for
        ' currency 1. Any non-zero rate passed in is kept as given.
        If NtasaCambio = 0 Then
            NtasaCambio = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1))
        End If

        PagoCtrlNew.LblTasaCambio.Text = NtasaCambio

        If itransaccion = 0 Then PagoCtrlNew.LblTipo.Text = "Pagos de Clientes"

        If itransaccion = 1 Then PagoCtrlNew.LblTipo.Text = "Pagos de Apartados"

        ' Balance and petty-cash operations relabel the first amount as the current balance
        ' instead of the total debt.
        If itransaccion = 2 Then
            PagoCtrlNew.LblTipo.Text = "Saldo a Favor Cliente"
            PagoCtrlNew.Lbl1.Text = "Saldo Actual"
        End If


        If itransaccion = 3 Then PagoCtrlNew.LblTipo.Text = "Pago deuda Empleado"

        If itransaccion = 4 Then PagoCtrlNew.LblTipo.Text = "Aumento de fondo de Caja"

        If itransaccion = 5 Then
            PagoCtrlNew.LblTipo.Text = "Aumento de fondo de Caja Chica"
            ' Code 5 is the only incoming case whose document type is ADM instead of COB.
            PagoCtrlNew.LblTipoDoc.Text = "ADM"
            PagoCtrlNew.Lbl1.Text = "Saldo Actual"

        End If

        If itransaccion = 6 Then PagoCtrlNew.LblTipo.Text = "Reintegro de Saldo a Proveedor"


        PagoCtrlNew.Text = ititulo
        PagoCtrlNew.LblFinal.Text = My_Formati(iTotalPagar, DecTot, 1)
        PagoCtrlNew.lblcodigoclass.Text = intercoding
        PagoCtrlNew.LblNrodoc.Text = indoc
        PagoCtrlNew.LblNrodoc.Tag = iunica


        PagoCtrlNew.LblFechaInicio.Text = ifecha
        PagoCtrlNew.LblPagosPrevios.Text = My_Formati(itpagagado, DecTot, 1)
        PagoCtrlNew.LblDeudaInicial.Text = My_Formati(ideudainicial, DecTot, 1)
        PagoCtrlNew.LblRegistarenMOneda.Text = idMonedaPay

        PagoCtrlNew.LblOperador.Text = nusuario
        PagoCtrlNew.LblEstation.Text = Ncaja

        PagoCtrlNew.lblafavorA.Text = My_Formati(itafavorA, DecTot, 1)
        PagoCtrlNew.lblafavorB.Text = My_Formati(itafavorB, DecTot, 1)
        PagoCtrlNew.lblafavorC.Text = My_Formati(itafavorC, DecTot, 1)
        ' The three balances are summed unformatted, for example 10 + 5 + 0 gives "15". When the
        ' sum is zero or less, the label is not written and keeps its previous text.
        d2enColones = itafavorA + itafavorB + itafavorC
        If d2enColones > 0 Then
            PagoCtrlNew.LblTotSaldoAFavor.Text = d2enColones
        End If

        PagoCtrlNew.lbllocalid.Text = idcustomer

        PagoCtrlNew.ShowDialog()


    End Sub
    ''' <summary>
    ''' Mirror of PrepararDocsEgresosNew's incoming counterpart for outgoing money. It adds the new
    ''' order number and clears LblNewParametrosX. Here the document type always starts as ADM, and
    ''' the first amount defaults to the current balance.
    ''' </summary>
    Friend Sub PrepararDocsEgresosNew(nropedidoNuevo As Integer, ByVal itransaccion As Integer, ByVal iunica As Integer, ByVal iTotalPagar As Double,
                                       ByVal ititulo As String, ByVal intercoding As String, ByVal indoc As String, ByVal ifecha As String,
                                     ByVal itpagagado As Double, ByVal ideudainicial As Double, ByVal itafavorA As Double,
                                      ByVal itafavorB As Double, ByVal itafavorC As Double, ByVal itactbuttafavor As Boolean,
                                       ByVal idcustomer As Integer, ByVal cedulaTambien As String, ByVal idMonedaPay As Int16,
                                       ByVal nusuario As String, ByVal Ncaja As String, ByVal NtasaCambio As Double,
                                       ByVal CondicionarMOneda As Boolean)

        Dim d2enColones As Double

        If iunica = 1 Then
            PagoCtrlNew.LblAmbito.Text = "Documento Unico"
        Else
            PagoCtrlNew.LblAmbito.Text = "Varios Documentos"
        End If

        Dim nameMoneda As String

        nameMoneda = DevMonedaSTR(idMonedaPay)


        PagoCtrlNew.Lbl1.Text = "Saldo Actual"
        PagoCtrlNew.Lbl2.Text = "Total Egreso"

        PagoCtrlNew.LblTipo.Tag = itransaccion
        PagoCtrlNew.LblEntraoSale.Text = 1

        PagoCtrlNew.LblTipoDoc.Text = "ADM"
        PagoCtrlNew.LblNewParametrosX.Text = ""

        PagoCtrlNew.LblPedidoE.Text = nropedidoNuevo
        PagoCtrlNew.LblCedulaNro.Text = cedulaTambien

        Dim bCondicionarMonedas As Byte = 0
        If CondicionarMOneda Then
            bCondicionarMonedas = 1
        End If

        PagoCtrlNew.LblCondicionarMonedas.Text = bCondicionarMonedas

        If NtasaCambio = 0 Then
            NtasaCambio = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(1))
        End If

        PagoCtrlNew.LblTasaCambio.Text = NtasaCambio

        ' Codes 0 to 6 have different meanings from the incoming screen. For example, code 5 here
        ' reduces the cash fund, while code 5 there increases the petty-cash fund.
        If itransaccion = 0 Then PagoCtrlNew.LblTipo.Text = "Egreso de saldo a Favor"

        ' Codes 1, 3 and 4 replace one or both amount captions after the defaults set above.
        If itransaccion = 1 Then
            PagoCtrlNew.LblTipo.Text = "Egreso de Saldo Apartado"
            PagoCtrlNew.Lbl1.Text = "Total Pagado"
            PagoCtrlNew.Lbl2.Text = "Total a Devolver"

        End If


        If itransaccion = 2 Then PagoCtrlNew.LblTipo.Text = "Pago Documento Proveedor"

        If itransaccion = 3 Then
            PagoCtrlNew.LblTipo.Text = "Ingreso de Saldo a Proveedor"
            PagoCtrlNew.Lbl2.Text = "Total Ingreso"
        End If

        If itransaccion = 4 Then
            PagoCtrlNew.LblTipo.Text = "Prestamo a Empleados"
            PagoCtrlNew.Lbl1.Text = "Maximo Prestamo"
            PagoCtrlNew.Lbl2.Text = "Total Prestamo"
        End If

        If itransaccion = 5 Then PagoCtrlNew.LblTipo.Text = "Disminuir fondo de Caja"

        If itransaccion = 6 Then
            PagoCtrlNew.LblTipo.Text = "Disminuir fondo de Caja Chica"
            PagoCtrlNew.LblTipoDoc.Text = "ADM"
            PagoCtrlNew.Lbl1.Text = "Saldo Actual"

        End If

        PagoCtrlNew.Text = ititulo
        PagoCtrlNew.LblFinal.Text = My_Formati(iTotalPagar, DecTot, 1)
        PagoCtrlNew.lblcodigoclass.Text = intercoding
        PagoCtrlNew.LblNrodoc.Text = indoc
        PagoCtrlNew.LblNrodoc.Tag = iunica


        PagoCtrlNew.LblFechaInicio.Text = ifecha
        PagoCtrlNew.LblPagosPrevios.Text = My_Formati(itpagagado, DecTot, 1)
        PagoCtrlNew.LblDeudaInicial.Text = My_Formati(ideudainicial, DecTot, 1)
        PagoCtrlNew.LblRegistarenMOneda.Text = idMonedaPay

        PagoCtrlNew.LblOperador.Text = nusuario
        PagoCtrlNew.LblEstation.Text = Ncaja

        PagoCtrlNew.lblafavorA.Text = My_Formati(itafavorA, DecTot, 1)
        PagoCtrlNew.lblafavorB.Text = My_Formati(itafavorB, DecTot, 1)
        PagoCtrlNew.lblafavorC.Text = My_Formati(itafavorC, DecTot, 1)
        d2enColones = itafavorA + itafavorB + itafavorC
        If d2enColones > 0 Then
            PagoCtrlNew.LblTotSaldoAFavor.Text = d2enColones
        End If

        PagoCtrlNew.lbllocalid.Text = idcustomer

        PagoCtrlNew.ShowDialog()

    End Sub


    ''' <summary>
    ''' Applies the company background image to the main form. Any pending pctitemp.png is first
    ''' promoted to main_full.png, then main_full.png is loaded, or main_full.jpg when the png is
    ''' missing. Nothing is done when LdemoX is 2.
    ''' </summary>
    Friend Sub MyFondoImagen()
        If LdemoX = 2 Then
            Exit Sub
        End If

        Dim nombre_Archivo As String

        Dim nOLDbacksImage As String
        nombre_Archivo = RutaMain.ToString & EmpFolder & "Servicios\pctitemp.png"
        nOLDbacksImage = RutaMain.ToString & EmpFolder & "Servicios\main_full.png"

        ' The pending image replaces the old one by deleting main_full.png and renaming the temp
        ' file. Any error here is ignored, and the older image, if still present, is used instead.
        If My.Computer.FileSystem.FileExists(nombre_Archivo) Then
            Try
                If My.Computer.FileSystem.FileExists(nOLDbacksImage) Then
                    My.Computer.FileSystem.DeleteFile(nOLDbacksImage)
                End If
                My.Computer.FileSystem.RenameFile(nombre_Archivo, "main_full.png")
            Catch ex As Exception

            End Try
        End If

        Dim hayarchivo As Boolean = False

        ' The jpg path is tried only when no png exists at this point.
        If My.Computer.FileSystem.FileExists(nOLDbacksImage) Then
            hayarchivo = True
        Else
            nOLDbacksImage = RutaMain.ToString & EmpFolder & "Servicios\main_full.jpg"
            If My.Computer.FileSystem.FileExists(nOLDbacksImage) Then
                hayarchivo = True
            End If
        End If

        If hayarchivo Then
            Try
                ' Image.FromFile keeps the file locked while the image is in use. Replacing the
                ' file therefore happens before loading, never after. A corrupt or unreadable file
                ' leaves the background unchanged.
                Main.BackgroundImage = System.Drawing.Image.FromFile(nOLDbacksImage)
            Catch ex As Exception
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Rounds half away from zero to enumdec places and then formats the result. With ef = 0 there
    ''' is no thousands grouping. For example, 1234.565 with 2 decimals gives 1234.57, which shows
    ''' as "1234.57", or as "1,234.57" when ef is non-zero. Separators follow the current culture.
    ''' </summary>
    Friend Function My_Formati(ByVal elvalor As Double, ByVal enumdec As Short, Optional ByVal ef As Short = 0) As String
        Dim ncifra As Double
        Dim fo As String
        Dim i As String

        ' Math.Round accepts only 0 to 15 digits, so an enumdec outside that range throws.
        ncifra = Math.Round(elvalor, enumdec, MidpointRounding.AwayFromZero)
        If ef = 0 Then
            i = "0."
            fo = i & StrDup(enumdec, "0")
        Else
            fo = "#,##0." & StrDup(enumdec, "0")
        End If

        Return Format(ncifra, fo)
    End Function
#End Region

    ''' <summary>
    ''' Percentage change from basecAL to aMonto, rounded to two decimals through the "00.00"
    ''' string. For example, a base of 80 and an amount of 100 give 20 / 80 * 100 = 25. If either
    ''' value is zero or negative, the result is 0.
    ''' </summary>
    Friend Function DevPorcent(ByVal basecAL As Double, ByVal aMonto As Double) As Double
        Dim DifPorH As Double

        If basecAL > 0 And aMonto > 0 Then
            DifPorH = aMonto - basecAL 'costo nuevo menos el costo base
            DifPorH = DifPorH / basecAL * 100
            Return Format(DifPorH, "00.00")

        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Applies aMonto as a percentage to basecAL, rounded to two decimals. For example, 200 with 15
    ''' gives 230 for "+" and 170 for any other character. It returns 0 when the base is 0 or when
    ''' either value is not positive.
    ''' </summary>
    Friend Function DevPrecioVal(ByVal basecAL As Double, ByVal aMonto As Double, Optional ByVal cc As Char = "+"c) As Double
        Dim DifPorH As Double
        If basecAL = 0 Then Exit Function

        If aMonto > 0 And basecAL > 0 Then
            If cc = "+" Then
                DifPorH = basecAL + (basecAL * aMonto / 100)
                Return Format(DifPorH, "0.00")
            Else
                DifPorH = basecAL - (basecAL * aMonto / 100)
                Return Format(DifPorH, "0.00")
            End If
        Else
            Return 0
        End If
    End Function

#Region "Legalizacion"

    ''' <summary>
    ''' Returns True when Ltrue is set, without any message. Otherwise, LdemoX 1 or 2 shows a
    ''' licence notice and still returns True. Any other LdemoX value opens RperoMain modally and
    ''' returns False, even if that dialog changed the licence state.
    ''' </summary>
    Friend Function Legaliza() As Boolean
        Legaliza = False

        If Ltrue Then
            Legaliza = True
        End If

        If Not Legaliza Then 'Si no viene de la legalizacion en Rapido
            If LdemoX = 1 Then 'version Demostrativa
                MsgBox("¡Versión Demostrativa del producto por 30 días!", MsgBoxStyle.Exclamation, "Licencia en modo Demostrativo")
                Legaliza = True
            ElseIf LdemoX = 2 Then 'version Emprendedor
                MsgBox("¡Versión LIMITADA del producto para EMPRENDEDORES!", MsgBoxStyle.Exclamation, "Licencia en modo EMPRENDEDOR")
                Legaliza = True
            Else 'Programa Inhabilitado
                MsgBox("¡Función No disponible hasta activar el Programa!", MsgBoxStyle.Exclamation, "Licencia en modo Demostrativo")
                RperoMain.ShowDialog()
                Legaliza = False
            End If
        End If
    End Function


#End Region

    ''' <summary>
    ''' Maps product-type codes 1 to 5 to their names. Every other code, including 0, is named
    ''' "Producto", which is why DevTipoProdINT maps unknown names back to 0.
    ''' </summary>
    Friend Function DevTipoProdSTR(cipo As Integer) As String
        If cipo = 1 Then
            Return "Compuesto"

        ElseIf cipo = 2 Then
            Return "Materia Prima"

        ElseIf cipo = 3 Then
            Return "Contorno"

        ElseIf cipo = 4 Then
            Return "Servicio"

        ElseIf cipo = 5 Then
            Return "ServicioEx"
        Else
            Return "Producto"
        End If
    End Function


    ''' <summary>
    ''' Inverse of DevTipoProdSTR. Only the five exact names map to 1 to 5, and anything else,
    ''' including "Producto", gives 0.
    ''' </summary>
    Friend Function DevTipoProdINT(ByVal cipo As String) As Integer
        If cipo = "Compuesto" Then
            Return 1

        ElseIf cipo = "Materia Prima" Then
            Return 2

        ElseIf cipo = "Contorno" Then
            Return 3

        ElseIf cipo = "Servicio" Then
            Return 4

        ElseIf cipo = "ServicioEx" Then
            Return 5
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Uses a different mapping from DevTipoProdSTR. Codes 1 and 4 both give "Servicio", 2 gives
    ''' "Compuesto", and 3 falls through to "Producto".
    ''' </summary>
    Friend Function DevTipoProdVendidoSTR(cipo As Integer) As String
        If cipo = 1 Then
            Return "Servicio"

        ElseIf cipo = 2 Then
            Return "Compuesto"

        ElseIf cipo = 4 Then
            Return "Servicio"

        ElseIf cipo = 5 Then
            Return "ServicioEx"
        Else
            Return "Producto"
        End If
    End Function

#Region "Funciones Fechas"

    ''' <summary>
    ''' The date text is parsed with the current culture. Text that IsDate rejects leaves the
    ''' function's default Date value as the result.
    ''' </summary>
    Friend Function Inicio_del_Mes(Fecha As String) As Date
        Dim NuevaFecha As Date

        If IsDate(Fecha) Then
            NuevaFecha = Fecha
            Inicio_del_Mes = DateSerial(Year(NuevaFecha), Month(NuevaFecha), 1)
        End If

    End Function
    ''' <summary>
    ''' Moves one month ahead, takes the first day of that month and steps back one day. This gives
    ''' the true last day in every case, for example the 29th for February of a leap year.
    ''' </summary>
    Friend Function Fin_del_Mes(Fecha As String) As Date
        Dim NuevaFecha As Date

        If IsDate(Fecha) Then
            NuevaFecha = DateAdd("m", 1, Fecha)
            NuevaFecha = DateSerial(Year(NuevaFecha), Month(NuevaFecha), 1)

            Fin_del_Mes = DateAdd("d", -1, NuevaFecha)
        End If

    End Function

    ''' <summary>
    ''' Same rule as the month helpers: invalid text returns the default Date value.
    ''' </summary>
    Friend Function Inicio_del_Año(Fecha As String) As Date
        Dim NuevaFecha As Date

        If IsDate(Fecha) Then
            NuevaFecha = Fecha
            Inicio_del_Año = DateSerial(Year(NuevaFecha), 1, 1)
        End If

    End Function
    Friend Function Fin_del_Año(Fecha As String) As Date
        Dim NuevaFecha As Date

        If IsDate(Fecha) Then
            NuevaFecha = Fecha

            Fin_del_Año = DateSerial(Year(NuevaFecha), 12, 31)
        End If

    End Function
#End Region

    ''' <summary>
    ''' Reports whether any open form has the given name. The comparison ignores case because both
    ''' sides are upper-cased. Any exception while walking OpenForms gives False.
    ''' </summary>
    Friend Function FormIsOpenYet(ByVal iname As String) As Boolean
        Dim a As Integer
        Dim valor As Integer

        Dim estado As Boolean = False

        Try
            valor = 0
            For a = 0 To My.Application.OpenForms.Count - 1
                If My.Application.OpenForms.Item(a).Name.ToUpper = iname.ToUpper Then
                    valor = valor + 1
                End If
            Next

            estado = valor > 0
            Return estado

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Appends one tab-separated return record, prefixed with "*", to a monthly file under the
    ''' company Data folder. The record holds columns 0 to 4 and column 13 of row lugar, plus the
    ''' order, customer, seller and user details. It returns False on any error.
    ''' </summary>
    Friend Function InforMarDevolucionesFromVentas(ByVal objtt As DataGridView, ByVal lugar As Int16, ByVal idpedido As Integer, ByVal idcliente As Integer, ByVal idvende As Integer) As Boolean
        Dim nameoper As String

        Dim fhoy As Date = EformatTime(Main.LblFecaja.Text)

        Dim newrepeticion As String

        ' The file name carries the month and year of the cash date label, so one file accumulates
        ' all returns of that month. For example, month 3 gives "03-" followed by the year.
        newrepeticion = Format(fhoy.Month, "00") & "-" & fhoy.Year

        Dim vFiles As String = RutaMain.ToString & EmpFolder & "Data\PMi-DEV" & newrepeticion & ".Res"

        Try
            ' File number 1 is fixed, so opening fails and the function returns False if that
            ' number is already in use elsewhere.
            FileOpen(1, vFiles, OpenMode.Append)

            ' A non-zero DevItemsYes means the operator is taken from the temporary user instead
            ' of the shift operator.
            If DevItemsYes > 0 Then
                nameoper = UsuarioEnMemoriaTemporal
            Else
                nameoper = OperadorDiariodeTurno
            End If

            ' Column 13 goes through Val, so non-numeric text is written as 0.
            PrintLine(1, "*" & Main.LblFecaja.Text & vbTab & PrepararFormatoTimeFree(Main.LblHora.Text) & vbTab &
                      objtt(0, lugar).Value & vbTab & objtt(1, lugar).Value & vbTab & objtt(2, lugar).Value & vbTab &
                      objtt(3, lugar).Value & vbTab & objtt(4, lugar).Value & vbTab &
                      "Pedido (" & idpedido & ")" & vbTab & idcliente & vbTab & nameoper & vbTab & "Vend: " & idvende &
                      vbTab & YoSoy & vbTab & UsuarioWin & vbTab & Val(objtt.Item(13, lugar).Value))

            FileClose(1)

            Return True
        Catch ex As Exception
            Return False
        Finally
            FileClose(1)
        End Try

    End Function

    ''' <summary>
    ''' Every menu is hidden or disabled first and then shown only when its flag is set. Calling
    ''' this again after the flags change therefore always reflects the current flags.
    ''' </summary>
    Friend Sub VerificarModulos()

        Main.SucursalesToolStripMenuItem.Visible = False
        If SucurYes > 0 Then
            Main.SucursalesToolStripMenuItem.Visible = True
        End If

        Main.mnuFilialMain.Visible = False
        If FilialEYes > 0 Then
            Main.mnuFilialMain.Visible = True
        End If

        Main.mnuvpos.Visible = False

        If ModVpos <> 0 Then
            Main.mnuvpos.Visible = True
        End If

        Main.TiendaVirtualToolStripMenuItem.Visible = False
        Main.mnupedidovirtulstore.Visible = False
        If TiendaVirtualYes Then
            Main.TiendaVirtualToolStripMenuItem.Visible = True
            Main.mnupedidovirtulstore.Visible = True
        End If

        Main.RetenMnuItem.Visible = False
        Main.mnuline.Visible = False
        ' The withholding menus appear only when MyCodeCountry is 862. Their emission items stay
        ' disabled unless IsAgenteRetIva is also set.
        If MyCodeCountry = 862 Then
            Main.RetenMnuItem.Visible = True
            Main.mnuline.Visible = True

            Main.mnuRetIvaEmite.Enabled = False
            Main.RetencionesPorRecibirDelClienteToolStripMenuItem.Enabled = False
            If IsAgenteRetIva Then
                Main.mnuRetIvaEmite.Enabled = True
                Main.RetencionesPorRecibirDelClienteToolStripMenuItem.Enabled = True
            End If

        End If

        Main.MnuModext1.Visible = False
        If ParkCrlMdl Then
            Main.MnuModext1.Visible = True
        End If

        Main.EnviarSMSMasivoToolStripMenuItem.Visible = False
        If PermiteSMS Then
            Main.EnviarSMSMasivoToolStripMenuItem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the digit at 1-based position ilo of donde, used as a per-option flag. For example,
    ''' "1021" with ilo 3 gives 2. An empty string gives 1. A position past the end or a non-digit
    ''' character gives 0, because Val reads an empty or non-numeric string as 0.
    ''' </summary>
    Friend Function DevuelveParametroCobroyPago(ByVal ilo As Integer, donde As String) As Integer
        Dim resp As String = 1

        If donde = "" Then
            Return resp
        End If

        ' Mid throws when ilo is less than 1.
        resp = Mid(donde, ilo, 1)

        Return Val(resp)

    End Function

End Module

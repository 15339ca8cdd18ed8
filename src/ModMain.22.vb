' Appends internal-consumption records to a monthly tab-separated file, converts unit-of-measure
' codes between numbers and text, keeps five currency exchange rates, and looks up purchase codes.
' DefinirTasaCambioAllMonedas writes the rates to the otrmoney row where vdecov=10. It can copy
' the first two rates into products and services, then calls ReCargarTasasdeCambio to refresh the
' shared Monex, TipMone, Vmonexa and Vmonexb globals from that row. When SucurYes is 1 it also
' queues the same SQL for branches. ObtenerNumberIDCompra uses the shared CoN, MyCommand,
' MyAdapter and MyData objects.
Imports MySql.Data.MySqlClient

Partial Module ModMain

    ''' <summary>
    ''' Writes grid row lugar as one line and returns True, or False on any exception. The file name
    ''' uses the month and year of the cash date: a date in month 3 gives "RCPi-CPP03-" followed by
    ''' the four-digit year, so each month gets its own file.
    ''' </summary>
    Friend Function Reportar_ConsumoPropio(objtt As DataGridView, lugar As Short, canti As Double, nname As String, nexplica As String, imesanro As Integer,
                                             itipomesa As String, icuenta As Integer, nautoriza As String) As Boolean
        Dim Br3 As Date = EformatTime(Main.LblFecaja.Text)
        Dim bbmes = Format(Br3.Month, "00") & "-" & Br3.Year
        Dim ldat11 = RutaMain.ToString & EmpFolder & "Data\RCPi-CPP" & bbmes & ".Res"
        Try
            ' Append mode creates the file if it is absent. File number 1 is fixed, so no other
            ' handle with number 1 may be open during this call.
            FileOpen(1, ldat11, OpenMode.Append)
            ' Field order is date, time, quantity, grid columns 1 to 3, quantity times column 3 (2
            ' × 4.5 gives 9), columns 5 to 8, name, explanation, table type and number joined by a
            ' space, account, authoriser, an empty field, and YoSoy. Column 4 is not written.
            PrintLine(1, Main.LblFecaja.Text & vbTab & PrepararFormatoTimeFree(Main.LblHora.Text) & vbTab & canti & vbTab & objtt.Item(1, lugar).Value & vbTab & objtt.Item(2, lugar).Value & vbTab & objtt.Item(3, lugar).Value & vbTab &
                      canti * objtt.Item(3, lugar).Value & vbTab & objtt.Item(5, lugar).Value & vbTab & objtt.Item(6, lugar).Value & vbTab & objtt.Item(7, lugar).Value & vbTab & objtt.Item(8, lugar).Value & vbTab &
                      nname & vbTab & nexplica & vbTab & itipomesa & " " & imesanro & vbTab & icuenta & vbTab & nautoriza & vbTab & vbTab & YoSoy)
            FileClose(1)
            Return True
        Catch ex As Exception
            ' Closes file number 1 on failure too, so that later calls can open it again.
            FileClose(1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the list with DevUniMedidaStr(0) to DevUniMedidaStr(10). Index 0 gives "UNI", so an
    ''' item's position equals the code DevUniMedidaInt returns for it. oblo must expose Items with
    ''' Clear and Add, since it is late-bound.
    ''' </summary>
    Friend Sub Dev_Medidad_ListAdd(oblo As Object)
        Dim otrComboMedidas As Object = oblo
        otrComboMedidas.Items.Clear()
        otrComboMedidas.Items.Add(DevUniMedidaStr(0))
        otrComboMedidas.Items.Add(DevUniMedidaStr(1)) 'gr
        otrComboMedidas.Items.Add(DevUniMedidaStr(2)) 'gal
        otrComboMedidas.Items.Add(DevUniMedidaStr(3)) 'kg
        otrComboMedidas.Items.Add(DevUniMedidaStr(4)) 'lit
        otrComboMedidas.Items.Add(DevUniMedidaStr(5)) 'ml
        otrComboMedidas.Items.Add(DevUniMedidaStr(6)) 'mts
        otrComboMedidas.Items.Add(DevUniMedidaStr(7)) 'oz
        otrComboMedidas.Items.Add(DevUniMedidaStr(8)) 'M2
        otrComboMedidas.Items.Add(DevUniMedidaStr(9)) 'M3
        otrComboMedidas.Items.Add(DevUniMedidaStr(10)) 'tn
    End Sub

    ''' <summary>
    ''' Matching is exact and case-sensitive. Unknown or empty text returns 0, the same code as the
    ''' "UNI" default.
    ''' </summary>
    Friend Function DevUniMedidaInt(ByVal ename As String) As Integer
        Select Case ename
            Case "GR" : Return 1
            Case "GAL" : Return 2
            Case "KG" : Return 3
            Case "LIT" : Return 4
            Case "ML" : Return 5
            Case "MTS" : Return 6
            Case "OZ" : Return 7
            Case "M2" : Return 8
            Case "M3" : Return 9
            Case "TON" : Return 10
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Reverses DevUniMedidaInt for codes 1 to 10; any other value returns "UNI". For example, "KG"
    ''' maps to 3 and back to "KG".
    ''' </summary>
    Friend Function DevUniMedidaStr(ByVal ename As Integer) As String
        Select Case ename
            Case 1 : Return "GR" '1
            Case 2 : Return "GAL" '2
            Case 3 : Return "KG" '3
            Case 4 : Return "LIT"
            Case 5 : Return "ML" '5
            Case 6 : Return "MTS" '6
            Case 7 : Return "OZ" '7
            Case 8 : Return "M2"
            Case 9 : Return "M3"
            Case 10 : Return "TON"
        End Select
        Return "UNI"
    End Function
    ''' <summary>
    ''' Returns 0 for "UNI" or unrecognised text, 2 for "MTS", and 3 for every other known unit. For
    ''' example, "KG" maps to 3 and returns 3, while "MTS" maps to 6 and returns 2.
    ''' </summary>
    Friend Function DevFormatoUnidadINT(ByVal nforma1 As String) As Integer
        Dim Corre1 As Short
        Corre1 = DevUniMedidaInt(nforma1)
        Dim nFormaApr As Short = 0
        If Corre1 = 0 Then
            nFormaApr = 0
        ElseIf Corre1 = 6 Then
            nFormaApr = 2
        Else
            nFormaApr = 3
        End If
        Return nFormaApr
    End Function

    ''' <summary>
    ''' Builds one UPDATE with all ten rates formatted by PrepararMontosDBLparaDB. Nothing else runs
    ''' unless CrearVarios reports success for it.
    ''' </summary>
    Friend Function DefinirTasaCambioAllMonedas(ByVal tasaa1 As Double, ByVal tasab1 As Double, ByVal tasaa2 As Double, ByVal tasab2 As Double,
                                            ByVal tasaa3 As Double, ByVal tasab3 As Double, ByVal tasaa4 As Double, ByVal tasab4 As Double,
                                            ByVal tasaa5 As Double, ByVal tasab5 As Double, ngenerlprod As Double) As Boolean
        Dim cadpg As String
        cadpg = "Update otrmoney Set vcambioa1=" & PrepararMontosDBLparaDB(tasaa1) & ",vcambiob1=" & PrepararMontosDBLparaDB(tasab1) & ",vcambioa2=" & PrepararMontosDBLparaDB(tasaa2) & ",vcambiob2=" & PrepararMontosDBLparaDB(tasab2) & ",vcambioa3=" & PrepararMontosDBLparaDB(tasaa3) &
                ",vcambiob3=" & PrepararMontosDBLparaDB(tasab3) & ",vcambioa4=" & PrepararMontosDBLparaDB(tasaa4) & ",vcambiob4=" & PrepararMontosDBLparaDB(tasab4) & ",vcambioa5=" & PrepararMontosDBLparaDB(tasaa5) & ",vcambiob5=" & PrepararMontosDBLparaDB(tasab5) & " WHERE vdecov=10;"
        If CrearVarios(cadpg, 0) = True Then
            ' With ngenerlprod equal to 1, rate b of currencies 1 and 2 is copied into products
            ' and services whose currency id matches the Monex1 or Monex2 name. Currencies 3 to 5
            ' are not copied, and the results of these updates are ignored.
            If ngenerlprod = 1 Then
                CrearVarios("Update productos SET ptasac=" & PrepararMontosDBLparaDB(tasab1) & " where pmoneydif=" & DevMonedaID(Monex1.ToString()) & ";", 0)
                CrearVarios("Update productos SET ptasac=" & PrepararMontosDBLparaDB(tasab2) & " where pmoneydif=" & DevMonedaID(Monex2.ToString()) & ";", 0)
                CrearVarios("Update servicios SET stasac=" & PrepararMontosDBLparaDB(tasab1) & " where smoneydif=" & DevMonedaID(Monex1.ToString()) & ";", 0)
                CrearVarios("Update servicios SET stasac=" & PrepararMontosDBLparaDB(tasab2) & " where smoneydif=" & DevMonedaID(Monex2.ToString()) & ";", 0)
            End If
            ' Reloads the globals so that later conversions use the rates just saved.
            ReCargarTasasdeCambio()
            If SucurYes = 1 Then
                ' Queues the same statements for branches: the otrmoney update with code 7 and the
                ' product and service updates with code 2.
                EntornoSucursalPrepara(7, "Cambio de Tasas en Sucursal", cadpg, 0, False)
                If ngenerlprod = 1 Then
                    EntornoSucursalPrepara(2, "Tasas", "Update productos SET ptasac=" & PrepararMontosDBLparaDB(tasab1) & " where pmoneydif=" & DevMonedaID(Monex1.ToString()) & ";", 0, False)
                    EntornoSucursalPrepara(2, "Tasas", "Update productos SET ptasac=" & PrepararMontosDBLparaDB(tasab2) & " where pmoneydif=" & DevMonedaID(Monex2.ToString()) & ";", 0, False)
                    EntornoSucursalPrepara(2, "Tasas", "Update servicios SET stasac=" & PrepararMontosDBLparaDB(tasab1) & " where smoneydif=" & DevMonedaID(Monex1.ToString()) & ";", 0, False)
                    EntornoSucursalPrepara(2, "Tasas", "Update servicios SET stasac=" & PrepararMontosDBLparaDB(tasab2) & " where smoneydif=" & DevMonedaID(Monex2.ToString()) & ";", 0, False)
                End If
            End If
            ' Returns True once the otrmoney update succeeds, whatever the later steps return.
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the otrmoney row where vdecov=10 into the shared currency globals.
    ''' </summary>
    Public Sub ReCargarTasasdeCambio()
        Dim ConxUrl1 As New MySqlConnectionStringBuilder With {
            .Server = Ser_localHost,
            .Database = DBGlobal,
            .UserID = UserD3xDRoot,
            .Password = PassD3xDRoot,
            .ConnectionTimeout = TimeOutMainSql
        }
        Dim activarx As Boolean = False
        ' Clears all globals first, so that after a failure or a missing row the names are empty
        ' and the types and rates are 0.
        Monex1.Length = 0
        Monex2.Length = 0
        Monex3.Length = 0
        Monex4.Length = 0
        Monex5.Length = 0
        TipMone1 = 0
        TipMone2 = 0
        TipMone3 = 0
        TipMone4 = 0
        TipMone5 = 0
        Vmonexa1 = 0
        Vmonexa2 = 0
        Vmonexa3 = 0
        Vmonexa4 = 0
        Vmonexa5 = 0
        Vmonexb1 = 0
        Vmonexb2 = 0
        Vmonexb3 = 0
        Vmonexb4 = 0
        Vmonexb5 = 0
        Try
            Using xCon = New MySqlConnection(ConxUrl1.ToString)
                xCon.Open()
                Dim Consulta As String = "select * from otrmoney where vdecov=10"
                Dim xCmd As New MySqlCommand(Consulta, xCon)
                Using xDr As MySqlDataReader = xCmd.ExecuteReader
                    ' Each row read appends to the name builders and overwrites the numeric
                    ' values.
                    Do While xDr.Read()
                        Monex1.Append(xDr.GetString("vnomb1"))
                        TipMone1 = Val(xDr.GetInt32("otipo1"))
                        Vmonexa1 = xDr.GetDouble("vcambioa1")
                        Vmonexb1 = xDr.GetDouble("vcambiob1")
                        Monex2.Append(xDr.GetString("vnomb2"))
                        TipMone2 = Val(xDr.GetInt32("otipo2"))
                        Vmonexa2 = xDr.GetDouble("vcambioa2")
                        Vmonexb2 = xDr.GetDouble("vcambiob2")
                        Monex3.Append(xDr.GetString("vnomb3"))
                        TipMone3 = Val(xDr.GetInt32("otipo3"))
                        Vmonexa3 = xDr.GetDouble("vcambioa3")
                        Vmonexb3 = xDr.GetDouble("vcambiob3")
                        Monex4.Append(xDr.GetString("vnomb4"))
                        TipMone4 = Val(xDr.GetInt32("otipo4"))
                        Vmonexa4 = xDr.GetDouble("vcambioa4")
                        Vmonexb4 = xDr.GetDouble("vcambiob4")
                        Monex5.Append(xDr.GetString("vnomb5"))
                        TipMone5 = Val(xDr.GetInt32("otipo5"))
                        Vmonexa5 = xDr.GetDouble("vcambioa5")
                        Vmonexb5 = xDr.GetDouble("vcambiob5")
                    Loop
                    xCon.Close()
                End Using
            End Using
        Catch ex As Exception
            ' On error a critical message is shown and the globals keep the cleared values.
            MsgBox("No se pudieron cargar las tasas de cambio: " & ex.Message, MsgBoxStyle.Critical)

        End Try
        '11/09/2019 se tiene que obtener el ID de la compra
    End Sub

    ''' <summary>
    ''' Returns buy_codigo of the first purchase that matches the reference number, date and
    ''' supplier name. It returns an empty string when the connection fails, nothing matches, or an
    ''' error occurs.
    ''' </summary>
    Friend Function ObtenerNumberIDCompra(ByVal idreferencia As String, ByVal idefecha As String, ByVal nombreprovee As String) As String
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
            Return ""
        End If
        ' Uses shared module objects. Parameters are cleared so that none are left over from an
        ' earlier query on MyCommand.
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.CommandText = "select buy_codigo from lista_compras where buy_numerof=@numerof and buy_fecha=@fecha and substring(buy_provnombre,1,15)=@provnombre"
        MyCommand.Parameters.Clear()
        ' A Nothing reference is sent as an empty string.
        MyCommand.Parameters.AddWithValue("@numerof", If(idreferencia, ""))
        MyCommand.Parameters.AddWithValue("@fecha", FechaFormatedYMD(idefecha))
        ' Mid takes characters 11 to 25, so the name is expected after a 10-character prefix.
        ' "ABCDEFGHIJSupplierNameLong" yields "SupplierNameLon", which is compared with the first
        ' 15 characters of buy_provnombre.
        MyCommand.Parameters.AddWithValue("@provnombre", Mid(nombreprovee, 11, 15))
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim CadenaOK = ""
            If MyData.Rows.Count > 0 Then
                CadenaOK = MyData.Rows(0)("buy_codigo").ToString
            End If
            ' Closes CoN on both the success and the error path.
            CN_Close(CoN)
            Return CadenaOK
        Catch ex As Exception
            CN_Close(CoN)
            Return ""
        End Try
    End Function

End Module

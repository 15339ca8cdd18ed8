' Handles the client form's toolbar actions, the choice of date period and the client's purchase
' and visit history. The period controls (cmbmoving, the two radio buttons, date1 and date2) set
' the dates and the period name. Historico_Clientes and Historico_Visitas read those dates and
' that name, query the ventas and clientevisit tables, and fill dbg1 and DbVisit. SumarHistoricos
' then totals the rows already in dbg1 into the lg labels. Both history queries reuse the shared
' MyData, MyCommand, MyAdapter and CoN objects, so they must not overlap.
Partial Public Class Clientes
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        EditarClienteToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        ' While Cmdsalvar is enabled, deletion is refused. The same applies when no client is
        ' loaded, since Val gives 0 for an empty or non-numeric id.
        If Cmdsalvar.Enabled = True Then Exit Sub
        If Val(lblidcl.Text) = 0 Then Exit Sub
        ' Both label texts are compared with 0 as numbers through VB's late-bound conversion. Any
        ' positive debt or positive credit blocks deletion before the user is asked anything.
        If LblTotalDeuda.Text > 0 Or lblafavor.Text > 0 Then
            MsgBox("¡No Puede Eliminar un Cliente con Deuda o Saldo a Favor!", vbExclamation, "Inconsistencia de Datos")
        Else
            tab2.SelectTab(0)
            ' The MsgBox result is stored as a string and compared with vbNo through implicit
            ' conversion. Only the first 30 characters of the name are shown in the prompt.
            Dim resp As String = MsgBox("¿Desea Eliminar este Cliente?" & vbNewLine & "#" & lblidcl.Text & "," & Strings.Left(txtnombre.Text, 30) & "...", vbYesNo + vbQuestion, "Eliminar Cliente")
            If resp = vbNo Then Exit Sub

            ' HrespA is reset first, so deletion goes ahead only if it is True after Seguro(47,
            ' ...) returns.
            HrespA = False
            Seguro(47, "Eliminar Cliente " & txtnombre.Text)
            If HrespA Then
                ' Visit rows are deleted only when the client row was deleted, and the result of
                ' that second delete is not checked. The client list is then reloaded without the
                ' deleted record.
                If CrearVarios("DELETE FROM clientes where cid=" & Val(lblidcl.Text), 0) Then
                    CrearVarios("DELETE FROM clientevisit where cvid=" & Val(lblidcl.Text), 0)
                    MsgBox("¡Cliente Eliminado Satisfactoriamente!",
                             vbInformation,
                             "Eliminación de clientes")
                    Call Mi_cargaClientes(False)
                Else
                    MsgBox("¡Petición no realizada!", vbInformation, "Error al Eliminar")
                End If
            End If

        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        EnviarCorreoAClienteToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Every key except Enter is swallowed by setting KeyChar to Chr(0), so the period can only be
    ''' picked from the list, not typed.
    ''' </summary>
    Private Sub cmbmoving_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbmoving.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                Exit Sub
            Case Else
        End Select
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cmbmoving_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbmoving.SelectedIndexChanged
        ' All dates come from Main.LblFecaja.Text, not from the system clock. An empty selection
        ' is forced back to "HOY".
        If cmbmoving.Text = "" Or cmbmoving.Text = "HOY" Then
            cmbmoving.Text = "HOY"
            date1.Text = Main.LblFecaja.Text
            date2.Text = date1.Text

            Exit Sub
        ElseIf cmbmoving.Text = "AYER" Then
            ' DateAdd subtracts one day, and ToString formats the result with the current culture,
            ' which may add a time part.
            date1.Text = DateAdd(DateInterval.Day, -1, CDate(Main.LblFecaja.Text)).ToString()
            date2.Text = date1.Text

            Exit Sub
        ElseIf cmbmoving.Text = "MES ACTUAL" Then
            ' "MES ACTUAL" sets a single day here. Historico_Clientes later widens it to the whole
            ' month because of the period name.
            date1.Text = Main.LblFecaja.Text
            date2.Text = date1.Text

            Exit Sub
        ElseIf cmbmoving.Text = "MES ANTERIOR" Then
            ' DateAdd keeps the day but clamps it to the end of the month: a cash date of 31/03
            ' gives 28/02 (or 29/02 in a leap year). Historico_Clientes then widens this to the
            ' full previous month. Names not handled here, such as the year periods, leave date1
            ' and date2 unchanged.
            date1.Text = DateAdd(DateInterval.Month, -1, CDate(Main.LblFecaja.Text)).ToString()
            date2.Text = date1.Text

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Preset mode: the dates are locked and only the period list drives them. This handler runs on
    ''' both check and uncheck, so each radio handler sets every control it touches.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        date1.Enabled = False
        date2.Enabled = False
        cmbmoving.Enabled = True
        CmdConsult.Enabled = True
        cmbmoving.Text = "HOY"

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        date1.Enabled = True
        date2.Enabled = True
        cmbmoving.Enabled = False
        CmdConsult.Enabled = True
        ' "POR RANGO" is the name that makes Historico_Clientes use date1 and date2 exactly as
        ' entered.
        cmbmoving.Text = "POR RANGO"
    End Sub

    ''' <summary>
    ''' The labels are reset to zero before the empty-grid exit, so an empty history never shows
    ''' stale totals. Totals are read back from column 6 as formatted text, and cells that are not
    ''' numeric are skipped.
    ''' </summary>
    Private Sub SumarHistoricos()
        lf1.Text = "T. Compras Contado " & LblMoneda.Text
        lg1.Text = 0
        lf2.Text = "T. Compras Crédito " & LblMoneda.Text
        lg2.Text = 0
        lf3.Text = "T. Anulado NCD " & LblMoneda.Text
        lg3.Text = 0
        lf4.Text = "T. Pagos Deudas " & LblMoneda.Text
        lg4.Text = 0
        If dbg1.RowCount = 0 Then Exit Sub
        Dim a, iva As Integer
        ' Only slots 0, 1, 2 and 4 are used. FCT CREDITO and NDB both go into slot 1, so rows of
        ' FCT CONTADO 100, FCT CREDITO 50 and NDB 10 give 100 in lg1 and 60 in lg2.
        Dim acum(10) As Double
        For a = 0 To dbg1.Rows.Count - 1
            If dbg1.Item(1, a).Value = "FCT" And dbg1.Item(5, a).Value = "CONTADO" Then
                If IsNumeric(dbg1.Item(6, a).Value) Then acum(0) += dbg1.Item(6, a).Value
            End If
            If dbg1.Item(1, a).Value = "FCT" And dbg1.Item(5, a).Value = "CREDITO" Then
                If IsNumeric(dbg1.Item(6, a).Value) Then acum(1) += dbg1.Item(6, a).Value
            End If
            If dbg1.Item(1, a).Value = "NDB" Then
                If IsNumeric(dbg1.Item(6, a).Value) Then acum(1) += dbg1.Item(6, a).Value
            End If
            If dbg1.Item(1, a).Value = "NCD" Then
                If IsNumeric(dbg1.Item(6, a).Value) Then acum(4) += dbg1.Item(6, a).Value
            End If
            If dbg1.Item(1, a).Value = "COB" Then
                If IsNumeric(dbg1.Item(6, a).Value) Then acum(2) += dbg1.Item(6, a).Value
            End If
        Next
        lg1.Text = My_Formati(acum(0), DecTot, 1)
        lg2.Text = My_Formati(acum(1), DecTot, 1)
        lg3.Text = My_Formati(acum(4), DecTot, 1)
        lg4.Text = My_Formati(acum(2), DecTot, 1)
    End Sub

    Private Function Historico_Clientes(ByVal pid As Integer, ByVal fecha1 As String, ByVal fecha2 As String,
                                  ByVal Nmoneda As String) As Boolean
        ' The columns are rebuilt on every call. Columns 7–11 are hidden but still filled, and
        ' SumarHistoricos relies on the positions of columns 1, 5 and 6.
        dbg1.Columns.Clear()
        dbg1.Columns.Add(0, "Fecha")
        dbg1.Columns.Add(1, "Tipo")
        dbg1.Columns.Add(2, "Pedido")
        dbg1.Columns.Add(3, "N. Documento")
        dbg1.Columns.Add(4, "Hora")
        dbg1.Columns.Add(5, "Condición")
        dbg1.Columns.Add(6, "Total " & Nmoneda)
        dbg1.Columns.Add(7, "Equipo")
        dbg1.Columns.Add(8, "ID Vend")
        dbg1.Columns.Add(9, "Vendedor")
        dbg1.Columns.Add(10, "Caducidad")
        dbg1.Columns.Add(11, "Cobros")
        dbg1.Columns.Add(12, "T.Cambio A " & Mone.ToString)
        dbg1.Columns.Add(13, "T.Cambio B " & Mone.ToString)
        dbg1.Columns(7).Visible = False
        dbg1.Columns(8).Visible = False
        dbg1.Columns(9).Visible = False
        dbg1.Columns(10).Visible = False
        dbg1.Columns(11).Visible = False
        dbg1.Rows.Clear()

        If LblMoneda.Text <> Nmoneda Then LblMoneda.Text = Nmoneda

        ' An early return leaves an empty grid with headers, and the summary labels keep their old
        ' values.
        If pid = 0 Then Return False
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return False
        dbg1.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        ' When EF_fechas returns True for this sample date, the date column is shown month first.
        If EF_fechas("28/01/2013") Then
            dbg1.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
        End If
        dbg1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbg1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbg1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbg1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbg1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dbg1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        CmdExport.Enabled = False
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim condi, Sqlq, Moinx As String
        Moinx = cmbmoving.Text
        Dim vfe1, vfe2 As DateTime
        vfe1 = CDate(fecha1)
        vfe2 = CDate(fecha2)
        ' Month periods run from the first day of date1's month to the result of Fin_del_Mes for
        ' date2. For example, "MES ANTERIOR" with date1 = 28/02/2013 builds FI = "01/02/2013".
        If Moinx = "MES ACTUAL" Or Moinx = "MES ANTERIOR" Or Moinx = "MES" Then
            Dim FI As String = "01/" & Format(vfe1.Month, "00") & "/" & vfe1.Year
            Dim ueFm As String = Fin_del_Mes(Format(vfe2.Day, "00") & "/" & Format(vfe2.Month, "00") &
                                             "/" & vfe2.Year)
            condi = " and fdate BETWEEN '" & FechaFormatedYMD(FI) & "' and '" & FechaFormatedYMD(ueFm) & "'"
        ElseIf Moinx = "AÑO ACTUAL" Or Moinx = "AÑO ANTERIOR" Then
            Dim FI As String = "01/01/" & vfe1.Year
            Dim ueFm As String = Fin_del_Mes("01/12/" & vfe2.Year)
            condi = " and fdate BETWEEN '" & FechaFormatedYMD(FI) & "' and '" & FechaFormatedYMD(ueFm) & "'"
        ElseIf Moinx = "POR RANGO" Then
            condi = " and fdate BETWEEN '" & FechaFormatedYMD(fecha1) & "' and '" & FechaFormatedYMD(fecha2) & "'"
        Else
            If cmbmoving.Text = "" Then cmbmoving.Text = "HOY"
            condi = " and fdate='" & FechaFormatedYMD(fecha1) & "'"
        End If
        MyCommand.CommandText =
            "select Fpedid, fnumero, fdate, ftipo, fhora, fclienteid,fempty2, fclienten, fclienterif, fclientedir, fclientetele, fmensaje, fcostot, ftotal, fpdesc, fprec, fbase1, fbase2, fbase3, fexento, fiva1, fiva2, fiva3, fdescuento, frecargo, fbase4t, fexentot, fche, fempty2, fncd, fpco,fameri, fcondicion, fvencimiento, ftransporte, fidvende, fvende, fcajas, fuser, fequipo, fcodetipo, ffctcontrol, fempty, fcobros, fretiva, fretisrl from ventas WHERE fclienteid=" &
            pid & condi & " Order By fdate DESC;"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            dbg1.Rows.Clear()
            Historico_Clientes = False
            If MyData.Rows.Count > 0 Then
                Dim Interador As Integer
                Dim totalprod, cob, cam1, cam2 As Double
                For Interador = 0 To MyData.Rows.Count - 1
                    totalprod = MyData.Rows(Interador).Item("ftotal").ToString
                    cob = MyData.Rows(Interador).Item("fcobros").ToString

                    cam1 = MyData.Rows(Interador).Item("fameri").ToString
                    cam2 = MyData.Rows(Interador).Item("fempty2").ToString
                    ' Amounts are divided by the rate stored on the document: fameri by default,
                    ' or fempty2 when showing Monex2. A zero stored rate falls back to
                    ' DevMonedaValorcambioInternaDBL. For example, ftotal 500 with fameri 25 shows
                    ' as 20. Zero amounts skip the division.
                    If Nmoneda <> Mone.ToString Then
                        Dim paridad As Double = cam1
                        If Nmoneda = Monex2.ToString Then paridad = cam2
                        If paridad = 0 Then paridad = DevMonedaValorcambioInternaDBL(Nmoneda)
                        If totalprod <> 0 Then totalprod = My_Formati(totalprod / paridad, DecTot, 0)
                        If cob <> 0 Then cob = My_Formati(cob / paridad, DecTot, 0)
                    End If
                    ' fdate is converted into a Date value, so the later sort on column 0 is
                    ' chronological rather than by text. Columns 12 and 13 show the raw stored
                    ' rates.
                    dbg1.Rows.Add(CDate(FechaFormatedCustomFromYMD(MyData.Rows(Interador).Item("fdate").ToString)) _
                                  , MyData.Rows(Interador).Item("ftipo").ToString _
                                  , MyData.Rows(Interador).Item("fpedid").ToString _
                                  , MyData.Rows(Interador).Item("fnumero").ToString _
                                  , MyData.Rows(Interador).Item("fhora").ToString _
                                  , MyData.Rows(Interador).Item("fcondicion").ToString _
                                  , My_Formati(totalprod, DecTot, 1) _
                                  , MyData.Rows(Interador).Item("fequipo").ToString _
                                  , MyData.Rows(Interador).Item("fidvende").ToString _
                                  , MyData.Rows(Interador).Item("fvende").ToString _
                                  , MyData.Rows(Interador).Item("fvencimiento").ToString _
                                  , My_Formati(cob, DecTot, 1) _
                                  , My_Formati(cam1, DecTot, 1) _
                                  , My_Formati(cam2, DecTot, 1))
                Next
                ' The function returns True only when at least one sale row was found.
                Historico_Clientes = True
            End If
            CN_Close(CoN)
            If dbg1.RowCount > 0 Then
                dbg1.Sort(dbg1.Columns(0), System.ComponentModel.ListSortDirection.Descending)
                CmdExport.Enabled = True
            End If
            ' This runs even when nothing was found, so the labels are reset to zero.
            Call SumarHistoricos()
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    Private Function Historico_Visitas(ByVal pid As Integer, ByVal fecha1 As String, ByVal fecha2 As String) _
        As Boolean
        DbVisit.Columns.Clear()
        DbVisit.Columns.Add(0, "Fecha y Hora")
        DbVisit.Columns.Add(1, "Tipo de Ingreso")
        DbVisit.Columns(0).Width = 150
        DbVisit.Columns(1).Width = 200
        DbVisit.Rows.Clear()
        ' With no client, this returns the default False after the grid has been cleared.
        If pid = 0 Then Exit Function
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return False
        If pid = 0 Then Return False
        DbVisit.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        If EF_fechas("28/01/2013") Then
            DbVisit.Columns(0).DefaultCellStyle.Format = "MM/dd/yyyy"
        End If
        MyData = New DataTable
        MyCommand.Connection = CoN
        Dim Moinx As String
        Moinx = cmbmoving.Text
        Dim vfe1, vfe2 As DateTime
        vfe1 = CDate(fecha1)
        vfe2 = CDate(fecha2)
        Dim condi As String
        ' The end date gets 23:59:59 because cdatein holds a time, so visits later on the last day
        ' are still included. The period name is not used here, unlike Historico_Clientes.
        condi = " and cdatein BETWEEN '" & FechaFormatedYMD(fecha1) & "' and '" & FechaFormatedYMD(fecha2) & " 23:59:59'"
        MyCommand.CommandText = "select * from clientevisit WHERE cvid=" & pid & condi & " Order By cdatein DESC;"
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            DbVisit.Rows.Clear()
            Historico_Visitas = False
            If MyData.Rows.Count > 0 Then
                Dim Inter As Integer
                For Inter = 0 To MyData.Rows.Count - 1
                    Dim Tipo As String = ""
                    ' catipe codes 1–3 map to plan, grace-days and refused-expired entries. Any
                    ' other value shows an empty type.
                    Dim Exist As Short = Val(MyData.Rows(Inter).Item("catipe").ToString)
                    If Exist = 1 Then
                        Tipo = "Ingreso dentro del plan"
                    ElseIf Exist = 2 Then
                        Tipo = "Ingreso en dias de gracia"
                    ElseIf Exist = 3 Then
                        Tipo = "No pudo ingresar por estar vencido"
                    End If
                    DbVisit.Rows.Add(MyData.Rows(Inter).Item("cdatein").ToString,
                                     Tipo)
                Next
                ' Returns True only when at least one visit row exists. An empty result returns
                ' False even though the query succeeded.
                Historico_Visitas = True
            End If
            CN_Close(CoN)
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class

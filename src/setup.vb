Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports MySql.Data.MySqlClient

Partial Class setup

    ' Control=columna de fijos (hdecov=10), como la lee CargarSetupValues; "col:n" es el digito n de la columna.
    ' Nombre y registro fiscal los escribe la activacion (RperoMain): aqui solo se muestran.
    Private ReadOnly CamposFijos() As String = {
        "txtdireccione=hdireccion", "txttelefonoe=htelefono", "txtotrose=hotros",
        "TxtMensajeEnFacturayNotasturayNotas=hmensaje1", "txtmensajepresup=hmensaje2", "txtmensajeorden=hamensaje3",
        "TxtMensajeInAlldocsFiscales=hmenfiscal1", "TxtMensajeINAlldocs=hmenfiscal2",
        "cmbcountry=hcountry", "cmbuseriva=htipocontribuye", "cmbmoneda=hfmone1", "Nutotales=hndect", "txtiva1=hiva1", "txtiva2=hiva2",
        "txtiva3=hiva3", "TxtUnidadTributaria=hiva4", "txtmireten=hivareten", "chkSiPvpOtra=hinv19",
        "ChKHorarioRango=hinv7", "CmbCreditLimit=hinv8", "ChkMultiDctos=hinv28", "nmaxdocs=hse9", "chkempty1=hvacio1", "chkexigevende=hvende",
        "chkimprimealfinal=himprire", "txtdescuento=hmasdesc",
        "ChKCuentasenDivisas=hinv30", "chkaplicarbloqueocompras=hinv21", "chkduplicatecode=hinv5", "chkexigirpiezasinproducts=hinv32",
        "chkimpuesto=hinv4", "chkmenos=hinv9", "chkpreciossiniva=hinv1", "chkpvp2=hinv10", "chkrefeshow=hinv2", "chkservicios=hinv6",
        "chktasacambioprod=hinv25", "chkventasbajocosto=hinv13",
        "ChkCaptahuella=hinv35", "chkCambioVuelto=hback1", "chkclavecompras=hinv22", "chkdescuentos=hse2", "chkenddays=hinv15",
        "chkkeyfctcredit=hinv24", "chklockventped=hse6", "chkpediracc=hse4", "cmbcontrasenaitems=hse1", "CmbMetodoAfilia=hinv11",
        "chkenviar=hinter", "chkenviainicio=hinter2", "chkenviafinal=hinter3", "chksend1=hmil:1", "chksend2=hmil:2", "chksend3=hmil:3",
        "chksend4=hmil:4", "chksend5=hmil:5", "chksend6=hmil:6", "chksend7=hmil:7",
        "chkparkingctrl=hse5", "chktiendavirtual=hndecr", "chkvpos=hsilotes", "ChkSmsCheck=hse7", "CmbSucursales=hinv14", "cmbfiliales=hinv34",
        "ChkMenuTactil=hinv29", "TxtGarantia=hmonsim", "nsobregiro1=hinv17", "txtmax1=hvmone2", "txtmax2=hvmone3", "cmbmonedal=hinv26",
        "txtpromo2=hinv27", "chkExigeRefPaysAll=hback3"}

    ' Control=variable que Conf_Local_OPEN lee de RutaLocal\Center\Local.ini; "!" invierte la casilla
    Private ReadOnly CamposLocales() As String = {
        "txtimpresorafact=ImpFact", "cmfacturaaqui=tipoFact", "nucopiafact=Ncopias1", "TxtSerieNumberA=SerieNroUniqueA",
        "txtimpresorafactAlterna=ImpFactAlternative", "cmfacturaaquiAlterna=tipoFactAlternative", "nucopiafactAlterna=NcopiasFacturasAlterna",
        "TxtSerieNumberB=SerieNroUniqueB", "chkotros=lremotaBool", "cmbremotafact=LTipoFactuRemoto", "txtImpresoraRemota=Limpreremota",
        "nucopiremote=NcopiasRemote", "chkexigectrl=exigecontrolN", "Chkcbhojaser=Serfact",
        "txtimpresoratraslado=ImpGuiaTr", "cmbguiatraslado=tipoguiaTr", "CmbOrdenCompra=TipoOrdenCompra", "impresorapres2=ImpPres",
        "txtimpresorapedi=ImpPedi", "cmbpedido=tipoPedi", "cmbrecip=ImpReci", "cmbtiporecibos=tipoRecibo",
        "TxtPrinterOrdenservicio=ImpOrdenServicio", "CmbOrdenesServicio=TipoOrdenServicio",
        "Txtpuertoprinter=PFpuerto", "TxtfiscalIP=NdataPrintIPFollow", "chkstarptoprinter=KeepPortFPOpen", "TxtpuertoprinterAlterna=PFpuertoAlterno",
        "TxtfiscalIPAlterna=NdataPrintIPFollowAlterna", "txtpuertogaveta=GavPuerto", "cmbgavetamodelo=GavTipo", "txtpuertodisplay=DisPuerto",
        "cmbdisplay=DisTipo", "CmbLectorHuellas=HuellasTipo", "Cmbtorniquete=TorniqueteTipo", "TxtPuertoTorniquete=TorniquetePuerto",
        "TxtCmdTorniquete=Torniquetecodes", "txtstmp=ServidorCorreo", "txtmailport=PuertoCorreo",
        "chkstartday=claveBeginDay", "chkfacturaraqui=!prohibirfact", "chkYesF4=SiNoF4ventas", "chkyesf2=SiNoF2Ventas", "chkpreciof7=yesF7",
        "chknomasclave=WhitoutSafe", "ChkBiometricoNo=NoBiometricHere", "chkmnotifica=NotAliniciar", "chkValidaafiliatedstar=StarCheckAfiliated",
        "chkeste1=StartEmpresa", "cmbEquipoDefault=NombreEquipoDEfaultLocal", "cmbmercanht=YesVpos",
        "chkMakeBackup=NBackYesHere1", "ChkRecomendarBackup=NBackFullYesHere1", "mtime1=NBackTimeComp"}

    ' Combos cuyo valor es la posicion en la lista
    Private Function ListaPorIndice(ByVal Nombre As String) As String()
        ' These combos store the item's position, not its text, so the order of each list defines
        ' the stored codes. For example, a stored 3 for cmbuseriva shows "Contribuyente Ordinario
        ' - Agente de Retención", and reordering a list changes the meaning of existing data.
        Select Case Nombre
            Case "cmbuseriva" : Return {"Contribuyente Ordinario", "Contribuyente Formal", "No Contribuyente, No Responsable", "Contribuyente Ordinario - Agente de Retención", "Contribuyente Formal - Agente de Retención", "No Contribuyente - Agente de Retención"}
            Case "CmbMetodoAfilia" : Return {"Código de Cliente", "Número de Cédula", "Huella Digital"}
            ' The currency names are read at call time, so these captions follow Mone, Monex1 and
            ' Monex2 as they stand when the form loads.
            Case "CmbCreditLimit" : Return {"Ilimitado", "Limitado en " & Mone.ToString, "Limitado en " & Monex1.ToString, "Limitado en " & Monex2.ToString}
            Case "CmbSucursales", "cmbfiliales" : Return {"Desactivado", "Activado"}
            Case "cmbcontrasenaitems" : Return {"No exigir contraseña", "Exigir contraseña"}
            Case "cmbmonedal" : Return {Mone.ToString, Monex1.ToString, Monex2.ToString}
            Case "cmbmercanht" : Return {"Ninguno", "Merchant Server"}
        End Select
        ' Nothing tells Mostrar and Valor to treat the combo by text rather than by position.
        Return Nothing
    End Function

    Private Function Ctl(ByVal Par As String) As Control
        ' The control name is the part before "=", searched through all nested containers. A name
        ' with no matching control makes the (0) index throw, so every entry in both tables must
        ' name a real control.
        Return Me.Controls.Find(Par.Split("="c)(0), True)(0)
    End Function

    Private Function Clave(ByVal Par As String) As String
        ' The key may still carry a leading "!" or a ":n" digit suffix, which the callers handle.
        Return Par.Split("="c)(1)
    End Function

    Private Function TextoInv(ByVal v As Object) As String
        ' Booleans become "1"/"0". Other values use the invariant culture, so 12.5 gives "12.5" on
        ' any regional setting, and DBNull gives an empty string.
        If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function

    Private Sub Mostrar(ByVal c As Control, ByVal v As String)
        If TypeOf c Is CheckBox Then
            ' A box is checked for any nonzero number or "true" in any case. An empty value gives
            ' Val 0, so the box is unchecked.
            CType(c, CheckBox).Checked = (Val(v) <> 0 Or v.ToUpper = "TRUE")
        ElseIf TypeOf c Is NumericUpDown Then
            Dim n As NumericUpDown = c
            ' The value is clamped to the control's range, so 150 on a control with maximum 99
            ' shows 99 instead of throwing.
            n.Value = Math.Max(n.Minimum, Math.Min(n.Maximum, CDec(Val(v))))
        ElseIf TypeOf c Is ComboBox Then
            Dim b As ComboBox = c
            If ListaPorIndice(c.Name) IsNot Nothing Then
                ' A stored position outside the list clears the selection. For example, "7" on a
                ' three-item list gives -1.
                b.SelectedIndex = If(Val(v) >= 0 And Val(v) < b.Items.Count, CInt(Val(v)), -1)
            ElseIf b.DropDownStyle = ComboBoxStyle.DropDownList Then
                ' A drop-down list can only select existing items, so an unknown saved value, such
                ' as a printer model, is added first. An empty value clears the selection.
                If v <> "" And Not b.Items.Contains(v) Then b.Items.Add(v)
                b.SelectedItem = If(v = "", Nothing, v)
            Else
                b.Text = v
            End If
        Else
            c.Text = v
        End If
    End Sub

    Private Function Valor(ByVal c As Control) As String
        If TypeOf c Is CheckBox Then Return If(CType(c, CheckBox).Checked, "1", "0")
        If TypeOf c Is NumericUpDown Then Return TextoInv(CType(c, NumericUpDown).Value)
        ' An unselected index combo saves 0, so a value cleared on load is written back as the
        ' first item.
        If TypeOf c Is ComboBox AndAlso ListaPorIndice(c.Name) IsNot Nothing Then Return Math.Max(0, CType(c, ComboBox).SelectedIndex).ToString
        Return c.Text.Trim
    End Function

    Private Function VariableLocal(ByVal Nombre As String) As FieldInfo
        ' The "!" is ignored and the lookup accepts public or private static fields of ModMain. A
        ' key with no such field returns Nothing, and the GetValue calls then throw.
        Return GetType(ModMain).GetField(Nombre.TrimStart("!"c), BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
    End Function

    Private Function NuevaConexion() As MySqlConnection
        ' Each call builds its own connection with the D3xD credentials, apart from the shared
        ' CoN.
        Dim s As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserD3xDRoot, .Password = PassD3xDRoot, .ConnectionTimeout = TimeOutMainSql}
        Return New MySqlConnection(s.ToString)
    End Function

    Private Sub setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The index combos are filled before CargarValores, so SelectedIndex has items to point
        ' to.
        For Each c As Control In {cmbuseriva, CmbMetodoAfilia, CmbCreditLimit, CmbSucursales, cmbfiliales, cmbcontrasenaitems, cmbmonedal, cmbmercanht}
            CType(c, ComboBox).Items.AddRange(ListaPorIndice(c.Name))
        Next
        Dim iPais As New Prod_listados
        iPais.Country_list_integred(cmbcountry)
        ' The device combos start with "No Definido", and the turnstile combo also offers "Relex
        ' Standar".
        For Each b As ComboBox In {cmbgavetamodelo, cmbdisplay, CmbLectorHuellas, Cmbtorniquete} : b.Items.Add("No Definido") : Next
        Cmbtorniquete.Items.Add("Relex Standar")
        CargarValores()
    End Sub

    Private Sub CargarValores()
        Try
            Dim Tb As New DataTable
            ' Only the first fijos row with hdecov 10 is used, and no row leaves the listed
            ' controls as designed.
            Using Cn As MySqlConnection = NuevaConexion(), Da As New MySqlDataAdapter("select * from fijos where hdecov=10", Cn)
                Da.Fill(Tb)
            End Using
            If Tb.Rows.Count > 0 Then
                Dim R As DataRow = Tb.Rows(0)
                For Each p As String In CamposFijos
                    Dim k() As String = Clave(p).Split(":"c)
                    Dim v As String = TextoInv(R(k(0)))
                    ' Digit fields pad the column to 10 characters with leading zeros and take the
                    ' nth character. A stored "101" becomes "0000000101", so digit 8 is "1" and
                    ' digits 1 to 7 are "0".
                    If k.Length > 1 Then v = Mid(v.PadLeft(10, "0"c), CInt(k(1)), 1)
                    Mostrar(Ctl(p), v)
                Next
                ' These read-only values are not in CamposFijos, so GuardarValores never writes
                ' them back.
                txtnameenpresa.Text = R("hempresaf").ToString
                lblbasever.Text = R("hdbmysqlversion").ToString
                TxtCodeUniqEmpresa.Text = R("hback4").ToString
                lblidcountry.Text = R("hback2").ToString
                lblidcontribuye.Text = R("htipocontribuye").ToString
            End If
        Catch ex As Exception
            ' A database failure only shows the message, and the local values below still load.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Configuración")
        End Try
        txtrifempresa.Text = RifEmpresa.ToString
        Label69.Text = localVert
        For Each p As String In CamposLocales
            Dim v As String = TextoInv(VariableLocal(Clave(p)).GetValue(Nothing))
            ' An inverted key shows the opposite of its variable. prohibirfact "1" leaves
            ' chkfacturaraqui unchecked, and any value other than "1", even an empty one, checks
            ' it.
            If Clave(p).StartsWith("!") Then v = If(v = "1", "0", "1")
            Mostrar(Ctl(p), v)
        Next
    End Sub

    Private Sub tlmodif_Click(sender As Object, e As EventArgs) Handles tlmodif.Click
        ' Each listed control and every container above it up to the form is enabled, so controls
        ' inside disabled group boxes or tabs become usable. Only text boxes have ReadOnly
        ' cleared.
        For Each p As String In CamposFijos.Concat(CamposLocales)
            Dim c As Control = Ctl(p)
            If TypeOf c Is TextBox Then CType(c, TextBox).ReadOnly = False
            While c IsNot Nothing And c IsNot Me
                c.Enabled = True
                c = c.Parent
            End While
        Next
        tlmodif.Enabled = False
        tlsave.Enabled = True
    End Sub

    Private Sub tlsave_Click(sender As Object, e As EventArgs) Handles tlsave.Click
        ' The form closes only when saving succeeds, so on failure the edits stay on screen.
        If GuardarValores() Then Me.Close()
    End Sub

    Private Sub tlexit_Click(sender As Object, e As EventArgs) Handles tlexit.Click
        Me.Close()
    End Sub

    ' Guarda fijos y Local.ini, y recarga ambos en las variables globales
    Private Function GuardarValores() As Boolean
        Try
            ' All digit entries of one column share one key, so that column is written once.
            Dim Vals As New Dictionary(Of String, String)
            Dim Tipos As New DataTable
            Using Cn As MySqlConnection = NuevaConexion(), Da As New MySqlDataAdapter("select * from fijos where hdecov=10", Cn)
                Da.Fill(Tipos)
                ' Without the hdecov 10 row nothing is written and the form stays open with no
                ' message.
                If Tipos.Rows.Count = 0 Then Return False
                For Each p As String In CamposFijos
                    Dim k() As String = Clave(p).Split(":"c)
                    If k.Length = 1 Then
                        Vals(k(0)) = Valor(Ctl(p))
                    Else
                        ' The first digit of a column starts from its current database value
                        ' padded to 10, and each listed digit then replaces one position. With
                        ' hmil "0000000000" and chksend3 checked, position 3 gives "0010000000".
                        ' Positions not listed keep their stored digit.
                        If Not Vals.ContainsKey(k(0)) Then Vals(k(0)) = TextoInv(Tipos.Rows(0)(k(0))).PadLeft(10, "0"c)
                        Vals(k(0)) = Vals(k(0)).Remove(CInt(k(1)) - 1, 1).Insert(CInt(k(1)) - 1, Valor(Ctl(p)))
                    End If
                Next
                ' The UPDATE names @p0, @p1 and so on in key order, and the loop below adds the
                ' parameters in that same unchanged order.
                Dim Cmd As New MySqlCommand("UPDATE fijos SET " & String.Join(",", Vals.Keys.Select(Function(k, i) k & "=@p" & i)) & " WHERE hdecov=10", Cn)
                Dim n As Integer = 0
                For Each k As String In Vals.Keys
                    ' String columns get the text, and other columns get Val of it. "12.5" gives
                    ' 12.5, and non-numeric text gives 0.
                    Cmd.Parameters.AddWithValue("@p" & n, If(Tipos.Columns(k).DataType Is GetType(String), CObj(Vals(k)), CObj(Val(Vals(k)))))
                    n += 1
                Next
                ' The connection is opened only for the UPDATE, because the adapter opens and
                ' closes it itself for the read.
                Cn.Open()
                Cmd.ExecuteNonQuery()
            End Using

            Dim Ruta As String = Path.Combine(RutaLocal.ToString.Trim, "Center\Local.ini")
            Dim Lineas As New List(Of String)
            ' Existing lines are kept, so settings outside this table survive the rewrite.
            If File.Exists(Ruta) Then Lineas.AddRange(File.ReadAllLines(Ruta, Encoding.Default))
            For Each p As String In CamposLocales
                Dim k As String = Clave(p).TrimStart("!"c)
                Dim v As String = Valor(Ctl(p))
                If Clave(p).StartsWith("!") Then v = If(v = "1", "0", "1")
                ' Every line for the key is dropped first, including commented "#" lines and any
                ' case of the name, and then one "key=value" is appended. For example,
                ' "#ImpFact=X" and "impfact=Y" give way to a single "ImpFact=..." at the end of
                ' the file.
                Lineas.RemoveAll(Function(l) l.Trim.TrimStart("#"c).Split("="c)(0).Trim.Equals(k, StringComparison.OrdinalIgnoreCase))
                Lineas.Add(k & "=" & v)
                Dim g As Object = VariableLocal(k).GetValue(Nothing)
                ' An empty value also empties a StringBuilder or String variable in memory, so it
                ' is blank before Conf_Local_OPEN runs. Variables of other types are not touched.
                If v = "" AndAlso TypeOf g Is StringBuilder Then CType(g, StringBuilder).Clear()
                If v = "" AndAlso TypeOf g Is String Then VariableLocal(k).SetValue(Nothing, "")
            Next
            ' The Center folder is created when it is missing, so the write cannot fail on a new
            ' station.
            Directory.CreateDirectory(Path.GetDirectoryName(Ruta))
            File.WriteAllLines(Ruta, Lineas, Encoding.Default)

            ' The reloads run only after both writes succeed. An exception at any step returns
            ' False, even though the writes before it have already been saved.
            CargarSetupValues()
            Conf_Local_OPEN()
            VerificarModulos()
            Return True
        Catch ex As Exception
            MsgBox("¡No se pudo guardar la configuración!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Configuración")
            Return False
        End Try
    End Function
End Class

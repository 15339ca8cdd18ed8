''' <summary>
''' Prepares a gym enrolment or monthly charge and puts it in ventas. btnbuscar finds the client and
''' reads its cut date and its plan into nPlanDias, nInscribe and nPrecio, converted to the local
''' currency when the plan uses another. Calcular shows the amount and next due date for the type
''' picked in cmbtipo, and reruns when that type changes. cmdagregar checks that a client with a
''' plan was found, opens ventas if needed and adds the charge. Throughout, nPlanDias = 0 marks that
''' there is no usable plan.
''' </summary>
Public Class ControldePagos
    Private nPlanDias As Integer
    Private nInscribe, nPrecio As Double
    Private sDatos As String = ""

    Private Sub ControldePagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbtipo.Items.Clear()
        cmbtipo.Items.Add("Inscripción")
        cmbtipo.Items.Add("Mensualidad")
        cmbtipo.SelectedIndex = 1
    End Sub

    Private Sub txtbuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtbuscar.KeyPress
        If e.KeyChar = Chr(13) Then btnbuscar.PerformClick()
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        sDatos = ObtenerDatosdeClientes(txtbuscar.Text, 1)
        Dim f() As String = Split(sDatos, "|")
        ' Cleared first so a failed search shows nothing of the previous client. nInscribe and
        ' nPrecio keep their old values, but they are not used while nPlanDias is 0.
        lblidcliente.Text = "" : lblcliente.Text = "" : lblplan.Text = "" : lblcorte.Text = "" : nPlanDias = 0
        ' A client record with fewer than six fields counts as not found. sDatos is emptied so it
        ' cannot be passed on later.
        If UBound(f) < 5 Then
            sDatos = ""
            MsgBox("¡Cliente no encontrado!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        lblidcliente.Text = f(0)
        lblcliente.Text = f(1)
        ' cafiliado (last field) is the client's plan: id|name|currency|days code|grace|enrolment|price.
        Dim p() As String = Split(ObtenerPlanID(Val(f(UBound(f)))), "|")
        ' A plan record with fewer than seven fields leaves nPlanDias at 0, so the amount shows 0
        ' and adding is refused.
        If UBound(p) >= 6 Then
            Dim xF As New Funciones_Gym
            nPlanDias = xF.ConvertirTarifasPlaninDays(Val(p(3)))
            lblplan.Text = p(1)
            nInscribe = CDbl(p(5))
            nPrecio = CDbl(p(6))
            If p(2) <> Mone.ToString Then
                nInscribe = PriceInDifMoneyUPS(nInscribe, DevMonedaValorcambioInternaDBL(p(2)))
                nPrecio = PriceInDifMoneyUPS(nPrecio, DevMonedaValorcambioInternaDBL(p(2)))
            End If
        End If
        Dim dt As DataTable = LeerTabla("select cdatecorte from clientes where cid=@p0", Val(f(0)))
        If dt.Rows.Count > 0 Then lblcorte.Text = FechaFormatedCustomFromYMD(dt.Rows(0)(0).ToString)
        Calcular()
    End Sub

    Private Sub cmbtipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbtipo.SelectedIndexChanged
        Calcular()
    End Sub

    Private Sub Calcular()
        If nPlanDias = 0 Then lblmonto.Text = 0 : lblproxima.Text = "" : Exit Sub
        ' Today is the cash date shown in Main, not the computer clock.
        Dim hoy As Date = CDate(Main.LblFecaja.Text)
        If cmbtipo.SelectedIndex = 0 Then
            lblmonto.Text = My_Formati(nInscribe, DecTot, 1)
            lblproxima.Text = FechaFormatedCustomFromYMD(hoy)
        Else
            ' A plan still running is extended from its cut date; an expired one from today.
            Dim base As Date = hoy
            ' Example with a 30-day plan: a cut date 10 days ahead gives a next date 40 days from
            ' today. A past or missing cut date gives 30 days from today.
            If IsDate(lblcorte.Text) AndAlso CDate(lblcorte.Text) > hoy Then base = CDate(lblcorte.Text)
            lblmonto.Text = My_Formati(nPrecio, DecTot, 1)
            lblproxima.Text = FechaFormatedCustomFromYMD(base.AddDays(nPlanDias))
        End If
    End Sub

    Private Sub cmdagregar_Click(sender As Object, e As EventArgs) Handles cmdagregar.Click
        If Val(lblidcliente.Text) = 0 Or nPlanDias = 0 Then
            MsgBox("¡Seleccione un cliente con plan asignado!", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        If Not FormIsOpenYet("ventas") Then
            ventas.MdiParent = Main
            ventas.Show()
        End If
        ' The client is set in ventas only when ventas has none, so a client already chosen there
        ' stays.
        If Val(ventas.lblidcl.Text) = 0 Then listaClientes.PonerEnVentas(sDatos)
        ' Key 10 is an enrolment and 11 a monthly payment (see GymInscribeOMensualidad).
        Dim clave As Integer = If(cmbtipo.SelectedIndex = 0, 10, 11)
        Dim desc As String = cmbtipo.Text & " " & lblplan.Text & " " & lblcliente.Text & If(clave = 11, " hasta " & lblproxima.Text, "")
        ' The form closes only when ventas accepts the line. The line has quantity 1, the tax name
        ' from DevTaxNameSTR(1), the shown amount parsed back to a number, and the next date.
        If ventas.Add_AfiliateStaff(desc, 1, DevTaxNameSTR(1), CDbl(lblmonto.Text), Val(lblidcliente.Text), clave, lblproxima.Text) Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

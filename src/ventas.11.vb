Imports System.Drawing.Printing

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the order lines from pedidos into db1 and recomputes the totals, so callers can read
    ''' Lbltotalventa right after.
    ''' </summary>
    Friend Sub RecargarItems(ByVal Npedido As Integer)
        CargarSuPedido(Npedido, db1)
        AutosumaFac()
    End Sub

    Friend Sub LImpiarCliente()
        TxtRif.Text = ""
        LblNcliente.Text = ""
        TxtDirv.Text = ""
        TxtTelV.Text = ""
        LblEmail.Text = ""
        LblMensaje.Text = ""
        lblidcl.Text = 0
        LblContribuyente.Text = 0
        LblIdentifica.Text = 0
        LblJuridico.Text = 0
        lblagente.Text = 0
        lblsiniva.Text = 0
        lblivaret.Text = 0
        lblislr.Text = 0
    End Sub

    ''' <summary>
    ''' Loads a client into the sale. op 0 searches by cid, any other op by RIF (dashes and dots
    ''' ignored, as in ObtenerDatosdeClientes). Returns False when nothing is found.
    ''' </summary>
    Friend Function LocalCliente(ByVal Bfind As String, ByVal op As Integer) As Boolean
        If Trim(Bfind) = "" Then Return False
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then Return False
        MyData = New DataTable
        MyCommand.Connection = CoN
        MyCommand.Parameters.Clear()
        MyCommand.CommandText = "select cid, crif, cnombre, cdireccion, ctelefono, ccorreo, ccontribuy, cidentifica, cjuridic, caplicaiva from clientes where " &
            If(op = 0, "cid=@bfind", "replace(replace(crif,'-',''),'.','')=@bfind") & ";"
        MyCommand.Parameters.AddWithValue("@bfind", If(op = 0, CStr(Val(Bfind)), Replace(Replace(Trim(Bfind), "-", ""), ".", "")))
        MyAdapter.SelectCommand = MyCommand
        Try
            MyAdapter.Fill(MyData)
            CN_Close(CoN)
            If MyData.Rows.Count = 0 Then Return False
            With MyData.Rows(0)
                TxtRif.Text = Trim(.Item("crif").ToString.ToUpper)
                lblidcl.Text = Val(.Item("cid").ToString)
                LblNcliente.Text = .Item("cnombre").ToString.ToUpper
                TxtDirv.Text = .Item("cdireccion").ToString
                TxtTelV.Text = .Item("ctelefono").ToString
                LblEmail.Text = .Item("ccorreo").ToString
                LblContribuyente.Text = Val(.Item("ccontribuy").ToString)
                LblIdentifica.Text = Val(.Item("cidentifica").ToString)
                LblJuridico.Text = Val(.Item("cjuridic").ToString)
                lblagente.Text = Val(.Item("caplicaiva").ToString)
            End With
            Return True
        Catch ex As Exception
            CN_Close(CoN)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Last step of closing the sales screen: stops the blink timer and returns the pole display
    ''' and the customer screen to their idle state.
    ''' </summary>
    Friend Sub Local_Cierra()
        Timer1.Enabled = False
        DisplayLCD(NombreEmpresa.ToString, "Caja Cerrada")
        EscribeInVisorPublicity(False, "", "", "")
    End Sub

    ''' <summary>
    ''' Sets the stock location (0 local stock, 1-10 deposit N) and checks its menu item. Ninicio is
    ''' True when restoring the saved options, so no notice is shown then.
    ''' </summary>
    Friend Sub Locldepositos(ByVal Nubica As Integer, ByVal Ninicio As Boolean)
        If Nubica < 0 Or Nubica > 10 Then Nubica = 0
        lblubica.Text = Nubica
        Dim Opc() As ToolStripMenuItem = {ExistenciaLocalToolStripMenuItem, mnudep1, mnudep2, mnudep3, mnudep4, mnudep5, mnudep6, mnudep7, mnudep8, mnudep9, mnudep10}
        For i As Integer = 0 To Opc.Length - 1
            Opc(i).Checked = (i = Nubica)
        Next
        mnuselubicacion.Text = "Seleccionar Ubicación (" & DevGlobalUbicationSTR(Nubica) & ")"
        If Not Ninicio Then MsgBox("Ubicación para vender cambiada a: " & DevGlobalUbicationSTR(Nubica), MsgBoxStyle.Information, "Ubicación")
    End Sub

    ''' <summary>
    ''' Prints the current order as a plain list on the station's ImpPedi printer, with amounts in
    ''' the currency checked under EnMoneda* (main currency, Monex1 or Monex2).
    ''' </summary>
    Friend Sub ImprimirPedidoOtrMoney()
        If db1.Rows.Count = 0 Then Exit Sub
        Dim Mon As String = Mone.ToString
        If EnMonedaAToolStripMenuItem.Checked Then Mon = Monex1.ToString
        If EnMonedaBToolStripMenuItem.Checked Then Mon = Monex2.ToString
        Dim Tasa As Double = 0
        If Mon <> Mone.ToString Then Tasa = DevMonedaValorcambioDeCobroDBL(Mon)
        Dim Cv = Function(v As Object) My_Formati(If(IsNumeric(v), CDbl(v), 0) / If(Tasa > 0, Tasa, 1), DecTot, 1)
        Dim Fila As Integer = 0
        Dim Doc As New PrintDocument
        AddHandler Doc.PrintPage,
            Sub(s As Object, e As PrintPageEventArgs)
                Dim F As New Font("Courier New", 8)
                Dim Y As Single = e.MarginBounds.Top
                Dim Lin = Sub(t As String)
                              e.Graphics.DrawString(t, F, Brushes.Black, e.MarginBounds.Left, Y)
                              Y += F.GetHeight(e.Graphics)
                          End Sub
                If Fila = 0 Then
                    Lin(NombreEmpresa.ToString)
                    Lin("Pedido # " & lblpedido.Text & "   " & Main.LblFecaja.Text)
                    Lin("Cliente: " & TxtRif.Text & " " & LblNcliente.Text)
                    Lin("Moneda: " & Mon)
                    Lin("")
                End If
                Lin(String.Format("{0,8} {1,-12} {2,-30} {3,12} {4,12}", "Cant.", "Codigo", "Detalle", "Precio", "Sub Total"))
                Do While Fila < db1.Rows.Count And Y < e.MarginBounds.Bottom - 5 * F.GetHeight(e.Graphics)
                    Lin(String.Format("{0,8} {1,-12} {2,-30} {3,12} {4,12}", db1.Item(0, Fila).Value, Strings.Left(CStr(db1.Item(1, Fila).Value), 12), Strings.Left(CStr(db1.Item(2, Fila).Value), 30), Cv(db1.Item(3, Fila).Value), Cv(db1.Item(4, Fila).Value)))
                    Fila += 1
                Loop
                e.HasMorePages = Fila < db1.Rows.Count
                If e.HasMorePages Then Exit Sub
                Lin("")
                Lin("Sub Total " & Mon & " " & Cv(LBLSUBtotal.Text))
                Lin("Impuestos " & Mon & " " & Cv(lblimpuestos.Text))
                Lin("Total     " & Mon & " " & Cv(Lbltotalventa.Text))
            End Sub
        Try
            If ImpPedi.ToString <> "" Then Doc.PrinterSettings.PrinterName = ImpPedi.ToString
            Doc.PrintController = New StandardPrintController()
            Doc.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Imprimir Pedido")
        End Try
    End Sub

    ''' <summary>
    ''' Robot self-test: Nmax rounds, each adding one unit of every given product code and then
    ''' running the billing step. ModoRobot lets billing fill a test client.
    ''' </summary>
    Friend Sub ActivarRobotdePruebas(ByVal Nmax As Integer, ByVal ParamArray Ncodes() As String)
        If Nmax <= 0 Then Exit Sub
        ModoRobot = 1
        Try
            For n As Integer = 1 To Nmax
                For Each c As String In Ncodes
                    lbltipe1.Text = "Productos"
                    txtsearch.Text = c
                    If BuscaPorProductos(c, 0) Then
                        txtcant.Text = 1
                        EmularQuanty()
                    End If
                    Application.DoEvents()
                Next
                If db1.Rows.Count > 0 Then ProcesarVentaFacturarToolStripMenuItem.PerformClick()
            Next
        Finally
            ModoRobot = 0
        End Try
    End Sub

End Class

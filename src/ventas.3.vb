' Handles closing of a sales form and keyboard entry of items. On close, a filled grid (db1)
' blocks exit unless the caption is "Ventas", then requires a client and saves through the save
' menu item, while an empty grid passes the order number with zero and blank values to
' ActualizarPedidosTodos. Pressing Enter in the search box looks up a service or product and moves
' focus to the first enabled input among price, packaging and quantity, or adds the item at once
' when none is enabled. The quantity box filters keystrokes and adds the item on Enter through
' ProMaked.
Imports MySql.Data.MySqlClient
Imports DTPDFiscalCOM

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ventas_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Main.UpdateHeres runs before any check, so it runs even when closing is then cancelled.
        Main.UpdateHeres()
        Dim opcion As String

        If db1.Rows.Count > 0 Then
            ' Any caption other than "Ventas" means another operation is using the grid, so
            ' leaving is refused until the products are returned.
            If Not Me.Text = "Ventas" Then
                MsgBox("¡Actualmente se está realizando un(a) " & Me.Text & ", Devuelva todos los productos" & " si desea salir!", MsgBoxStyle.Exclamation, "Función deshabilitada")
                e.Cancel = True
                Exit Sub
            End If
            ' The question comes before the client check, so a missing client cancels closing
            ' whatever the answer.
            opcion = MsgBox("¿Desea guardar el pedido actual?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Pedidos")

            If TxtRif.Text = "" Or LblNcliente.Text = "" Then
                MsgBox("¡Debe especificar un Cliente para continuar!", MsgBoxStyle.Exclamation, "Datos imcompletos")
                TxtRif.Focus()
                e.Cancel = True
                Exit Sub
            End If

            ' Answering No keeps the form open; it does not discard the order.
            If opcion = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            Else
                ' HrespA is cleared before the save runs so that only the save handler setting it
                ' True lets the form close.
                If yessavepedid Then
                    HrespA = False
                End If
                GuardarPedidoToolStripMenuItem.PerformClick()
                If yessavepedid And Not HrespA = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            e.Cancel = False
        Else
            ' A zero or non-numeric order label means there is no order to update.
            If Not Val(Me.lblpedido.Text) = 0 Then
                Call ActualizarPedidosTodos(CInt(Val(Me.lblpedido.Text)), 0, Main.LblFecaja.Text, 0, YoSoy.ToUpper, 0, "", "", "", "", "", 0, 0, 0, "", "", Me.lblmoneda.Text, "", "", "", "", "", 0)
            End If
        End If
        ' Reached only when closing was not cancelled on the paths above.
        LocalSaveConf()
        Local_Cierra()
        Dispose()
    End Sub

    Private Sub txtsearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtsearch.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ' Single quotes are stripped before the lookup.
            txtsearch.Text = Replace(Trim(txtsearch.Text), "'", "")
            If txtsearch.Text = "" Then Exit Sub

            If Me.lbltipe1.Text = "Servicios" Then
                If BuscaPorinServicios(txtsearch.Text) = False Then
                    Exit Sub
                End If
                If Me.txtprecio.Enabled = True Then
                    Me.txtprecio.Focus()
                Else
                    If Me.txtcant.Enabled = True Then
                        Me.txtcant.Focus()
                        Exit Sub
                    End If
                    ' With neither price nor quantity enabled, a found service is added with
                    ' quantity 1.
                    If Me.lblfind.Text <> Nothing Then
                        txtcant.Text = 1
                        EmularQuanty()
                    End If
                End If
            Else
                ' The "Ref..." label switches the product lookup to mode 1, otherwise mode 0.
                If Me.Label32.Text = "Ref..." Then
                    If BuscaPorProductos(txtsearch.Text, 1) = False Then
                        Exit Sub
                    End If
                Else
                    If BuscaPorProductos(txtsearch.Text, 0) = False Then
                        Exit Sub
                    End If
                End If

                If Me.txtprecio.Enabled = True Then
                    Me.txtprecio.Focus()
                Else
                    If Me.cmbempaque.Enabled = True Then

                        Me.cmbempaque.Focus()
                        Exit Sub

                    Else

                        If Me.txtcant.Enabled = True Then

                            Me.txtcant.Focus()
                            Exit Sub

                        End If
                        ' No input is enabled, so the item is added straight away.
                        ProMaked(False)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtcant_GotFocus(sender As Object, e As System.EventArgs) Handles txtcant.GotFocus
        ' Selecting all the text lets the first keystroke replace the old quantity.
        If Not txtcant.Text = "" Then
            txtcant.SelectionStart = 0
            txtcant.SelectionLength = Len(txtcant.Text)
        End If
        If txtcant.Enabled Then txtcant.BackColor = Color.LightGreen
    End Sub

    Private Sub txtcant_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtcant.KeyPress
        ' Whole units accept only digits, backspace and Enter; setting Chr(0) suppresses any other
        ' key.
        If Me.lbltipounidad.Text = DevUniMedidaStr(UnidadEmpaque.U) Then
            Select Case e.KeyChar
                Case Chr(48) To Chr(57), Chr(8)
                Case vbCr
                Case Else
                    e.KeyChar = Chr(0)
            End Select
        Else
            ' A dot or comma is mapped through Cambiadecimales, and the returned code becomes the
            ' typed character.
            If e.KeyChar = Chr(46) Or e.KeyChar = Chr(44) Then e.KeyChar = Chr(Cambiadecimales(e.KeyChar))
            Select Case e.KeyChar
                Case Chr(48) To Chr(57), Chr(8), vbCr, Chr(44), Chr(46)
                Case Else
                    e.KeyChar = Chr(0)
            End Select
        End If

        If e.KeyChar = vbCr Then ProMaked(False)
    End Sub

    Private Sub txtprecio_GotFocus(sender As Object, e As System.EventArgs) Handles txtprecio.GotFocus
        If Me.txtprecio.Enabled Then
            Me.txtprecio.BackColor = Color.LightGreen
            ' Converting through CDbl rewrites the text in plain numeric form, e.g. "0012" becomes
            ' "12".
            If IsNumeric(txtprecio.Text) Then txtprecio.Text = CDbl(txtprecio.Text)
        End If
    End Sub

End Class

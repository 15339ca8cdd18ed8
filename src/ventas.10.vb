' Loads the sales screen's saved local preferences and builds a hover summary of the current
' document's totals. LocalIniciaConf reads COVLOCAL.DAT, first resetting every menu option it
' controls and then setting them from the file, with some global flags able to override what the
' file says. It ends by calling Locldepositos with the stored location. The hover handler collects
' article count, subtotal, tax bases and taxes, exempt amount and totals from the form labels,
' converting into one or two other currencies when enabled.
Imports System.Drawing.Printing
Imports Org.BouncyCastle.Crypto
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Math
Imports MySql.Data.MySqlClient
Imports ZXing.QrCode
Imports ZXing

Partial Public Class ventas
    Inherits System.Windows.Forms.Form

    Private Sub LocalIniciaConf()
        ' With no file, the menus keep whatever state they already had, because the resets below
        ' have not run yet.
        If My.Computer.FileSystem.FileExists(RutaLocal.ToString + "COVLOCAL.DAT") = False Then
            Exit Sub
        End If
        ' Holds indices 0 to 14. A file with more than 15 lines throws on the sixteenth line and
        ' lands in the Catch, leaving the menus in their reset state.
        Dim Config(14) As String
        ' Resets everything first, so a read that fails part-way leaves options unchecked rather
        ' than mixed with old values.
        EscogerCantidadToolStripMenuItem.CheckState = CheckState.Unchecked
        SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Unchecked
        PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState = CheckState.Unchecked
        predefinirPrServicio.CheckState = CheckState.Unchecked
        PredefinirPagosMultiplesToolStripMenuItem.CheckState = CheckState.Unchecked
        lblubica.Text = 0
        mnushowmsgothers.CheckState = CheckState.Unchecked
        mnumoneda1.Checked = False
        mnumoneda2.Checked = False
        mnumoneda3.Checked = False
        mnuConsult1.Checked = False
        MnuConsult2.Checked = False
        MnuConsult3.Checked = False
        EnMonedaActualToolStripMenuItem.Checked = False
        EnMonedaAToolStripMenuItem.Checked = False
        EnMonedaBToolStripMenuItem.Checked = False
        Dim X As Integer
        Dim barray As String
        Try
            FileOpen(1, RutaLocal.ToString + "COVLOCAL.DAT", OpenMode.Input)
            Do While Not EOF(1)
                barray = LineInput(1).ToString
                ' Drops each line's first character, so a line "x1" is stored as "1".
                Config(X) = Mid(barray, 2)
                X = X + 1
            Loop
            FileClose(1)
            ' Val turns the stored text into a CheckState number: 0 is Unchecked, 1 Checked and 2
            ' Indeterminate. Config(0) and Config(3) are not read here.
            EscogerCantidadToolStripMenuItem.CheckState = Val(Config(1))
            SelecionarPreciosToolStripMenuItem.CheckState = Val(Config(2))
            PredefinirBusquedaPorReferenciaToolStripMenuItem.CheckState = Val(Config(4))
            predefinirPrServicio.CheckState = Val(Config(5))
            PredefinirPagosMultiplesToolStripMenuItem.CheckState = Val(Config(6))
            If Config(7) = "010" Then
                EnMonedaAToolStripMenuItem.Checked = True
            ElseIf Config(7) = "001" Then
                EnMonedaBToolStripMenuItem.Checked = True
            Else
                EnMonedaActualToolStripMenuItem.Checked = True
            End If
            If Config(8) = "010" Then
                mnumoneda2.Checked = True
                lblmoneda.Text = Monex1.ToString
            ElseIf Config(8) = "001" Then
                mnumoneda3.Checked = True
                lblmoneda.Text = Monex2.ToString
            Else
                mnumoneda1.Checked = True
                lblmoneda.Text = Mone.ToString
            End If
            If OtraMonedaFac = False Then
                lblmoneda.Text = Mone.ToString
                mnumoneda1.CheckState = CheckState.Checked
                mnumoneda2.CheckState = CheckState.Unchecked
                mnumoneda3.CheckState = CheckState.Unchecked
            End If
            lblubica.Text = Val(Config(9))
            ' Keeps the location index in 0 to 10. For example, a stored 12 becomes 0, while a
            ' negative value passes this check unchanged.
            If Val(lblubica.Text) > 10 Then lblubica.Text = 0
            mnushowmsgothers.CheckState = Val(Config(10))
            If Config(11) = "010" Then
                MnuConsult2.Checked = True
                MonedaAlgoritmo = 1
            ElseIf Config(11) = "001" Then
                MnuConsult3.Checked = True
                MonedaAlgoritmo = 2
            Else
                mnuConsult1.Checked = True
                MonedaAlgoritmo = 0
            End If
            ' Global flags can override the file and turn off these two options.
            If SiNoF2Ventas = False Then
                EscogerCantidadToolStripMenuItem.CheckState = CheckState.Unchecked
            End If
            If yesF7 = False Then
                SelecionarPreciosToolStripMenuItem.CheckState = CheckState.Unchecked
            End If
            ' Runs only after every setting has been applied.
            Locldepositos(Val(lblubica.Text), True)

        Catch ex As Exception
            FileClose(1)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' The text is rebuilt on every hover, so it always shows the labels' current values.
    ''' </summary>
    Private Sub LinkLabel1_MouseHover(sender As Object, e As EventArgs) Handles LinkLabel1.MouseHover


        Dim dd As New System.Text.StringBuilder
        dd.Length = 0
        If Val(lbltotalarticulos.Text) > 0 Then dd.Append("Total Articulos en documento " + My_Formati(lbltotalarticulos.Text, DecTot, 0) + vbCrLf)
        dd.Append("Sub Total " + Mone.ToString + " " + My_Formati(LBLSUBtotal.Text, DecTot, 0) + vbCrLf)

        If PvpEnOtraMOneda = True Then
            ' Converts the subtotal with the exchange rate looked up for Monex1, formatted with
            ' DecTot decimals.
            dd.Append("Sub Total en " + Monex1.ToString + " " + My_Formati(PriceInDifMoneyDownS(LBLSUBtotal.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) + vbCrLf)
            ' A blank Monex2 means there is no second currency, so its line is skipped.
            If Monex2.ToString = "" Then
            Else
                dd.Append("Sub Total en " + Monex2.ToString + " " + My_Formati(PriceInDifMoneyDownS(LBLSUBtotal.Text, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) + vbCrLf + vbCrLf)
            End If
        End If
        ' Each tax band appears only when its base is positive. Format(Iva1, "00") pads the rate,
        ' so 8 shows as "08".
        If Val(lblb1.Text) > 0 Then dd.Append("Base imp. a " + Format(Iva1, "00") + " % " + Mone.ToString + " " + My_Formati(lblb1.Text, DecTot, 0) + vbCrLf)
        If Val(lblb1.Text) > 0 Then dd.Append(IVApais.ToString + "  " + Format(Iva1, "00") + " % " + Mone.ToString + " " + My_Formati(lbli1.Text, DecTot, 0) + vbCrLf)
        If Val(lblb2.Text) > 0 Then dd.Append("Base imp. a " + Format(Iva2, "00") + " % " + Mone.ToString + " " + My_Formati(lblb2.Text, DecTot, 0) + vbCrLf)
        If Val(lblb2.Text) > 0 Then dd.Append(IVApais.ToString + "  " + Format(Iva2, "00") + " % " + Mone.ToString + " " + My_Formati(lbli2.Text, DecTot, 0) + vbCrLf)
        If Val(lblb3.Text) > 0 Then dd.Append("Base imp. a " + Format(Iva3, "00") + " % " + Mone.ToString + " " + My_Formati(lblb3.Text, DecTot, 0) + vbCrLf)
        If Val(lblb3.Text) > 0 Then dd.Append(IVApais.ToString + "  " + Format(Iva3, "00") + " % " + Mone.ToString + " " + My_Formati(lbli3.Text, DecTot, 0) + vbCrLf)
        If Val(lblex.Text) > 0 Then dd.Append("Exento      " + Mone.ToString + " " + My_Formati(lblex.Text, DecTot, 0) + vbCrLf)
        ' The total label's text is used as it is, without My_Formati.
        dd.Append("Total a Pagar en " + Mone.ToString + " " + Lbltotalventa.Text + vbCrLf)
        If PvpEnOtraMOneda = True Then
            dd.Append("Total a Pagar en " + Monex1.ToString + " " + My_Formati(PriceInDifMoneyDownS(Lbltotalventa.Text, DevMonedaValorcambioDeCobroDBL(Monex1.ToString)), DecTot, 1) + vbCrLf)
            If Monex2.ToString = "" Then
            Else
                dd.Append("Total a Pagar en " + Monex2.ToString + " " + My_Formati(PriceInDifMoneyDownS(Lbltotalventa.Text, DevMonedaValorcambioDeCobroDBL(Monex2.ToString)), DecTot, 1) + vbCrLf + vbCrLf)
            End If
        End If

        ' The text is attached to LbltotalventaClon, so it shows when the pointer is over that
        ' label.
        tpl1.SetToolTip(LbltotalventaClon, dd.ToString)

        tpl1.ToolTipTitle = "Detalle de Totales y Monedas"
        tpl1.ToolTipIcon = ToolTipIcon.Info
    End Sub

End Class

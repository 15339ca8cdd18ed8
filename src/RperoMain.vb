' Runs a two-panel product activation form: the first panel picks a usage mode and shows its
' terms, and the second collects company, location and licence data and then activates. The mode
' choice sets Modolin, which later decides between the local demo path in BtnActive_Click and the
' online path through ToTryFirst, PreparationNew and RegistrarDatabase. Each activation attempt
' saves the entered data to a temp file, and BuscarData1 reads it back on the next load so a retry
' starts prefilled. SuperCheck and BloqHere lock the inputs until a country is chosen, and both
' successful paths end the whole application with End.
Imports System.Text

Public Class RperoMain
    ''' <summary>
    ''' Usage mode set by ReaderDats_Parametrios: 0 for the commercial option, 1 for the demo option
    ''' and 2 for the monthly-payment option. TempData also writes it into the temp record.
    ''' </summary>
    Dim Modolin As Byte = 0
    ReadOnly Encore As New InternosInst.VlocinfNK
    ''' <summary>
    ''' Counts failed server replies in ToTryFirst. Only the exact values 6 and 10 trigger the
    ''' warning and the forced exit.
    ''' </summary>
    Dim Chupil As Short
    Dim Varfull As New StringBuilder
    Dim MyNewEmpresa As New StringBuilder
    ''' <summary>
    ''' When False, chkCaja stays disabled in every mode and the monthly-payment option is not
    ''' offered.
    ''' </summary>
    Dim SiEsAdmin As Boolean = True
    ''' <summary>
    ''' Set at the end of Load so CmbOpciones_SelectedIndexChanged ignores selections made while the
    ''' form is still being built.
    ''' </summary>
    Dim Cargado As Boolean

    Private Sub RperoMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = 800  '744
        Me.Height = 600
        Pread.Width = 778
        Pread.Height = 444

        CmbOpciones.Items.Clear()
        CmbOpciones.Items.Add("Uso Comercial - Requiere Activación de Licenciamiento")
        If "9" = 4 Or "9" = 2 Or "9" = 6 Or "9" = 8 Then
            SiEsAdmin = False
        End If
        ' The monthly-payment and demo options are offered only when LdemoX is 0. Otherwise the
        ' commercial option is the only entry.
        If LdemoX = 0 Then
            If SiEsAdmin Then CmbOpciones.Items.Add("Uso Emprendimiento - Pago Mensual")
            CmbOpciones.Items.Add("Uso Demostrativo - 30 días de funcionamiento completo")
        End If

        ' Setting Text selects the item, but the change handler exits because Load has not
        ' finished. That is why ReaderDats_Parametrios is called explicitly below.
        CmbOpciones.Text = "Uso Comercial - Requiere Activación de Licenciamiento"

        ReaderDats_Parametrios(CmbOpciones.Text)
        ' Fills the country list and prefills the fields from a previous attempt's temp record, if
        ' one exists.
        BuscarData1()
        Cargado = True
    End Sub

    Private Sub CmbOpciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOpciones.SelectedIndexChanged
        ' Reacting only once Load has finished ignores the programmatic selection made during Load.
        ' Changing mode clears ChkOk, so the terms must be accepted again for the new mode.
        If Not Cargado Then Exit Sub
        ChkOk.CheckState = CheckState.Unchecked
        ReaderDats_Parametrios(CmbOpciones.Text)
    End Sub

    Private Sub ChkOk_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOk.CheckedChanged
        ' ChkOk is the terms acceptance, so BtnContinuar is usable only while it is checked.
        If ChkOk.CheckState = CheckState.Checked Then
            BtnContinuar.Enabled = True
        Else
            BtnContinuar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the caja box and the mode first, so each call starts from the commercial defaults
    ''' before adjusting them for the chosen option. Any text other than the two exact option
    ''' strings is treated as commercial.
    ''' </summary>
    Private Sub ReaderDats_Parametrios(nopcion As String)
        TxtInforma.Clear()
        Modolin = 0
        chkCaja.Enabled = True
        chkCaja.Checked = False
        Dim eDoc As String = RutaLocal.ToString + "Ayuda\Activar.rtf"
        If nopcion = "Uso Emprendimiento - Pago Mensual" Then
            Modolin = 2
            ' In modes 1 and 2 the machine is always marked as a POS till, and the user cannot
            ' change it.
            chkCaja.Enabled = False
            chkCaja.Checked = True
        ElseIf nopcion = "Uso Demostrativo - 30 días de funcionamiento completo" Then
            eDoc = RutaLocal.ToString + "Ayuda\Activard.rtf"
            Modolin = 1
            chkCaja.Enabled = False
            chkCaja.Checked = True
        End If
        ' A missing terms file shows a fixed notice in the box instead of raising an error.
        If My.Computer.FileSystem.FileExists(eDoc) Then
            TxtInforma.LoadFile(eDoc)
        Else
            TxtInforma.Text = "No se encuentran las condiciones de uso del producto"
        End If
        ' Applied last so it overrides the Enabled = True set at the top for non-admin use.
        If Not SiEsAdmin Then chkCaja.Enabled = False
    End Sub

    Private Sub BtnContinuar_Click(sender As Object, e As EventArgs) Handles BtnContinuar.Click
        ' Swaps to the activation panel; BtnBack reverses this.
        Pread.Visible = False
        PActivai.Visible = True

        ' Cleared first because an earlier demo visit may have left these boxes read-only.
        Txtcd.ReadOnly = False
        Txtcertificate.ReadOnly = False

        lblintent.Text = "Preparando Datos de Activación ...."

        ' Demo mode needs no licence or certificate, so both boxes get the fixed text DEMO and are
        ' locked. The demo branch of BtnActive_Click never checks them.
        If Modolin = 1 Then
            Txtcd.ReadOnly = True
            Txtcertificate.ReadOnly = True
            Txtcd.Text = "DEMO"
            Txtcertificate.Text = "DEMO"
        End If

        ' Locks the form until a country is chosen.
        SuperCheck()
    End Sub

    Private Sub Salir_Click(sender As Object, e As EventArgs) Handles Command3.Click, Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        Pread.Visible = True
        PActivai.Visible = False
    End Sub

    ''' <summary>
    ''' Validates in a fixed order and stops at the first failure, painting that field pink and
    ''' focusing it. The colour reset below clears marks left by an earlier click. Valid input then
    ''' either activates demo locally or starts the online request.
    ''' </summary>
    Private Sub BtnActive_Click(sender As Object, e As EventArgs) Handles BtnActive.Click
        Dim ooty As Short

        If Not Working_Local() Then
            MsgBox("¡No hay privilegios de Administrador para realizar la activación en este equipo!", MsgBoxStyle.Exclamation, "Permisos denegados para escribir en este equipo")
            Exit Sub
        End If

        ' TempData saves the fields before the normalising below, so the saved record holds the
        ' raw input from this click.
        If Not TempData() Then
            MsgBox("¡No hay Privilegios administrativos en este Equipo!" + vbCrLf + "¡Debe ejecutar este programa como Administrador!")
            Exit Sub
        End If

        TxtEmpresa.BackColor = SystemColors.Window
        Txtrif.BackColor = SystemColors.Window
        Txtcd.BackColor = SystemColors.Window
        Txtcertificate.BackColor = SystemColors.Window
        txtcountry.BackColor = SystemColors.Window
        Txtstate.BackColor = SystemColors.Window
        Txtcity.BackColor = SystemColors.Window
        TxtDir.BackColor = SystemColors.Window
        Txttel.BackColor = SystemColors.Window
        Txtcorreo.BackColor = SystemColors.Window
        txtSucursal.BackColor = SystemColors.Window

        txtcountry.Text = txtcountry.Text.ToUpper
        ' LblPaisNro holds the number set by InicirVerde or read from the temp record; 0 means no
        ' country was resolved.
        If Val(LblPaisNro.Text) = 0 Then
            MsgBox("¡Debe especificar el Pais! ", MsgBoxStyle.Information, "Datos incompletos")
            txtcountry.BackColor = Color.LightPink
            txtcountry.Focus()
            Exit Sub
        End If

        If Txtstate.TextLength < 3 Then
            MsgBox("¡Debe especificar el nombre del Estado!", MsgBoxStyle.Information, "Datos incompletos")
            Txtstate.BackColor = Color.LightPink
            Txtstate.Focus()
            Exit Sub
        End If

        If Txtcity.TextLength < 3 Then
            MsgBox("¡Debe especificar la Ciudad de Ubicación! ", MsgBoxStyle.Information, "Datos incompletos")
            Txtcity.BackColor = Color.LightPink
            Txtcity.Focus()
            Exit Sub
        End If

        If Txttel.TextLength < 6 Then
            MsgBox("¡Especifique el número de Teléfono de la Empresa!", MsgBoxStyle.Information, "Datos incompletos")
            Txttel.BackColor = Color.LightPink
            Txttel.Focus()
            Exit Sub
        End If

        If TxtDir.TextLength < 3 Then
            MsgBox("¡Debe especificar la dirección! ", MsgBoxStyle.Information, "Datos incompletos")
            TxtDir.BackColor = Color.LightPink
            TxtDir.Focus()
            Exit Sub
        End If

        ' With a branch, its address is required and must differ from the main address by exact
        ' text. Without one, the branch text is emptied so it is not sent.
        If chkSucursal.Checked Then
            If txtSucursal.TextLength < 3 Then
                MsgBox("¡Debe especificar la dirección de la Sucursal! ", MsgBoxStyle.Information, "Datos incompletos")
                txtSucursal.BackColor = Color.LightPink
                txtSucursal.Focus()
                Exit Sub
            End If
            If txtSucursal.Text = TxtDir.Text Then
                MsgBox("¡La drección fiscal y la dirección de Sucursal no pueden ser Iguales! ", MsgBoxStyle.Information, "Datos incompletos")
                txtSucursal.BackColor = Color.LightPink
                txtSucursal.Focus()
                Exit Sub
            End If
        Else
            txtSucursal.Text = ""
        End If

        If Not checkMail(Txtcorreo) Then
            Txtcorreo.BackColor = Color.LightPink
            Txtcorreo.Focus()
            Exit Sub
        End If
        ' An unchecked caja box needs an explicit Yes to continue as an administrative-only
        ' machine; No returns focus to the box.
        If SiEsAdmin Then
            If chkCaja.CheckState = CheckState.Unchecked Then
                Dim camjHx As Object = MsgBox("El equipo No está marcado como CAJA POS de facturación ¿Desea activar el equipo solo para USO ADMINISTRATIVO?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Equipo CAJA POS no definido")
                If camjHx = MsgBoxResult.No Then
                    chkCaja.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Normalises the tax ID. For example, " j-12.345 678" becomes "J12345678", nine
        ' characters, which passes the country 862 rules below.
        Txtrif.Text = Trim(Txtrif.Text.ToUpper)
        Txtrif.Text = Replace(Txtrif.Text, "-", "")
        Txtrif.Text = Replace(Txtrif.Text, ".", "")
        Txtrif.Text = Replace(Txtrif.Text, " ", "")

        TxtEmpresa.Text = Replace(Trim(TxtEmpresa.Text.ToUpper), "'", "´")

        ' txtcountry.Tag holds the country number set by InicirVerde. Country 862 needs a leading
        ' letter and 8 to 10 characters after normalising, while any other country needs at least
        ' 6.
        If Val(txtcountry.Tag) = 862 Then
            Dim Verf As String = Microsoft.VisualBasic.Left(Txtrif.Text, 1)
            If IsNumeric(Verf) Then
                MsgBox("¡El número de " + Label7.Text + " debe comenzar por una Letra!", MsgBoxStyle.Information, "Datos incorrectos en el " + Label7.Text)
                Txtrif.BackColor = Color.LightPink
                Txtrif.Focus()
                Exit Sub
            End If
            If Txtrif.TextLength > 10 Then
                MsgBox("¡El número de " + Label7.Text + "  tiene una longitud superior inválida por el tipo de País!", MsgBoxStyle.Information, "Datos incompletos")
                Txtrif.BackColor = Color.LightPink
                Txtrif.Focus()
                Exit Sub
            End If
            If Txtrif.TextLength < 8 Then
                MsgBox("¡El número de " + Label7.Text + " tiene una longitud inferior invalida por el tipo de País!", MsgBoxStyle.Information, "Datos incompletos")
                Txtrif.BackColor = Color.LightPink
                Txtrif.Focus()
                Exit Sub
            End If

        Else
            If Not Txtrif.TextLength > 5 Then
                MsgBox("¡El número de " + Label7.Text + " tiene una longitud inferior invalida por el tipo de País!", MsgBoxStyle.Information, "Datos incompletos")
                Txtrif.BackColor = Color.LightPink
                Txtrif.Focus()
                Exit Sub
            End If
        End If

        If TxtEmpresa.Text = "" Then
            MsgBox("¡Debe especificar el Nombre de la Empresa!", MsgBoxStyle.Information, "Datos incompletos")
            TxtEmpresa.BackColor = Color.LightPink
            TxtEmpresa.Focus()
            Exit Sub
        End If

        If TxtEmpresa.TextLength < 3 Then
            MsgBox("¡Nombre de Empresa Incorrecto!" + vbCrLf + " (Especifique el Nombre de la Empresa)", MsgBoxStyle.Information, "Datos incompletos")
            TxtEmpresa.BackColor = Color.LightPink
            TxtEmpresa.Focus()
            Exit Sub
        End If

        ' Demo path: activates locally without contacting the server, and is refused when LdemoX
        ' is 1 or more.
        If Modolin = 1 Then
            If LdemoX >= 1 Then
                MsgBox("¡Ya estamos en modo DEMO!", MsgBoxStyle.Exclamation, "Producto en DEMO")
                Exit Sub
            End If

            ooty = MsgBox("Verifique que el Nombre de Empresa y " + Label7.Text + " esten correctos" + vbCrLf + "Empresa: " + TxtEmpresa.Text + vbCrLf + Label7.Text + " " + Txtrif.Text.ToUpper + vbCrLf + "Modo de Uso: " + CmbOpciones.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Validar Datos")
            If ooty = MsgBoxResult.No Then
                Exit Sub
            End If

            ' RifEmpresa is cleared and refilled rather than replaced, so the same builder object
            ' receives the new ID.
            RifEmpresa.Length = 0
            RifEmpresa.Append(Replace(Txtrif.Text.ToUpper, "'", ""))

            Dim xa As New ParamOnlyD3xD
            If xa.MakeDeCositasNew(RifEmpresa.ToString) Then
                Dim xc As New Correo
                ' Builds an UPDATE text for the row where hdecov=10. It stores the company name
                ' with a " (DEMO)" suffix and the encrypted tax ID prefixed by %, with single
                ' quotes removed from both before embedding.
                CrearVarios("update fijos set hempresaf='" + Replace(TxtEmpresa.Text.ToUpper + " (DEMO)", "'", "") + "',hregistro = '%" + xc.EncriptarCadena(Replace(Txtrif.Text.ToUpper, "'", "")) + "' where hdecov=10", 0)
                ' After this message, End terminates the whole application.
                MsgBox("¡Se ha activado el producto en Modo Demomostrativo por 30 días!", MsgBoxStyle.Information, "Registro Satisfactorio del Modo DEMO")
                End
            Else
                MsgBox("Existen errores al intentar generar las funciones de Demostrativo", MsgBoxStyle.Exclamation, "Datos incompletos")
                Txtcd.Focus()
                Exit Sub
            End If

        Else
            ' Monthly-payment mode is refused once LdemoX is 2 or more.
            If Modolin = 2 And LdemoX >= 2 Then
                MsgBox("¡Ya estamos en MODO EMPRENDEDOR LIMITADO!", MsgBoxStyle.Exclamation, "Producto en MODO EMPRENDEDOR LIMITADO")
                Exit Sub
            End If

            ' Removes spaces and dashes from the licence and certificate. For example, "ab-12 3"
            ' becomes "AB123", five characters, which meets the licence minimum below.
            Txtcd.Text = Replace(Trim(UCase(Txtcd.Text.ToUpper)), " ", "")
            Txtcd.Text = Replace(Trim(UCase(Txtcd.Text.ToUpper)), "-", "")
            Txtcertificate.Text = Replace(Trim(UCase(Txtcertificate.Text.ToUpper)), " ", "")
            Txtcertificate.Text = Replace(Trim(UCase(Txtcertificate.Text.ToUpper)), "-", "")

            If Txtcd.Text = "" Then
                MsgBox("¡Debe especificar el Número de Licencia!", MsgBoxStyle.Information, "Falta el numero de Licencia")
                Txtcd.BackColor = Color.LightPink
                Txtcd.Focus()
                Exit Sub
            End If

            If Len(Txtcd.Text) < 5 Then
                MsgBox("Número de Licencia Incorrecta", MsgBoxStyle.Information, "Datos incompletos")
                Txtcd.Focus()
                Txtcd.BackColor = Color.LightPink
                Exit Sub
            End If

            If Txtcertificate.Text = "" Then
                MsgBox("Debe especificar el Número de certificado de Autenticidad", MsgBoxStyle.Information, "Datos incompletos")
                Txtcertificate.Focus()
                Txtcertificate.BackColor = Color.LightPink
                Exit Sub
            End If

            If Len(Txtcertificate.Text) < 6 Then
                MsgBox("Número de certificado de autenticidad Incorrecto", MsgBoxStyle.Information, "Datos incompletos")
                Txtcertificate.BackColor = Color.LightPink
                Txtcertificate.Focus()
                Exit Sub
            End If

            ooty = MsgBox("Verifique que el Nombre de Empresa y " + Label7.Text + " esten correctos" + vbCrLf + "Empresa: " + TxtEmpresa.Text + vbCrLf + Label7.Text + " " + Txtrif.Text.ToUpper + vbCrLf + "Modo de Uso: " + CmbOpciones.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Validar Datos")
            If ooty = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Starts the progress timer and the field lock. ToTryFirst starts them again, and
        ' Close_internet undoes them.
        Timer1.Enabled = True
        lblintent.Text = "Preparando conexión con el servidor"
        BloqHere(False)
        ToTryFirst()
    End Sub

    ''' <summary>
    ''' Enables or disables every input and the Active and Back buttons together. chkCaja follows
    ''' only for admin use, so otherwise it stays locked.
    ''' </summary>
    Private Sub BloqHere(Sumbale As Boolean)
        Txtcity.Enabled = Sumbale
        Txtstate.Enabled = Sumbale
        Txttel.Enabled = Sumbale
        TxtDir.Enabled = Sumbale
        txtSucursal.Enabled = Sumbale
        Txtcorreo.Enabled = Sumbale
        txtcountry.Enabled = Sumbale
        Txtrif.Enabled = Sumbale
        TxtEmpresa.Enabled = Sumbale
        Txtcd.Enabled = Sumbale
        Txtcertificate.Enabled = Sumbale
        chkSucursal.Enabled = Sumbale
        If SiEsAdmin Then chkCaja.Enabled = Sumbale
        BtnActive.Enabled = Sumbale
        BtnBack.Enabled = Sumbale
    End Sub

    Private Sub txtcountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtcountry.SelectedIndexChanged
        ' Reacts only to user choices, so InicirVerde setting txtcountry.Text itself does not
        ' re-run it.
        If Not txtcountry.Focused Then Exit Sub
        If Not txtcountry.Text = "" Then
            InicirVerde()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the country text to its number and rewrites the box with the returned name. It
    ''' stores the number in LblPaisNro and Tag, relabels the tax-ID caption for that country, then
    ''' syncs the branch box's read-only state and the field lock.
    ''' </summary>
    Sub InicirVerde()
        Dim Encontro As Integer
        Dim hola As New Prod_listados
        Encontro = Val(LblPaisNro.Text)
        Encontro = hola.Dev_Code_Countries_IntegratedINT(txtcountry.Text)
        LblPaisNro.Text = Encontro
        ' A result below 4 repeats the same lookup once, and the second result is kept whatever it
        ' is.
        If Encontro < 4 Then
            Encontro = hola.Dev_Code_Countries_IntegratedINT(txtcountry.Text)
            LblPaisNro.Text = Encontro
        End If
        Dim aff As DataCountryIntegred
        aff = hola.Dev_Data_Integrated_Countries(Encontro)
        txtcountry.Text = aff.nombrPaisSTR
        txtcountry.Tag = LblPaisNro.Text
        Label7.Text = aff.nombreIdentificaPaisRifNitSTR
        If chkSucursal.Checked Then
            txtSucursal.ReadOnly = False
        Else
            txtSucursal.ReadOnly = True
        End If
        SuperCheck()
    End Sub

    ''' <summary>
    ''' Fills the country list and defaults the country number to 862, then prefills the fields from
    ''' the temp record left by TempData if that file exists.
    ''' </summary>
    Private Sub BuscarData1()
        Dim hola As New Prod_listados
        hola.Country_list_integred(txtcountry)
        Dim Encontro As Integer = 862
        LblPaisNro.Text = Encontro

        Dim SaleX As String
        SaleX = My.Computer.FileSystem.SpecialDirectories.Temp + "\isetempg91033r.tmp"
        If Not My.Computer.FileSystem.FileExists(SaleX) Then Exit Sub

        Dim LeerData As String = ""
        Dim s As String
        Dim nestring() As String
        Try
            Dim sr As New IO.StreamReader(SaleX, System.Text.Encoding.UTF8)
            'Leemos el archivo porción del archivo en una variable s
            Do
                s = sr.ReadLine()
                If Not s Is Nothing Then
                    LeerData = LeerData + s + vbCrLf
                End If
            Loop Until s Is Nothing
            sr.Close()
            sr.Dispose()

            If LeerData <> "" Then
                ' A trailing ";" is added before splitting, so a full 13-field record yields 14
                ' parts with UBound 13. Part 10, the saved mode, is not read back, and the last
                ' field still carries the line break that the Trim below removes.
                nestring = Split(LeerData + ";", ";")
                If UBound(nestring) > 10 Then
                    Txtrif.Text = nestring(0)
                    Txtcd.Text = nestring(1)
                    Txtcertificate.Text = nestring(2)
                    TxtEmpresa.Text = nestring(3)
                    Txtcity.Text = nestring(4)
                    Txtstate.Text = nestring(5)
                    TxtDir.Text = nestring(6)
                    Txttel.Text = nestring(7)
                    Txtcorreo.Text = nestring(8)
                    LblPaisNro.Text = Val(nestring(9))
                    txtSucursal.Text = nestring(11)
                    ' The saved value is the text True or False, and Val of either is 0, so the
                    ' Trim comparison decides: only "True" checks the box.
                    chkSucursal.Checked = If(Val(nestring(12)) = 0 AndAlso nestring(12).Trim() <> "True", False, True)
                End If
            End If

            ' Runs whether or not the record was usable, resolving the country from the current
            ' text of txtcountry.
            InicirVerde()
            Exit Sub

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' With no country text, everything except Back and the country box is locked and focus moves
    ''' to the country box, so a country must be chosen first.
    ''' </summary>
    Sub SuperCheck()
        If txtcountry.Text = "" Then
            BloqHere(False)
            BtnBack.Enabled = True
            txtcountry.Enabled = True
            txtcountry.Focus()
        Else
            BloqHere(True)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the temp record with one semicolon-separated line, in the order BuscarData1 reads
    ''' it back: tax ID, licence, certificate, company, city, state, address, phone, email, country
    ''' number, mode, branch address and branch flag. Tabs are stripped, the email is lowercased,
    ''' and the address and branch keep their case. File number 1 is closed on both paths, and a
    ''' False return blocks activation.
    ''' </summary>
    Private Function TempData() As Boolean
        Try
            FileOpen(1, My.Computer.FileSystem.SpecialDirectories.Temp + "\isetempg91033r.tmp", OpenMode.Output)
            PrintLine(1, Replace(UCase(Txtrif.Text) + ";" + UCase(Txtcd.Text) + ";" + UCase(Txtcertificate.Text) + ";" + UCase(TxtEmpresa.Text) + ";" +
                   UCase(Txtcity.Text) + ";" + UCase(Txtstate.Text) + ";" +
                   TxtDir.Text + ";" + UCase(Txttel.Text) + ";" + LCase(Txtcorreo.Text) + ";" &
                    Val(LblPaisNro.Text) & ";" & Modolin & ";" & txtSucursal.Text & ";" & chkSucursal.Checked, vbTab, ""))
            FileClose(1)
            Return True
        Catch ex As Exception
            Errores_locales(Err.Number, ex.Message, "Información general para activar")
            FileClose(1)
            Return False
        End Try
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Cycles the bar in steps of 5: 90 becomes 95, then 95 resets to 0 and becomes 5, so it
        ' never reaches 100.
        If pb1.Value >= 95 Then
            pb1.Value = 0
        End If
        pb1.Value = pb1.Value + 5
    End Sub

    ''' <summary>
    ''' Ends the waiting state after a reply by stopping the timer and re-enabling the fields. Of
    ''' the buttons, only Continue and Back stay usable.
    ''' </summary>
    Private Sub Close_internet()
        Try
            BloqHere(True)
            Timer1.Enabled = False
            lblintent.ForeColor = Color.Red
            pb1.Value = 0
            lblintent.Text = "Conexión Finalizada"

            BtnContinuar.Enabled = True
            BtnActive.Enabled = False
            BtnBack.Enabled = True

            Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sends the activation request and handles the reply. After the attempt checks, it builds the
    ''' payload from the form, calls PrepararDataAndEnviar and splits the returned text on "|". A
    ''' first field of "201" sends field 4 to PreparationNew and lets field 6 choose the message.
    ''' Anything else shows field 2 as the error.
    ''' </summary>
    Protected Sub ToTryFirst()
        Dim ikeData As Byte
        Dim nuevoD5X As String
        Dim dataenviar As String
        Dim removefecha As String
        Dim idinstall As Byte
        Dim Bahia As String
        Dim Situo As String

        ' Checked by equality before each attempt. At six failures it warns and clears the tax ID,
        ' licence and certificate; at ten it clears them and terminates the application.
        If Chupil = 6 Then
            MsgBox("¡Ya has intentado varias veces el proceso y no ha funcionado, Verifica los Datos del " + Label7.Text + ", Numero de Licencia y Certificado) para evitar bloqueo del proceso", MsgBoxStyle.Information, "Activación en linea")
            Txtrif.Text = ""
            Txtcd.Text = ""
            Txtcertificate.Text = ""
            Txtrif.Focus()
        ElseIf Chupil = 10 Then
            MsgBox("Ha superado el número maximo de intentos", MsgBoxStyle.Information, "Activación en Linea")
            Txtcd.Clear()
            Txtcertificate.Clear()
            Txtrif.Clear()

            MsgBox("El programa se cerrará, intente de nuevo con los datos correctos y verifique su conexión a Internet", MsgBoxStyle.Information, "Activación en Linea demorada")
            End
            Exit Sub
        End If

        pb1.Visible = True
        pb1.Value = 0
        Timer1.Enabled = True

        lblintent.ForeColor = Color.Blue
        lblintent.Text = "Preparando Conexión "

        BtnContinuar.Enabled = False
        BtnActive.Enabled = False

        Me.Refresh()
        Dim somb As New ParamOnlyD3xD

        ikeData = 0 ' TIPO
        idinstall = 1
        ' The licence is lowercased here, although BtnActive_Click uppercased it.
        Bahia = Replace(Txtcd.Text.ToLower, " ", "")

        removefecha = Replace(Txtcertificate.Text, " ", "")

        Situo = somb.GetHardCode
        dataenviar = YoSoy

        Timer1.Enabled = True
        lblintent.Text = "Preparando conexión con el servidor"

        BloqHere(False)
        Dim salir As Byte = 0
        ' salir is 1 only for admin use with the caja box checked, and 0 otherwise. It is sent
        ' with the request and passed on to PreparationNew.
        If SiEsAdmin Then If chkCaja.CheckState = CheckState.Checked Then salir = 1
        Dim xemail As New Correo
        ' Text fields go through CleanStringForUTF8 before sending, and the hardware code Situo is
        ' passed in two positions.
        nuevoD5X = somb.PrepararDataAndEnviar(ikeData, idinstall, salir, Situo, xemail.CleanStringForUTF8(Bahia), xemail.CleanStringForUTF8(removefecha), xemail.CleanStringForUTF8(Replace(Txtrif.Text, " ", "")),
                                              xemail.CleanStringForUTF8(UCase(TxtEmpresa.Text)), Val(LblPaisNro.Text), xemail.CleanStringForUTF8(UCase(Txtstate.Text)), xemail.CleanStringForUTF8(UCase(Txtcity.Text)),
                                               xemail.CleanStringForUTF8(TxtDir.Text), xemail.CleanStringForUTF8(txtSucursal.Text), xemail.CleanStringForUTF8(Txttel.Text.Replace("'", "")),
                                              xemail.CleanStringForUTF8(Txtcorreo.Text.Replace("'", "")), somb.GetIpLocal, Situo, "1.0.10", xemail.CleanStringForUTF8(dataenviar))

        Dim vline() As String

        '[BYTE(0-2)|INT(1-numeros conaraterers(H Y ? } A-Z a- E-|)|VARCHAR(3-32)|FECHA(4-2022-08-26 01:08:15)|INT(5-435 tamaño de caracteres que se enviaran como dato)|DATA(6-valores crytos 470)]
        vline = Split(nuevoD5X, "|")

        ' Any first field other than exactly "201" counts as a failure: the form is unlocked for
        ' editing and one attempt is added to Chupil.
        If StrComp(vline(0), "201") <> 0 Then
            Close_internet()
            MsgBox(CStr(vline(2)), MsgBoxStyle.Exclamation, "Error al activar")
            lblintent.Text = CStr(vline(2))
            BloqHere(True)
            Chupil += 1
            Me.Refresh()
            Exit Sub
        End If


        Dim CoTitg2 As Integer
        Dim CoTitg As Byte
        Dim busi As Boolean

        CoTitg2 = Val(vline(1)) ' TIPO
        CoTitg = 0
        lblintent.Text = "Respuesta .." + CStr(vline(2))
        'Code 201 SI sale todo bien

        busi = False
        Dim timespan As Byte
        ' Field 6 is stored in a Byte and picks the success message: 1 gives the full activation
        ' message, and any other value gives the limited-mode message.
        timespan = Val(vline(6))


        ' The reply payload in field 4 is processed locally before anything is reported as done.
        busi = PreparationNew(vline(4), salir, timespan)

        ' Both outcomes of a processed reply end the application with End, after either the
        ' success message or the support message.
        If busi Then
            If StrComp(vline(0), "201") = 0 Then
                Close_internet()
                lblintent.Text = "Activación Satisfactoria"
                lblintent.ForeColor = Color.Gray
                Me.Refresh()
                If timespan = 1 Then
                    MsgBox("¡Activación realizada satisfactoriamente!" + vbCrLf + "El sistema se cerarrá, inicie nuevamente", MsgBoxStyle.Information, "Activación Lista")
                Else
                    MsgBox("¡Se ha activado el producto en MODO EMPRENDEDOR LIMITADO!", MsgBoxStyle.Information, "Registro Satisfactorio del MODO EMPRENDEDOR LIMITADO")
                End If
                End
            End If

            Close_internet()
            Me.Refresh()
            MsgBox("¡No se puede activar el programa, intenta de nuevo", MsgBoxStyle.Critical, "Activación fallida")
            Exit Sub
        Else
            MsgBox("¡No se puede activar el programa!, Comuniquese con Soporte del producto", MsgBoxStyle.Critical, "Activación No Procesada")
            End
        End If
    End Sub

    ''' <summary>
    ''' Passes the server payload, tax ID, caja flag, Main.LblFecaja text, plan value, licence and
    ''' certificate to MakeaFileDone. RegistrarDatabase is reached only when that call returns True.
    ''' </summary>
    Public Function PreparationNew(ndatelor As String, espos As Byte, nplan As Byte) As Boolean
        Dim D2X3 As New ParamOnlyD3xD
        Dim enc As New Correo
        If D2X3.MakeaFileDone(ndatelor, enc.CleanStringForUTF8(Txtrif.Text), espos, Main.LblFecaja.Text, nplan, enc.CleanStringForUTF8(Txtcd.Text), enc.CleanStringForUTF8(Txtcertificate.Text)) Then
            RegistrarDatabase()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds an UPDATE for the row where hdecov=10, storing the uppercased company name and the
    ''' encrypted tax ID prefixed by %. For country 862 it also sets hiva1, hiva2 and hiva3 from
    ''' PrepararMontosDBLparaDB.
    ''' </summary>
    Public Sub RegistrarDatabase()
        Dim Essel As String = ""
        If Val(LblPaisNro.Text) = 862 Then
            Essel = ",hiva1=" + PrepararMontosDBLparaDB(16) + ",hiva2=" + PrepararMontosDBLparaDB(8) + ",hiva3=" + PrepararMontosDBLparaDB(31)
        End If
        Dim ccx3 As New Correo
        CrearVarios("update fijos set hempresaf='" + Replace(TxtEmpresa.Text.ToUpper, "'", "") + "', hregistro= '%" + ccx3.EncriptarCadena(Replace(Txtrif.Text.ToUpper, "'", "")) + "'" + Essel + " where hdecov=10", 0)
    End Sub

    ''' <summary>
    ''' Enter moves focus along the location fields in order: country, state, city, phone, address,
    ''' branch, email, then the caja box if it is enabled.
    ''' </summary>
    Private Sub txtcountry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcountry.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtstate.Focus()
        End If
    End Sub

    Private Sub Txtstate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtstate.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtcity.Focus()
        End If
    End Sub

    Private Sub Txtcity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtcity.KeyPress
        If e.KeyChar = Chr(13) Then
            Txttel.Focus()
        End If
    End Sub

    Private Sub Txttel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txttel.KeyPress
        If e.KeyChar = Chr(13) Then
            TxtDir.Focus()
        End If
    End Sub

    Private Sub Txtdir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDir.KeyPress
        If e.KeyChar = Chr(13) Then
            txtSucursal.Focus()
        End If
    End Sub

    Private Sub txtSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSucursal.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtcorreo.Focus()
        End If
    End Sub

    Private Sub Txtcorreo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtcorreo.KeyPress
        If e.KeyChar = Chr(13) Then
            If chkCaja.Enabled Then
                chkCaja.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from company to tax ID, then licence and certificate, and finally the
    ''' Active button.
    ''' </summary>
    Private Sub TxtEmpresa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEmpresa.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtrif.Focus()
        End If
    End Sub

    Private Sub Txtrif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtrif.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtcd.Focus()
        End If
    End Sub

    Private Sub Txtcd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtcd.KeyPress
        If e.KeyChar = Chr(13) Then
            Txtcertificate.Focus()
        End If
    End Sub

    Private Sub Txtcertificate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtcertificate.KeyPress
        If e.KeyChar = Chr(13) Then
            BtnActive.Focus()
        End If
    End Sub

    Private Sub cmbuseriva_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            TxtEmpresa.Focus()
        End If
    End Sub

    Private Sub chkSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles chkSucursal.CheckedChanged
        ' Only user clicks change the branch box's read-only state. Programmatic changes, such as
        ' the one in BuscarData1, leave that to InicirVerde.
        If Not chkSucursal.Focused Then Exit Sub
        If chkSucursal.Checked Then
            txtSucursal.ReadOnly = False
        Else
            txtSucursal.ReadOnly = True
        End If
    End Sub
End Class

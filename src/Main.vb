' Main window of a gym sales program. On load it reads the day's open or closed state from the
' MySQL dailydat table, starts the fiscal printer and other devices, and sets menus from licence
' and lock values held outside this class. A clock timer keeps the time labels current and starts
' the automatic backup once, when the configured hour comes. Sales, configuration and backup are
' gated by day state, branch mode and the Seguro permission prompt, whose answer is read back from
' HrespA. Closing is refused while TipTon is set.
#Region "Imports"
Imports System.Windows.Forms
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.DateAndTime
#End Region

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Set once the automatic backup has run; nothing shown resets it, so the backup fires at most
    ''' once for the life of this form.
    ''' </summary>
    Private YahiceElBackUp As Boolean = False 'controla si ya hezimo backup automático

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Precargando"
    ''' <summary>
    ''' A close is refused outright while TipTon is true. Otherwise the user is asked, and on Yes
    ''' with a fiscal printer active the display shows the company data and the printer ports are
    ''' closed before the form is allowed to close.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Sal As Short
        If TipTon = True Then
            MsgBox("¡No puede cerrar, hasta finalizar la operación!", MsgBoxStyle.Exclamation, "Salir del Programa")
            e.Cancel = True
        Else
            ' MsgBox returns a MsgBoxResult, so the Short holds 6 for Yes, which is what vbYes is
            ' compared against.
            Sal = CShort(MsgBox("¿Desea Salir del Programa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cerrar Programa"))
            If Sal = vbYes Then
                If Pfiscal = True Then
                    DisplayLCD(IDpais.ToString & " " & RifEmpresa.ToString, NombreEmpresa.ToString)
                    Dim objPosD As New Fiscales
                    objPosD.Set_CerrarPuertos(ImpFact.ToString)
                End If
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Friend Sub Check_()
        ' The menu shows "Acerca de.." when Ltrue is set or LdemoX is 2, and "Activar Programa" in
        ' every other case.
        If Ltrue = True Or LdemoX = 2 Then
            mnuactivarSofware.Text = "Acerca de.."
        Else
            mnuactivarSofware.Text = "Activar Programa"
        End If
    End Sub

    ''' <summary>
    ''' The order matters: labels and day state come first, then the splash closes, then the path
    ''' and network check decides whether the system is locked. LoclAllSystesms forces the lock even
    ''' when that check passed.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmr1 As String
        Lblsuc.Text = ""
        ToolStrip1.BackColor = MyColorDordaBex
        MainMenu1.BackColor = MyColorDordaBex
        LblHora.Text = Format(TimeOfDay, "hh:mm tt")
        LblfeCat.Text = Today.Date

        MyFondoImagen()
        UpdateHeres()
        Me.Refresh()
        Check_()
        ' When the MySQL path ends at the bare "\MySQL\" folder, the result of
        ' ApropiateMysqlVersions is appended to it, so the later mysqldump.exe check looks in the
        ' completed folder.
        If Microsoft.VisualBasic.Right(RutaMysqlS.ToString, 7) = "\MySQL\" Then RutaMysqlS.Append(ApropiateMysqlVersions(RutaMysqlS.ToString))
        splash.Close()
        splash.Dispose()
        HideLMenus(False)
        If VerificarPermisosdeRutasyRed() = True Then
            DeteneryBloquear(False)
            VerificarModulos()
        Else
            DeteneryBloquear(True)
        End If

        If LoclAllSystesms = True Then DeteneryBloquear(True)

        ' A printer name that starts with the 16 characters "Impresora Fiscal" marks a fiscal
        ' printer; Pfiscal then makes the closing handler release its ports.
        If Microsoft.VisualBasic.Left(ImpFact.ToString, 16) = "Impresora Fiscal" Then
            '-----------------------------------------------------------------
            'parámetros necesarios para el correcto funcionamiento de las impresoras fiscales
            '-----------------------------------------------------------------
            Dim objPosD As New Fiscales
            objPosD.Set_IniciaPF(ImpFact.ToString)

            Pfiscal = True
        End If

        ' With LdemoX at 2 the touch menu is allowed and the station and company dialogs, along
        ' with Cobremos, are skipped.
        If LdemoX = 2 Then
            PermitirMenuTactil = True
            LimitedLMenus(False)
        Else
            If StarCheckAfiliated = True Then
                StationCheck.ShowDialog()
            Else
                Cobremos()
                If StartEmpresa = True Then EmpresaS.ShowDialog()
            End If
        End If
        IniciaFlagData()


        '<COMPLETAR CONFIGURACIÓN DE MACHINE SEPOTOCOL


        If ModVpos = 0 Then
            'se usa MACHINE SEPOTOCOL v1.0.2
        Else
            ' Device configuration runs only when ModVpos is not 0 and YesVpos is positive.
            If YesVpos > 0 Then
                Dim V4 As New MchSePotocols
                V4.Iniciar_Configuraciones(YesVpos)
            End If
        End If

        '-----------------------------------------
        '>COMPLETAR CONFIGURACIÓN DE MACHINE SEPOTOCOL Y CONFIGURACIONES INICIALES DE MACHINE SEPOTOCOL


        tmr1 = " Ver. 1.0.10"
        DisplayLCD(tmr1, "Sistemas DordaBex - Gym ")
        ' The company name is cut to 70 characters and the operator on shift is added, to keep the
        ' title bar short.
        Me.Text = "Sistemas DordaBex - Gym  Ver.  1.0.10  " & Microsoft.VisualBasic.Left(NombreEmpresa.ToString, 70) & ".. Usuario: (" & OperadorDiariodeTurno & ").."

        ' The news report opens when start-up notices are on or no licence is active.
        If NotAliniciar = True Or Ltrue = False Then
            'Si se notifico en el inicio y no hay licencia
            Dim REP1 As New Espreports
            REP1.RepNoticiasfind()
        End If
        If ModoDeveloper = True Then
            MsgBox("¡Modo Desarrollador Activado!", vbExclamation, "Programa en Modo de Pruebas")
            Me.Text = "Sistemas DordaBex - Gym  Ver.  1.0.10  Modo Desarrollador Activado  "

        End If


    End Sub

    ''' <summary>
    ''' Starts TMRENVOCA at 100 ms with Tag 150. Once that timer is disabled, Tmrtime_Tick hides the
    ''' company label, except on a branch.
    ''' </summary>
    Friend Sub IniciaFlagData()
        TMRENVOCA.Tag = 150
        lblconfiguration.Text = "Empresa Actual: " & Microsoft.VisualBasic.Left(Fantasia.ToString, 80)
        TMRENVOCA.Interval = 100
        TMRENVOCA.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads every dailydat row with ddecovi=10. The state starts as "Iniciado" and becomes
    ''' "Finalizado" if any row has destadodia=1. LblFecaja and LblHora.Tag keep the values of the
    ''' last row read. If there are no rows, the state stays "Iniciado" and the date label is left
    ''' as it was.
    ''' </summary>
    Friend Sub UpdateHeres()
        Dim builder As New MySqlConnectionStringBuilder With {
            .Server = Ser_localHost,
            .Database = DBGlobal,
            .UserID = UserDordaBexRoot,
            .Password = PassDordaBexRoot,
            .ConnectionTimeout = TimeOutMainSql
       }
        Try
            Dim LaQueryAbreDia As String
            Dim consulta As MySqlCommand
            Dim Abridor As Short
            LaQueryAbreDia = "Iniciado"
            Using connect As New MySqlConnection(builder.ToString)
                connect.Open()
                Dim sql As String = "select * from dailydat where ddecovi=10"
                consulta = New MySqlCommand(sql, connect)
                Using dr As MySqlDataReader = consulta.ExecuteReader
                    Do While dr.Read
                        LblHora.Tag = dr.GetString("dotros").Trim
                        Abridor = dr.GetInt16("destadodia")
                        LblFecaja.Text = FechaFormatedCustomFromYMD(dr.GetDateTime("dfecha1"))
                        If Abridor = 1 Then
                            LaQueryAbreDia = "Finalizado"
                        End If
                    Loop
                    connect.Close()
                End Using
            End Using
            Lblestado.Text = LaQueryAbreDia
            If Vmonexa1 > 0 Then
                LblVtasades.Text = "Tasa Cambio " & Mone.ToString
                LblTasaMain.Text = My_Formati(Vmonexa1, DecTot, 1)
            Else
                LblVtasades.Text = ""
                LblTasaMain.Text = ""
            End If
            ' Opening and closing the day are mutually exclusive: only the action that fits the
            ' current state is enabled.
            If Lblestado.Text = "Iniciado" Then
                mnuabrir.Enabled = False
                mnucerrar.Enabled = True
            Else
                mnuabrir.Enabled = True
                mnucerrar.Enabled = False
            End If
        Catch ex1 As Exception
            ' On error 5 a message is shown and the form carries on. Error 13, the date-region
            ' message, and every other error fall through to End, which terminates the
            ' application.
            If Err.Number = 5 Then
                MsgBox("¡Error en la conexión de Base de Datos" & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Error de MySQL Nro. " & Err.Number)
                Exit Sub
            Else
                If Err.Number = 13 Then
                    MsgBox("¡La Configuración de Region de Fecha en el Sistema Operativo es incorrecta" & vbCrLf & "¡Debe Personalizar la Fecha en Formato (dd/MM/yyyy)", MsgBoxStyle.Critical, "Configuración Regional de Fecha")
                Else
                    MsgBox("¡Ha ocurrido un Error grave en la estructura básica de la Base de Datos!" & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, "Error de MySQL Nro. " & Err.Number)
                End If
            End If
            End
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a ddecovi=10 row with destadodia 0 and today's date, so that UpdateHeres would read
    ''' the day as "Iniciado". If that insert fails, a second row with a fixed date is tried.
    ''' Returns whether either insert succeeded.
    ''' </summary>
    Private Function Fixstartday() As Boolean
        Dim lafecha As String
        Dim mono As Integer
        Dim corre As Boolean = False
        ' Today.Date becomes a string here in the current culture's format; FechaFormatedYMD turns
        ' it into the year-month-day form used in the SQL.
        lafecha = Today.Date
        mono = 0
        If CrearVarios("INSERT INTO dailydat(ddecovi,destadodia,dfecha1,dstranscc,dotros) VALUES(10," & mono & ",'" & FechaFormatedYMD(lafecha) & "','','');", 0) = True Then
            corre = True
        Else
            corre = CrearVarios("INSERT INTO dailydat(ddecovi,destadodia,dfecha1,dstranscc,dotros) VALUES(10,0,'2019/12/31','','');", 0)
        End If
        Return corre
    End Function

    Private Sub mnusalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusalir.Click
        Me.Close()
    End Sub

    Private Sub DatosDelServidorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatosDelServidorToolStripMenuItem.Click
        ' Blocked on branches. When the cash menu is visible, access goes through permission
        ' prompt 6; otherwise ConfRut opens directly.
        If Soy_Sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
        Else
            If mnucaja.Visible = True Then
                Seguro(6, "")
            Else
                ConfRut.ShowDialog()
            End If
        End If
    End Sub

    Private Sub UsuariosToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuariosToolStripMenuItem.Click
        Seguro(3, "")
    End Sub

    ''' <summary>
    ''' Every tick refreshes the clock. The company label is hidden only after TMRENVOCA has stopped
    ''' and when this is not a branch. The backup check runs only while automatic backup is on and
    ''' has not yet run.
    ''' </summary>
    Private Sub Tmrtime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrtime.Tick
        LblHora.Text = Format(TimeOfDay, "hh:mm tt")
        LblfeCat.Text = Today.Date
        If lblconfiguration.Visible = True And TMRENVOCA.Enabled = False And Soy_Sucursal = False Then
            lblconfiguration.Visible = False
        End If
        If NBackYesHere1 = True Then
            If YahiceElBackUp = False Then
                CompararHorasParaBackup()
            End If
        End If
    End Sub

    Private Sub CompararHorasParaBackup()
        ' The time is formatted as "H:mm" and parsed back so that only the 0–23 hour is compared.
        ' For example, 14:05 gives 14, so a NBackTimeComp of 14 triggers the backup on the first
        ' tick after 14:00, and YahiceElBackUp stops any repeat.
        Dim horaCom As Date = CType(Format(TimeOfDay, "H:mm"), Date)
        Dim Horita As Byte = CType(horaCom.Hour, Byte)
        If NBackTimeComp = Horita Then
            MakeAccionBackup(RutaBackup.ToString, DBGlobal, RifEmpresa.ToString)
            YahiceElBackUp = True
        End If
    End Sub

    Private Sub mnuparametros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuparametros.Click
        If Soy_Sucursal = True Then
            MsgBox("¡Función deshabilitada en sucursales!", MsgBoxStyle.Critical, "Función Deshabilitada en Sucursales")
            Exit Sub
        End If
        Dim destruir As Short
        ' OpenForms also counts this main form, so any count above 1 means another window is still
        ' open.
        destruir = CShort(Val(My.Application.OpenForms.Count))
        If destruir > 1 Then
            MsgBox("¡Debe cerrar todas las ventanas Abiertas antes de Ingresar a Configuración!", MsgBoxStyle.Exclamation, "Configuración")
            Exit Sub
        End If
        Seguro(1, "Configuración general")
        ' The setup form opens as an MDI child only if the Seguro prompt left HrespA true.
        If HrespA = True Then setup.MdiParent = Me : setup.Show()
    End Sub

    ''' <summary>
    ''' The product search opens in "General" mode with its add button disabled, as a child of this
    ''' form.
    ''' </summary>
    Private Sub mnusearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubuscaproductos.Click
        Busqueda.lblllamada.Text = "General"
        Busqueda.TlAdd.Enabled = False
        Busqueda.MdiParent = Me
        Busqueda.TextBox1.Focus()
        Busqueda.Show()
    End Sub


    Private Sub mnusavedcopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusavedcopy.Click
        ' The backup depends on mysqldump.exe being in RutaMysqlS, which Main_Load may have
        ' extended with the version folder.
        If My.Computer.FileSystem.FileExists(RutaMysqlS.ToString & "mysqldump.exe") = False Then
            MsgBox("¡No existe Acceso a la Carpeta de MySQL Server para realizar copias de seguridad!", MsgBoxStyle.Critical, "Verifique la ruta de MySQL Server en este equipo")
            MsgBox("¡Ingrese a: Datos del servidor y asegurese de que la ruta de MySQL Server esté Correcta!", MsgBoxStyle.Critical, "Problemas con la Ruta INEXISTENTE del Servidor")
        Else
            Seguro(64, "")
            If HrespA = True Then
                backup.ShowDialog()
            End If

        End If
    End Sub


    ''' <summary>
    ''' The sale is allowed only if the operator check passes and the freshly read day state is not
    ''' "Finalizado". A mismatch between the demo title and the company name ends the program. A
    ''' program date ahead of the computer date only produces a warning.
    ''' </summary>
    Private Sub mnuvender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuvender.Click

        UpdateHeres()
        If VerificarOperadoresEnTurno() = False Then
            Exit Sub
        End If
        If Me.Text = "Demo - Sistemas DordaBex" And NombreEmpresa.ToString <> "DEMO" Then
            MsgBox("¡Se ha Detectado un Intento de Fraude!" & vbCrLf & "¡Debe Activar el Programa, para poder Utilizarlo!", MsgBoxStyle.Critical, "Activar Producto")
            End
        End If
        If CDate(LblFecaja.Text) > Today.Date Then
            MsgBox("La fecha del programa es: " & LblFecaja.Text & vbCrLf & "Fecha de computador: " & Today.Date & vbCrLf & "¡No se ha finalizado el dia!" & vbCrLf & "fecha de ventas incorrecta", MsgBoxStyle.Exclamation, "No se ha finalizado el dia")
        End If
        Dim pedidosComprometidos As Integer
        ' Day state is read again just before Lblestado is tested, so that the test uses the
        ' current table row.
        UpdateHeres()
        If Lblestado.Text = "Finalizado" Then
            MsgBox("Día Finalizado, Inicie el día", MsgBoxStyle.Information, "Denegado el Acceso")
            Exit Sub
        Else
            pedidosComprometidos = BuscarPedidosConProductos()
            ' Stored orders holding products are only reported; the sales form still opens.
            If pedidosComprometidos > 0 Then MsgBox("¡Existen " & pedidosComprometidos & " Pedidos Almacenados con Productos Comprometidos!", MsgBoxStyle.Exclamation, "Existen Productos Comprometidos en Pedidos")
            ventas.Text = "Ventas"
            ventas.ProcesarVentaFacturarToolStripMenuItem.Text = "Procesar venta (Facturar)"
            ventas.MdiParent = Me : ventas.Show()
            Exit Sub
        End If
    End Sub

#End Region

End Class

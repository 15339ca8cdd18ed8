' Splash form whose Shown handler runs the program's startup in order. It resolves the local and
' MySQL paths, blocks a second running copy, checks the database version and setup values, opens
' the local configuration and checks the license, then shows Main. Each step writes its title and
' detail to two labels and pauses briefly so the text can be read. If either database check fails,
' the process ends.
Imports Gym.ModMain
Imports Gym.Cls_DordaBexGym
Imports MySql.Data.MySqlClient


Public NotInheritable Class splash
    Private Sub App_Previntanc()
        ' When NroInstancias is True, several copies may run and only the Windows user name is
        ' stored. Otherwise a count above 1 means another copy besides this one is already
        ' running.
        If NroInstancias = True Then
            UsuarioWin = Environment.UserName.ToString
        Else
            Dim objProcess() As Process
            Dim CountProcess As Integer
            objProcess = Process.GetProcessesByName(Application.ProductName.ToString)
            CountProcess = objProcess.Length()
            If CountProcess > 1 Then
                MsgBox("Ya se está ejecutando una instancia de Sistemas DordaBex - Gym ", _
                                            MsgBoxStyle.Information Or _
                                            MsgBoxStyle.SystemModal, "Sistemas DordaBex - Gym ")
                Application.Exit()
                End
            End If
        End If
    End Sub
    Private Sub mustradatos(ByVal etitulo As String, ByVal eexplica As String, ByVal tim1 As Integer)
        lbltitle.Text = etitulo
        lblexplica.Text = eexplica
        ' Refresh repaints now, because Sleep blocks the UI thread and a queued repaint would not
        ' happen before the pause.
        Me.Refresh()
        Threading.Thread.Sleep(tim1)
    End Sub
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "Versión: 1.0.10"
        lblSeniatAuth.Text = "Autorización SENIAT 1216246 - 00000028 DEL 19-03-2025"
        lblCopyright.Text = "© 2025 Sistemas DordaBex. Reservados todos los derechos"

        Me.Refresh()
    End Sub
    Private Sub Ifail()
        Dim roParamOnlyDordaBex As New ParamOnlyDordaBex
        ' The result only decides which labels are shown; the rest of startup continues either
        ' way.
        If roParamOnlyDordaBex.YesIniciarParamDataD3All(RifEmpresa.ToString, False) = True Then
            lblstuck.Text = NombreEmpresa.ToString
            lblfecha.Text = "¡Licencia Activada!"
            mustradatos("Licencia Validada", "Revisado Satisfactoriamente!....", 20)
        Else
            lblstuck.Text = "Licencia sin Activar"
            lblfecha.Text = "¡DEMO!"
            mustradatos("Licencia sin Validar", "Modo demostrativo!....", 20)
        End If
    End Sub

    Private Sub SIniciar()
        ' These StringBuilders are shared, so they are cleared first to keep a repeat call from
        ' appending twice.
        RutaLocal.Length = 0
        RutaLocal.Append(My.Application.Info.DirectoryPath)
        If Microsoft.VisualBasic.Right(RutaLocal.ToString, 1) <> "\" Then
            RutaLocal.Append("\")
        End If
        YoSoy = My.Computer.Name.ToUpper
        RutaMysqlS.Length = 0
        ' Replace with count 1 removes the first " (x86)", so "C:\Program Files (x86)" becomes
        ' "C:\Program Files\MySQL\".
        RutaMysqlS.Append(ApropiateMysqlVersions(Replace(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, " (x86)", "", 1) & "\MySQL\"))
        ' If LeerInicio returns False, the splash is hidden while ConfRut runs modally.
        If LeerInicio() = False Then
            Me.Visible = False
            ConfRut.btnexit.Text = "Salir"
            ConfRut.ShowDialog()
            Me.Visible = True
        End If
    End Sub
    Private Sub splash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        mustradatos("Abriendo Configuración de Punto", "Iniciando....>", 100)
        SIniciar()
        mustradatos("Iniciando Verificación de Instancia", "Revisando....>", 200)

        ' Runs after SIniciar, so the configuration dialog can appear before the duplicate-copy
        ' check.
        App_Previntanc()

        mustradatos("Probando Base de Datos", "Iniciando....>", 100)

        mustradatos("Validando Base de Datos", "Conectando e Iniciando....>", 100)
        If VerificarVerDB() = True Then
            mustradatos("Preparando Servidor", "Iniciando....>", 100)
            If CargarSetupValues() = True Then
                mustradatos("Cargando Configuración Local", "Iniciando Configuración....>", 100)
                Conf_Local_OPEN()
                mustradatos("Revisando Licenciamiento", "Chequeando....>", 200)
                Ifail()
                ' Main is shown only when both database checks succeed.
                Main.Show()
            Else
                MsgBox("¡Existe un error en la tabla principal de la base de Datos!", MsgBoxStyle.Exclamation, "Verifique la versión de la base de datos")
                End
            End If
        Else
            mustradatos("Cancelando Requerimiento de Servidor", "Reintentando....>", 100)
            End
        End If
    End Sub
End Class

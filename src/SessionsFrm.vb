Imports MySql.Data.MySqlClient

Public Class SessionsFrm

    ''' <summary>
    ''' Presets operator and station; Bloquear keeps them from being changed.
    ''' </summary>
    Friend Sub PredefinirParametros(ByVal nusuario As String, ByVal nestacion As String, ByVal Bloquear As Boolean)
        ' The station list is filled first so that setting Text below can match one of its
        ' entries.
        ListarEstacionesAll(cmbestacion)
        ' The station falls back in order: the given one, then the shift's station, then YoSoy.
        cmbestacion.Text = If(nestacion <> "", nestacion, If(EstacionDiarioTurno <> "", EstacionDiarioTurno, YoSoy))
        txtusuario.Text = nusuario
        ' The password is always cleared, so it must be typed each time even when the other fields
        ' are preset.
        txtclave.Text = ""
        cmbestacion.Enabled = Not Bloquear
        txtusuario.Enabled = Not Bloquear
    End Sub

    ' Id of the running or paused session of this operator at this station, 0 if none.
    Private Function SesionAbierta(ByVal nusuario As String, ByVal nestacion As String) As Integer
        ' A failed connection returns 0, the same as no session, so btniniciar then creates a new
        ' one.
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) = False Then Return 0
        Try
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            ' Any sstatus other than 0 counts as open, and the newest sids wins when there are
            ' several.
            MyCommand.CommandText = "select sids from sesions where susuario=@usr and sestacion=@est and sstatus<>0 order by sids desc limit 1"
            MyCommand.Parameters.AddWithValue("@usr", nusuario)
            MyCommand.Parameters.AddWithValue("@est", nestacion)
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            MyCommand.Parameters.Clear()
            CN_Close(CoN)
            ' Val feeds CInt, so an unreadable id becomes 0, which means no session.
            If MyData.Rows.Count > 0 Then Return CInt(Val(MyData.Rows(0).Item("sids").ToString))
        Catch ex As Exception
            CN_Close(CoN)
        End Try
        Return 0
    End Function

    Private Sub btniniciar_Click(sender As Object, e As EventArgs) Handles btniniciar.Click
        ' The station is trimmed and cut to 30 characters before it is checked, searched and
        ' stored.
        Dim nest As String = Microsoft.VisualBasic.Left(cmbestacion.Text.Trim, 30)
        If nest = "" Then MsgBox("¡Debe indicar la estación!", MsgBoxStyle.Exclamation, "Estación") : Exit Sub
        If Not IngresoSafeKeyPass(txtusuario.Text.Trim, txtclave.Text) Then
            MsgBox("¡Usuario o contraseña incorrectos!", MsgBoxStyle.Exclamation, "Acceso denegado")
            txtclave.Text = "" : txtclave.Focus()
            Exit Sub
        End If
        ' The session uses UsuarioEnMemoriaTemporal rather than the typed text.
        Dim nusr As String = UsuarioEnMemoriaTemporal
        Dim sid As Integer = SesionAbierta(nusr, nest)
        Dim ok As Boolean
        ' An open session is resumed through IniciarPausarFinalizarOperadorEstacion with 1;
        ' otherwise a new one is created starting now.
        If sid > 0 Then
            ok = IniciarPausarFinalizarOperadorEstacion(1, sid, nusr, nest, Now.ToString, 0)
        Else
            ok = CrearSesionOperadorEstacion(nusr, nest, 0, 0, 0, 1, Now.ToString, "", 0)
        End If
        ' The shift globals and the main title change only after the session call succeeds; on
        ' failure the form stays open.
        If Not ok Then MsgBox("¡No se pudo iniciar la sesión del operador!", MsgBoxStyle.Critical, "Sesiones") : Exit Sub
        OperadorDiariodeTurno = nusr
        EstacionDiarioTurno = nest
        Quien_esDiarioOper = Quien_es
        SetMsgMainTitle()
        Me.Close()
    End Sub
End Class

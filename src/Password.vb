''' <summary>
''' Asks for a user and password before a protected operation. Each time it becomes visible it
''' clears both boxes and shows the operation's description. On valid credentials it closes and
''' calls Seguridad with the code and description taken from the Tags; otherwise it clears the
''' password so the user can try again.
''' </summary>
Public Class Password

    ' Seguro passes the operation code in Tag and its description in lblpasw.Tag.
    Private Sub Password_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        lblaccion.Text = CStr(lblpasw.Tag)
        txtusuario.Text = ""
        txtclave.Text = ""
        txtusuario.Focus()
    End Sub

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        If IngresoSafeKeyPass(txtusuario.Text.Trim, txtclave.Text) Then
            Dim cod As Short = CShort(Val(Me.Tag))
            Dim des As String = CStr(lblpasw.Tag)
            Me.Close()
            Seguridad(cod, des)
        Else
            MsgBox("¡Usuario o contraseña incorrectos!", MsgBoxStyle.Exclamation, "Acceso denegado")
            txtclave.Text = ""
            txtclave.Focus()
        End If
    End Sub
End Class

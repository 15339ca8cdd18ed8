Imports System.Net.Mail
Public Class enviarcorreo

    Private Sub cmdenviar_Click(sender As Object, e As EventArgs) Handles cmdenviar.Click
        ' The recipient box must pass checkMail before any message is built.
        If Not checkMail(txtrecip) Then Exit Sub
        Try
            Using m As New MailMessage()
                m.From = New MailAddress("gym@localhost", NombreEmpresa.ToString)
                ' Addresses are separated by semicolons and blank entries are skipped, so "a@x;
                ' ;b@y" gives two recipients.
                For Each d As String In Split(txtrecip.Text, ";")
                    If d.Trim <> "" Then m.To.Add(d.Trim)
                Next
                For Each d As String In Split(TextBox2.Text, ";")
                    If d.Trim <> "" Then m.CC.Add(d.Trim)
                Next
                m.Subject = TextBox1.Text
                m.Body = TextBox3.Text
                ' CInt on PuertoCorreo and any SMTP failure both land in the catch, and the dialog
                ' stays open.
                Using s As New SmtpClient(ServidorCorreo.ToString, CInt(PuertoCorreo))
                    s.Send(m)
                End Using
            End Using
            MsgBox("¡Correo enviado!", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox("¡No se pudo enviar el correo! " & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    Private Sub cmdcerrar_Click(sender As Object, e As EventArgs) Handles cmdcerrar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Backs the database up into the folder in Tx2 through MakeAccionBackup, or restores a .sql file
''' with the MySQL client of RutaMysqlS.
''' </summary>
Public Class backup

    Private Sub backup_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The default folder is filled in only when the box is empty, so a path chosen earlier
        ' survives when the dialog is shown again.
        If Visible And Tx2.Text = "" Then Tx2.Text = RutaBackup.ToString
    End Sub

    Private Sub rbrestaura_CheckedChanged(sender As Object, e As EventArgs) Handles rbrestaura.CheckedChanged
        Label1.Text = If(rbrestaura.Checked, "Archivo de respaldo (.sql)", "Carpeta de respaldo")
        ' Switching to restore clears the box so a backup folder is never taken for a file, and
        ' switching back restores the default folder.
        Tx2.Text = If(rbrestaura.Checked, "", RutaBackup.ToString)
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        If rbrestaura.Checked Then
            Using d As New OpenFileDialog With {.Filter = "Respaldo MySQL (*.sql)|*.sql", .InitialDirectory = RutaBackup.ToString}
                If d.ShowDialog = DialogResult.OK Then Tx2.Text = d.FileName
            End Using
        Else
            Using d As New FolderBrowserDialog With {.SelectedPath = Tx2.Text}
                If d.ShowDialog = DialogResult.OK Then Tx2.Text = d.SelectedPath
            End Using
        End If
        ' In backup mode the folder always ends with a backslash, so "C:\Resp" becomes "C:\Resp\".
        If rbrespalda.Checked And Tx2.Text <> "" And Strings.Right(Tx2.Text, 1) <> "\" Then Tx2.Text &= "\"
    End Sub

    Private Sub btnejecutar_Click(sender As Object, e As EventArgs) Handles btnejecutar.Click
        If rbrespalda.Checked Then
            If MakeAccionBackup(Tx2.Text.Trim, DBGlobal, RifEmpresa.ToString) Then
                MsgBox("¡Copia de seguridad iniciada en:" & vbNewLine & Tx2.Text, MsgBoxStyle.Information, Me.Text)
                Me.Close()
            Else
                MsgBox("¡No se pudo realizar la copia de seguridad!", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' A restore needs an existing file, and the confirmation below must be answered Yes before
        ' anything runs.
        If Not My.Computer.FileSystem.FileExists(Tx2.Text) Then MsgBox("¡Seleccione un archivo de respaldo!", MsgBoxStyle.Exclamation, Me.Text) : Exit Sub
        If MsgBox("¿Desea reemplazar los datos actuales con el respaldo seleccionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Try
            ' The mysql client runs hidden and executes a source command. Backslashes become
            ' forward slashes inside that command, so "C:\r\a.sql" is passed as "C:/r/a.sql".
            Dim p As New ProcessStartInfo(RutaMysqlS.ToString & "mysql.exe", "--user=" & UserDordaBexRoot & " --password=" & PassDordaBexRoot & " --host=" & Ser_localHost & " -e ""source " & Tx2.Text.Replace("\", "/") & """") With {.WindowStyle = ProcessWindowStyle.Hidden, .UseShellExecute = False}
            Me.Cursor = Cursors.WaitCursor
            Using pr As Process = Process.Start(p)
                ' This waits on the UI thread until the client exits.
                pr.WaitForExit()
                Me.Cursor = Cursors.Default
                ' A nonzero exit code is raised as an exception, so the catch below reports it as
                ' "mysql: " plus the code.
                If pr.ExitCode <> 0 Then Throw New Exception("mysql: " & pr.ExitCode)
            End Using
            ' After a successful restore the program ends at once through End.
            MsgBox("¡Respaldo restaurado satisfactoriamente!" & vbNewLine & "¡El programa se cerrará!", MsgBoxStyle.Information, Me.Text)
            End
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("¡No se pudo restaurar el respaldo!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub backup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Whatever state the restore option was left in, it is enabled again when the dialog
        ' closes.
        rbrestaura.Enabled = True
    End Sub
End Class

Imports System.IO
Imports System.Text

Public Class ConfRut

    ''' <summary>
    ''' VisibleChanged also fires on hiding, so only a showing reloads the current server settings
    ''' into the boxes.
    ''' </summary>
    Private Sub ConfRut_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        txtserver.Text = Ser_localHost
        txtdbase.Text = DBGlobal
        txtuser.Text = UserDordaBexRoot
        txtpass.Text = PassDordaBexRoot
    End Sub

    ''' <summary>
    ''' Writes server, database, user and password into the block LeerInicio reads (first with
    ''' PREF=1, else the first); other blocks and keys stay as they are.
    ''' </summary>
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        ' The password is checked and saved untrimmed, so its spaces count. The other three values
        ' must be non-blank after trimming.
        If txtserver.Text.Trim = "" Or txtdbase.Text.Trim = "" Or txtuser.Text.Trim = "" Or txtpass.Text = "" Then
            MsgBox("¡Debe completar todos los datos del servidor!", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        End If
        Try
            Dim ruta As String = Path.Combine(RutaLocal.ToString.Trim, Tnfileinfo.Trim)
            Dim cr As New Correo
            ' User and password are stored through Correo.EncriptarCadena; server and database are
            ' stored as plain text.
            Dim nuevas As String = "SERVER=" & txtserver.Text.Trim & vbCrLf & "DBASE=" & txtdbase.Text.Trim & vbCrLf &
                "UDBMN=" & cr.EncriptarCadena(txtuser.Text.Trim) & vbCrLf & "PSDBM=" & cr.EncriptarCadena(txtpass.Text) & vbCrLf
            ' This content is used when there is no file or the file has no blocks. It holds the
            ' new keys, the PATH1 and PATH3 lines from RutasFaltan, and a closing [/EMP].
            Dim contenido As String = nuevas & RutasFaltan("") & "[/EMP]" & vbCrLf
            If File.Exists(ruta) Then
                ' Both cases of the marker split blocks. The rejoin below uses "[/EMP]", so a
                ' lowercase marker is written back in upper case.
                Dim bloques() As String = File.ReadAllText(ruta, Encoding.Default).Split(New String() {"[/EMP]", "[/emp]"}, StringSplitOptions.RemoveEmptyEntries)
                If bloques.Length > 0 Then
                    Dim idx As Integer = Array.FindIndex(bloques, Function(b) b.Contains("PREF=1"))
                    If idx < 0 Then idx = 0
                    ' Keeps the block's lines except those whose key is rewritten here. The key is
                    ' compared in upper case, ignoring a leading #. PATH4 lines are dropped and
                    ' not written back.
                    Dim quedan = bloques(idx).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Where(
                        Function(l)
                            Dim k As String = l.Trim.TrimStart("#"c)
                            If k.IndexOf("="c) > 0 Then k = k.Substring(0, k.IndexOf("="c)).Trim.ToUpper
                            Return Not {"SERVER", "DBASE", "PATH4", "UDBMN", "PSDBM"}.Contains(k)
                        End Function)
                    ' A block after the first began with the line break that followed the previous
                    ' marker, so one is put back. RutasFaltan checks the old block, so existing
                    ' PATH1 and PATH3 lines are kept rather than duplicated.
                    bloques(idx) = If(idx > 0, vbCrLf, "") & nuevas & RutasFaltan(bloques(idx)) & String.Join(vbCrLf, quedan).TrimStart(ChrW(13), ChrW(10))
                    contenido = String.Join("[/EMP]", bloques)
                End If
            End If
            Directory.CreateDirectory(Path.GetDirectoryName(ruta))
            File.WriteAllText(ruta, contenido, Encoding.Default)
        Catch ex As Exception
            MsgBox("¡No se pudo guardar la configuración!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Datos del Servidor")
            Exit Sub
        End Try
        ' LeerInicio reloads the file. Only on success are missing data folders made and the form
        ' closed; otherwise the form stays open with the file already saved.
        If LeerInicio() Then
            If Not Directory.Exists(RutaMain.ToString & EmpFolder & "Data") Then MakeFoldersVersion(RutaMain.ToString & EmpFolder.TrimEnd("\"c))
            MsgBox("¡Datos del servidor guardados satisfactoriamente!", MsgBoxStyle.Information, "Datos del Servidor")
            Me.Close()
        End If
    End Sub

    ' A block without PATH1 (RutaMain) gets the program folder; without PATH3, the MySQL client folder when found.
    Private Function RutasFaltan(bloque As String) As String
        ' Each line's key is its text before the first "=", trimmed, with any leading # removed
        ' and upper-cased. A commented "#PATH1=" line therefore counts as present.
        Dim claves = bloque.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Select(Function(l) l.Trim.TrimStart("#"c).Split("="c)(0).Trim.ToUpper)
        Return If(claves.Contains("PATH1"), "", "PATH1=" & RutaLocal.ToString & vbCrLf) & If(claves.Contains("PATH3") Or RutaMysqlS.Length = 0, "", "PATH3=" & RutaMysqlS.ToString & vbCrLf)
    End Function

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles btnexit.Click
        ' The "Salir" caption ends the whole program with End; any other caption only closes this
        ' window.
        If btnexit.Text = "Salir" Then End
        Me.Close()
    End Sub

    Private Sub ConfRut_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any close resets the caption to "Cerrar". A later showing then closes the window instead
        ' of ending the program, unless the caption is set again.
        btnexit.Text = "Cerrar"
    End Sub
End Class

Imports System.IO
Imports System.Text

''' <summary>
''' Lists the company blocks of the settings file; the chosen one gets PREF=1 (the block LeerInicio
''' reads) and the program reloads with it.
''' </summary>
Public Class EmpresaS

    ''' <summary>
    ''' The settings file split on [/EMP]; it is rewritten whole when a company is chosen.
    ''' </summary>
    Private Bloques() As String = {}
    ''' <summary>
    ''' The block index of each listed company, by list position.
    ''' </summary>
    Private Indices As New List(Of Integer)
    ''' <summary>
    ''' The list position of the first block containing PREF=1, or -1 when there is none.
    ''' </summary>
    Private Actual As Integer = -1

    ''' <summary>
    ''' Returns the trimmed value of the first line whose key matches clave, which is given in upper
    ''' case. A leading # is ignored, and "" means the key is absent.
    ''' </summary>
    Private Function Valor(ByVal bloque As String, ByVal clave As String) As String
        For Each l As String In bloque.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim t As String = l.Trim.TrimStart("#"c)
            If t.IndexOf("="c) > 0 AndAlso t.Substring(0, t.IndexOf("="c)).Trim.ToUpper = clave Then Return t.Substring(t.IndexOf("="c) + 1).Trim
        Next
        Return ""
    End Function

    Private Sub EmpresaS_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        lstempresas.Items.Clear() : Indices.Clear() : Actual = -1
        Dim ruta As String = Path.Combine(RutaLocal.ToString.Trim, Tnfileinfo.Trim)
        ' When the file is missing, Bloques keeps its earlier contents.
        If File.Exists(ruta) Then Bloques = File.ReadAllText(ruta, Encoding.Default).Split(New String() {"[/EMP]", "[/emp]"}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To Bloques.Length - 1
            ' Blocks with neither DBASE nor NAME, such as a line break after the last marker, are
            ' not listed.
            If Valor(Bloques(i), "DBASE") = "" And Valor(Bloques(i), "NAME") = "" Then Continue For
            If Actual < 0 And Bloques(i).Contains("PREF=1") Then Actual = Indices.Count
            Indices.Add(i)
            lstempresas.Items.Add(Valor(Bloques(i), "NAME") & "  (" & Valor(Bloques(i), "DBASE") & Valor(Bloques(i), "PATH4") & ")")
        Next
        ' Selects the current company, or the first one when none is marked.
        If lstempresas.Items.Count > 0 Then lstempresas.SelectedIndex = Math.Max(Actual, 0)
    End Sub

    Private Sub btnaceptar_Click(sender As Object, e As EventArgs) Handles btnaceptar.Click
        Dim sel As Integer = lstempresas.SelectedIndex
        ' Choosing the current company, or the first one when none is marked, closes without
        ' writing.
        If sel < 0 Or sel = Math.Max(Actual, 0) Then Me.Close() : Exit Sub
        Try
            For i As Integer = 0 To Bloques.Length - 1
                ' Removes every PREF line in all blocks, ignoring spaces and a leading #, so "#
                ' pref = 0" goes too.
                Dim quedan = Bloques(i).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) Not l.Replace(" ", "").TrimStart("#"c).ToUpper.StartsWith("PREF="))
                Bloques(i) = String.Join(vbCrLf, quedan)
                If i = Indices(sel) Then Bloques(i) = Bloques(i).TrimEnd() & vbCrLf & "PREF=1" & vbCrLf
            Next
            File.WriteAllText(Path.Combine(RutaLocal.ToString.Trim, Tnfileinfo.Trim), String.Join("[/EMP]", Bloques), Encoding.Default)
        Catch ex As Exception
            MsgBox("¡No se pudo cambiar de empresa!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Close()
        ' The program restarts with the chosen company only when LeerInicio loads it.
        If LeerInicio() Then ReinicioEmpresa()
    End Sub
End Class

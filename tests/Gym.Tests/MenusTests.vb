Imports System.Windows.Forms

Public Class MenusTests
    ' Every entry of Main's menus and toolbar runs as a click runs it (disabled ones enabled first), on
    ' the Main that splash shows, the user check answered as ADMIN and every other modal form closed;
    ' none throws. The day is ended last; the entries that close Main or reconnect it are left out.
    <Fact>
    Public Sub EveryMenuEntryAndToolbarButtonOfMainRunsWithoutException()
        TestDb.Prepare(True)
        Assert.True(Gym.VerificarVerDB() And Gym.CargarSetupValues())
        Gym.YoSoy = Environment.MachineName.ToUpper : Gym.claveBeginDay = True
        Dim fallos As New List(Of String), actual As String = ""
        Dim alHilo As Threading.ThreadExceptionEventHandler = Sub(s, e) fallos.Add(actual & ": " & e.Exception.ToString)
        AddHandler Application.ThreadException, alHilo
        Using d As New Dialogs
            Dim cerrar As Action(Of Form) = Nothing, clave As Action(Of Form) = Nothing, turno As Action(Of Form) = Nothing
            cerrar = Sub(f) f.BeginInvoke(Sub()
                                              f.Close() : d.OnForm(f.Name) = cerrar
                                          End Sub)
            clave = Sub(f) f.BeginInvoke(Sub()
                                             Dim p = DirectCast(f, Gym.Password)
                                             p.txtusuario.Text = "ADMIN" : p.txtclave.Text = "admin"
                                             p.btnaceptar.PerformClick() : d.OnForm("Password") = clave
                                         End Sub)
            turno = Sub(f) f.BeginInvoke(Sub()
                                             Dim s = DirectCast(f, Gym.SessionsFrm)
                                             s.txtusuario.Text = "ADMIN" : s.txtclave.Text = "admin"
                                             s.btniniciar.PerformClick() : d.OnForm("SessionsFrm") = turno
                                         End Sub)
            For Each t In GetType(Gym.Main).Assembly.GetTypes().Where(Function(x) x.IsSubclassOf(GetType(Form)))
                d.OnForm(t.Name) = cerrar
            Next
            d.OnForm("") = cerrar
            d.OnForm("Password") = clave
            d.OnForm("SessionsFrm") = turno
            Dim m As Gym.Main = Gym.My.MyProject.Forms.Main
            Try
                m.Show()
                Dim items As New List(Of ToolStripItem)
                Dim recorrer As Action(Of ToolStripItemCollection) = Nothing
                recorrer = Sub(c)
                               For Each i As ToolStripItem In c
                                   If TypeOf i Is ToolStripMenuItem Then items.Add(i) : recorrer(DirectCast(i, ToolStripMenuItem).DropDownItems)
                               Next
                           End Sub
                recorrer(m.MainMenu1.Items)
                items.AddRange(m.ToolStrip1.Items.OfType(Of ToolStripButton))
                items.RemoveAll(Function(i) {"mnusalir", "ToolStripButton5", "BtnFinSucursal", "mnucerrar"}.Contains(i.Name))
                items.Add(m.mnucerrar)
                For Each i In items
                    Dim antes = Application.OpenForms.Cast(Of Form).ToList()
                    actual = i.Name
                    Try
                        i.Enabled = True
                        i.PerformClick()
                        Application.DoEvents()
                    Catch ex As Exception
                        fallos.Add(actual & ": " & ex.ToString)
                    End Try
                    For Each f In Application.OpenForms.Cast(Of Form).Except(antes).ToList()
                        f.Close() : f.Dispose()
                    Next
                Next
            Finally
                RemoveHandler Application.ThreadException, alHilo
                m.Dispose()
                Gym.OperadorDiariodeTurno = "" : Gym.EstacionDiarioTurno = "" : Gym.claveBeginDay = False
            End Try
        End Using
        Assert.Empty(fallos)
    End Sub
End Class

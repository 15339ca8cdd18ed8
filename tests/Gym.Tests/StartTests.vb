Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Public Class StartTests
    ' A program folder of this run's own, ending in "\" as splash leaves RutaLocal.
    Private Shared Function Carpeta() As String
        Dim r As String = Path.Combine(Path.GetTempPath(), "gymstart-" & TestDb.Db)
        If Directory.Exists(r) Then Directory.Delete(r, True)
        Directory.CreateDirectory(r)
        Gym.RutaLocal.Clear().Append(r & "\")
        Return r & "\"
    End Function

    ' The form's own clicks run after the watcher's tick, so the boxes they open get answered.

    ' ConfRut as splash shows it on a first run, saving the server data for this run's database.
    Private Shared Sub GuardarConfRut()
        Using d As New Dialogs
            d.OnForm("ConfRut") = Sub(f) f.BeginInvoke(Sub()
                                                       DirectCast(f, Gym.ConfRut).txtdbase.Text = TestDb.Db
                                                       DirectCast(f, Gym.ConfRut).btnsave.PerformClick()
                                                   End Sub)
            Gym.My.MyProject.Forms.ConfRut.ShowDialog()
            Assert.Contains("¡Datos del servidor guardados satisfactoriamente!", d.Said)
        End Using
    End Sub

    <Fact>
    Public Sub FirstRunWritesTheSettingsThenTheVersionCheckAndTheSetupLoad()
        TestDb.Prepare()
        Dim r As String = Carpeta()
        Gym.Iva1 = 0 : Gym.Mone.Clear()
        Assert.False(Gym.LeerInicio())
        GuardarConfRut()
        Gym.DBGlobal = "" : Gym.RutaMain.Clear()
        Assert.True(Gym.LeerInicio())
        Assert.Equal(TestDb.Db, Gym.DBGlobal)
        Assert.Equal(r, Gym.RutaMain.ToString)
        Assert.True(Directory.Exists(r.Replace("\", "/") & "Sede/Data"))
        Assert.True(Gym.VerificarVerDB())
        Assert.True(Gym.CargarSetupValues())
        Assert.Equal(16.0, Gym.Iva1)
        Assert.Equal("Bs.", Gym.Mone.ToString)
    End Sub

    ' A block that names its own main folder keeps it, and the keys ConfRut does not write stay.
    <Fact>
    Public Sub ConfRutKeepsTheMainFolderAndKeysTheFileAlreadyHas()
        TestDb.Prepare()
        Dim r As String = Carpeta()
        Directory.CreateDirectory(r.Replace("\", "/") & "Center")
        File.WriteAllText(r.Replace("\", "/") & "Center/eLoad.ini", "NAME=Gimnasio Uno" & vbCrLf & "PATH1=/srv/gym\" & vbCrLf & "DBASE=viejo" & vbCrLf & "[/EMP]" & vbCrLf, Encoding.Default)
        GuardarConfRut()
        Dim ini As String = File.ReadAllText(r.Replace("\", "/") & "Center/eLoad.ini", Encoding.Default)
        Assert.Equal(1, ini.Split({"PATH1="}, StringSplitOptions.None).Length - 1)
        Assert.Equal("/srv/gym\", Gym.RutaMain.ToString)
        Assert.Equal("Gimnasio Uno", Gym.Fantasia.ToString)
        Assert.Equal(TestDb.Db, Gym.DBGlobal)
    End Sub

    ' Seguro asks through Password: a wrong password is refused, the right one reaches Seguridad.
    <Fact>
    Public Sub UserCheckRefusesAWrongPasswordAndGrantsTheRightOne()
        TestDb.Prepare()
        Carpeta()
        Gym.UsarBiometricFingerKey = 0 : Gym.WhitoutSafe = False : Gym.Quien_es = ""
        Using d As New Dialogs
            d.OnForm("Password") = Sub(f) f.BeginInvoke(Sub()
                                                        Dim p = DirectCast(f, Gym.Password)
                                                        p.txtusuario.Text = "ADMIN" : p.txtclave.Text = "nope"
                                                        p.btnaceptar.PerformClick()
                                                        p.txtclave.Text = "admin"
                                                        p.btnaceptar.PerformClick()
                                                    End Sub)
            Gym.Seguro(76, "Finalizar el día")
            Assert.Equal({"¡Usuario o contraseña incorrectos!"}, d.Said.ToArray)
        End Using
        Assert.True(Gym.HrespA)
        Assert.StartsWith("25", Gym.Quien_es)
    End Sub

    ' The right password of a user whose role lacks the function's flag is still refused.
    <Fact>
    Public Sub UserCheckRefusesAUserWhoseRoleLacksTheRight()
        TestDb.Prepare()
        Carpeta()
        TestDb.Sql("replace into usuarios(user,password,permisos,logsg,logsr) values('CAJERO',SHA2('caja',256),'" & "111" & New String("0"c, 50) & "',22,0)")
        Gym.UsarBiometricFingerKey = 0 : Gym.WhitoutSafe = False
        Using d As New Dialogs
            d.OnForm("Password") = Sub(f) f.BeginInvoke(Sub()
                                                        Dim p = DirectCast(f, Gym.Password)
                                                        p.txtusuario.Text = "CAJERO" : p.txtclave.Text = "caja"
                                                        p.btnaceptar.PerformClick()
                                                    End Sub)
            Gym.Seguro(76, "Finalizar el día")
            Assert.Equal({"Acceso denegado a este usuario"}, d.Said.ToArray)
        End Using
        Assert.False(Gym.HrespA)
        TestDb.Sql("delete from usuarios where user='CAJERO'")
    End Sub

    ' With a reader configured Seguro asks through HuellaReader: a stranger's finger is not taken, the user's is.
    <Fact>
    Public Sub UserCheckByFingerprintTakesOnlyTheEnrolledFinger()
        TestDb.Prepare()
        Carpeta()
        TestDb.Sql("update usuarios set lhuella=UNHEX(SHA2('dedo-admin',256)) where user='ADMIN'")
        Gym.UsarBiometricFingerKey = 1 : Gym.WhitoutSafe = False : Gym.NoBiometricHere = False : Gym.Quien_es = ""
        Dim otro As String = ""
        Using d As New Dialogs
            d.OnForm("HuellaReader") = Sub(f)
                                           DPFP.Capture.Capture.Feed(New DPFP.Sample(Encoding.ASCII.GetBytes("otro-dedo")))
                                           Application.DoEvents()
                                           otro = DirectCast(f, Gym.HuellaReader).Label1.Text
                                           DPFP.Capture.Capture.Feed(New DPFP.Sample(Encoding.ASCII.GetBytes("dedo-admin")))
                                       End Sub
            Gym.Seguro(76, "Finalizar el día")
        End Using
        Gym.UsarBiometricFingerKey = 0
        TestDb.Sql("update usuarios set lhuella=NULL")
        Assert.Equal("Huella no reconocida, intente de nuevo", otro)
        Assert.True(Gym.HrespA)
        Assert.StartsWith("25", Gym.Quien_es)
    End Sub

    ' Iniciar Día then Finalizar Día on dailydat, with the closed day's inventory row, the day's report and the
    ' Z report on the station's fiscal printer; the same date can't be opened again.
    <Fact>
    Public Sub DayOpensThenClosesOnDailydatAndCannotReopenTheSameDate()
        TestDb.Prepare()
        Dim r As String = Carpeta().Replace("\", "/")
        Directory.CreateDirectory(r & "Center")
        File.WriteAllLines(r & "Center/Local.ini", {"claveBeginDay=1", "ImpFact=Impresora Fiscal HKA80", "PFpuerto=COM1"})
        Gym.MakeFoldersVersion(Gym.RutaMain.ToString & Gym.EmpFolder.TrimEnd("\"c))
        TestDb.Sql("update dailydat set destadodia=1, dfecha1=curdate() - interval 1 day where ddecovi=10")
        TestDb.Sql("update fijos set himprire=1, hinv15=0, hinv19=1 where hdecov=10")
        TestDb.Sql("insert into ventas(fnumero,fdate,ftipo,ftotal,fclienten) values('1',curdate(),'FCT',100,'Socio')")
        ' A returned product with stock in deposits 1 and 10 and its cost of 2 kept in USD, at 40.
        TestDb.Sql("update otrmoney set vcambiob1=40 where vdecov=10")
        TestDb.Sql("insert into productos(pcode,pdescribe,pcosto,pexiste,pdeposito1,pdeposito10,pehoy,petotalhoy,pmoneydif) values('P9','CUERDA',2,1,2,3,1,100,1)")
        Gym.CargarSetupValues()
        Gym.Conf_Local_OPEN()
        Gym.Pfiscal = True
        Dim m As Gym.Main = Gym.My.MyProject.Forms.Main
        Dim z As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FiscalPrinter", "impreso.txt")
        Dim antes As Integer = If(File.Exists(z), File.ReadAllText(z).Split({"REPORTE Z"}, StringSplitOptions.None).Length, 1)
        Try
            ' The day opens only with every other window closed, as its message asks.
            For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
                If f IsNot m Then f.Close() : f.Dispose()
            Next
            Using d As New Dialogs
                m.UpdateHeres()
                m.mnuabrir.PerformClick()
                Assert.True("0 1" = CStr(TestDb.Sql("select concat(destadodia,' ',dfecha1=curdate()) from dailydat where ddecovi=10")), String.Join(" / ", d.Said))
                Assert.Equal(1L, CLng(TestDb.Sql("select count(*) from iestainvent where idate=curdate() - interval 1 day")))
                ' The day's returns report gives the product's cost in Bs. and its stock in every deposit.
                Dim dev() As String = File.ReadAllText((Gym.RutaMain.ToString & Gym.EmpFolder & "Data/fP-EN" & Today.AddDays(-1).ToString("dd-MM-yyyy") & ".Res").Replace("\", "/")).Split(vbTab)
                Assert.Equal({"80.00", "6.000"}, {dev(9), dev(11)})
                m.mnucerrar.PerformClick()
                Assert.Contains("Dia Finalizado Satisfactoriamente", d.Said)
                Assert.Contains(d.Said, Function(s) s.Contains("Si Finaliza el día no podrá iniciarlo hasta mañana"))
                Assert.StartsWith("Documentos: 1 ", Gym.My.MyProject.Forms.RventasNew.lbltotales.Text)
                Assert.DoesNotContain("¡No se ha recibido respuesta desde la Impresora fiscal!", d.Said)
                Assert.Equal("1 1", TestDb.Sql("select concat(destadodia,' ',dfecha1=curdate()) from dailydat where ddecovi=10"))
                Assert.Equal(antes + 1, File.ReadAllText(z).Split({"REPORTE Z"}, StringSplitOptions.None).Length)
                d.Said.Clear()
                m.mnuabrir.PerformClick()
                Assert.Contains("¡Este día ya existe!", d.Said.Single)
            End Using
            Assert.Equal("1 1", TestDb.Sql("select concat(destadodia,' ',dfecha1=curdate()) from dailydat where ddecovi=10"))
        Finally
            Gym.Pfiscal = False : Gym.claveBeginDay = False : Gym.ImpFact.Clear() : Gym.PFpuerto.Clear()
            TestDb.Prepare(True)
            Gym.CargarSetupValues()
        End Try
    End Sub

    ' A database at an older version goes through ActualizarBasedeDatos: the column its version lacks
    ' comes back (CheckNcampo), the sales' text times become TIME values and the version is stamped 37.
    <Fact>
    Public Sub OlderDatabaseIsUpgradedToTheProgramsVersion()
        TestDb.Prepare(True)
        Try
            TestDb.Sql("alter table fmediospagos drop column mautopago")
            TestDb.Sql("update fijos set hdbmysqlversion=35 where hdecov=10")
            ' Before version 37 the sale's time was text, in 24-hour form or 12-hour form.
            TestDb.Sql("alter table ventas modify fhora varchar(20)")
            TestDb.Sql("insert into ventas(fpedid,fhora) values(1,'14:05:30'),(2,'02:35 pm')")
            Using d As New Dialogs
                Assert.True(Gym.VerificarVerDB())
                Assert.Contains(d.Said, Function(s) s.StartsWith("¡Base de Datos actualizada ("))
            End Using
            Assert.Equal(37, CInt(TestDb.Sql("select hdbmysqlversion from fijos where hdecov=10")))
            Assert.Equal("14:05:00|14:35:00", TestDb.Sql("select group_concat(fhora order by fpedid separator '|') from ventas"))
            Assert.Equal(1L, TestDb.Sql("select count(*) from information_schema.columns where table_schema='" & TestDb.Db & "' and table_name='fmediospagos' and column_name='mautopago'"))
            ' Step 02 of the upgrade, at the next start: an encrypted password, quote and backslash too, becomes its hash.
            TestDb.Sql("update fijos set holddbname='02x' where hdecov=10")
            TestDb.Sql("replace into usuarios(user,password) values('CAJERO','" & New Gym.Correo().EncriptarCadena("caja'1\") & "')")
            Using d As New Dialogs
                Gym.CargarSetupValues()
            End Using
            Assert.Equal(1L, TestDb.Sql("select count(*) from usuarios where user='CAJERO' and password=SHA2('caja''1\\',256)"))
        Finally
            TestDb.Prepare(True)
        End Try
    End Sub
End Class

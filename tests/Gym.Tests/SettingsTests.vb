Imports System.IO
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Each test gets a fresh instance (xUnit's rule), so the constructor rebuilds the database and the
''' scratch folder before every test. Dispose puts back the module-level globals the tests change,
''' so nothing carries into the next test.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Scratch folder that stands in for both program folders. It ends in "/", so file paths such
    ''' as "Center/Local.ini" are appended to it directly.
    ''' </summary>
    Private ReadOnly Carpeta As String

    Public Sub New()
        ' Reloads the schema even if it is already loaded, so fijos starts with the schema's
        ' values, for example an empty hotros and "Gimnasio Demo".
        TestDb.Prepare(True)
        ' The folder name includes the database name, so runs with different GYM_TEST_DB values
        ' use different folders.
        Carpeta = Path.Combine(Path.GetTempPath(), "gymsettings-" & TestDb.Db) & "/"
        ' Deleting any folder left by an earlier run matters because the second test asserts that
        ' Local.ini does not exist.
        If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        ' Center is where LocalIni looks for Local.ini. Sede/Servicios is where the store form's
        ' .inf files are expected.
        Directory.CreateDirectory(Carpeta & "Center")
        Directory.CreateDirectory(Carpeta & "Sede/Servicios")
        ' Prepare has just pointed both paths at the shared gymtest folder, so this override must
        ' come after it.
        Gym.RutaLocal.Clear().Append(Carpeta)
        Gym.RutaMain.Clear().Append(Carpeta)
        Gym.EmpFolder = "Sede\"
        ' Loads the freshly created fijos row into the globals. The setup form read by Abrir shows
        ' these values.
        Assert.True(Gym.CargarSetupValues())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' These globals are shared by the whole program, so a printer or flag saved by one test
        ' would otherwise still be set in the next.
        Gym.ImpFact.Clear() : Gym.ImpPedi.Clear() : Gym.claveBeginDay = False : Gym.prohibirfact = False : Gym.Ncopias1 = 0
        TestDb.Prepare(True)
        Gym.CargarSetupValues()
    End Sub

    Private Function LocalIni() As String
        ' Uses the same Encoding.Default that the third test uses when it writes the file.
        Return File.ReadAllText(Carpeta & "Center/Local.ini", Encoding.Default)
    End Function

    ''' <summary>
    ''' Show opens the form non-modally, so the test drives its buttons itself. The Dialogs watcher
    ''' only acts on modal forms.
    ''' </summary>
    Private Shared Function Abrir() As Gym.setup
        Dim f As New Gym.setup
        f.Show()
        Return f
    End Function

    ' Seguro(103) as the program asks it: the Password form answered with the administrator.
    Private Shared Sub Administrador(d As Dialogs)
        ' A zero fingerprint key makes Seguro ask through Password rather than HuellaReader.
        Gym.UsarBiometricFingerKey = 0 : Gym.WhitoutSafe = False
        ' The watcher removes each handler after one use, so every protected action needs its own
        ' call. That is why the store test calls this before both tlreplicar and tlkillall.
        d.OnForm("Password") = Sub(f)
                                   Dim p = DirectCast(f, Gym.Password)
                                   p.txtusuario.Text = "ADMIN" : p.txtclave.Text = "admin"
                                   p.btnaceptar.PerformClick()
                               End Sub
    End Sub

    ' One global setting and some of this machine's, changed on the form and saved, are what the
    ' program reads back, and the form shows them again.
    <Fact>
    Public Sub SetupSavesAGlobalAndALocalSettingThatTheProgramReadsBack()
        Dim f = Abrir()
        Assert.Equal("Gimnasio Demo", f.txtnameenpresa.Text)
        ' Saving is off until Modificar is pressed, so the click that follows is required before
        ' any edit is saved.
        Assert.False(f.tlsave.Enabled)
        f.tlmodif.PerformClick()
        f.txtotrose.Text = "Sala 2"
        f.chktiendavirtual.Checked = True
        ' Index 2 comes back as MetodoValidacion 2 and shows as "Huella Digital" when the form is
        ' reopened.
        f.CmbMetodoAfilia.SelectedIndex = 2
        f.chkstartday.Checked = True
        f.nucopiafact.Value = 2
        f.txtimpresorafact.Text = "Impresora Fiscal Caja 1"
        ' A successful save hides the form, which the next assertion uses as the sign that the
        ' save finished.
        f.tlsave.PerformClick()
        Assert.False(f.Visible)
        ' Global settings go to the fijos row with hdecov=10. claveBeginDay goes to this machine's
        ' Local.ini instead.
        Assert.Equal("Sala 2", TestDb.Sql("select hotros from fijos where hdecov=10"))
        Assert.Equal(1, TestDb.Sql("select hndecr from fijos where hdecov=10"))
        Assert.Contains("claveBeginDay=1", LocalIni())
        Assert.Equal("Sala 2", Gym.mensajeOtro.ToString)
        Assert.True(Gym.TiendaVirtualYes)
        ' The save also updates the already-open Main form: the store menu becomes available
        ' immediately.
        Assert.True(Gym.My.MyProject.Forms.Main.TiendaVirtualToolStripMenuItem.Available)
        Assert.Equal(2, Gym.MetodoValidacion)
        Assert.True(Gym.claveBeginDay)
        Assert.Equal(2, Gym.Ncopias1)
        Assert.Equal("Impresora Fiscal Caja 1", Gym.ImpFact.ToString)
        ' A new form instance fills itself from the stored values, which proves the values
        ' round-trip through storage.
        Dim g = Abrir()
        Assert.Equal("Sala 2", g.txtotrose.Text)
        Assert.Equal("Huella Digital", g.CmbMetodoAfilia.Text)
        Assert.True(g.chkstartday.Checked)
        g.Close()
    End Sub

    ' Name and registry number belong to the licence: shown, locked, never written by setup.
    ' "Salir sin Guardar" writes nothing.
    <Fact>
    Public Sub SetupLeavesTheLicensedNameAndRifAndSalirSavesNothing()
        ' hregistro holds "%" followed by the encrypted rif. CargarSetupValues must run before
        ' Abrir so the form shows the decrypted value.
        TestDb.Sql("update fijos set hregistro='%" & New Gym.Correo().EncriptarCadena("J123456789") & "' where hdecov=10")
        Gym.CargarSetupValues()
        Dim f = Abrir()
        Assert.Equal("J123456789", f.txtrifempresa.Text)
        f.tlmodif.PerformClick()
        ' And on two Booleans: the assertion passes only if both boxes are locked.
        Assert.True(f.txtnameenpresa.ReadOnly And f.txtrifempresa.ReadOnly)
        f.txtotrose.Text = "no guardar"
        ' Leaving without saving must leave hotros at the schema's empty value and must not create
        ' Local.ini.
        f.tlexit.PerformClick()
        Assert.Equal("", TestDb.Sql("select hotros from fijos where hdecov=10"))
        Assert.False(File.Exists(Carpeta & "Center/Local.ini"))
        Dim g = Abrir()
        g.tlmodif.PerformClick()
        ' Text is put into the locked boxes from code. The save must still ignore it.
        g.txtnameenpresa.Text = "OTRA" : g.txtrifempresa.Text = "V1"
        g.tlsave.PerformClick()
        Assert.Equal("Gimnasio Demo", TestDb.Sql("select hempresaf from fijos where hdecov=10"))
        Assert.StartsWith("%", CStr(TestDb.Sql("select hregistro from fijos where hdecov=10")))
        Assert.Equal("J123456789", Gym.RifEmpresa.ToString)
    End Sub

    ' The report boxes are the digits of hmil; "Permitir facturar" is the inverse of prohibirfact;
    ' an emptied printer clears it; lines of Local.ini the form doesn't own stay; the store menu
    ' stays hidden while its option is off.
    <Fact>
    Public Sub SetupKeepsDigitsInverseKeysEmptiedValuesAndOtherLines()
        ' This pre-existing Local.ini holds a key the form does not own (maximodia_afact) and a
        ' printer value (ImpPedi). Conf_Local_OPEN loads it into the globals so the form opens
        ' showing "Caja".
        File.WriteAllText(Carpeta & "Center/Local.ini", "maximodia_afact=5" & vbCrLf & "ImpPedi=Caja" & vbCrLf, Encoding.Default)
        Gym.Conf_Local_OPEN()
        Dim f = Abrir()
        Assert.Equal("Caja", f.txtimpresorapedi.Text)
        f.tlmodif.PerformClick()
        f.chksend1.Checked = False : f.chksend2.Checked = True : f.chksend7.Checked = True
        f.chkfacturaraqui.Checked = False
        f.txtimpresorapedi.Text = ""
        f.tlsave.PerformClick()
        ' The reopened form must turn this stored value back into the same seven box states.
        Assert.Equal(100001000, TestDb.Sql("select hmil from fijos where hdecov=10"))
        ' Unchecking "Permitir facturar" writes prohibirfact=1, the inverse value.
        Assert.Contains("prohibirfact=1", LocalIni())
        Assert.Contains("maximodia_afact=5", LocalIni())
        Assert.True(Gym.prohibirfact)
        ' The store option is never turned on in this test, so saving keeps the menu hidden.
        Assert.False(Gym.My.MyProject.Forms.Main.TiendaVirtualToolStripMenuItem.Available)
        ' Emptying the box clears the global instead of keeping the earlier "Caja".
        Assert.Equal("", Gym.ImpPedi.ToString)
        Dim g = Abrir()
        Assert.Equal({False, True, False, False, False, False, True}, {g.chksend1, g.chksend2, g.chksend3, g.chksend4, g.chksend5, g.chksend6, g.chksend7}.Select(Function(c) c.Checked).ToArray)
        Assert.False(g.chkfacturaraqui.Checked)
        g.Close()
    End Sub

    ' The demo picked in RperoMain's mode combo after Load switches the form to the demo, whose
    ' registration (as BtnActive makes it before it ends the program) the start's probe reads as a
    ' 30-day demo for that rif only, from its date to 30 days later; a second one is refused.
    <Fact>
    Public Sub DemoPickedInTheFormGivesThirtyDaysOnceAndOnlyForItsRif()
        ' Reset so that the value checked later can only come from the probe.
        Gym.LdemoX = 0
        Dim licencia As String = ""
        Using d As New Dialogs
            d.OnForm("RperoMain") = Sub(f)
                                        Dim r = DirectCast(f, Gym.RperoMain)
                                        r.CmbOpciones.SelectedIndex = 2
                                        r.ChkOk.Checked = True
                                        r.BtnContinuar.PerformClick()
                                        ' Txtcd is read before Close, while the form still holds
                                        ' the value.
                                        licencia = r.Txtcd.Text
                                        r.Close()
                                    End Sub
            Gym.My.MyProject.Forms.RperoMain.ShowDialog()
        End Using
        Assert.Equal("DEMO", licencia)
        Dim x As New Gym.ParamOnlyD3xD
        Dim p As New Gym.ParamOnlyDordaBex
        ' The lowercase form of the demo's rif is still accepted.
        Assert.True(x.MakeDeCositasNew("j123456789"))
        ' The probe returns False and leaves Ltrue False for a demo, and signals the demo only
        ' through LdemoX.
        Assert.False(p.YesIniciarParamDataD3All("J123456789", False))
        Assert.Equal(1, Gym.LdemoX)
        Assert.False(Gym.Ltrue)
        Assert.False(x.MakeDeCositasNew("J999999999"))
        p.YesIniciarParamDataD3All("J999999999", False)
        Assert.Equal(0, Gym.LdemoX)
        ' r(2) is the registration date. Worked example: 29 days ago is inside the 30 days and
        ' gives LdemoX 1; 31 days ago is past them and gives 0; tomorrow is before the start date
        ' and also gives 0.
        For Each dias As Integer In {-29, -31, 1}
            Dim r As String() = Gym.ParamOnlyD3xD.LeerRegistro()
            r(2) = Today.AddDays(dias).ToString("yyyy-MM-dd")
            ' The record is rewritten as LeerRegistro reads it: tab-joined fields, encrypted.
            File.WriteAllText(Gym.ParamOnlyD3xD.ArchivoRegistro(), New Gym.Correo().EncriptarCadena(Join(r, vbTab)))
            p.YesIniciarParamDataD3All("J123456789", False)
            Assert.Equal(If(dias = -29, 1, 0), Gym.LdemoX)
        Next
    End Sub

    ' A commercial activation through RperoMain: the activation server refuses, RperoMain says so,
    ' and nothing is registered; its Salir button closes it.
    <Fact>
    Public Sub CommercialActivationIsRefusedAndLeavesNoLicence()
        Gym.LdemoX = 0
        Using d As New Dialogs
            ' Answers are used in queue order by the message boxes this flow opens. Once the queue
            ' is empty, each box's first button is clicked.
            d.Answers.Enqueue(DialogResult.Yes) : d.Answers.Enqueue(DialogResult.Yes)
            d.OnForm("RperoMain") = Sub(f)
                                        Dim r = DirectCast(f, Gym.RperoMain)
                                        r.ChkOk.Checked = True
                                        r.BtnContinuar.PerformClick()
                                        r.LblPaisNro.Text = "862" : r.txtcountry.Text = "Venezuela" : r.txtcountry.Tag = "862"
                                        r.Txtstate.Text = "MIRANDA" : r.Txtcity.Text = "CARACAS" : r.Txttel.Text = "02125551234"
                                        r.TxtDir.Text = "AV PRINCIPAL" : r.Txtcorreo.Text = "gym@example.com"
                                        r.TxtEmpresa.Text = "GIMNASIO" : r.Txtrif.Text = "J123456789"
                                        r.Txtcd.Text = "ABCDE12" : r.Txtcertificate.Text = "XYZ98765"
                                        r.SuperCheck()
                                        ' If the clicks ran directly, Tick_Tick would still be
                                        ' inside this handler when the boxes they open appear.
                                        r.BeginInvoke(New MethodInvoker(Sub()
                                                                            r.BtnActive.PerformClick()
                                                                            ' Button2 closes the form, so the ShowDialog call
                                                                            ' below returns.
                                                                            r.Button2.PerformClick()
                                                                        End Sub))
                                    End Sub
            Gym.My.MyProject.Forms.RperoMain.ShowDialog()
            Assert.Contains("Activación rechazada: servidor de activación no disponible", d.Said)
        End Using
        Assert.False(File.Exists(Gym.ParamOnlyD3xD.ArchivoRegistro()))
        Assert.Equal("", TestDb.Sql("select hregistro from fijos where hdecov=10"))
        Assert.False(New Gym.ParamOnlyDordaBex().YesIniciarParamDataD3All("J123456789", False))
        Assert.False(Gym.Ltrue)
    End Sub

    ''' <summary>
    ''' Runs the query against the second database, whose name is the test database's name plus
    ''' "_store".
    ''' </summary>
    Private Shared Function Tienda(q As String) As Object
        Return TestDb.Sql(q, TestDb.Db & "_store")
    End Function

    ' The store job on a second database: connection saved, tables created, everything sent,
    ' a prices-only upload after a price change, then the tables deleted.
    <Fact>
    Public Sub StoreUploadReadsBackInTheStoreDatabase()
        ' The store database is recreated empty each run, so the final table count can be expected
        ' to be zero.
        TestDb.Sql("DROP DATABASE IF EXISTS " & TestDb.Db & "_store", "")
        TestDb.Sql("CREATE DATABASE " & TestDb.Db & "_store", "")
        ' P-100's expected stock of 12 equals pexiste 10 plus pdeposito1 2. After pexiste rises by
        ' 100 the expected stock is 112.
        TestDb.Sql("insert into productos(pcode,pdescribe,pdepartamento,pventa1,pventa2,pexiste,pdeposito1) values('P-100','PROTEINA','SUPLEMENTOS',50,45,10,2),('1002','GUANTES','ACCESORIOS',15.5,14,5,0)")
        TestDb.Sql("insert into mlinea(ltipolinea,lcodigo,llinea) values(0,1,'SUPLEMENTOS'),(1,2,'PROTEINAS')")
        ' V2 has cestado 0, and only ANA appears in w_customers.
        TestDb.Sql("insert into clientes(crif,cnombre,cestado) values('V1','ANA',1),('V2','LUIS',0)")
        Dim f As New Gym.TiendaVirtualForm
        Using d As New Dialogs
            f.Show()
            f.tlmodif.PerformClick()
            f.txtweb1.Text = "localhost" : f.txtuser1.Text = "gymdbuser" : f.txtpass1.Text = "CHANGE_ME"
            f.txtport1.Text = "3306" : f.txtdatabase1.Text = TestDb.Db & "_store"
            f.tlsave.PerformClick()
            ' The saved connection file begins with "x" followed by the host.
            Assert.StartsWith("xlocalhost", File.ReadAllText(Carpeta & "Sede/Servicios/vtsmainweb.inf"))
            f.tlexample.PerformClick()
            Administrador(d)
            f.tlreplicar.PerformClick()
            Assert.Contains("Creadas 6 Tablas en la tienda Satisfcatoriamente", d.Said)
            ' After these four uploads the products, departments, customers and settings tables
            ' are filled.
            For Each n As Integer In {1, 2, 4, 7} : f.ActualizarX(n) : Next
            Assert.Equal("PROTEINA|50|45|12", Tienda("select concat_ws('|',wdesc,wprice,wprice2,wexiste) from w_products where wpcode='P-100'"))
            Assert.Equal(2L, Tienda("select count(*) from w_products"))
            Assert.Equal("SUPLEMENTOS", Tienda("select wdepart from w_departa where wid=1"))
            Assert.Equal("ANA", Tienda("select group_concat(wnamecustomer) from w_customers"))
            Assert.Equal(1L, Tienda("select count(*) from w_settings"))
            TestDb.Sql("insert into productos(pcode,pdescribe,pventa1) values('N-1','TOALLA',7.5)")
            ' The change file lists product codes one per line. ActualizarX(6) sends those
            ' products and then deletes the file.
            File.WriteAllText(Carpeta & "Sede/Servicios/vstmainProdChange.inf", "N-1" & vbCrLf)
            f.ActualizarX(6)
            Assert.Equal("TOALLA", Tienda("select wdesc from w_products where wpcode='N-1'"))
            Assert.False(File.Exists(Carpeta & "Sede/Servicios/vstmainProdChange.inf"))
            ' Price, stock and description all change. The prices-only upload must carry the new
            ' price (51) and stock (112) but keep the old description.
            TestDb.Sql("update productos set pventa1=pventa1+1, pexiste=pexiste+100, pdescribe='NO VA'")
            f.ActualizarX(5)
            Assert.Equal("PROTEINA|51|112", Tienda("select concat_ws('|',wdesc,wprice,wexiste) from w_products where wpcode='P-100'"))
            Assert.Equal("16.5", Tienda("select wprice from w_products where wpcode='1002'").ToString)
            Administrador(d)
            ' A fresh Administrador handler is needed here because the first one was consumed by
            ' tlreplicar.
            f.tlkillall.PerformClick()
            Assert.Contains("Eliminadas 6 Tablas en la tienda Satisfcatoriamente", d.Said)
            f.Close()
        End Using
        ' Deleting the store tables must leave no tables at all in the store database.
        Assert.Equal(0L, Tienda("select count(*) from information_schema.tables where table_schema=database()"))
    End Sub

    ' Saving the store connection without a host does nothing and says nothing.
    <Fact>
    Public Sub StoreConnectionIsNotSavedWithoutAHost()
        Dim f As New Gym.TiendaVirtualForm
        Using d As New Dialogs
            f.Show()
            f.tlmodif.PerformClick()
            f.txtuser1.Text = "gymdbuser" : f.txtpass1.Text = "CHANGE_ME"
            ' With no host, the save leaves the form in edit mode, writes no file and shows no
            ' message box.
            f.tlsave.PerformClick()
            Assert.True(f.tlsave.Enabled)
            Assert.False(File.Exists(Carpeta & "Sede/Servicios/vtsmainweb.inf"))
            Assert.Empty(d.Said)
            f.Close()
        End Using
    End Sub
End Class

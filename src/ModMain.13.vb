Imports MySql.Data.MySqlClient

Partial Module ModMain


    '//////////////////////////////////////////////
    '/////////////////pedidos//////////////////////
    '//////////////////////////////////////////////
    '//////////////////////////////////////////////

    'Actualizar pedidos
    Public Function ActualizarPedidosTodos(ByVal jid As Int32, ByVal loestatus As Int32, ByVal jfecha As String, ByVal jtotal As Double, ByVal jequipo As String, ByVal jidcliente As Int32, ByVal jrif1 As String, ByVal jncliente As String, ByVal jdireccion As String, ByVal jtelefono As String, ByVal jmensaje As String, ByVal jvendeid As Int32, ByVal jdesc As Double, ByVal jrec As Double, ByVal jvacio As String, ByVal jtransporte As String, ByVal jmonedastr As String, ByVal jvacio3 As String, ByVal jmail As String, ByVal jplace1 As String, ByVal jplace2 As String, ByVal jplace3 As String, ByVal juscountry As Int32) As Boolean

        ' Builds one UPDATE for the listadopedidos row whose jid matches. Each text value has its
        ' single quotes removed and is then cut with Left to a fixed width before being quoted;
        ' for example jequipo is uppercased and kept to 70 characters, and jrif1 to 22. Amounts
        ' pass through PrepararMontosDBLparaDB and the date through FechaFormatedYMD. jtransporte
        ' is stored in jvacio1 and jmonedastr in jvacio2. A name such as "O'Neil" is written as
        ' "ONeil". CrearVarios gets 0 as its second argument here, while the inserts below pass 1.
        If CrearVarios("UPDATE listadopedidos SET jfecha='" & FechaFormatedYMD(jfecha) & "',jtotal=" & PrepararMontosDBLparaDB(CStr(jtotal)) & ",jequipo='" & Microsoft.VisualBasic.Left(Replace(jequipo.ToUpper, "'", ""), 70) & "',jstatus=" & loestatus & ",jidcliente=" & jidcliente & ",jrif1='" & Microsoft.VisualBasic.Left(Replace(jrif1, "'", ""), 22) & "',jncliente='" & Microsoft.VisualBasic.Left(Replace(jncliente, "'", ""), 150) & "',jdireccion='" & Microsoft.VisualBasic.Left(Replace(jdireccion, "'", ""), 200) & "',jtelefono='" & Microsoft.VisualBasic.Left(Replace(jtelefono, "'", ""), 120) & "',jmensaje='" & Microsoft.VisualBasic.Left(Replace(jmensaje, "'", ""), 200) & "',jvendeid=" & jvendeid & ",jdesc=" & PrepararMontosDBLparaDB(CStr(jdesc)) & ",jrec=" & PrepararMontosDBLparaDB(CStr(jrec)) & ",jvacio='" & Microsoft.VisualBasic.Left(Replace(jvacio, "'", ""), 22) & "',jvacio1='" & Microsoft.VisualBasic.Left(Replace(jtransporte, "'", ""), 70) & "',jvacio2='" & Microsoft.VisualBasic.Left(Replace(jmonedastr, "'", ""), 30) & "',jvacio3='" & Microsoft.VisualBasic.Left(Replace(jvacio3, "'", ""), 30) & "',jmail='" & Microsoft.VisualBasic.Left(Replace(jmail, "'", ""), 70) & "',jplace1='" & Microsoft.VisualBasic.Left(Replace(jplace1, "'", ""), 70) & "',jplace2='" & Microsoft.VisualBasic.Left(Replace(jplace2, "'", ""), 70) & "',jplace3='" & Microsoft.VisualBasic.Left(Replace(jplace3, "'", ""), 70) & "',juscountry=" & juscountry & " where jid=" & jid & "", 0) = True Then

            ' The result is True only when CrearVarios reports True; any other outcome returns
            ' False.
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Only the code 1 maps to "EN USO". Zero, negative or any other number maps to "GUARDADO".
    ''' </summary>
    Friend Function DevStatusPedidoSTR(ByVal ilo As Int16) As String
        If ilo = 1 Then
            Return "EN USO"
        Else
            Return "GUARDADO"
        End If
    End Function

    ''' <summary>
    ''' This is the reverse of DevStatusPedidoSTR and needs an exact match on "EN USO". Any other
    ''' text, including an empty string, gives 0. A round trip keeps 1 as 1, but 5 becomes
    ''' "GUARDADO" and then 0.
    ''' </summary>
    Friend Function DevStatusPedidoINT(ByVal ilo As String) As Int32
        If ilo = "EN USO" Then
            Return 1
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Uses the same two-way pattern as the status mapping: 1 gives "NTE" and every other value
    ''' gives "PED".
    ''' </summary>
    Friend Function DevTipoPedidoSTR(ByVal ilo As Int16) As String
        If ilo = 1 Then
            Return "NTE"
        Else
            Return "PED"
        End If
    End Function
    ''' <summary>
    ''' Only the exact text "NTE" returns 1. "PED", an empty string or any other text returns 0.
    ''' </summary>
    Friend Function DevTipoPedidoINT(ByVal ilo As String) As Int32
        If ilo = "NTE" Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Friend Function CrearProductoNuevo(ByVal Ilugar As Single, ByVal Pcode As String, ByVal Preferencia As String, ByVal Pdescribe As String, ByVal Pdepaid As Int32, ByVal pdepartamento As String, ByVal plinid As Int32, ByVal psublinea As String, ByVal plinIdA As Int32, ByVal psublineaA As String, ByVal pmarid As Int32, ByVal pmarca As String, ByVal pproid As Int32, ByVal pproveedor As String, ByVal pgarantia As String, ByVal pextras As String, ByVal pcosto As Double, ByVal pcostoreal As Double, ByVal pgastos As Double, ByVal pdesc1 As Double, ByVal phistoric As Double, ByVal pventa1 As Double, ByVal pporc1 As Double, ByVal pventa2 As Double, ByVal pporc2 As Double, ByVal pventa3 As Double, ByVal pporc3 As Double, ByVal pventa4 As Double, ByVal pporc4 As Double, ByVal pventa5 As Double, ByVal pporc5 As Double, ByVal pempaque As Double, ByVal pmaxp2 As Double, ByVal pmaxp3 As Double, ByVal pmedida As String, ByVal pmedempaque As String, ByVal lpiva As Int32, ByVal pserialchk As Int32, ByVal pden As Int32, ByVal pexiste As Double, ByVal pdeposito1 As Double, ByVal pdeposito2 As Double, ByVal pdeposito3 As Double, ByVal pdeposito4 As Double, ByVal pdeposito5 As Double, ByVal pdeposito6 As Double, ByVal pdeposito7 As Double, ByVal pdeposito8 As Double, ByVal pdeposito9 As Double, ByVal pdeposito10 As Double, ByVal pubicaplace As String, ByVal pcomprometido As Double, ByVal pproduce As Double, ByVal pvacio As Double, ByVal pcostoxuniini As Double, ByVal pinventarioinicial As Double, ByVal pcostoinventi As Double, ByVal pentradasx As Double, ByVal ptotalentradas As Double, ByVal psalidasx As Double, ByVal ptotalsalidas As Double, ByVal pajustadox As Double, ByVal ptotalajustado As Double, ByVal ptrasladoenviado As Double, ByVal ptrasladorecibido As Double, ByVal pproducido As Double, ByVal ptotalproducido As Double, ByVal pinproduce As Double, ByVal ptotinproduce As Double, ByVal psucursal As Double, ByVal Pagotado As Double, ByVal pcostosalen As Double, ByVal phoy As Double, ByVal ptotalhoy As Double, ByVal pehoy As Double, ByVal petotalhoy As Double, ByVal pobservacion As String, ByVal pdescuenta As Double, ByVal pcomision As Double, ByVal ploteis As Int16, ByVal ptallais As Int16, ByVal pcoloris As Int16, ByVal pncodigointerno As String, ByVal pnfechavence As String, ByVal pmoneydif As Int16, ByVal Pcahonta As Int16, ByVal Plock As Int16, ByVal Ptasac As Double, ByVal pwneg As Boolean) As Int32
        ' The value list is written positionally against the column list, so a new field must go
        ' into both at the same position. Some parameters go to columns with other names:
        ' phistoric goes to pchistoric, pncodigointerno to pintercode and pnfechavence to
        ' pdatevoid. pobservacion is cut to 50 characters before its quotes are removed, so it can
        ' end up shorter than 50. pwneg is concatenated as True or False, which MySQL reads as
        ' boolean literals.
        Dim positionNewProdu As String = "INSERT INTO productos(pcode, preferencia, pdescribe, pdepaid, pdepartamento, plinid, psublinea,plinida,psublineaa, pmarid, pmarca, pproid, pproveedor, pgarantia, pextras, pcosto, pcostoreal, pgastos, pdesc1, pventa1, pporc1, pventa2, pporc2, pventa3, pporc3, pventa4, pporc4, pventa5, pporc5, pempaque, pmaxp2, pmaxp3, pmedida, pmedempaque, piva, pserialchk, pden, pexiste, pdeposito1, pdeposito2, pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pubicaplace,pcomprometido,pproduce, pcostoxuniini, pinventarioinicial, pcostoinventi, pentradasx, ptotalentradas, psalidasx, ptotalsalidas, pajustadox, ptotalajustado, ptrasladoenviado, ptrasladorecibido, pproducido, ptotalproducido, pinproduce, ptotinproduce, pagotado, pcostosalen, phoy, ptotalhoy, pehoy, petotalhoy, pobservacion, psucursal,pdescuenta, pcomision, pchistoric, ploteis, ptallais, pcoloris, pintercode, pdatevoid, pmoneydif,pcahonta,plock,ptasac,pwneg) VALUES('" & Replace(Pcode.ToUpper, "'", "") & "','" & Replace(Preferencia, "'", "") & "','" & Replace(Pdescribe.ToUpper, "'", "") & "'," & Pdepaid & ",'" & Replace(pdepartamento.ToUpper, "'", "") & "'," & plinid & ",'" & Replace(psublinea, "'", "") & "'," & plinIdA & ",'" & Replace(psublineaA, "'", "") & "'," & pmarid & ",'" & Replace(pmarca, "'", "") & "'," & pproid & ",'" & Replace(pproveedor, "'", "") & "','" & Replace(pgarantia, "'", "") & "','" & Replace(pextras, "'", "") & "'," & PrepararMontosDBLparaDB(CStr(pcosto)) & "," & PrepararMontosDBLparaDB(CStr(pcostoreal)) & "," & PrepararMontosDBLparaDB(CStr(pgastos)) & "," & PrepararMontosDBLparaDB(CStr(pdesc1)) & "," & PrepararMontosDBLparaDB(CStr(pventa1)) & "," & PrepararMontosDBLparaDB(CStr(pporc1)) & "," & PrepararMontosDBLparaDB(CStr(pventa2)) & "," & PrepararMontosDBLparaDB(CStr(pporc2)) & "," & PrepararMontosDBLparaDB(CStr(pventa3)) & "," & PrepararMontosDBLparaDB(CStr(pporc3)) & "," & PrepararMontosDBLparaDB(CStr(pventa4)) & "," & PrepararMontosDBLparaDB(CStr(pporc4)) & "," & PrepararMontosDBLparaDB(CStr(pventa5)) & "," & PrepararMontosDBLparaDB(CStr(pporc5)) & "," & PrepararMontosDBLparaDB(CStr(pempaque)) & "," & PrepararMontosDBLparaDB(CStr(pmaxp2)) & "," & PrepararMontosDBLparaDB(CStr(pmaxp3)) & ",'" & Replace(pmedida, "'", "") & "','" & Microsoft.VisualBasic.Left(Replace(pmedempaque, "'", ""), 5) & "'," & lpiva & "," & pserialchk & "," & pden & "," & PrepararMontosDBLparaDB(CStr(pexiste)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito1)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito2)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito3)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito4)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito5)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito6)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito7)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito8)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito9)) & "," & PrepararMontosDBLparaDB(CStr(pdeposito10)) & ",'" & Microsoft.VisualBasic.Left(Replace(pubicaplace, "'", ""), 10) & "'," & PrepararMontosDBLparaDB(CStr(pcomprometido)) & "," & PrepararMontosDBLparaDB(CStr(pproduce)) & "," & PrepararMontosDBLparaDB(CStr(pcostoxuniini)) & "," & PrepararMontosDBLparaDB(CStr(pinventarioinicial)) & "," & PrepararMontosDBLparaDB(CStr(pcostoinventi)) & "," & PrepararMontosDBLparaDB(CStr(pentradasx)) & "," & PrepararMontosDBLparaDB(CStr(ptotalentradas)) & "," & PrepararMontosDBLparaDB(CStr(psalidasx)) & "," & PrepararMontosDBLparaDB(CStr(ptotalsalidas)) & "," & PrepararMontosDBLparaDB(CStr(pajustadox)) & "," & PrepararMontosDBLparaDB(CStr(ptotalajustado)) & "," & PrepararMontosDBLparaDB(CStr(ptrasladoenviado)) & "," & PrepararMontosDBLparaDB(CStr(ptrasladorecibido)) & "," & PrepararMontosDBLparaDB(CStr(pproducido)) & "," & PrepararMontosDBLparaDB(CStr(ptotalproducido)) & "," & PrepararMontosDBLparaDB(CStr(pinproduce)) & "," & PrepararMontosDBLparaDB(CStr(ptotinproduce)) & "," & PrepararMontosDBLparaDB(CStr(Pagotado)) & "," & PrepararMontosDBLparaDB(CStr(pcostosalen)) & "," & PrepararMontosDBLparaDB(CStr(phoy)) & "," & PrepararMontosDBLparaDB(CStr(ptotalhoy)) & "," & PrepararMontosDBLparaDB(CStr(pehoy)) & "," & PrepararMontosDBLparaDB(CStr(petotalhoy)) & ",'" & Replace(Microsoft.VisualBasic.Left(pobservacion, 50), "'", "") & "'," & PrepararMontosDBLparaDB(CStr(psucursal)) & "," & PrepararMontosDBLparaDB(CStr(pdescuenta)) & "," & PrepararMontosDBLparaDB(CStr(pcomision)) & "," & PrepararMontosDBLparaDB(CStr(phistoric)) & "," & ploteis & "," & ptallais & "," & pcoloris & ",'" & Replace(pncodigointerno, "'", "") & "','" & Replace(pnfechavence, "'", "") & "'," & pmoneydif & "," & Pcahonta & "," & Plock & "," & PrepararMontosDBLparaDB(CStr(Ptasac)) & "," & pwneg & ")"

        ' The shared buffer is emptied on every call, so afterwards it holds at most this one
        ' statement.
        AquiCopiasParam.Length = 0
        ' When Ilugar is 0 the insert runs now. Any other value, fractional ones included, only
        ' stores the SQL text for the caller to run later.
        If Ilugar = 0 Then

            ' Returns 1 or 0 depending on whether CrearVarios reports success.
            If CrearVarios(positionNewProdu, 1) = True Then
                Return 1
            Else
                Return 0
            End If
        Else
            ' The deferred path always reports 1 because nothing has run yet. Any database error
            ' only shows up when the caller executes the stored statement.
            AquiCopiasParam.Append(positionNewProdu)
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Builds a pseudoprod row that links Pcode (pcodeasoc) to PcdeMain (pcodemain), with both
    ''' uppercased. The extra description is uppercased, has its quotes removed and is cut to 30
    ''' characters. Pqtyby is formatted like every other amount.
    ''' </summary>
    Friend Function CrearPseudoCodigoNuevo(ByVal Ilugar As Single, ByVal Pcode As String, ByVal PcdeMain As String, ByVal PdescribeExtra As String, ByVal Pqtyby As Double, ByVal PriceUnit As Int32, ByVal PMore As Int32) As Int32
        Dim positionNewProdu As String = "INSERT INTO pseudoprod(pcodeasoc,pcodemain,pdescribeextra,pqtyby,priceunit,pmore) VALUES('" & Replace(Pcode.ToUpper, "'", "") & "','" & Replace(PcdeMain.ToUpper, "'", "") & "','" & Microsoft.VisualBasic.Left(Replace(PdescribeExtra.ToUpper, "'", ""), 30) & "'," & PrepararMontosDBLparaDB(CStr(Pqtyby)) & "," & PriceUnit & "," & PMore & ")"

        ' Follows the same buffer rule as CrearProductoNuevo: Ilugar 0 executes the statement, and
        ' any other value stores it and returns 1.
        AquiCopiasParam.Length = 0
        If Ilugar = 0 Then

            If CrearVarios(positionNewProdu, 1) = True Then
                Return 1
            Else
                Return 0
            End If
        Else
            AquiCopiasParam.Append(positionNewProdu)
            Return 1
        End If

    End Function
    ''' <summary>
    ''' First looks up the (itiopo, lcodigo) pair through DevolverDepartayMarcaSTR. A non-empty
    ''' result means the entry already exists, and the function returns 1 without inserting
    ''' anything. So 1 means "exists or created", and 0 only means the insert failed.
    ''' </summary>
    Friend Function CrearLineasyMarcas(ByVal itiopo As Int16, ByVal lcodigo As Int32, ByVal llinea As String, ByVal lcodvinculo As Int32) As Int16
        If DevolverDepartayMarcaSTR(itiopo, lcodigo) <> "" Then
            Return 1
        Else
            ' llinea only has its quotes removed and is not truncated, unlike most text fields in
            ' this module.
            Dim positionNewDepart As String = "INSERT INTO mlinea(ltipolinea,lcodigo,llinea,lcodigosub) VALUES(" & itiopo & "," & lcodigo & ",'" & Replace(llinea, "'", "") & "'," & lcodvinculo & ");"

            If CrearVarios(positionNewDepart, 1) = True Then
                Return 1
            Else
                Return 0
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns the highest lcodigo stored for the ltipolinea given in iSec. It returns 0 when the
    ''' connection fails, when the query throws or when that type has no rows.
    ''' </summary>
    Friend Function VerificarEstabilidadNumberDeparta(ByVal iSec As Int16) As Int32
        Dim positionCount As String
        Dim ltot As Int32

        ' Uses the module-level CoN, MyCommand, MyAdapter and MyData. Each call replaces MyData
        ' and the command text.
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = True Then
            positionCount = "select max(lcodigo) as id from mlinea where ltipolinea=" & iSec & ";"
            MyData = New DataTable
            ' 1) Create a new command object, passing it the SQL statement and connection object
            MyCommand.Connection = CoN
            MyCommand.CommandText = positionCount

            ' 3) Tell the data adapter about its select command
            MyAdapter.SelectCommand = MyCommand
            Try
                ltot = 0
                ' 4) Use the data adapter to fill the DataTable object with data
                MyAdapter.Fill(MyData)
                If MyData.Rows.Count > 0 Then
                    ' MAX over no rows still returns one row holding NULL. Its ToString is "", and
                    ' Val("") is 0, so an empty type yields 0. A stored maximum of 17 yields 17.
                    ltot = CInt(Val(MyData.Rows(0).Item(0).ToString))
                End If
                ' The connection is closed on both the success path and the exception path before
                ' returning.
                CN_Close(CoN)
                Return ltot
            Catch ex As Exception
                CN_Close(CoN)
                Return 0
            End Try
        End If
        ' Reached only when ConectaLe does not return True.
        Return 0
    End Function
    ''' <summary>
    ''' Executes the ordencyr insert immediately and has no deferred mode. lcodigo is stored as
    ''' oidlist, the date goes through FechaFormatedYMD, and the provider name is cut to 70
    ''' characters while orifprov only loses its quotes.
    ''' </summary>
    Friend Function CrearOrdenesOCandMore(ByVal itiopo As Int16, ByVal lcodigo As Int32, ByVal odate As String, ByVal oidprov As Int32, ByVal orifprov As String, ByVal onombreprov As String, ByVal omoneda As Int16, ByVal ostatus As Int16, ByVal oidea As Int32) As Int16

        Dim positionNewDepart As String = "INSERT INTO ordencyr(otipo,oidlist,odate,oidprov,orifprov,onombreprov,omoneda,ostatus,oidea) VALUES(" & itiopo & "," & lcodigo & ",'" & FechaFormatedYMD(odate) & "'," & oidprov & ",'" & Replace(orifprov, "'", "") & "','" & Microsoft.VisualBasic.Left(Replace(onombreprov, "'", ""), 70) & "'," & omoneda & "," & ostatus & "," & oidea & ");"

        If CrearVarios(positionNewDepart, 1) = True Then
            Return 1
        Else
            Return 0
        End If


    End Function
    ''' <summary>
    ''' Matches rows on both otipo and oidlist, the same pair that CrearOrdenesOCandMore writes, and
    ''' sets ostatus on every row that matches.
    ''' </summary>
    Friend Function ChangeStatusOCandMore(ByVal itiopo As Int16, ByVal lcodigo As Int32, ByVal ostatus As Int16) As Boolean

        Dim positionNewODC As String = "update ordencyr Set ostatus=" & ostatus & " where otipo=" & itiopo & " and oidlist=" & lcodigo & ";"

        If CrearVarios(positionNewODC, 1) = True Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Unlike the other builders, this one replaces each single quote with ´ instead of dropping
    ''' it, so "O'Neil" is stored as "O´Neil". cdeuda, ccompras, cultimacompra and cafiliado are
    ''' fixed at 0, and LimiTeCredito is written into the cpagado column.
    ''' </summary>
    Friend Function CrearClienteNuevo(ByVal Ilugar As Single, ByVal Crif As String, ByVal Cnombre As String, ByVal Cdireccion As String, ByVal Csocialred As String, ByVal Ctelefono As String, ByVal Ccorreo As String, ByVal Cestado As Int32, ByVal Caplicaiva As Int32, ByVal Cfechainicio As String, ByVal Ciafavor As Double, ByVal Ciafavor1 As Double, ByVal Ciafavor2 As Double, ByVal Cigrupo As Int32, ByVal Cfechamaxlim As Int32, ByVal Ccontribuy As Int32, ByVal Cidentifica As Int32, ByVal Cjuridic As Int32, ByVal LimiTeCredito As Double, ByVal ckeyafavor As String, ByVal ctime1 As String, ByVal ctime2 As String) As Boolean

        ' Empty time strings default to "04:00" and "23:59". Non-empty values are inserted exactly
        ' as given, with no quote handling.
        If ctime1 = "" Then ctime1 = "04:00"
        If ctime2 = "" Then ctime2 = "23:59"
        ' The vbCrLf inside the statement is only whitespace to MySQL and does not change the
        ' query.
        Dim positionNewCli As String = "INSERT INTO clientes(crif, cnombre, cdireccion, csocialred, ctelefono, ccorreo, cestado, caplicaiva, cdeuda, cpagado, ccompras, cultimacompra, cfechainicio," & vbCrLf & "ciafavor,ciafavor1,ciafavor2,cigrupo,cfechamaxlim,cafiliado,ccontribuy,cidentifica,cjuridic,ckeyafavor,ctime1,ctime2) values('" & Microsoft.VisualBasic.Left(Replace(Crif, "'", "´"), 22) & "','" & Microsoft.VisualBasic.Left(Replace(Cnombre, "'", "´"), 150) & "','" & Microsoft.VisualBasic.Left(Replace(Cdireccion, "'", "´"), 200) & "','" & Microsoft.VisualBasic.Left(Replace(Csocialred, "'", "´"), 50) & "','" & Microsoft.VisualBasic.Left(Replace(Ctelefono, "'", "´"), 120) & "','" & Microsoft.VisualBasic.Left(Replace(Ccorreo, "'", "´"), 100) & "'," & Cestado & "," & Caplicaiva & ",0," & PrepararMontosDBLparaDB(CStr(LimiTeCredito)) & ",0,0,'" & FechaFormatedYMD(Cfechainicio) & "'," & PrepararMontosDBLparaDB(CStr(Ciafavor)) & "," & PrepararMontosDBLparaDB(CStr(Ciafavor1)) & "," & PrepararMontosDBLparaDB(CStr(Ciafavor2)) & "," & Cigrupo & "," & Cfechamaxlim & ",0," & Ccontribuy & "," & Cidentifica & "," & Cjuridic & ",'" & Replace(ckeyafavor, "'", "") & "','" & ctime1 & "','" & ctime2 & "')"

        AquiCopiasParam.Length = 0
        ' Builds its own connection string instead of calling CrearVarios. TimeOutMainSql becomes
        ' the connection timeout, which MySqlConnectionStringBuilder takes in seconds.
        Dim builder As MySqlConnectionStringBuilder = New MySqlConnectionStringBuilder
        builder.Server = Ser_localHost
        builder.Database = DBGlobal
        builder.UserID = UserD3xDRoot
        builder.Password = PassD3xDRoot
        builder.ConnectionTimeout = TimeOutMainSql
        Dim MiBaseD As String = builder.ToString
        Dim sicreo As Boolean = False
        If Ilugar = 0 Then
            Try
                ' Using disposes the connection even if Open or ExecuteNonQuery throws. sicreo
                ' becomes True only after ExecuteNonQuery returns.
                Using MyConnection1 As MySqlConnection = New MySqlConnection(MiBaseD)
                    MyConnection1.Open() 'Abrir conexion
                    Dim myCommand1 As MySqlCommand = New MySqlCommand(positionNewCli, MyConnection1)
                    myCommand1.ExecuteNonQuery() 'Ejecutamos la inserccion
                    MyConnection1.Close() 'Cerrar conexion
                    sicreo = True
                End Using
            Catch ex As System.Exception
                ' Any failure appends the error message and the full SQL to a text file under
                ' RutaLocal, EmpFolder and "Errores\". The file name joins "LOCAL_Cath",
                ' RifEmpresa and Main.LblFecaja.Text from its fourth character with slashes
                ' removed; for example, "xx/yy/zzzz" gives "yyzzzz".
                GuardarCualquierDato_Append(RutaLocal.ToString & EmpFolder & "Errores\" & "LOCAL_Cath" & RifEmpresa.ToString & Replace(Mid(Main.LblFecaja.Text, 4), "/", "") & ".txt", ex.Message & vbNewLine & positionNewCli)
            End Try
            ' The exception is logged but not rethrown, so callers see only False.
            Return sicreo
        Else
            ' The deferred path stores the SQL and reports True without opening a connection.
            AquiCopiasParam.Append(positionNewCli)
            Return True
        End If

    End Function
    ''' <summary>
    ''' Builds a one-line text of the form "Monto &lt;Monex1&gt; &lt;amount&gt; Tasa
    ''' &lt;label&gt;&lt;rate&gt;". A zero NtaxA is replaced by the rate from
    ''' DevMonedaValorcambioDeCobroDBL for Monex1 before any conversion. The amount is NmontoTotal
    ''' converted through PriceInDifMoneyDownS with that rate, and both numbers are formatted by
    ''' My_Formati with DecTot decimals.
    ''' </summary>
    Friend Function ColetillaTasaCambioFiscal(ByVal NmontoTotal As Double, ByVal NtaxA As Double) As String
        Dim sSemifb As String = ""
        If NtaxA = 0 Then NtaxA = DevMonedaValorcambioDeCobroDBL(Monex1.ToString)

        Dim UpAmountMoneyBs As Double = PriceInDifMoneyDownS(NmontoTotal, NtaxA)
        Dim atext1 As String = "Cambio"
        ' The label is "Cambio" by default and switches to "BCV " only when MyCodeCountry equals
        ' 862.
        If MyCodeCountry = 862 Then atext1 = "BCV "
        sSemifb = "Monto " & Monex1.ToString & " " & My_Formati(UpAmountMoneyBs, DecTot, 1) & " Tasa " & atext1 & My_Formati(NtaxA, DecTot, 1)
        Return sSemifb
    End Function
End Module

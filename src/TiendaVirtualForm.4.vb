Imports MySql.Data.MySqlClient

Partial Public Class TiendaVirtualForm
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Reads every local product with pden&lt;&gt;3 and plock=0, converts its four prices, sums its
   ''' stock and sends one UPDATE per product to the remote store. It returns the number of
   ''' statements that CrearVariosVirtualStore accepted. It returns 0 when the connection fails or
   ''' when any exception ends the loop.
   ''' </summary>
   Function ActualizaProductosExisteyPrice() As Integer
      Dim nn As Integer = 0
      ' The icon and label start in the error state and switch to accept only after at least one
      ' successful update, so an empty or failed run leaves "Preparando" showing.
      pict2.Image = My.Resources._error
      lblstatusprod.Text = "Preparando"
      ' Returning here happens before the shared MyData, MyCommand and MyAdapter objects are
      ' touched.
      If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
         Return 0
      End If
      ' MyData, MyCommand, MyAdapter and CoN are form-level objects that ActualizaD and
      ' ActualizaClientesFromListados also reuse and replace, so these methods must run one at a
      ' time.
      MyData = New DataTable
      MyCommand.Connection = CoN
      Dim SearchTHIS As String = "select pcode,pventa1,pventa2,pventa3,pventa4,pexiste,pdeposito1,pdeposito2,pdeposito3,pdeposito4,pdeposito5,pdeposito6,pdeposito7,pdeposito8,pdeposito9,pdeposito10,pmoneydif from productos"
      Dim dEndproducto As String = ""
      MyCommand.CommandText = SearchTHIS & " where pden<>3 and plock=0 order by pcode asc;"
      Try
         MyAdapter.SelectCommand = MyCommand
         MyAdapter.Fill(MyData)
         Dim NOF As Integer = 0
         ' The bar is sized to the row count, but the loop assigns pb1.Value = i, so the last
         ' value it reaches is Count - 1.
         pb1.Maximum = MyData.Rows.Count
         For i = 0 To MyData.Rows.Count - 1
            Dim updata As String = ""
            Dim PbaseV1 As Double = Reemplazardecimales(MyData.Rows(i).Item("pventa1").ToString)
            Dim pbaseV2 As Double = Reemplazardecimales(MyData.Rows(i).Item("pventa2").ToString)
            Dim pbaseV3 As Double = Reemplazardecimales(MyData.Rows(i).Item("pventa3").ToString)
            Dim PbaseV4 As Double = Reemplazardecimales(MyData.Rows(i).Item("pventa4").ToString)
            ' The "f" copies hold the final prices that are written; the unsuffixed values stay as
            ' read from the database.
            Dim PbaseV1f As Double = PbaseV1
            Dim pbaseV2f As Double = pbaseV2
            Dim pbaseV3f As Double = pbaseV3
            Dim PbaseV4f As Double = PbaseV4
            ' The combo only changes what goes into the first web price column. For example,
            ' "Precio 3" with pventa1=10 and pventa3=8 writes 8 to both the first and third
            ' columns.
            If cmbtipodeprecio.Text = "Precio 2" Then
               PbaseV1f = pbaseV2
            ElseIf cmbtipodeprecio.Text = "Precio 3" Then
               PbaseV1f = pbaseV3
            ElseIf cmbtipodeprecio.Text = "Precio 4" Then
               PbaseV1f = PbaseV4
            End If
            ' Stock is pexiste plus the ten deposit columns. CDbl throws on an empty or
            ' non-numeric cell, and that jumps to the Catch, which returns 0 even though earlier
            ' rows were already sent.
            Dim pexiste As Double = CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pexiste").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito1").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito2").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito3").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito4").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito5").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito6").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito7").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito8").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito9").ToString))) +
                                    CDbl(Reemplazardecimales(CDbl(MyData.Rows(i).Item("pdeposito10").ToString)))
            Dim pcodpro As String = MyData.Rows(i).Item("pcode").ToString
            ' Val yields 0 for a blank or non-numeric pmoneydif, so the currency code passed to
            ' DevMonedaSTR is then 0.
            Dim PMONEYDIF As Integer = Val(MyData.Rows(i).Item("pmoneydif").ToString)
            Dim valorcmbref As Double = DevMonedaValorcambioInternaDBL(DevMonedaSTR(PMONEYDIF))
            ' The first price is converted from its already-selected value, while prices 2–4 are
            ' converted from the raw pventa values, using the rate of the product's own currency.
            PbaseV1f = PriceInDifMoneyUPS(PbaseV1f, valorcmbref)
            pbaseV2f = PriceInDifMoneyUPS(pbaseV2, valorcmbref)
            pbaseV3f = PriceInDifMoneyUPS(pbaseV3, valorcmbref)
            PbaseV4f = PriceInDifMoneyUPS(PbaseV4, valorcmbref)
            ' A second conversion runs only when the web currency differs from Mone. The code
            ' becomes 1 or 2 when the text matches Monex1 or Monex2, and stays 0 otherwise.
            If cmbmonedainweb.Text <> Mone.ToString Then
               Dim PmonederefAct As Integer = 0
               If cmbmonedainweb.Text = Monex1.ToString Then
                  PmonederefAct = 1
               End If
               If cmbmonedainweb.Text = Monex2.ToString Then
                  PmonederefAct = 2
               End If
               valorcmbref = DevMonedaValorcambioDeCobroDBL(DevMonedaSTR(PmonederefAct))
               PbaseV1f = PriceInDifMoneyDownS(PbaseV1f, valorcmbref)
               pbaseV2f = PriceInDifMoneyDownS(pbaseV2f, valorcmbref)
               pbaseV3f = PriceInDifMoneyDownS(pbaseV3f, valorcmbref)
               PbaseV4f = PriceInDifMoneyDownS(PbaseV4f, valorcmbref)
            End If
            Dim SentecesWEB As String = ""
            updata = ""
            ' Table and column names come straight from the text boxes. Only the product code is
            ' escaped, and amounts are formatted by PrepararMontosDBLparaDB.
            updata = "Update " &
                     txti0.Text.Trim & " SET " &
                     Txtprecio1.Text.Trim & "=" & PrepararMontosDBLparaDB(PbaseV1f) & "," &
                     Txtprecio2.Text.Trim & "=" & PrepararMontosDBLparaDB(pbaseV2f) & "," &
                     Txtprecio3.Text.Trim & "=" & PrepararMontosDBLparaDB(pbaseV3f) & "," &
                     Txtprecio4.Text.Trim & "=" & PrepararMontosDBLparaDB(PbaseV4f) & "," &
                     txtexistencia.Text.Trim & "=" & PrepararMontosDBLparaDB(pexiste) &
                     " where " & txtcode.Text.Trim & "='" & MySqlHelper.EscapeString(pcodpro) & "';"
            ' Each product is sent as its own statement. Failures are counted in NOF, but only nn
            ' is returned.
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, updata) = True Then
               nn = nn + 1
            Else
               NOF = NOF + 1
            End If
            pb1.Value = i
         Next
         ' The local connection is closed on both the normal path and the exception path.
         CN_Close(CoN)
         If nn > 0 Then
            pict2.Image = My.Resources.accept
            lblstatusprod.Text = "Actualizado"
         End If
         Return nn
      Catch ex As Exception
         CN_Close(CoN)
         Return 0
      End Try
   End Function
   ''' <summary>
   ''' Copies every mlinea row with ltipolinea=0 to the remote table named in txtd0. For each code
   ''' it asks VerificarALGO_en_VirtualStore whether the row exists, then sends an INSERT or an
   ''' UPDATE. It returns the count of accepted statements.
   ''' </summary>
   Function ActualizaD() As Integer
      Dim nn As Integer = 0
      pict4.Image = My.Resources._error
      lblstatusdeparta.Text = "Preparando"
      If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
         Return 0
      End If
      MyData = New DataTable()
      MyCommand.Connection = CoN
      Dim SearchTHIS As String = "select * from mlinea where ltipolinea=0 order by llinea asc;"
      MyCommand.CommandText = SearchTHIS
      Try
         MyAdapter.SelectCommand = MyCommand
         MyAdapter.Fill(MyData)
         Dim NOF As Integer = 0
         pb1.Maximum = MyData.Rows.Count
         For i = 0 To MyData.Rows.Count - 1
            Dim upsDE As String = ""
            ' Val turns a non-numeric lcodigo into 0, and that 0 is then used both for the lookup
            ' and in the WHERE clause.
            Dim llinea As Integer = Val(MyData.Rows(i).Item("lcodigo").ToString)
            Dim SiExisteLin As Integer = VerificarALGO_en_VirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, txtd0.Text.Trim, txtd1.Text.Trim, llinea)
            ' A result of exactly 2 selects INSERT; any other value, whatever it means, falls
            ' through to UPDATE.
            If SiExisteLin = 2 Then
               ' The name is cut to 70 characters before escaping, in both branches, so the two
               ' paths store identical text.
               upsDE = "Insert Into " & txtd0.Text.Trim & "(" & txtd1.Text.Trim & "," & txtd2.Text.Trim & ") VALUES(" & Val(MyData.Rows(i).Item("lcodigo").ToString) & ",'" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(i).Item("llinea").ToString, 70)) & "');"
            Else
               upsDE = "Update " & txtd0.Text.Trim & " SET " & txtd2.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Left(MyData.Rows(i).Item("llinea").ToString, 70)) & "' where " & txtd1.Text.Trim & "=" & llinea & ";"
            End If
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, upsDE) = True Then
               nn = nn + 1
            Else
               NOF = NOF + 1
            End If
            pb1.Value = i
         Next
         CN_Close(CoN)
         If nn > 0 Then
            pict4.Image = My.Resources.accept
            lblstatusdeparta.Text = "Actualizado"
         End If
         Return nn
      Catch ex As Exception
         CN_Close(CoN)
         Return 0
      End Try
   End Function
   ''' <summary>
   ''' Rebuilds the five grid columns and fills one grid row per tab-separated line of the log file.
   ''' It returns False if the file is absent or reading fails.
   ''' </summary>
   Private Function Openestadisctis() As Boolean
      db1.Columns.Clear()
      db1.Columns.Add(0, "Fecha")
      db1.Columns.Add(1, "Hora")
      db1.Columns.Add(2, "Actualización")
      db1.Columns.Add(3, "Usuario")
      db1.Columns.Add(4, "Equipo")
      db1.Rows.Clear()
      ' The log name drops the first three characters of LblFecaja and removes the slashes. For
      ' example, "ab/cd/efgh" becomes "cd/efgh" and then "cdefgh", giving
      ' UpdaVirstorLogcdefgh.log.
      Dim serchthisFile As String = RutaMain.ToString & EmpFolder & "Cuentas\" & "UpdaVirstorLog" & Replace(Mid(Main.LblFecaja.Text, 4), "/", "") & ".log"
      ' When the file is missing, the columns are already rebuilt and the rows cleared, so the
      ' grid shows headers only.
      If My.Computer.FileSystem.FileExists(serchthisFile) = False Then
         Return False
      End If
      Dim finalallv As New Text.StringBuilder
      Try
         ' File number 1 is fixed here, and also in ActualizaProductosFromListados and
         ' GuardaConfigAqui, so none of these may overlap.
         FileSystem.FileOpen(1, serchthisFile, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
         Do While FileSystem.EOF(1) = False
            Dim aReader As String = FileSystem.LineInput(1)
            ' Single and double quotes are stripped before splitting, so they never reach the grid
            ' cells.
            aReader = Replace(Replace(aReader, "'", ""), Chr(34), "")
            finalallv.Append(aReader)
            Dim SepLD() As String = Microsoft.VisualBasic.Split(finalallv.ToString, Chr(9))
            db1.Rows.Add(SepLD)
            ' Resetting the builder keeps it to exactly one line per split.
            finalallv.Length = 0
         Loop
         FileSystem.FileClose(1)
         Return True
      Catch ex As Exception
         FileSystem.FileClose(1)
         Return False
      End Try
   End Function
   ''' <summary>
   ''' Reads vstmainProdChange.inf line by line, passing each non-empty line to ActualizaProductos.
   ''' It returns the sum of those results.
   ''' </summary>
   Function ActualizaProductosFromListados() As Integer
      Dim nn As Integer = 0
      pict2.Image = My.Resources._error
      lblstatusprod.Text = "Preparando"
      Dim serchthisFile As String = RutaMain.ToString & EmpFolder & "Servicios\" & "vstmainProdChange.inf"
      ' With no pending file, it returns 1 when the web status reads "En Linea" and 0 otherwise,
      ' so an online caller still sees a nonzero result.
      If My.Computer.FileSystem.FileExists(serchthisFile) = False Then
         If lblstatusweb.Text = "En Linea" Then
            Return 1
         Else
            Return 0
         End If
      End If
      Try
         FileSystem.FileOpen(1, serchthisFile, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
         Dim NOF As Integer = 0
         ' The number of lines is unknown, so the bar uses a fixed maximum of 100 and wraps back
         ' to 1 when it reaches it.
         pb1.Maximum = 100
         Do While FileSystem.EOF(1) = False
            Dim aReader As String = FileSystem.LineInput(1)
            aReader = Replace(Replace(aReader, "'", ""), Chr(34), "")
            If aReader <> "" Then
               NOF = NOF + ActualizaProductos(aReader)
               pb1.Value += 1
               If pb1.Value >= pb1.Maximum Then
                  pb1.Value = 1
               End If
            End If
         Loop
         FileSystem.FileClose(1)
         ' The file is deleted only when the summed result is positive, and deletion errors are
         ' ignored. A file that produced 0, or that could not be deleted, is read again on the
         ' next call.
         If NOF > 0 Then
            pict2.Image = My.Resources.accept
            lblstatusprod.Text = "Actualizado"
            Try
               My.Computer.FileSystem.DeleteFile(serchthisFile)
            Catch ex As Exception
            End Try
         End If
         Return NOF
      Catch ex As Exception
         FileSystem.FileClose(1)
         Return 0
      End Try
   End Function
   ''' <summary>
   ''' Copies active customers (cestado=1) from the local clientes table to the remote table named
   ''' in TxtCustomer. Each customer is matched by crif and inserted or updated. It returns the
   ''' count of accepted statements.
   ''' </summary>
   Function ActualizaClientesFromListados() As Integer
      Dim nn As Integer = 0
      PictCustomers.Image = My.Resources._error
      LblStatusClientes.Text = "Preparando"
      If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then
         Return 0
      End If
      MyData = New DataTable
      MyCommand.Connection = CoN
      Dim SearchTHIS As String = "select cid,crif,cnombre,cdireccion,ctelefono,ccorreo from clientes"
      Dim dEndproducto As String = ""
      ' dEndproducto is empty, so the WHERE clause is just cestado=1.
      MyCommand.CommandText = SearchTHIS & " where cestado=1" & dEndproducto & " order by cnombre asc;"
      Try
         MyAdapter.SelectCommand = MyCommand
         MyAdapter.Fill(MyData)
         Dim NOF As Integer = 0
         pb1.Maximum = MyData.Rows.Count
         For i = 0 To MyData.Rows.Count - 1
            Dim updata As String = ""
            Dim crif As String = MyData.Rows(i).Item("crif").ToString
            Dim upsDE As String = ""
            ' Existence is checked by crif, so two local rows sharing a crif both resolve to the
            ' same remote record.
            Dim SiExisteLin As Integer = VerificarALGO_en_VirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, TxtCustomer.Text.Trim, TxtRifCustomer.Text.Trim, crif)
            If SiExisteLin = 2 Then
               ' INSERT writes crif plus four fields. UPDATE leaves crif as the key and rewrites
               ' the other four. The name is truncated to 100 characters in both branches.
               upsDE = "Insert Into " & TxtCustomer.Text.Trim & "(" & TxtRifCustomer.Text.Trim & "," & TxtNombreCustomer.Text.Trim & "," & TxtDireccCustomer.Text.Trim & "," & TxtPhoneCustomer.Text.Trim & "," & TxtEmalCustomer.Text.Trim & ") VALUES('" &
                  MySqlHelper.EscapeString(MyData.Rows(i).Item("crif").ToString) & "','" &
                  MySqlHelper.EscapeString(Microsoft.VisualBasic.Strings.Left(MyData.Rows(i).Item("cnombre").ToString, 100)) & "','" &
                  MySqlHelper.EscapeString(MyData.Rows(i).Item("cdireccion").ToString) & "','" &
                  MySqlHelper.EscapeString(MyData.Rows(i).Item("ctelefono").ToString) & "','" &
                  MySqlHelper.EscapeString(MyData.Rows(i).Item("ccorreo").ToString) & "');"
            Else
               upsDE = "Update " &
                  TxtCustomer.Text.Trim & " SET " &
                  TxtNombreCustomer.Text.Trim & "='" & MySqlHelper.EscapeString(Microsoft.VisualBasic.Strings.Left(MyData.Rows(i).Item("cnombre").ToString, 100)) & "'," &
                  TxtDireccCustomer.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(i).Item("cdireccion").ToString) & "'," &
                  TxtPhoneCustomer.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(i).Item("ctelefono").ToString) & "'," &
                  TxtEmalCustomer.Text.Trim & "='" & MySqlHelper.EscapeString(MyData.Rows(i).Item("ccorreo").ToString) & "' where " &
                  TxtRifCustomer.Text.Trim & "='" & MySqlHelper.EscapeString(crif) & "';"
            End If
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, upsDE) = True Then
               nn = nn + 1
            Else
               NOF = NOF + 1
            End If
            pb1.Value = i
         Next
         CN_Close(CoN)
         If nn > 0 Then
            PictCustomers.Image = My.Resources.accept
            LblStatusClientes.Text = "Actualizado"
         End If
         Return nn
      Catch ex As Exception
         CN_Close(CoN)
         Return 0
      End Try
   End Function

   ''' <summary>
   ''' Overwrites Rutaprofilemain with five values in the order web, pass, user, database, port,
   ''' followed by five lines holding only "x". OpenConfgAqui reads them back by position, so this
   ''' order must match.
   ''' </summary>
   Function GuardaConfigAqui() As Boolean
      Try
         FileSystem.FileOpen(1, Rutaprofilemain, OpenMode.Output)
         ' The "x" prefix guarantees each line has at least one character; OpenConfgAqui strips it
         ' with Mid(…, 2), so an empty box round-trips as empty.
         FileSystem.PrintLine(1, "x" & txtweb1.Text)
         FileSystem.PrintLine(1, "x" & txtpass1.Text)
         FileSystem.PrintLine(1, "x" & txtuser1.Text)
         FileSystem.PrintLine(1, "x" & txtdatabase1.Text)
         FileSystem.PrintLine(1, "x" & txtport1.Text)
         FileSystem.PrintLine(1, "x")
         FileSystem.PrintLine(1, "x")
         FileSystem.PrintLine(1, "x")
         FileSystem.PrintLine(1, "x")
         FileSystem.PrintLine(1, "x")
         FileSystem.FileClose(1)
         Return True
      Catch ex As Exception
         FileSystem.FileClose(1)
         Return False
      End Try
   End Function
   ''' <summary>
   ''' Loads the five connection fields written by GuardaConfigAqui. It returns False if the file is
   ''' missing or reading fails.
   ''' </summary>
   Function OpenConfgAqui() As Boolean
      If My.Computer.FileSystem.FileExists(Rutaprofilemain) = False Then
         Return False
      End If
      ' The array holds indexes 0 to 15. A file longer than 16 lines raises an index error, which
      ' is caught and yields False.
      Dim aLd(15) As String
      ' FreeFile picks an unused file number here, unlike the fixed number 1 used by the other
      ' readers and writers.
      Dim Numfile As Short = FreeFile()
      Try
         Dim aReader As String
         Dim i As Integer = 0
         FileSystem.FileOpen(Numfile, Rutaprofilemain, OpenMode.Input)
         Do While Not EOF(Numfile)
            aReader = LineInput(Numfile)
            aLd(i) = Mid(aReader, 2)
            i = i + 1
         Loop
         ' Only the first five entries are used. If the file is shorter, the remaining boxes
         ' receive Nothing and show as empty.
         txtweb1.Text = aLd(0)
         txtpass1.Text = aLd(1)
         txtuser1.Text = aLd(2)
         txtdatabase1.Text = aLd(3)
         txtport1.Text = aLd(4)
         FileSystem.FileClose(Numfile)
         Return True
      Catch ex As Exception
         FileSystem.FileClose(Numfile)
         Return False
      End Try
   End Function
End Class

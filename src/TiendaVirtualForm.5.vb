' Saves the web-store table and column names held in this form's controls to a text file, reads
' them back by line position, and falls back to built-in names when no file exists. The same
' controls supply the names for generated CREATE TABLE statements and for DROP TABLE calls, which
' run through CrearVariosVirtualStore using the store connection fields. The example button must
' run first: it fills the lblsql labels and enables the create and drop buttons. Link clicks are
' passed to ActualizarX as fixed numbers.
Imports MySql.Data.MySqlClient
Partial Public Class TiendaVirtualForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the mapping as a fixed-layout text file of 69 lines, each value prefixed with "x".
    ''' OpenConfgB reads it back purely by line position, so the order and count of PrintLine calls
    ''' here must match the indices used there. Returns True once the file is closed, and False if
    ''' any step throws.
    ''' </summary>
    Function GuardaConfigB() As Boolean

        Try
            ' Uses the hard-coded file number 1 rather than FreeFile, so nothing else may hold
            ' that number open at this moment. OpenMode.Output truncates any existing file.
            FileOpen(1, RutaprofilemainSet, OpenMode.Output)

            PrintLine(1, "x" & txtp0.Text)
            PrintLine(1, "x" & txtp1.Text)
            PrintLine(1, "x" & txtp2.Text)
            PrintLine(1, "x" & txtp3.Text)
            PrintLine(1, "x" & txtp4.Text)
            PrintLine(1, "x" & txtp5.Text)
            PrintLine(1, "x" & cmbmonedainweb.Text)

            ' Fourteen placeholder lines fill positions 7 to 20, which OpenConfgB skips, so the
            ' product block starts at index 21.
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")

            ' Positions 21 to 39 hold the product table and its columns. Prices 2 to 4 sit at 37
            ' to 39, after the warranty column.
            PrintLine(1, "x" & txti0.Text)
            PrintLine(1, "x" & txtcode.Text)
            PrintLine(1, "x" & txtdescribe.Text)
            PrintLine(1, "x" & txtdepartamento.Text)
            PrintLine(1, "x" & txtsubdepart.Text)
            PrintLine(1, "x" & txtclasifica.Text)
            PrintLine(1, "x" & txtmarca.Text)
            PrintLine(1, "x" & txtextras.Text)
            PrintLine(1, "x" & Txtprecio1.Text)
            PrintLine(1, "x" & txtexistencia.Text)
            PrintLine(1, "x" & txttax.Text)
            PrintLine(1, "x" & cmbtipodeprecio.Text)
            PrintLine(1, "x" & txtobserva.Text)
            PrintLine(1, "x" & txtum.Text)
            PrintLine(1, "x" & txtref.Text)
            PrintLine(1, "x" & txtgarantia.Text)
            PrintLine(1, "x" & Txtprecio2.Text)
            PrintLine(1, "x" & Txtprecio3.Text)
            PrintLine(1, "x" & Txtprecio4.Text)

            ' Placeholders at positions 40 and 41, so the orders table name lands at index 42.
            PrintLine(1, "x")
            PrintLine(1, "x")

            ' Positions 42 to 49 hold the orders table and its columns.
            PrintLine(1, "x" & TxtTablaPedidos.Text)
            PrintLine(1, "x" & Txtidepedido.Text)
            PrintLine(1, "x" & TxtidentificaclientePedido.Text)
            PrintLine(1, "x" & TxtclientePedido.Text)
            PrintLine(1, "x" & TxtDirePedido.Text)
            PrintLine(1, "x" & TxtPhonePedido.Text)
            PrintLine(1, "x" & TxtEmailPedido.Text)
            PrintLine(1, "x" & TxtVendedorPedido.Text)

            ' Positions 50 to 54 hold the order-item table and its columns. The bare "x" after
            ' them is position 55, which is skipped on load.
            PrintLine(1, "x" & txte0.Text)
            PrintLine(1, "x" & txtecode.Text)
            PrintLine(1, "x" & txtecantidad.Text)
            PrintLine(1, "x" & txteprecio.Text)
            PrintLine(1, "x" & txtepedido.Text)
            PrintLine(1, "x")

            ' Positions 56 to 58 hold the departments block, and 59 to 65 the customers block.
            PrintLine(1, "x" & txtd0.Text)
            PrintLine(1, "x" & txtd1.Text)
            PrintLine(1, "x" & txtd2.Text)

            PrintLine(1, "x" & TxtCustomer.Text)
            PrintLine(1, "x" & TxtIdCustomer.Text)
            PrintLine(1, "x" & TxtRifCustomer.Text)
            PrintLine(1, "x" & TxtNombreCustomer.Text)
            PrintLine(1, "x" & TxtDireccCustomer.Text)
            PrintLine(1, "x" & TxtPhoneCustomer.Text)
            PrintLine(1, "x" & TxtEmalCustomer.Text)

            ' Three trailing placeholders (66 to 68) bring the file to 69 lines, within the 73
            ' slots OpenConfgB reserves.
            PrintLine(1, "x")
            PrintLine(1, "x")
            PrintLine(1, "x")
            FileClose(1)
            Return True
        Catch ex As Exception
            ' Also closes the file on failure, so file number 1 is released for the next save.
            FileClose(1)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the mapping written by GuardaConfigB back into the controls. Returns False both when
    ''' the file is missing (after filling in defaults) and when reading fails, and True only after
    ''' a complete read.
    ''' </summary>
    Function OpenConfgB() As Boolean
        If Not My.Computer.FileSystem.FileExists(RutaprofilemainSet) Then

            GetDefault()

            Return False
        End If
        ' Reserves 73 slots (0 to 72). A file with more lines raises an index error inside the
        ' Try, and the method returns False before any control is changed.
        Dim arCatL(72) As String
        Dim archivoO As Short

        ' FreeFile picks an unused file number, unlike the fixed number 1 used when saving.
        archivoO = FreeFile()
        Try

            Dim i As Integer = 0


            ' ruta archivo que desea abrir
            FileOpen(archivoO, RutaprofilemainSet, OpenMode.Input)
            Do While Not EOF(archivoO) ' hace el bucle hasta el final del archivo
                ' Mid from position 2 drops the one-character prefix written on save, so
                ' "xw_products" becomes "w_products". Line i always goes to slot i.
                arCatL(i) = Mid(LineInput(archivoO), 2)

                i += 1
            Loop
            ' In a shorter file, the missing slots are still Nothing, so the matching controls end
            ' up with no text instead of keeping their earlier values.
            txtp0.Text = arCatL(0)
            txtp1.Text = arCatL(1)
            txtp2.Text = arCatL(2)
            txtp3.Text = arCatL(3)
            txtp4.Text = arCatL(4)
            txtp5.Text = arCatL(5)

            cmbmonedainweb.Text = arCatL(6)

            ' Index 21 onward skips the placeholder slots 7 to 20.
            txti0.Text = arCatL(21)
            txtcode.Text = arCatL(22)
            txtdescribe.Text = arCatL(23)
            txtdepartamento.Text = arCatL(24)
            txtsubdepart.Text = arCatL(25)
            txtclasifica.Text = arCatL(26)
            txtmarca.Text = arCatL(27)
            txtextras.Text = arCatL(28)
            Txtprecio1.Text = arCatL(29)
            txtexistencia.Text = arCatL(30)
            txttax.Text = arCatL(31)
            cmbtipodeprecio.Text = arCatL(32)
            txtobserva.Text = arCatL(33)
            txtum.Text = arCatL(34)
            txtref.Text = arCatL(35)
            txtgarantia.Text = arCatL(36)
            Txtprecio2.Text = arCatL(37)
            Txtprecio3.Text = arCatL(38)
            Txtprecio4.Text = arCatL(39)

            ' Slots 40 and 41 are placeholders and are skipped.
            TxtTablaPedidos.Text = arCatL(42)

            Txtidepedido.Text = arCatL(43)
            TxtidentificaclientePedido.Text = arCatL(44)
            TxtclientePedido.Text = arCatL(45)
            TxtDirePedido.Text = arCatL(46)
            TxtPhonePedido.Text = arCatL(47)
            TxtEmailPedido.Text = arCatL(48)
            TxtVendedorPedido.Text = arCatL(49)

            txte0.Text = arCatL(50)
            txtecode.Text = arCatL(51)
            txtecantidad.Text = arCatL(52)
            txteprecio.Text = arCatL(53)
            txtepedido.Text = arCatL(54)

            ' Slot 55 is a placeholder between the item block and the department block.
            txtd0.Text = arCatL(56)
            txtd1.Text = arCatL(57)
            txtd2.Text = arCatL(58)

            TxtCustomer.Text = arCatL(59)
            TxtIdCustomer.Text = arCatL(60)
            TxtRifCustomer.Text = arCatL(61)
            TxtNombreCustomer.Text = arCatL(62)
            TxtDireccCustomer.Text = arCatL(63)
            TxtPhoneCustomer.Text = arCatL(64)

            TxtEmalCustomer.Text = arCatL(65)


            FileClose(archivoO)
            Return True
        Catch ex As Exception
            FileClose(archivoO)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Fills every mapping control with built-in table and column names. OpenConfgB calls it when
    ''' no saved file exists, and the currency combo takes Mone's text.
    ''' </summary>
    Sub GetDefault()

        txtp0.Text = "w_settings"
        txtp1.Text = "wmone_main"
        txtp2.Text = "wmone_a"
        txtp3.Text = "wmone_b"
        txtp4.Text = "wexchang_a"
        txtp5.Text = "wexchang_b"

        cmbmonedainweb.Text = Mone.ToString

        txti0.Text = "w_products"
        txtcode.Text = "wpcode"
        txtdescribe.Text = "wdesc"
        txtdepartamento.Text = "wdepart"
        txtsubdepart.Text = "wsubdepart"
        txtclasifica.Text = "wclasifica"
        txtmarca.Text = "wmarca"
        txtextras.Text = "wextras"
        Txtprecio1.Text = "wprice"
        Txtprecio2.Text = "wprice2"
        Txtprecio3.Text = "wprice3"
        Txtprecio4.Text = "wprice4"
        txtexistencia.Text = "wexiste"
        txttax.Text = "wtax"
        cmbtipodeprecio.Text = "Precio 1"
        txtobserva.Text = "wdetails"
        txtum.Text = "wmedida"
        txtref.Text = "wref"
        txtgarantia.Text = "wgarantia"

        TxtTablaPedidos.Text = "w_pedidos"

        Txtidepedido.Text = "widpedido"
        TxtidentificaclientePedido.Text = "wcicust"
        TxtclientePedido.Text = "wnamecust"
        TxtDirePedido.Text = "wdircust"
        TxtPhonePedido.Text = "wphonecust"
        TxtEmailPedido.Text = "wemailcust"
        TxtVendedorPedido.Text = "wsealerfromweb"

        ' The item table reuses the column names wpcode and wprice from the product table. They
        ' live in different tables, so they do not clash.
        txte0.Text = "w_ipedidos"
        txtecode.Text = "wpcode"
        txtecantidad.Text = "wpqty"
        txteprecio.Text = "wprice"
        txtepedido.Text = "wpediditems"



        txtd0.Text = "w_departa"
        txtd1.Text = "wid"
        txtd2.Text = "wdepart"
        TxtCustomer.Text = "w_customers"
        TxtIdCustomer.Text = "widcustomer"

        TxtRifCustomer.Text = "wrifcustomer"

        TxtNombreCustomer.Text = "wnamecustomer"

        TxtDireccCustomer.Text = "wdircustomer"

        TxtPhoneCustomer.Text = "wphonecustomer"

        TxtEmalCustomer.Text = "wemailcustomer"
    End Sub

    ''' <summary>
    ''' Restores the toolbar after passing True to DesbloquearaQUI: save and cancel are turned off,
    ''' and modify and connect are turned on.
    ''' </summary>
    Private Sub Tlcancel_Click(sender As Object, e As EventArgs) Handles tlcancel.Click
        DesbloquearaQUI(True)
        tlsave.Enabled = False
        tlcancel.Enabled = False
        tlmodif.Enabled = True
        tlconect.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds one CREATE TABLE statement per store table from the current mapping names. Each
    ''' statement goes into its own lblsql label, which tlreplicar later executes, and is also
    ''' appended with a heading to txtsqlcosas as a readable preview. Clearing the labels first
    ''' means only freshly built statements can run.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tlexample.Click
        txtsqlcosas.Text = ""

        txtsqlcosas.Text += "//Ejemplos de las tablas en el servidor Web" & vbNewLine

        lblsql1.Text = ""
        lblsql2.Text = ""
        lblsql3.Text = ""
        lblsql4.Text = ""
        lblsql5.Text = ""
        LblSql6.Text = ""

        ' The settings table stores currencies as integer ids and exchange rates as DOUBLE. Right
        ' after creating it, tlreplicar inserts one row of that shape.
        txtsqlcosas.Text += "//TABLA DE PARAMETROS DE CONFIGURACIÓN  (las monedas deben ser valor numericos 0 para moneda principal, 1 para moneda secundaria, double para valores monetarios)" & vbNewLine
        ' With the default names this gives "CREATE TABLE w_settings(wmone_main INT,wmone_a
        ' INT,wmone_b INT,wexchang_a DOUBLE,wexchang_b DOUBLE)".
        lblsql1.Text = "CREATE TABLE " & txtp0.Text.Trim & "(" & txtp1.Text.Trim & " INT," & txtp2.Text.Trim & " INT," & txtp3.Text.Trim & " INT," & txtp4.Text.Trim & " DOUBLE," & txtp5.Text.Trim & " DOUBLE)"
        txtsqlcosas.Text += vbNewLine & lblsql1.Text & vbNewLine & vbNewLine
        txtsqlcosas.Text += "//TABLA DE Productos (Impuestos del 0 al 5 exento 0, tax 1, tax 2,etc.. Depart solo Id, moneda solo numerico 0 moneda ppal, 1 moneda b, etc.)" & vbNewLine
        ' Only the product code is a primary key. Names are trimmed but otherwise inserted
        ' verbatim, so each must be a plain identifier for the statement to parse.
        lblsql2.Text = "CREATE TABLE " & txti0.Text.Trim & "(" & txtcode.Text.Trim & " VARCHAR(15) PRIMARY KEY NOT NULL," & txtdescribe.Text.Trim & " VARCHAR(200)," & txtdepartamento.Text.Trim & " VARCHAR(70)," & txtsubdepart.Text.Trim & " VARCHAR(70)," & txtclasifica.Text.Trim & " VARCHAR(70)," & txtmarca.Text.Trim & " VARCHAR(70)," & txtextras.Text.Trim & " VARCHAR(100)," & Txtprecio1.Text.Trim & " DOUBLE," & Txtprecio2.Text.Trim & " DOUBLE," & Txtprecio3.Text.Trim & " DOUBLE," & Txtprecio4.Text.Trim & " DOUBLE," & txtexistencia.Text.Trim & " DOUBLE," & txttax.Text.Trim & " INT," & txtobserva.Text.Trim & " VARCHAR(250)," & txtum.Text.Trim & " INT," & txtref.Text.Trim & " VARCHAR(15)," & txtgarantia.Text.Trim & " VARCHAR(50))"
        txtsqlcosas.Text += vbNewLine & lblsql2.Text & vbNewLine & vbNewLine

        txtsqlcosas.Text += "//TABLA DE Pedidos del Cliente ()" & vbNewLine
        lblsql3.Text = "CREATE TABLE " & TxtTablaPedidos.Text.Trim & "(" & Txtidepedido.Text.Trim & " INT AUTO_INCREMENT primary key NOT NULL," & TxtidentificaclientePedido.Text.Trim & " VARCHAR(15)," & TxtclientePedido.Text.Trim & " VARCHAR(100)," & TxtDirePedido.Text.Trim & " VARCHAR(150)," & TxtPhonePedido.Text.Trim & " VARCHAR(70)," & TxtEmailPedido.Text.Trim & " VARCHAR(100)," & TxtVendedorPedido.Text.Trim & " VARCHAR(70))"
        txtsqlcosas.Text += vbNewLine & lblsql3.Text & vbNewLine & vbNewLine


        txtsqlcosas.Text += "//TABLA DE Items Del Pedido ()" & vbNewLine
        ' The item statement goes into lblsql5 and the departments statement into lblsql4, so
        ' label numbers do not follow the preview order. tlreplicar runs them in the same
        ' items-then-departments order.
        lblsql5.Text = "CREATE TABLE " & txte0.Text.Trim & "(" & txtecode.Text.Trim & " VARCHAR(15)," & txtecantidad.Text.Trim & " DOUBLE," & txteprecio.Text.Trim & " DOUBLE," & txtepedido.Text.Trim & " INT)"
        txtsqlcosas.Text += vbNewLine & lblsql5.Text & vbNewLine & vbNewLine

        txtsqlcosas.Text += "//TABLA DE DEPARTAMENTOS ()" & vbNewLine
        ' With the default names this gives "CREATE TABLE w_departa(wid INT,wdepart VARCHAR(70))".
        lblsql4.Text = "CREATE TABLE " & txtd0.Text.Trim & "(" & txtd1.Text.Trim & " INT," & txtd2.Text.Trim & " VARCHAR(70))"
        txtsqlcosas.Text += vbNewLine & lblsql4.Text & vbNewLine & vbNewLine


        txtsqlcosas.Text += "//TABLA DE Clientes ()" & vbNewLine
        LblSql6.Text = "CREATE TABLE " & TxtCustomer.Text.Trim & "(" & TxtIdCustomer.Text.Trim & " INT AUTO_INCREMENT primary key NOT NULL," & TxtRifCustomer.Text.Trim & " VARCHAR(15)," & TxtNombreCustomer.Text.Trim & " VARCHAR(100)," & TxtDireccCustomer.Text.Trim & " VARCHAR(150)," & TxtPhoneCustomer.Text.Trim & " VARCHAR(70)," & TxtEmalCustomer.Text.Trim & " VARCHAR(100))"
        txtsqlcosas.Text += vbNewLine & LblSql6.Text & vbNewLine & vbNewLine

        ' Executing and dropping are offered only after a preview exists.
        tlreplicar.Enabled = True
        tlkillall.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the generated statements against the connection given by txtweb1, txtuser1, txtport1,
    ''' txtpass1 and txtdatabase1, once Seguro(103, ...) has left HrespA True. Each statement runs
    ''' independently, so one failure does not stop the rest.
    ''' </summary>
    Private Sub tlreplicar_Click(sender As Object, e As EventArgs) Handles tlreplicar.Click
        If txtsqlcosas.Text = "" Then Exit Sub

        Seguro(103, "Redefinir datos de Tienda Virtual")
        If HrespA = False Then Exit Sub
        Dim in1sert As Short = 0
        ' The settings table counts only if both its creation and its first row insert succeed. A
        ' created table whose insert fails adds nothing to the count.
        If lblsql1.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, lblsql1.Text) Then
                ' The row holds the DevMonedaID ids of the three currencies and the two exchange
                ' rates formatted by PrepararMontosDBLparaDB.
                Dim In00sert As String = "Insert Into " & txtp0.Text.Trim & "(" & txtp1.Text.Trim & "," & txtp2.Text.Trim & "," & txtp3.Text.Trim & "," & txtp4.Text.Trim & "," & txtp5.Text.Trim & ") VALUES(" & DevMonedaID(Mone.ToString) & "," & DevMonedaID(Monex1.ToString) & "," & DevMonedaID(Monex2.ToString) & "," & PrepararMontosDBLparaDB(Vmonexa1) & "," & PrepararMontosDBLparaDB(Vmonexa2) & ");"
                If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1
            End If
        End If

        If lblsql2.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, lblsql2.Text) Then in1sert += 1
        End If
        If lblsql3.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, lblsql3.Text) Then in1sert += 1
        End If
        If lblsql5.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, lblsql5.Text) Then in1sert += 1
        End If
        If lblsql4.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, lblsql4.Text) Then in1sert += 1
        End If
        If LblSql6.Text <> "" Then
            If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, LblSql6.Text) Then in1sert += 1
        End If

        ' The count is at most 6. For example, if the settings insert fails and the other five
        ' tables are created, the message reports 5.
        If in1sert > 0 Then
            MsgBox("Creadas " & in1sert & " Tablas en la tienda Satisfcatoriamente", MsgBoxStyle.Information, "Proceso Cumplido")
        Else
            MsgBox("No se pudieron crear las tablas en la tienda", MsgBoxStyle.Exclamation, "Proceso incompleto")
        End If
        ' Clearing the labels and disabling this button forces a new preview before another run.
        ' txtsqlcosas is left as it is, so tlkillall stays usable.
        tlreplicar.Enabled = False
        lblsql1.Text = ""
        lblsql2.Text = ""
        lblsql3.Text = ""
        lblsql4.Text = ""
        lblsql5.Text = ""
        LblSql6.Text = ""
    End Sub

    ''' <summary>
    ''' Drops the six store tables by the names currently in the mapping controls, not from the
    ''' lblsql labels, so it still works after tlreplicar has cleared them. Requires a non-empty
    ''' preview and confirmation through Seguro and HrespA.
    ''' </summary>
    Private Sub Tlkillall_Click(sender As Object, e As EventArgs) Handles tlkillall.Click
        If txtsqlcosas.Text = "" Then Exit Sub
        Seguro(103, "Eliminar todos los datos de la tienda virtual")
        If HrespA = False Then Exit Sub

        Dim in1sert As Short = 0

        ' Each DROP runs on its own. A missing table fails only that one call, and the final count
        ' shows how many drops succeeded, from 0 to 6.
        Dim In00sert As String = "Drop table " & txtp0.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        In00sert = "Drop table " & txti0.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        In00sert = "Drop table " & TxtTablaPedidos.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        In00sert = "Drop table " & txte0.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        In00sert = "Drop table " & TxtCustomer.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        In00sert = "Drop table " & txtd0.Text.Trim & ";"
        If CrearVariosVirtualStore(txtweb1.Text, txtuser1.Text, txtport1.Text, txtpass1.Text, txtdatabase1.Text, In00sert) Then in1sert += 1

        If in1sert > 0 Then
            MsgBox("Eliminadas " & in1sert & " Tablas en la tienda Satisfcatoriamente", MsgBoxStyle.Information, "Proceso Cumplido")
        Else
            MsgBox("No se pudieron eliminar las tablas en la tienda", MsgBoxStyle.Exclamation, "Proceso incompleto")
        End If

        ' Only this button is disabled. The example handler enables it again.
        tlkillall.Enabled = False
    End Sub

    ''' <summary>
    ''' Each link label calls ActualizarX with a fixed number, and the numbers do not follow the
    ''' control names: LinkLabel3 passes 2, LinkLabel2 passes 3, and LinkLabel6 and LinkLabel7 pass
    ''' 5 and 6. Match by the handler, not by the name.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ActualizarX(1)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ActualizarX(2)
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ActualizarX(3)
    End Sub
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ActualizarX(4)
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        ActualizarX(5)
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        ActualizarX(6)
    End Sub

    Private Sub LinkCustomers_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkCustomers.LinkClicked
        ActualizarX(7)
    End Sub


End Class

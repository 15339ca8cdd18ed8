Partial Module ModMain

    ''' <summary>
    ''' Single gate for staff functions, keyed by CodEA. Each branch sets a label for the log and
    ''' asks ValidarPrivilegios. On denial it shows a message and returns False. When access is
    ''' granted, a branch either only raises the flag, opens its own screen, or runs a one-off
    ''' operation: code 4 resets the business day and code 26 deletes the database. Only the
    ''' flag-only branches return True. Branches that open a screen or run an operation return False
    ''' even when granted, so callers cannot read False as denial alone.
    ''' </summary>
    Friend Function Seguridad(ByVal CodEA As Short, ByVal edescribe As String) As Boolean
        ' Rta holds the function label that the final log line writes just before edescribe in
        ' parentheses, with no separator between them. For example, a granted call with code 2 and
        ' edescribe "menu" logs "Inventario(menu)". Code 7 logs "Proveedores (menu)" because that
        ' label ends in a space. Code 4 is the only branch that extends the label after the
        ' privilege check.
        Dim Rta As String = ""
        ' HrespA is module-level state. Clearing it first keeps a True from an earlier call from
        ' being returned for a code whose branch never sets it.
        HrespA = False
        ' The ElseIf chain tests CodEA against one constant per branch, from 1 up to 121. No
        ' constant repeats, so at most one branch runs per call. CodEA is a Short, so any value
        ' outside that run skips every block and goes straight to the log line. So do 67 and 81,
        ' which have no branch of their own.
        If CodEA = 1 Then
            ' The label is set before the privilege check, but it is only used by the log line,
            ' which a denial never reaches.
            Rta = "Configuración"
            ' ValidarPrivilegios gets the same CodEA that chose the branch, so the branch number
            ' is also the privilege number being checked. Renumbering a branch changes which
            ' privilege guards it. In each branch that has a body, this check runs before any
            ' screen opens or any data changes.
            If ValidarPrivilegios(CodEA) = False Then
                ' The denial message has the same text and title in every branch, so the user is
                ' not told which function was refused. The log line is skipped too, so this method
                ' keeps no record of which code was denied. MsgBox blocks until the box is
                ' dismissed, and its result is ignored.
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                ' Jumping to salir2 skips both the log line and the assignment to Seguridad. A
                ' denial therefore returns the Boolean default False, and denied attempts never
                ' reach the log file. Every branch below repeats this check and jump.
                GoTo salir2
            End If
            ' Flag-only branch: nothing happens here beyond the True result. The caller must do
            ' the guarded action itself and only when this returns True.
            HrespA = True
        ElseIf CodEA = 2 Then
            ' Code 2 opens invent inside Main instead of returning True. A caller gets False on
            ' both grant and denial, so it cannot use the result to decide whether to open that
            ' screen itself.
            Rta = "Inventario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Screen-opening branches leave HrespA False, so a granted call still returns False.
            ' Show is non-modal and returns at once, so the log line is written as the window
            ' appears.
            invent.MdiParent = Main
            ' The screen branches are 2, 3, 18, 34, 40, 53, 70, 80 and 97, plus 28 after a Yes.
            ' Each of them assigns MdiParent before Show, so every such window opens as a child of
            ' Main.
            invent.Show()
        ElseIf CodEA = 3 Then
            ' Code 3 follows the same pattern as code 2, for usuariosf: label, privilege check,
            ' then the window shown inside Main, with a False result.
            Rta = "Lista de Usuarios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            usuariosf.MdiParent = Main
            usuariosf.Show()
        ElseIf CodEA = 4 Then
            ' Code 4 is the only branch that builds and runs an SQL statement in this method. A
            ' granted call ends in one of two ways: the program stops, or the call returns False
            ' with a failure suffix on its label.
            Rta = "Reiniciar fecha de programa"
            ' The check comes before the UPDATE, so a refused user never reaches dailydat and the
            ' caption keeps its current date.
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' The caption changes only after the update succeeds. If CrearVarios fails, the caption
            ' keeps its previous date, so the log line takes its date and monthly file name from it.
            ' The UPDATE has no filter, so it marks every row of dailydat with destadodia=0 and
            ' today's date in dfecha1. The program ends only when CrearVarios returns True.
            ' Otherwise this branch shows an error, logs the attempt as not completed, and
            ' returns False.
            If CrearVarios("UPDATE dailydat SET destadodia=0, dfecha1='" & FechaFormatedYMD(Today.Date) & "';", 0) Then
                ' The caption is set before UpdateHeres runs, so anything UpdateHeres reads from
                ' LblFecaja already sees the new date. Today.Date is a Date, and the assignment
                ' turns it into text using the current culture. Both steps finish before the
                ' closing message and End.
                Main.LblFecaja.Text = Today.Date
                Main.UpdateHeres()
                ' The End statement after this message stops the program at once. For a successful
                ' reset, neither the log line nor the return value below is ever reached, and the
                ' program has to be started again.
                MsgBox("¡Día Iniciado Satisfactoriamente!" & vbNewLine & "¡El programa se cerrará!", vbInformation, "Problema corregido")
                End
            Else
                ' With the suffix, a failed reset called with edescribe "menu" is logged as
                ' "Reiniciar fecha de programa - no completado(menu)". The usual final log line
                ' records it, dated by the unchanged caption.
                Rta = Rta & " - no completado"
                ' After this message, control leaves the If chain and reaches the log line. HrespA
                ' is never set in this branch, so the call returns False, the same value a denial
                ' gives.
                MsgBox("No se pudo reiniciar la fecha del programa", vbExclamation, "Reiniciar fecha de programa")
            End If
        ElseIf CodEA = 5 Then
            ' Code 5 is a flag-only branch like code 1. A granted call returns True, and changing
            ' the client data is left entirely to the caller.
            Rta = "Modificar datos del Cliente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 6 Then
            ' Codes 6, 24 and 85 always open a modal dialog with ShowDialog. All three return
            ' False when granted and write their log line only after the dialog closes.
            Rta = "Servidor de Datos Global"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' ShowDialog blocks until the user closes the dialog. The log line and its time of day
            ' are written afterwards, not at the moment access was granted.
            ConfRut.ShowDialog()
        ElseIf CodEA = 7 Then
            ' Codes 7 through 17 are all flag-only, so each granted call returns True and does
            ' nothing else here. This label ends with a space, as does code 8's, so their log
            ' entries show a gap before the parenthesis.
            Rta = "Proveedores "
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 8 Then
            Rta = "Eliminar Proveedor "
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 9 Then
            ' Nothing is deleted by this method for code 9. The True result is all it produces,
            ' and the caller must check for True before removing anything.
            Rta = "Eliminar producto"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 10 Then
            Rta = "Relacionado a Compras de productos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 11 Then
            ' Code 11 covers authorising inventory adjustments. It is a different privilege number
            ' from codes 14 and 60, whose labels also mention adjustments, so each caller must
            ' pass the exact code whose privilege it needs.
            Rta = "Autorizar Ajustes de inventarios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 12 Then
            ' Codes 12 and 65 both carry transfer labels, but they are checked as separate
            ' privilege numbers. Passing one check says nothing about the other.
            Rta = "Traslado entre depositos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 13 Then
            ' The labels of codes 13, 22, 110 and 111 all mention cash funds or operators. Each is
            ' still its own privilege number, passed straight to ValidarPrivilegios.
            Rta = "Ingresar a Caja, Fondos y Operadores"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 14 Then
            Rta = "Ingresar a Traslados o ajustes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 15 Then
            Rta = "Editar Precio Manualmente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 16 Then
            Rta = "Fijar o quitar Precio fijo por Equipos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 17 Then
            Rta = "Reporte de Ventas diarias y Documentos por Facturar"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 18 Then
            Rta = "Ingresar a Vendedores y comisiones"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Code 18 is a screen branch. Vendedores opens inside Main, and the call returns False
            ' even though access was granted.
            Vendedores.MdiParent = Main
            Vendedores.Show()
        ElseIf CodEA = 19 Then
            Rta = "Entrada de existencias"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 20 Then
            Rta = "Relacionad con clientes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 21 Then
            Rta = "a favor en pagos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 22 Then
            Rta = "Valida Operador - Ingreso de Caja y Operador"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 23 Then
            ' Code 23 (quotations) and code 87 (turning a quotation into a sales order) are
            ' separate privileges. Both are flag-only, so each returns True on its own check.
            Rta = "Cotizaciones y Presupuestos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 24 Then
            ' Code 24 returns False whether the user acts inside Devolucion or closes it at once.
            ' The result says nothing about what happened in the dialog.
            Rta = "Devoluciones Notas de credito - Usuario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Modal like code 6: the log line waits until this dialog closes, and the call returns
            ' False afterwards.
            Devolucion.ShowDialog()
        ElseIf CodEA = 25 Then
            ' This label also ends in a space, so as with codes 7 and 8 its log entry has a gap
            ' before the parenthesis. The branch itself is flag-only.
            Rta = "Abrir Cajon/Torniquete "
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 26 Then
            ' Code 26 passes two gates in order: first the privilege check, then the Yes/No
            ' confirmation below. Dkill_dBase runs only after both.
            Rta = "Eliminar Base de Datos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' The promised record is the log line at the end of the function. It is written only
            ' after a Yes. Answering No jumps to salir2, so a declined deletion leaves no log
            ' entry and returns False.
            Dim Hrpt3 As Short = MsgBox("¡Quedará un registro almacenado de esta operación!" & _
                         vbNewLine & "¿Desea continuar con la eliminación?", vbInformation + vbYesNo, "Eliminar Base de Datos")
            ' Hrpt3 is declared separately in codes 26, 27 and 28. Each Dim is local to its own
            ' ElseIf block, so the three never share a value or clash by name.
            If Hrpt3 = vbNo Then GoTo salir2
            ' DBGlobal is passed as it stands at call time. The log line below is written whether
            ' or not Dkill_dBase reports success; only the confirmation message depends on it.
            If Dkill_dBase(DBGlobal) Then
                ' vbSystemModal keeps this box above other windows until it is dismissed. Only a
                ' True from Dkill_dBase produces a message; a False gives the user no notice here.
                MsgBox("Base de Datos Eliminada Satisfactoriamente", vbInformation + vbSystemModal, "MySql DB")
            End If
        ElseIf CodEA = 27 Then
            ' Code 27 asks with a question icon, while code 26 confirms with the information icon.
            ' In code 27 the answer only decides whether AvancedDB opens.
            Rta = "Funciones avanzadas de Base de Datos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' A No here does not jump to salir2, unlike the deletion branch. The entry is still
            ' logged as granted even though the dialog never opens.
            Dim Hrpt3 As Short = MsgBox("¿Esta seguro que desea ingresar a esta función?", vbQuestion + vbYesNo, "Avanzado de Base de Datos")
            ' HrespA stays False under either answer, so code 27 returns False whether or not the
            ' dialog was opened.
            If Hrpt3 = vbYes Then
                ' ShowDialog is modal, so the log line and its time of day are written only after
                ' this dialog closes.
                AvancedDB.ShowDialog()
            End If
        ElseIf CodEA = 28 Then
            ' Code 28 follows the same pattern as code 27, but it opens a non-modal child window
            ' of Main instead of a modal dialog.
            Rta = "Importar Base de datos desde archivo"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' As with code 27, a No still falls through to the log line. A Yes opens the import
            ' screen without waiting, so the entry is logged before any import happens.
            Dim Hrpt3 As Short = MsgBox("¿Esta seguro de realizar esta operación?", vbQuestion + vbYesNo, "Importar Base de Datos")
            ' So code 28 returns False in all three outcomes: denial, No, and Yes.
            If Hrpt3 = vbYes Then
                ' The MDI parent must be set before Show so the window opens inside Main instead
                ' of as a separate top-level window.
                ImportProdfromfiles.MdiParent = Main
                ImportProdfromfiles.Show()
            End If
        ElseIf CodEA = 29 Then
            Rta = "Eliminar Deuda de cliente sin reflejar"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 30 Then
            Rta = "Exportar Lista de Precios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 31 Then
            ' Codes 31, 32 and 33 cover opening, changing and removing expenses. Each is checked
            ' on its own number, and all three are flag-only.
            Rta = "Abrir gastos y servicios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 32 Then
            Rta = "Modificar Gastos y Servicios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 33 Then
            Rta = "Eliminar Gasto del listado"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 34 Then
            Rta = "Productos de Servicios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Code 34 opens iServicios inside Main and returns False. Code 35, just below, is a
            ' flag-only code whose label is about removing a service.
            iServicios.MdiParent = Main
            iServicios.Show()
        ElseIf CodEA = 35 Then
            Rta = "Eliminar Servicio"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 36 Then
            Rta = "Edición avanzada de inventarios o Servicios"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 37 Then
            Rta = "Reportes generales"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 38 Then
            Rta = "Libros de Venta, Compras y Resumen"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 39 Then
            ' Codes 39 and 40 work differently: 39 only returns True, while 40 opens grupos itself
            ' and returns False.
            Rta = "Modificar grupo de clientes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 40 Then
            Rta = "Grupo de clientes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' The caption is assigned on every open, so this screen always shows this title when
            ' reached through code 40.
            grupos.Text = "Grupo de clientes"
            grupos.MdiParent = Main
            grupos.Show()
        ElseIf CodEA = 41 Then
            ' Codes 41 through 52 are all flag-only. None of them opens a screen or changes data
            ' inside this method.
            Rta = "Autorizar descuentos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 42 Then
            Rta = "Modificar o devolver productos en venta"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 43 Then
            Rta = "Modificar codigo de producto o servicio"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 44 Then
            Rta = "Modificar, ajustar deuda o productos en Apartados"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 45 Then
            Rta = "Ingresar a Planes de Pago"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 46 Then
            Rta = "Imprimir Lista de Cliente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 47 Then
            Rta = "Eliminar Cliente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 48 Then
            Rta = "Eliminar Vendedores"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 49 Then
            ' The labels of codes 49, 50, 54, 65 and 79 all concern branches or sites, and each is
            ' a separate privilege. For example, entering the list (49) and deleting an entry (50)
            ' are checked apart.
            Rta = "Ingresar a Sucursales o empresas filiales"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 50 Then
            Rta = "Eliminar Sucursales"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 51 Then
            Rta = "Eliminar tarjeta de cuenta"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 52 Then
            Rta = "Eliminar pedido del listado"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 53 Then
            ' Code 53 opens Bancos inside Main. Like every screen branch, it returns False when
            ' granted.
            Rta = "Bancos, cuentas y conciliaciones"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            Bancos.MdiParent = Main
            Bancos.Show()
        ElseIf CodEA = 54 Then
            ' Codes 54 through 66 are all flag-only: a granted call returns True and nothing else
            ' happens here.
            Rta = "Conectar a Sucursales"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 55 Then
            Rta = "Elimnar y Desaplicar una compra"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 56 Then
            Rta = "Descomprometer productos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 57 Then
            Rta = "Administración de Recolección de Datos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 58 Then
            Rta = "Eliminar Comisiones"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 59 Then
            Rta = "Anular documento"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 60 Then
            Rta = "Abrir ajuste mediante Listados de Productos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 61 Then
            Rta = "Pagar factura de proveedor"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 62 Then
            Rta = "Modificar datos de proveedor"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 63 Then
            ' The label is built at call time from IVApais.ToString, so the logged text follows
            ' whatever that value holds when the call is made.
            Rta = "Retenciones de " & IVApais.ToString
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 64 Then
            ' For code 64, no backup is made by this method. Only the True result comes back.
            Rta = "Realizar Copia de seguridad"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 65 Then
            Rta = "Traslado manual a Sucursal"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 66 Then
            Rta = "Cambio de Moneda para Facturar"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 68 Then
            ' Code 67 has no branch. A call with 67 therefore skips the privilege check, is logged
            ' with an empty label and returns False, like any unmatched code.
            Rta = "Agregar Nota de Debito"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 69 Then
            Rta = "Eliminar activación Actual"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 70 Then
            Rta = "Empleados"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Code 70 opens Empleados inside Main and returns False. Code 73, further down, is a
            ' flag-only code whose label is about removing an employee.
            Empleados.MdiParent = Main
            Empleados.Show()
        ElseIf CodEA = 71 Then
            Rta = "Corregir Libros"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 72 Then
            Rta = "Eliminar Cuenta"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 73 Then
            Rta = "Eliminar Empleado"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 74 Then
            Rta = "Reporte de Ganancias"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 75 Then
            Rta = "Ingreso a por Cuentas Clientes y Proveedores"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 76 Then
            Rta = "Finalizar el día u operaciones con impresoras fiscales"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 77 Then
            Rta = "Soporte de Producto"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 78 Then
            Rta = "Selección de Empresa"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 79 Then
            Rta = "Agregar Nueva Sede"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 80 Then
            ' Code 80 opens RepCempresas inside Main and returns False, unlike the report codes
            ' 17, 37 and 74, which only return True.
            Rta = "Reporte de Ventas Consolidado por Empresas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            RepCempresas.MdiParent = Main
            RepCempresas.Show()
        ElseIf CodEA = 82 Then
            ' The chain goes from 80 to 82. A call with 81 matches nothing and follows the
            ' unmatched path with no privilege check.
            Rta = "Reestablecer costos de Salida a Costo Full"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 83 Then
            Rta = "Movimiento de Cuenta Mes/Año anterior"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 84 Then
            Rta = "Eliminar Color vinculado a talla"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 85 Then
            Rta = "Configuración de Bpaid"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Modal: the log line is written after the dialog closes, and the call returns False.
            bPaid.ShowDialog()
        ElseIf CodEA = 86 Then
            ' Codes 86 through 95 are all flag-only.
            Rta = "Guardar un Pedido Manualmente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 87 Then
            Rta = "Convertir Presupuesto a pedido de Venta"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 88 Then
            ' Codes 88, 92 and 93 all mention ISLR in their labels but are separate privilege
            ' numbers, each returning True only on its own check.
            Rta = "Forzar cierre de Retenciones de Periodos de Impuestos e ISLR"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 89 Then
            Rta = "Modificar datos de Equipo de Mobiliario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 90 Then
            Rta = "Eliminar datos de Equipo de Mobiliario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 91 Then
            Rta = "Ingresar en Equipos, inmuebles y Mobiliario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 92 Then
            Rta = "Ingresar a Retenciones de ISLR emitidas o recibidas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 93 Then
            Rta = "Eliminar retenciones de ISLR recibidas por ventas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 94 Then
            Rta = "Editar o Eliminar Inscripcion / afiliación"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 95 Then
            Rta = "Eliminar Planes de Pago"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 96 Then
        ElseIf CodEA = 97 Then
            Rta = "Cupones de descuento"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Code 97 is the last screen branch. CuponOferta opens inside Main and the call
            ' returns False, while code 98 just below only returns True.
            CuponOferta.MdiParent = Main
            CuponOferta.Show()
        ElseIf CodEA = 98 Then
            ' From code 98 up to 121, every branch is flag-only.
            Rta = "Eliminar cupón de descuento existente"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 99 Then
            Rta = "Ventas por Consignación"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 100 Then
            Rta = "Permitir Bloqueo por deuda de Consignación"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 101 Then
            Rta = "Modificar Saldos de Efectivo"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 102 Then
            Rta = "Balance Admnistrativo de empresa"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 103 Then
            Rta = "Cambiar valor de tasa de cambio otras monedas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 104 Then
            Rta = "Autorizar facturación a pesar de documentos pendientes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 105 Then
            ' Code 105 and code 29 both touch client debt in their labels, but a caller must pass
            ' the specific one whose privilege it needs.
            Rta = "Redefinir saldos y deudas de clientes"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 106 Then
            Rta = "Ingreso al módulo de funciones Merchant"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 107 Then
            Rta = "Modificar secuencia de Referencias de Gastos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 108 Then
            Rta = "Departamentos, Lineas y marcas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 109 Then
            Rta = "Limpiar saldo de cuentas de valores acumulados"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 110 Then
            Rta = "Relacionado con fondos y Valores acumulados - Caja Chica"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 111 Then
            Rta = "Relacionado con fondos de caja y Operadores"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 112 Then
            Rta = "Aplicar Compra de productos"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 113 Then
            Rta = "Eliminar Departamentos, Lineas y marcas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 114 Then
            Rta = "Recepción de Mercancia de inventario"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 115 Then
            Rta = "Editar compras sin almacenar"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 116 Then
            Rta = "Ingresar a Ordenes de Compra"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 117 Then
            Rta = "Editar, eliminar Ordenes de compras"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 118 Then
            ' Codes 118 and 120 carry near-identical labels but are different privilege numbers,
            ' so a user may hold one without the other.
            Rta = "Autorizar Cambio / Vuelto en Pago Movil"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 119 Then
            Rta = "Cambiar ubicación de existencias en ventas"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 120 Then
            Rta = "Autorizar Cambio / Vuelto"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            HrespA = True
        ElseIf CodEA = 121 Then
            Rta = "Autorizar envios Masivos de SMS"
            If ValidarPrivilegios(CodEA) = False Then
                MsgBox("Acceso denegado a este usuario", vbInformation, "Usuario no Autorizado")
                GoTo salir2
            End If
            ' Code 121 is the highest code handled. After the chain, every path that was not
            ' denied continues to the log line, including unmatched codes and codes with no
            ' branch.
            HrespA = True
        End If
        ' Appends one tab-separated line per call that gets this far: the caption date, the time
        ' of day, UsuarioEnMemoriaTemporal, OperadorDiariodeTurno, YoSoy, the function label with
        ' edescribe in parentheses, and UsuarioWin, with a trailing tab at the end. The file name
        ' comes from the caption text: with a caption in dd/MM/yyyy form, Mid from the fourth
        ' character leaves MM/yyyy and Replace strips the slash, giving LogMMyyyy.log, one file
        ' per month under Cuentas. The caption was set from a date converted with the current
        ' culture, so a different short-date format gives a different file name. A code that
        ' matches no branch also lands here without any privilege check. It is logged with an
        ' empty label and returns False.
        GuardarCualquierDato_Append(RutaMain.ToString & EmpFolder & "Cuentas\Log" & Replace(Mid(Main.LblFecaja.Text, 4), "/", "") & ".log", Main.LblFecaja.Text & vbTab & TimeOfDay & vbTab & UsuarioEnMemoriaTemporal & vbTab & OperadorDiariodeTurno & vbTab & YoSoy & vbTab & Rta & "(" & edescribe & ")" & vbTab & UsuarioWin & vbTab)

        ' Reached for every granted code and for codes with no branch. The result is simply the
        ' current HrespA, which only the flag-only branches set to True.
        Seguridad = HrespA
' The label sits after the assignment, so every path that jumps here returns without setting
' Seguridad.
salir2:
    End Function

End Module

' Brings an older MySQL schema up to the version held in updatedver. It runs version-gated steps,
' each an SQL statement passed to CrearVarios, then stamps the new version into the fijos table.
' Before any change it asks the user to go on, asks again when Ser_localHost is not LOCALHOST, and
' requests a backup through MakeAccionBackup. A block numbered N runs only while the stored
' version is below N, so a database at 20 runs blocks 21 through 37, and later blocks rely on
' tables and columns that earlier ones create. Every statement CrearVarios reports as successful
' raises one shared counter, which decides the result.
Imports System.Threading

Partial Module Module1

    ''' <summary>
    ''' localver is the stored version as text. Val reads its leading number, so "" or text that
    ''' doesn't start with digits counts as 0 and every block runs, while "12" skips all blocks
    ''' numbered 12 or lower. Each CrearVarios call stands on its own: a False result only skips the
    ''' statements nested under it and never stops the blocks that follow. The result is True
    ''' exactly when at least one statement was counted, and that includes the final version stamp.
    ''' </summary>
    Friend Function ActualizarBasedeDatos(localver As String) As Boolean
        ' Set only at the very end, from the counter; it mirrors updates > 0.
        Dim VersionUpdated As Boolean
        ' Counts successful statements, not blocks. An added column plus its NULL backfill counts
        ' 2, and the final version stamp counts 1. It starts at 0 and only ever grows.
        Dim updates As Integer
        ' Collects marker text from block 21 ("01x") and block 22 ("02x"). When both succeed it
        ' ends as "01x02x" and is written to fijos.holddbname at the end; left empty, holddbname
        ' is not touched.
        Dim newdbname As String = ""
        ' First notice. Its title shows the incoming version text as given, before any Val
        ' reading. SystemModal keeps the box above other windows.
        MsgBox("¡Se Realizarán una serie de cambios en la Base de datos, esto tardará un momento y es Recomendable Aplicarla desde el equipo Servidor!", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, title:="Versión actual " & localver)
        'protección !
        If Ser_localHost.ToUpper <> "LOCALHOST" Then
            ' ToUpper makes the host test case-insensitive, so "localhost" and "LocalHost" pass
            ' straight through to the backup; any other host name brings this Yes/No question.
            Dim response As Short = MsgBox(Prompt:="¿Desea continuar con la actualización de la Base de Datos desde este Equipo aunque no es el servidor principal?", Buttons:=MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title:="Actualización de Base de Datos")
            ' 7 is the value MsgBox returns for the No button (MsgBoxResult.No). Yes falls
            ' through, and the upgrade goes on from this machine.
            If response = 7 Then
                ' After this notice End stops the whole process at once, before the backup and
                ' before any schema statement, so answering No leaves the database untouched.
                MsgBox("¡El programa se cerrará!", MsgBoxStyle.Exclamation, "Proceso No Autorizado")
                End
                Exit Function
            End If
        End If
        ' Target version written to fijos.hdbmysqlversion at the end. A new step needs a block
        ' numbered above the last one (the next would test for < 38), and this value must be
        ' raised to match. Otherwise the stamp stays at 37 and the new block's test still passes
        ' on the next call.
        Dim updatedver = 37 'version local a la cual desea actualizar
        ' OK is the only button, so the run cannot be cancelled at this point.
        MessageBox.Show("¡Se realizará una copia de seguridad antes de continuar!", "Modificación de Base de Datos en proceso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' The backup name is RifEmpresa, a fixed tag, and the first three characters of the
        ' current time with the colons removed. Example: a time rendered as "14:05:30" becomes
        ' "140530", giving the suffix "140", so two runs in the same ten-minute span get the same
        ' name. The time text follows the current culture, so a 12-hour rendering such as "2:05:30
        ' PM" gives "205".
        MakeAccionBackup("", DBGlobal, RifEmpresa.ToString & "ANTES-Actualizar-time-" & Left(Replace(TimeOfDay, ":", ""), 3))
        ' Short pause after the backup request, before the first ALTER.
        Thread.Sleep(400)
        'Actualizar campos nusuario en fondocaja a 40 caracteres, 22/07/2017
        If Val(localver) < 13 Then
            ' This is the only block out of ascending order: it tests for versions below 13 yet
            ' runs before block 2. CHANGE keeps the column name nusuario and redefines it as
            ' varchar(40) with PRIMARY KEY NOT NULL. The 3 s pause and the count happen only on
            ' success.
            If CrearVarios("ALTER TABLE fondocaja CHANGE nusuario nusuario varchar(40) PRIMARY KEY NOT NULL;", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
        End If
        ' Oldest steps: the clientevisit table, then new columns for usuarios and proveedores. The
        ' CREATE below has no existence test, so whether it counts on a database that already has
        ' the table depends only on what CrearVarios returns.
        If Val(localver) < 2 Then
            'agregar tabla de clientevisit
            If CrearVarios("CREATE TABLE clientevisit(cvid INT,cdatein DATETIME,catipe INT);", 1) = True Then updates += 1
            ' tablas and campo are reused for every column in this block. Each ALTER is built from
            ' them, so the value assigned just before each check is the one that lands in the SQL.
            Dim campo As String, tablas As String
            tablas = "usuarios"
            campo = "lhuella"
            ' CheckNcampo returning 0 is the only path to the ALTER. Any other value skips both
            ' the ALTER and its pause, so the block can run again against a table that already has
            ' the column.
            If CheckNcampo(campo, tablas) = 0 Then
                ' lhuella goes right after logsr, and MySQL's AFTER clause needs logsr to exist in
                ' usuarios.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " mediumblob after logsr;", 1) = True Then updates += 1
                ' This pause sits outside the inner If, so it runs whether or not the ALTER
                ' succeeded.
                Thread.Sleep(3000)
            End If
            tablas = "proveedores"
            campo = "sdaycredit"
            ' Each proveedores column here is placed after the one added just before it:
            ' sdaycredit, sfrecvisit, sfrecdesp, slasdateped, sfreemain. The chain depends on that
            ' order, because each AFTER clause names the previous step's column.
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after smontorettax;", 1) = True Then
                    updates += 1
                End If
                ' Runs even when the ALTER returned False, before the backfill is tried.
                Thread.Sleep(3000)
                ' A column added without a DEFAULT holds NULL on every existing row, and this
                ' backfill sets those rows to 0. It is tried even if the ALTER above returned
                ' False, and it counts on its own.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "sfrecvisit"
            If CheckNcampo(campo, tablas) = 0 Then
                ' sfrecvisit is anchored on sdaycredit from the previous step.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after sdaycredit;", 1) = True Then
                    updates += 1
                End If
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "sfrecdesp"
            If CheckNcampo(campo, tablas) = 0 Then
                ' sfrecdesp follows sfrecvisit in the same chain.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after sfrecvisit;", 1) = True Then
                    updates += 1
                End If
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "slasdateped"
            If CheckNcampo(campo, tablas) = 0 Then
                ' slasdateped is a DATE and, unlike its neighbours, gets no backfill, so existing
                ' rows keep NULL.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DATE after sfrecdesp;", 1) = True Then
                    updates += 1
                End If
                Thread.Sleep(3000)
            End If
            campo = "sfreemain"
            If CheckNcampo(campo, tablas) = 0 Then
                ' sfreemain closes the chain after slasdateped and is backfilled with 0 like the
                ' INT columns before it.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after slasdateped;", 1) = True Then
                    updates += 1
                End If
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 3 creates pseudoprod, keyed by pcodeasoc, and fills blank hmonsim values in fijos.
        ' Both statements pass 0 as CrearVarios' second argument, where most of this routine
        ' passes 1.
        If Val(localver) < 3 Then
            'Tabla para productos codigos asociados
            If CrearVarios("CREATE TABLE pseudoprod(pcodeasoc VARCHAR(15) PRIMARY KEY NOT NULL,pcodemain VARCHAR(15),pdescribeextra VARCHAR(30),pqtyby DOUBLE,priceunit int,pmore INT);", 0) = True Then
                updates += 1
            End If
            ' Matches only rows where hmonsim is exactly the empty string. In SQL, NULL is not
            ' equal to '', so NULL rows are left as they are.
            If CrearVarios("UPDATE fijos SET hmonsim='Garantía' where hmonsim=''", 0) = True Then
                updates += 1
            End If
        End If
        ' Block 4 turns date columns stored as text into real DATE columns across many tables.
        ' Each column follows one recipe: rewrite slash-separated text into year-first order,
        ' replace NULL and empty values with a fixed placeholder date, then CHANGE the column type
        ' to date. For each column, the later two steps run only if that column's first UPDATE
        ' succeeded.
        If Val(localver) < 4 Then
            ' Shown once before the conversions. When every step succeeds, the pauses in this
            ' block alone add up to several minutes, with 6 s after most statements.
            MessageBox.Show("Los cambios de hoy pueden tardarse un tiempo mas, por favor tenga paciencia, se cambiaran todos los formatos de fecha de la Base de Datos", "Actualiación de versión de Base de Datos", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'Tabla Ventas
            Dim sql As String, nameTable As String = "ventas", campo As String = "fdate"
            ' MySQL SUBSTRING is 1-based, so characters 7-10 become the year, 4-5 the month and
            ' 1-2 the day, joined with '-'. Example: 'DD/MM/YYYY' becomes 'YYYY-MM-DD'. The WHERE
            ' keeps only rows whose third character is '/', so values already in year-first form
            ' are skipped and a rerun does not rewrite them again.
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            ' When EF_fechas returns True for its sample argument, the statement is rebuilt with
            ' characters 1-2 read as the month and 4-5 as the day, so 'MM/DD/YYYY' also becomes
            ' 'YYYY-MM-DD'. The same pair of assignments repeats for every column in this block.
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            ' fdate is the only column in this block with no placeholder fill. Once the text is
            ' rewritten it goes straight to the type change, so NULL or empty values meet the
            ' ALTER as they are.
            If CrearVarios(sql, 1) = True Then
                ' 10 s here, against 6 s for the other columns.
                Thread.Sleep(10000)
                updates += 1
                ' Counted separately from the UPDATE, and skipped entirely when the reformat above
                ' fails.
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            ' fdatea gets the full recipe: reformat, placeholder fill, type change.
            campo = "fdatea"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            ' As with fdate, the remaining fdatea steps depend on this reformat succeeding.
            If CrearVarios(sql, 1) = True Then
                ' 6 s, the standard pause for the remaining columns of this block.
                Thread.Sleep(6000)
                updates += 1
                ' Fills NULL and '' with a fixed placeholder date before the column becomes a
                ' date, so no empty text is left for the conversion.
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                ' The fill counts on its own, and a False here does not stop the type change
                ' below.
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                ' Runs whenever the reformat succeeded, even if the fill returned False.
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            ' fretisrl uses the same reformat but a different fill test.
            campo = "fretisrl"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                ' Any value shorter than 8 characters counts as blank here, not only ''. Example:
                ' a leftover '1/2' (3 characters) gets the placeholder, while a full 'YYYY-MM-DD'
                ' (10) stays. LENGTH(NULL) is NULL, so the IS NULL test is what catches NULL rows.
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or LENGTH(" & campo & ")<8"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                ' For fretisrl the type change comes after the length-based fill.
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "clientes"
            ' clientes: six date columns, then a new ckeyafavor column in the same block. Only
            ' nameTable and campo change, and both SQL templates stay the same.
            campo = "cfechabloquea"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            ' cfechainicio, cfechaulcompra, cfechapago, cafecha and cadefecha follow the recipe
            ' with no differences.
            campo = "cfechainicio"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "cfechaulcompra"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "cfechapago"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "cafecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "cadefecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            campo = "ckeyafavor"
            ' ckeyafavor goes after cjuridic. Block 6 places chuella after ckeyafavor, and block
            ' 10 places ctime1 after chuella, so this column anchors a later chain in clientes.
            If CheckNcampo(campo, nameTable) = 0 Then
                If CrearVarios("ALTER TABLE " & nameTable & " ADD " & campo & " VARCHAR(15) after cjuridic;", 1) = True Then
                    updates += 1
                End If
                Thread.Sleep(3000)
            End If
            '
            nameTable = "productos"
            ' productos has one date column here, pfechav.
            campo = "pfechav"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "servicios"
            ' servicios: sfechav, same recipe.
            campo = "sfechav"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "lugarprod"
            ' lugarprod has three date columns converted here, but block 17 drops the whole table
            ' once MigrarCuentasporCobrarAnteriores returns True.
            campo = "ljfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            ' ljfechavence and ljfechapago below finish lugarprod.
            campo = "ljfechavence"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "ljfechapago"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "vendedores"
            ' vendedores: vfecha1 and vfecha2.
            campo = "vfecha1"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "vfecha2"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "pedidos"
            ' pedidos and listadopedidos both use the column name jfecha, so only nameTable
            ' changes between the two steps.
            campo = "jfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "listadopedidos"
            campo = "jfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "lista_compras"
            ' lista_compras: buy_fecha, buy_fechaa and buy_fechavence.
            campo = "buy_fecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "buy_fechaa"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "buy_fechavence"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "lista_gastos"
            ' lista_gastos: gfecha, gfechaa and gfechavence.
            campo = "gfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "gfechaa"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "gfechavence"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "traslado"
            ' traslado and trajustes share the column name tras_fecha.
            campo = "tras_fecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "trajustes"
            ' trajustes reuses campo's name tras_fecha with only nameTable changed.
            campo = "tras_fecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "lbcompras"
            ' lbcompras: lbfecha and lbfechaa. Block 27 later adds a descending index on lbfecha,
            ' by then a date column.
            campo = "lbfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "lbfechaa"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "employes"
            ' employes: five date columns, the longest run for one table in this block.
            campo = "emfechainicio"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            ' emfechaotra, emfechacobro, emfechafalta and emfechavacaciones follow unchanged.
            campo = "emfechaotra"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "emfechacobro"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "emfechafalta"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "emfechavacaciones"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "retpersilr"
            ' retpersilr: rtfecha and rfechadoc.
            campo = "rtfecha"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "rfechadoc"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "promoting"
            ' promoting: pdateini and pdateend.
            campo = "pdateini"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            campo = "pdateend"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
            '
            nameTable = "listaconsignaciones"
            ' listaconsignaciones: c_fechasince is the last column converted in block 4.
            campo = "c_fechasince"
            sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",4,2),substring(" & campo & ",1,2)) where substring(" & campo & ",3,1)='/'"
            If EF_fechas("30/12/2020") = True Then sql = "UPDATE " & nameTable & " SET " & campo & "=CONCAT_WS('-',substring(" & campo & ",7,4),substring(" & campo & ",1,2),substring(" & campo & ",4,2)) where substring(" & campo & ",3,1)='/'"
            If CrearVarios(sql, 1) = True Then
                Thread.Sleep(6000)
                updates += 1
                sql = "UPDATE " & nameTable & " SET " & campo & "='1999-01-01' where " & campo & " is NULL or " & campo & "=''"
                If CrearVarios(sql, 1) = True Then
                    Thread.Sleep(6000)
                    updates += 1
                End If
                If CrearVarios("ALTER TABLE " & nameTable & " CHANGE " & campo & " " & campo & " date;", 1) = True Then updates += 1
            End If
        End If

        ' Block 5 creates iestainvent keyed by idate, so the PRIMARY KEY allows one row per date.
        If Val(localver) < 5 Then
            'Tabla de Estadisticas de Inventario
            '***************************
            ' change day by day structure
            If CrearVarios("CREATE TABLE iestainvent(idate DATE PRIMARY KEY NOT NULL,istarinv double,istarinv_qty double,ifinalinv double,ifinalinv_qty double,iininv double,iininv_qty double,ioutvinv double,ioutvinv_qty double,ioutajinv double,ioutajinv_qty double,iinprodinv double,iinprodinv_qty double,ioutprodinv double,ioutprodinv_qty double,isendsuc double,isendsuc_qty double,itasacambio double);", 1) = True Then
                updates += 1
            End If
        End If
        ' Block 6 drops clienteafiliat and adds chuella to clientes. The DROP has no IF EXISTS, so
        ' whether it counts when the table is absent depends on what CrearVarios returns.
        If Val(localver) < 6 Then
            If CrearVarios("drop TABLE clienteafiliat", 1) = True Then
                updates += 1
            End If

            ' tablas and campo are declared inside this If, so each block from here on has its own
            ' pair.
            Dim tablas As String = "clientes"
            Dim campo As String = "chuella"
            If CheckNcampo(campo, tablas) = 0 Then
                ' chuella goes after ckeyafavor, which block 4 added.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " mediumblob after ckeyafavor", 1) = True Then updates += 1
                Thread.Sleep(3000)
            End If
        End If
        ' Block 7 adds four chained columns to docventas and creates iserial.
        If Val(localver) < 7 Then
            Dim tablas As String = "docventas"
            Dim campo As String = "dv_globaldesc"
            ' dv_globaldesc goes after dv_freenow, and dv_tasac1, dv_tasac2 and dv_ndocstyle each
            ' follow the one before.
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after dv_freenow", 1) = True Then updates += 1
                Thread.Sleep(3000)
                ' Tried even when the ALTER returned False, since only the pause sits between
                ' them.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "dv_tasac1"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after dv_globaldesc", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "dv_tasac2"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after dv_tasac1", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "dv_ndocstyle"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after dv_tasac2", 1) = True Then updates += 1
                Thread.Sleep(3000)
                ' dv_ndocstyle is the one column here backfilled with 9 instead of 0, so every
                ' existing docventas row gets 9.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=9 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If

            ' iserial is created without a primary key, so duplicate rows are allowed. Block 27
            ' adds an index on is_code.
            If CrearVarios("CREATE TABLE iserial(is_code VARCHAR(15),is_idpedido INT,is_serial VARCHAR(30),is_iddocbuy INT,is_datebuy Date,is_docsold INT,is_datesold Date,is_idprovee INT,is_tipodoc INT);", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
        End If

        ' Block 8 adds mdocinternal to moveproducts after mprser and backfills 0.
        If Val(localver) < 8 Then
            Dim tablas As String = "moveproducts"
            Dim campo As String = "mdocinternal"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after mprser", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 9 creates trasladomain, and the productos reset below runs only when this CREATE
        ' succeeds.
        If Val(localver) < 9 Then
            'Tabla trasladomain
            If CrearVarios("CREATE TABLE trasladomain(ts_idorder INT,ts_dateorder Date,ts_tipotras INT,ts_code VARCHAR(15),ts_describe VARCHAR(100),ts_quanty DOUBLE,ts_costofct DOUBLE,ts_costodirecto DOUBLE,ts_costoindirecto DOUBLE,ts_costofull double,ts_ubicfrom INT,ts_ubiclocal INT,ts_lotes VARCHAR(20),ts_fechalote Date,ts_talla INT,ts_color INT,ts_tipodoc INT,ts_userfrom VARCHAR(50),ts_pcfrom VARCHAR(50),ts_userlocal VARCHAR(50),ts_pclocal VARCHAR(50),ts_dateprocess Date,ts_pv1 DOUBLE,ts_pr1 DOUBLE,ts_pv2 DOUBLE,ts_pr2 DOUBLE,ts_pv3 DOUBLE,ts_pr3 DOUBLE,ts_pv4 DOUBLE,ts_pr4 DOUBLE,ts_pv5 DOUBLE,ts_pr5 DOUBLE,ts_moneda INT,ts_d0 DOUBLE,ts_d1 DOUBLE,ts_d2 DOUBLE,ts_d3 DOUBLE,ts_d4 DOUBLE,ts_d5 DOUBLE,ts_d6 DOUBLE,ts_d7 DOUBLE,ts_d8 DOUBLE,ts_d9 DOUBLE,ts_d10 DOUBLE,ts_fail DOUBLE)", 1) = True Then
                updates += 1
                Thread.Sleep(3000)
                ' Sets ptrasladorecibido to 0 on every productos row, with no WHERE. It is nested
                ' under the CREATE, so when the CREATE returns False the reset is skipped.
                If CrearVarios("Update productos set ptrasladorecibido=0", 0) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 10 adds two time-of-day text columns to clientes: ctime1 after chuella, and ctime2
        ' after ctime1.
        If Val(localver) < 10 Then
            Dim tablas As String = "clientes"
            Dim campo As String = "ctime1"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(5) after chuella", 1) = True Then updates += 1
                Thread.Sleep(3000)
                ' Existing rows get '04:00'; VARCHAR(5) holds exactly an HH:MM value.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='04:00' where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "ctime2"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(5) after ctime1", 1) = True Then updates += 1
                Thread.Sleep(3000)
                ' Existing rows get '23:59' as the second time.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='23:59' where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If

        ' Block 11 adds pwneg after ptasac in productos, backfilled with 0.
        If Val(localver) < 11 Then
            Dim tablas As String = "productos"
            Dim campo As String = "pwneg"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after ptasac", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 12 creates invlogist keyed by lcode.
        If Val(localver) < 12 Then
            'Tabla invlogist
            If CrearVarios("CREATE TABLE invlogist(lcode VARCHAR(15) PRIMARY KEY NOT NULL,ldpto VARCHAR(100),ldescribe VARCHAR(100),lexit DOUBLE,lexitini DOUBLE,lexistrepo DOUBLE,lexistestadis DOUBLE,lmoneda INT,lcosto DOUBLE,lfechabuy DATE,lfechaajust DATE,lfree INT)", 1) = True Then
                updates += 1
            End If
        End If
        ' Block 13 widens two price columns to double. Their results are ignored and do not add to
        ' updates.
        If Val(localver) < 13 Then
            CrearVarios("ALTER TABLE productos CHANGE pmaxp2 pmaxp2 double", 1)
            CrearVarios("ALTER TABLE productos CHANGE pmaxp3 pmaxp3 double", 1)

            Dim campo As String, tablas As String
            tablas = "ventas"
            campo = "fpropina2"
            If CheckNcampo(campo, tablas) = 0 Then
                ' fpropina2 goes after fdatepago in ventas.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after fdatepago", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 14 creates ispagos with an AUTO_INCREMENT key. Block 15 issues this exact CREATE
        ' again and, when it returns False, adds the later columns one by one.
        If Val(localver) < 14 Then
            If CrearVarios("CREATE TABLE ispagos(sidpayme INT AUTO_INCREMENT PRIMARY KEY, sidped INT, sidvinccpay TINYINT,stipopago TINYINT,smoneda TINYINT,smontoa DOUBLE,smontob DOUBLE,stcambio DOUBLE,sambito BOOL,sdatepayme DATE,sdatepay DATE,sstatuspayme BOOL,sdebehaber BOOL,scontar TINYINT,sref VARCHAR(20),stime_reg VARCHAR(8),sidbank TINYINT,sidbankget TINYINT,sdeta VARCHAR(20),sdetb VARCHAR(20),sphone VARCHAR(12),sfree TINYINT,sinborrable BOOL,stipodoc TINYINT,sidcomplent INT,sidrelation INT,suser VARCHAR(50),sidequipo INT)", 1) = True Then
                updates += 1
            End If
        End If
        ' Block 15 tries the full CREATE of ispagos first. Only when CrearVarios returns False
        ' does it fall back to adding each newer column that CheckNcampo reports missing.
        If Val(localver) < 15 Then
            Dim tablas As String, campo As String
            tablas = "ispagos"
            campo = "sinborrable"
            ' Same column list as block 14.
            If CrearVarios("CREATE TABLE ispagos(sidpayme INT AUTO_INCREMENT PRIMARY KEY, sidped INT, sidvinccpay TINYINT,stipopago TINYINT,smoneda TINYINT,smontoa DOUBLE,smontob DOUBLE,stcambio DOUBLE,sambito BOOL,sdatepayme DATE,sdatepay DATE,sstatuspayme BOOL,sdebehaber BOOL,scontar TINYINT,sref VARCHAR(20),stime_reg VARCHAR(8),sidbank TINYINT,sidbankget TINYINT,sdeta VARCHAR(20),sdetb VARCHAR(20),sphone VARCHAR(12),sfree TINYINT,sinborrable BOOL,stipodoc TINYINT,sidcomplent INT,sidrelation INT,suser VARCHAR(50),sidequipo INT)", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            Else
                ' sinborrable sits after sfree, matching its place in the CREATE. The additions
                ' below chain after it in that same column order.
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " BOOL after sfree", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    ' In MySQL, BOOL is TINYINT(1) and FALSE is 0, so this backfill stores 0.
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "=FALSE where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
                'sinborrable = 22, stipodoc = TINYINT,sidcomplent = INT,sidrelation = INT,suser = VARCHAR(50),sidequipo = INT
                campo = "stipodoc"
                ' stipodoc, sidcomplent, sidrelation, suser and sidequipo follow in the CREATE's
                ' column order, each placed after the one before.
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " TINYINT after sinborrable", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
                campo = "sidcomplent"
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after stipodoc", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
                campo = "sidrelation"
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after sidcomplent", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
                campo = "suser"
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(50) after sidrelation", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    ' suser is text, so its backfill is '' rather than 0.
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
                campo = "sidequipo"
                If CheckNcampo(campo, tablas) = 0 Then
                    If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after suser", 1) = True Then updates += 1
                    Thread.Sleep(3000)
                    If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                        Thread.Sleep(3000)
                        updates += 1
                    End If
                End If
            End If
            ' Block 15 also creates elpaquete and elpaqueteprod. elpaqueteprod has no key, and its
            ' rows refer to a pack through elcodepackmain.
            If CrearVarios("CREATE TABLE elpaquete(elcodepack VARCHAR(15) PRIMARY KEY NOT NULL,eldescribe VARCHAR(70),elfree INT,elprecio DOUBLE)", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
            If CrearVarios("CREATE TABLE elpaqueteprod(elcodepackmain VARCHAR(15),elcodeprod VARCHAR(15),elcant DOUBLE,eldcto DOUBLE,elfreex INT)", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
            'Estructura para la base de medios de pago
            If CrearVarios("CREATE TABLE fmediospagos(mpidcode TINYINT,mpnombre VARCHAR(30),mptipo TINYINT,mpdigitalfisico BOOL,mpnacinternac BOOL,mpmoneda TINYINT,mpigtf BOOL,mpbancario BOOL,mpidbanco INT,mpidpasarela INT,mpretencionporcent DOUBLE,mpsobreretntipo TINYINT,mpcodefiscal VARCHAR(5),mpdecimales TINYINT,mpposicion TINYINT,mppredefine TINYINT,mpvisible BOOL,mpemiteorecibe TINYINT)", 1) = True Then
                ' fmediospagos is created with mppredefine as TINYINT, and block 16 redefines that
                ' column with the same type.
                updates += 1
            End If
            tablas = "lista_compras"
            campo = "buypagoscode"
            If CheckNcampo(campo, tablas) = 0 Then
                ' buypagoscode goes after buy_otrsaldoajustado. Block 16 repeats this same guarded
                ' step, and CheckNcampo makes the repeat do nothing once the column exists.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after buy_otrsaldoajustado", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            '
            tablas = "lista_gastos"
            campo = "bpagoscode"
            If CheckNcampo(campo, tablas) = 0 Then
                ' bpagoscode goes after gigtf in lista_gastos; block 16 repeats this step too.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after gigtf", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 16 repeats three guarded column steps from block 15. Thanks to the CheckNcampo
        ' guard, each repeat does nothing when the column is already there.
        If Val(localver) < 16 Then
            Dim tablas As String, campo As String
            tablas = "ispagos"
            campo = "sidequipo"
            If CheckNcampo(campo, tablas) = 0 Then
                ' sidequipo after suser, the same placement as in block 15.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after suser", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            tablas = "lista_compras"
            campo = "buypagoscode"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after buy_otrsaldoajustado", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            '
            tablas = "lista_gastos"
            campo = "bpagoscode"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after gigtf", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            tablas = "npide"
            campo = "npedpago"
            If CheckNcampo(campo, tablas) = 0 Then
                ' npedpago goes after st in npide.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after st", 1) = True Then updates += 1
                Thread.Sleep(3000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL;", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If

            'tabla de nueva base de datos de estaciones de trabajo, reemplaza la anterior / canje
            If CrearVarios("CREATE TABLE fondocajan(nidcaja TINYINT PRIMARY KEY NOT NULL,nusuario varchar(30),nequipo varchar(30),nfondo1 double,nfondo2 double,nfondo3 double,ncontroles1 INT,nparametro BOOL,ninicio datetime,nfin datetime);", 0) = True Then
                ' fondocajan is keyed by nidcaja. Block 19 drops most of its columns and renames
                ' it to stations.
                Thread.Sleep(3000)
                updates += 1
            End If

            ' fondocachican uses vdecovi as primary key; the pause after it is 1 s.
            If CrearVarios("CREATE TABLE fondocajachican(vdecovi int PRIMARY KEY,vcash1 DOUBLE,vcash2 DOUBLE,vcash3 DOUBLE,vclose DOUBLE);", 0) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If

            ' Redefines mppredefine as TINYINT on the table block 15 created, and counts like any
            ' other statement.
            If CrearVarios("ALTER TABLE fmediospagos CHANGE mppredefine mppredefine TINYINT", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
        End If
        ' From here the version is compared without Val, so localver first takes its Val reading:
        ' an empty or non-numeric string counts as 0 here too.
        localver = Val(localver).ToString()
        ' Block 17 creates deudacustomerlist, then runs MigrarCuentasporCobrarAnteriores, and
        ' drops lugarprod only when that returns True. A False migration leaves lugarprod in
        ' place. Only the DROP adds to updates.
        If localver < 17 Then
            'Tabla de cuentas por cobrar
            If CrearVarios("CREATE TABLE deudacustomerlist(lyo INT AUTO_INCREMENT PRIMARY KEY,lidtipodeuda TINYINT,lidcliente INT,lpedidodoc int,ltipodoc TINYINT,ldocnumber varchar(20),lfecha date,lfechavence date,lmonedeuda TINYINT,ltotaldeuda double,ltotalpagado double,ltasacambio DOUBLE,lstatus TINYINT,lidvendedor INT,lfechapagoultima date,lidcaja TINYINT,loperador VARCHAR(50),lobservaciones VARCHAR(30), lvinculo INT)", 1) = True Then
                'se migran los datos anteriores
                If MigrarCuentasporCobrarAnteriores() = True Then
                    'se elimina la tabla anterior, ya no se usará mas.
                    If CrearVarios("DROP TABLE lugarprod", 0) = True Then
                        updates = updates + 1
                    End If
                End If
            End If
        End If

        ' Block 18 adds corre21 through corre27 to correlos, starting after corre20, and backfills
        ' each with 0.
        If localver < 18 Then
            Dim tablas As String = "correlos"
            Dim campo As String = "corre21"
            If CheckNcampo(campo, tablas) = 0 Then
                ' corre21 opens the chain, and each later ALTER names the column added just before
                ' it.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre20", 1) = True Then updates = updates + 1
                ' Only 1 s between ALTER and backfill here, against 3 s in the older blocks.
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre22"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre21", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre23"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre22", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre24"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre23", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre25"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre24", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre26"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre25", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            campo = "corre27"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after corre26", 1) = True Then updates = updates + 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
        End If
        ' Block 19 creates sesions and runs MigrarSesiones. Only after both does it drop the
        ' per-session columns from fondocajan (nusuario, nfondo1-3, ninicio, nfin, ncontroles1)
        ' and rename the table.
        If localver < 19 Then
            ' Counted on success; the 1 s pause after it runs either way.
            If CrearVarios("CREATE TABLE sesions(sids INT AUTO_INCREMENT PRIMARY KEY, susuario varchar(30),sestacion varchar(30),sfondo1 double,sfondo2 double,sfondo3 double,sstatus TINYINT,sinicio datetime,sfin datetime,skeep TINYINT)", 1) = True Then updates = updates + 1
            Thread.Sleep(1000)
            ' MigrarSesiones' result only decides a short pause. It is not counted and does not
            ' stop the drops below.
            If MigrarSesiones() = True Then Thread.Sleep(1000)

            ' Each column drop is its own call and counts on its own; none depends on another.
            If CrearVarios("ALTER TABLE fondocajan DROP nusuario", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP nfondo1", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP nfondo2", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP nfondo3", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP ninicio", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP nfin", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If
            If CrearVarios("ALTER TABLE fondocajan DROP ncontroles1", 1) = True Then
                Thread.Sleep(1000)
                updates = updates + 1
            End If

            ' After the rename the table exists only as stations; no later block here refers to
            ' fondocajan.
            If CrearVarios("RENAME TABLE fondocajan TO stations", 1) = True Then
                Thread.Sleep(3000)
                updates += 1
            End If
        End If
        ' Block 20 widens usuarios.permisos to VARCHAR(200).
        If localver < 20 Then
            If CrearVarios("ALTER TABLE usuarios CHANGE permisos permisos VARCHAR(200)", 1) = True Then
                updates += 1
            End If
        End If
        If localver < 21 Then
            ' MakeTableDataBaseAll returns a number. Any value above 0 counts once and appends the
            ' "01x" marker that ends up in holddbname.
            If MakeTableDataBaseAll("deudasupplierlist") > 0 Then
                Thread.Sleep(500)
                newdbname = newdbname & "01x"
                updates += 1
            End If
        End If
        ' Block 22 builds four tables through MakeTableDataBaseAll, each counted only when its
        ' call returns above 0, then widens usuarios.password.
        If localver < 22 Then
            If MakeTableDataBaseAll("preten") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("pivva") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("peislr") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("nauditoria") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            ' VARCHAR(64) matches the length of a SHA-256 digest written as hex. Only this
            ' statement's success appends "02x", so when block 21 also succeeded, newdbname reads
            ' "01x02x".
            If CrearVarios("ALTER TABLE usuarios CHANGE password password VARCHAR(64)", 1) = True Then
                updates += 1
                newdbname = newdbname & "02x"
            End If
        End If
        ' Block 23 renames nine ventas columns into new roles and resets each renamed column to 0
        ' on every row. It then changes fmonid to INT and rebuilds fdetallepago as a hash. Each
        ' reset runs only if its rename succeeded, and none of the resets is counted.
        If localver < 23 Then
            ' Example of the pattern: fiva4 becomes fbase1t DOUBLE, then every row's fbase1t is
            ' set to 0, so the old fiva4 values are not kept.
            If CrearVarios("ALTER TABLE ventas CHANGE fiva4 fbase1t DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fbase1t=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE fvaliv4 fbase2t DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fbase2t=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE fmaster fbase3t DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fbase3t=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE fefe fbase4t DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fbase4t=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE ftr1 fexentot DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fexentot=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE ftasac ftotalthirds DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set ftotalthirds=0", 1)
            End If
            ' ftr2 becomes fempty1 here; block 24 renames fempty1 again, to idnamethirds INT.
            If CrearVarios("ALTER TABLE ventas CHANGE ftr2 fempty1 DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fempty1=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE fotr fempty2 DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fempty2=0", 1)
            End If
            If CrearVarios("ALTER TABLE ventas CHANGE fdetallef fempty3 DOUBLE", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set fempty3=0", 1)
            End If
            ' fmonid keeps its name and becomes INT; no reset follows.
            If CrearVarios("ALTER TABLE ventas CHANGE fmonid fmonid INT", 1) = True Then
                Thread.Sleep(500)
                updates += 1
            End If
            ' Clears fdetallepago on every row before the type change, so the new VARCHAR(64)
            ' never has to hold older text. This call is not counted.
            CrearVarios("update ventas set fdetallepago=''", 1)
            ' Neither this ALTER nor the hash fill below adds to updates.
            If CrearVarios("ALTER TABLE ventas CHANGE fdetallepago fdetallepago VARCHAR(64)", 1) = True Then
                Thread.Sleep(500)
                ' Fills fdetallepago with SHA2 of fpedid, '_' and ftotal at 256 bits. MySQL
                ' returns that as 64 hex characters, exactly the new column width. Example: fpedid
                ' 15 and ftotal 200 hash the text '15_200'. Runs only when the ALTER above
                ' succeeded.
                CrearVarios("update ventas set fdetallepago=SHA2(CONCAT(fpedid, '_', ftotal), 256)", 1)
            End If

            Dim tablas As String, campo As String
            tablas = "fijos"
            ' hisdone goes after holddbname in fijos, the table the final version stamp writes to.
            campo = "hisdone"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after holddbname", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
        End If

        'Entrar al enalce de la version 24
        '**********************************
        If localver < 24 Then 'Renombrado del campo fempty1 por el uso de idnamethirds
            ' fempty1 came from ftr2 in block 23. It becomes idnamethirds as INT and every row is
            ' reset to 0; the reset is not counted.
            If CrearVarios("ALTER TABLE ventas CHANGE fempty1 idnamethirds INT", 1) = True Then
                Thread.Sleep(500)
                updates += 1
                CrearVarios("update ventas set idnamethirds=0", 1)
            End If
        End If

        If localver < 25 Then 'correcion de keys main
            ' CorregirKeysMain receives the host name. A True result counts once, and the pause
            ' runs either way.
            If CorregirKeysMain(Ser_localHost) = True Then updates += 1
            Thread.Sleep(500)
        End If

        If localver < 26 Then
            ' Turns empty fidvende text into 0 before the type change, so the conversion to int
            ' does not meet '' values.
            If CrearVarios("UPDATE ventas SET fidvende=0 where fidvende=''", 1) = True Then updates += 1
            ' Counts separately from the UPDATE, and runs even if the UPDATE returned False.
            If CrearVarios("ALTER TABLE ventas CHANGE fidvende fidvende int", 1) = True Then updates += 1
        End If
        If localver < 27 Then
            ' Same pair as block 26. A database starting below 26 runs it twice, and each success
            ' counts.
            If CrearVarios("UPDATE ventas SET fidvende=0 where fidvende=''", 1) = True Then updates += 1
            If CrearVarios("ALTER TABLE ventas CHANGE fidvende fidvende int", 1) = True Then updates += 1


            ' Adds descending BTREE indexes on ventas.fpedid and ventas.fdate. ADD INDEX has no
            ' existence test, so a second run's count depends on what CrearVarios returns when the
            ' index name already exists.
            If CrearVarios("ALTER TABLE ventas ADD INDEX inx_fpedid(fpedid DESC) USING BTREE", 1) = True Then updates += 1
            If CrearVarios("ALTER TABLE ventas ADD INDEX inx_fdate(fdate DESC) USING BTREE", 1) = True Then updates += 1

            ' Index on dv_idpedido in docventas; the trailing semicolon is part of the text passed
            ' to CrearVarios.
            If CrearVarios("ALTER TABLE docventas ADD INDEX inx_id(dv_idpedido DESC) USING BTREE;", 1) = True Then updates += 1

            ' lbfecha, converted to date in block 4, gets a descending index.
            If CrearVarios("ALTER TABLE lbcompras ADD INDEX inx_lbfecha(lbfecha DESC) USING BTREE", 1) = True Then updates += 1
            ' is_code in iserial and sidped in ispagos are indexed without DESC.
            If CrearVarios("ALTER TABLE iserial ADD INDEX inx_is_code(is_code) USING BTREE", 1) = True Then updates += 1
            If CrearVarios("ALTER TABLE ispagos ADD INDEX idx_sidped(sidped) USING BTREE", 1) = True Then updates += 1
        End If
        ' Block 28 adds two audit columns to nauditoria, an index on nfecha, the costosfijos table
        ' and two columns to pedidos.
        If localver < 28 Then
            Dim tablas As String = "nauditoria"
            Dim campo As String = "ntime"
            If CheckNcampo(campo, tablas) = 0 Then
                ' ntime goes after nfecha, and nusuarioguardia after ntime; both are backfilled
                ' with ''.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(10) after nfecha", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "nusuarioguardia"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(30) after ntime", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If

            ' Descending index on nfecha.
            If CrearVarios("ALTER TABLE nauditoria ADD INDEX idx_nfecha(nfecha DESC) USING BTREE", 1) = True Then updates += 1
            ' costosfijos counts once when MakeTableDataBaseAll returns above 0.
            If MakeTableDataBaseAll("costosfijos") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If

            'campos nuevo en Pedidos
            tablas = "pedidos"
            ' jiditem is backfilled with 'NA' rather than ''. jqtypiezas follows it as DOUBLE with
            ' 0.
            campo = "jiditem"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(20) after jespecie", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='NA' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "jqtypiezas"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after jiditem", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
        End If
        'Ultima Validacion antes de salir a clientes
        '*********************************************
        If localver < 29 Then
            'Codigo para la validacion de la base de datos
            Dim tablas As String = "docventas"
            ' Block 29: dv_qtypiezas goes after dv_ndocstyle from block 7, then two tables come
            ' from MakeTableDataBaseAll.
            Dim campo As String = "dv_qtypiezas"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after dv_ndocstyle", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            ' retmcpal is created here; blocks 31, 33, 34 and 35 alter it later.
            If MakeTableDataBaseAll("retmcpal") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("retpermcpal") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
        End If
        '***** Metodo para implementar cambios en el trigerado ********
        If localver < 30 Then
            ' Block 30 widens ntabaudithas to VARCHAR(150), and ImplementTrigers is called only
            ' when that succeeds. Neither step adds to updates.
            If CrearVarios("ALTER TABLE nauditoria CHANGE ntabaudithas ntabaudithas VARCHAR(150)", 1) = True Then
                ' Its result is not checked.
                ImplementTrigers()
            End If
            'Campos nuevos en la tabla de compras
            Dim tablas As String = "lista_compras"
            ' buyplanilla goes after buypagoscode from blocks 15 and 16, and buyexpediente after
            ' buyplanilla. Both are text, backfilled with ''.
            Dim campo As String = "buyplanilla"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " varchar(20) after buypagoscode", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyexpediente"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " varchar(20) after buyplanilla", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            'lbcompras
            tablas = "lbcompras"
            ' In lbcompras, lplanilla goes after lgasto, and lexpediente after lplanilla.
            campo = "lplanilla"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " varchar(20) after lgasto", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "lexpediente"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " varchar(20) after lplanilla", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
        End If
        ' Block 31 renames two retmcpal columns and gives each a new type; block 34 issues the
        ' same two renames again.
        If localver < 31 Then
            If CrearVarios("ALTER TABLE retmcpal CHANGE pecode pedir VARCHAR(100)", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            ' peempty becomes pdateentrega as date. Block 33 later places pvinculomcpalid after
            ' pdateentrega, so that step needs this rename to have run. No UPDATE prepares the old
            ' values first, unlike the date conversions of block 4.
            If CrearVarios("ALTER TABLE retmcpal CHANGE peempty pdateentrega date", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
        End If

        ' Block 32 reshapes gruposcl: gestado becomes INT, gcontacto is replaced by gdate, gnombre
        ' is cut to 100 characters, and four columns are dropped.
        If localver < 32 Then
            ' gestado keeps its name and becomes INT.
            If CrearVarios("ALTER TABLE gruposcl CHANGE gestado gestado INT", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            ' Overwrites gcontacto on every row with the current date before the column becomes
            ' DATE, so the type change meets only valid dates; the previous contents are not kept.
            If CrearVarios("update gruposcl Set gcontacto=CURDATE()", 1) = True Then
                updates += 1
            End If
            ' CHANGE renames gcontacto to gdate and sets its type in one statement.
            If CrearVarios("ALTER TABLE gruposcl CHANGE gcontacto gdate DATE", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            ' LEFT cuts every name to its first 100 characters before the column narrows; a
            ' 120-character name keeps characters 1-100.
            If CrearVarios("update gruposcl Set gnombre=left(gnombre,100)", 1) = True Then
                updates += 1
            End If
            If CrearVarios("ALTER TABLE gruposcl CHANGE gnombre gnombre VARCHAR(100)", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            ' The four drops are independent, and each counts on its own success.
            If CrearVarios("ALTER TABLE gruposcl DROP grif", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE gruposcl DROP gdireccion", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE gruposcl DROP gtelefono", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE gruposcl DROP gvalor", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
        End If

        If localver < 33 Then
            ' EvaluarErroresEnComprasTable runs before lista_compras.buy_codigo becomes INT; its
            ' result is not checked.
            EvaluarErroresEnComprasTable()
            ' buy_codigo, gref and lbref become INT, each counted separately.
            If CrearVarios("ALTER TABLE lista_compras CHANGE buy_codigo buy_codigo INT", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE lista_gastos CHANGE gref gref INT", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE lbcompras CHANGE lbref lbref INT", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If

            ' Both start empty and are assigned before each use below.
            Dim tablas As String = "", campo As String = ""
            'Nuevos campos en la tabla de compras
            tablas = "lista_compras"
            ' Eight DOUBLE columns chain after buyexpediente: buyb1-buyb4, buybex and
            ' buyiva1-buyiva3. Each is backfilled with 0 and followed by a 2 s pause after its
            ' ALTER.
            campo = "buyb1"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyexpediente", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyb2"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyb1", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyb3"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyb2", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyb4"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyb3", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buybex"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyb4", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyiva1"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buybex", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyiva2"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyiva1", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            campo = "buyiva3"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after buyiva2", 1) = True Then updates += 1
                Thread.Sleep(2000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            'Proveedores -- > Nuevo campo pvinculoivaid
            tablas = "pivva"
            ' pvinculoivaid goes after piempty in pivva; block 35 later anchors pctrldig on it.
            campo = "pvinculoivaid"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after piempty", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            tablas = "peislr"
            ' pvinculoislrid goes after peempty in peislr and is likewise the anchor for block
            ' 35's pctrldig.
            campo = "pvinculoislrid"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after peempty", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            'agregar un nuevo cambio en la tabla retencion municipal para cuando se asocie con not imputados
            tablas = "retmcpal"
            ' pvinculomcpalid goes after pdateentrega, the name block 31 gives to peempty.
            campo = "pvinculomcpalid"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " INT after pdateentrega", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates = updates + 1
                End If
            End If
            'nuevas tablas
            If MakeTableDataBaseAll("paysmain") > 0 Then
                ' paysmain and paysinvoice are requested here and again in block 34. Each counts
                ' only when MakeTableDataBaseAll returns above 0.
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("paysinvoice") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
        End If
        ' Block 34 repeats the paysmain and paysinvoice requests and the retmcpal renames from
        ' blocks 31 and 33, then adds three columns to preten.
        If localver < 34 Then
            If MakeTableDataBaseAll("paysmain") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If MakeTableDataBaseAll("paysinvoice") > 0 Then
                Thread.Sleep(500)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE retmcpal CHANGE pecode pedir VARCHAR(100)", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            If CrearVarios("ALTER TABLE retmcpal CHANGE peempty pdateentrega date", 1) = True Then
                Thread.Sleep(1000)
                updates += 1
            End If
            '
            Dim tablas As String = "preten", campo As String = "imcplestadodia"
            ' imcplestadodia goes after isrlfecha2 and is backfilled with 0. The two date columns
            ' after it get fixed placeholder dates on existing rows.
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " tinyint after isrlfecha2", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            ' imcplfecha1 goes after imcplestadodia, and imcplfecha2 after imcplfecha1.
            campo = "imcplfecha1"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " date after imcplestadodia", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='2011-04-15' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            campo = "imcplfecha2"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " date after imcplfecha1", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='2011-04-30' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
        End If
        ' Block 35 adds pctrldig as VARCHAR(20) to pivva, peislr and retmcpal, each after the link
        ' column block 33 added. It then indexes moveproducts and builds inproducts.
        If localver < 35 Then
            Dim tablas As String
            Dim campo As String

            tablas = "pivva"
            campo = "pctrldig"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(20) after pvinculoivaid", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            tablas = "peislr"
            campo = "pctrldig"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(20) after pvinculoislrid", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            tablas = "retmcpal"
            campo = "pctrldig"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " VARCHAR(20) after pvinculomcpalid", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "='' where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            ' Descending BTREE indexes on moveproducts.mcode and mdate.
            If CrearVarios("ALTER TABLE moveproducts ADD INDEX inx_mcode(mcode DESC) USING BTREE", 1) = True Then updates += 1
            If CrearVarios("ALTER TABLE moveproducts ADD INDEX inx_mdate(mdate DESC) USING BTREE", 1) = True Then updates += 1
            ' inproducts counts when MakeTableDataBaseAll returns above 0; no pause follows.
            If MakeTableDataBaseAll("inproducts") > 0 Then updates += 1
        End If

        ' Block 36 adds mautopago to fmediospagos and two amount columns to peislr, then runs
        ' EvaluarErroresEnComprasTable a second time.
        If localver < 36 Then
            Dim tablas As String, campo As String
            tablas = "fmediospagos"
            campo = "mautopago"
            '
            If CheckNcampo(campo, tablas) = 0 Then
                ' mautopago goes after mpemiteorecibe, the last column in block 15's CREATE, and
                ' existing rows get false.
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " BOOL after mpemiteorecibe", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=false where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            '
            tablas = "peislr"
            ' petotglobal goes after pctrldig, which block 35 added to peislr.
            campo = "petotglobal"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after pctrldig", 1) = True Then updates += 1
                Thread.Sleep(1000)
                ' Unlike the other backfills, this copies each row's petotope value instead of a
                ' constant. Example: a row with petotope 350 gets petotglobal 350.
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=petotope where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            ' pesustraendo goes after petotglobal and is backfilled with 0.
            campo = "pesustraendo"
            If CheckNcampo(campo, tablas) = 0 Then
                If CrearVarios("ALTER TABLE " & tablas & " ADD " & campo & " DOUBLE after petotglobal", 1) = True Then updates += 1
                Thread.Sleep(1000)
                If CrearVarios("UPDATE " & tablas & " SET " & campo & "=0 where " & campo & " Is NULL", 1) = True Then
                    Thread.Sleep(3000)
                    updates += 1
                End If
            End If
            ' Second call of EvaluarErroresEnComprasTable after block 33's; the result is not
            ' checked.
            EvaluarErroresEnComprasTable()
        End If
        If localver < 37 Then
            ' This normalises fhora text before parsing. Spaces are removed, the part before the
            ' first colon is kept as the hour, the first two characters after the first colon
            ' become the minutes, and " PM" is added when the value contains a p, " AM" when it
            ' contains an a. Text with neither is read as 24-hour: '14:05:30' becomes '2:05 PM'.
            ' Example: '02:35 pm' becomes '02:35 PM'. NULL rows are left alone and stay NULL in
            ' the new column.
            If CrearVarios("UPDATE ventas SET fhora = CONCAT(IF(fhora LIKE '%p%' OR fhora LIKE '%a%', SUBSTRING_INDEX(REPLACE(fhora, ' ', ''), ':', 1), IF(MOD(SUBSTRING_INDEX(REPLACE(fhora, ' ', ''), ':', 1), 12) = 0, 12, MOD(SUBSTRING_INDEX(REPLACE(fhora, ' ', ''), ':', 1), 12))), ':',LEFT(SUBSTRING_INDEX(SUBSTRING_INDEX(REPLACE(fhora, ' ', ''), ':', 2), ':', -1), 2),IF(fhora LIKE '%p%', ' PM', IF(fhora LIKE '%a%' OR SUBSTRING_INDEX(REPLACE(fhora, ' ', ''), ':', 1) + 0 < 12, ' AM', ' PM'))) WHERE fhora IS NOT NULL;", 1) = True Then
                ' The fhora steps form a chain: normalise the text, add fhora_new as TIME, parse
                ' into it, then drop fhora and rename fhora_new. A False at any step skips the
                ' rest. updates grows by one only when the whole chain finishes.
                Thread.Sleep(3000)
                ' ADD COLUMN without AFTER puts fhora_new at the end of ventas, so after the
                ' rename fhora sits at the end of the table instead of its old place.
                If CrearVarios("ALTER TABLE ventas ADD COLUMN fhora_new TIME;", 0) = True Then
                    ' '%h' reads a 12-hour hour, '%i' minutes and '%p' the AM/PM marker. The
                    ' REPLACE calls turn 'a.m.' and 'p.m.' into AM and PM first. Example: '02:35
                    ' PM' gives 14:35:00 and '12:10 AM' gives 00:10:00.
                    If CrearVarios("UPDATE ventas Set fhora_new = STR_TO_DATE(REPLACE(REPLACE(fhora, 'a.m.', 'AM'), 'p.m.', 'PM'), '%h:%i %p');", 0) = True Then
                        ' Two statements go to CrearVarios in one string, separated by ';': the
                        ' text column is dropped, then fhora_new takes the name fhora with type
                        ' TIME.
                        If CrearVarios("ALTER TABLE ventas DROP COLUMN fhora;ALTER TABLE ventas CHANGE fhora_new fhora TIME;", 1) = True Then
                            updates += 1
                        End If
                    End If
                End If
            End If
        End If

        '****************************
        'UpDate version database
        Dim newdbnamesql As String = ""
        ' holddbname joins the UPDATE only when a marker was collected; with none, that column
        ' keeps its value.
        If newdbname <> "" Then newdbnamesql = ",holddbname='" & newdbname & "'"
        ' Stamps updatedver, as quoted text, into the fijos row where hdecov=10. It runs however
        ' the blocks above fared, and the next call's version tests compare against this stamp.
        If CrearVarios("UPDATE fijos SET hdbmysqlversion ='" & updatedver & "'" & newdbnamesql & " where hdecov=10", 0) = True Then
            Thread.Sleep(500)
            updates = updates + 1
        End If
        ' A single counted statement, even just the stamp, is enough; the message shows the total
        ' count and the target version.
        If updates > 0 Then
            MsgBox("¡Base de Datos actualizada (" & updates & ")!", MsgBoxStyle.Information + MsgBoxStyle.SystemModal, title:="Vers. " & updatedver)
            VersionUpdated = True
        Else
            VersionUpdated = False
        End If
        ' True when updates > 0, otherwise False; the caller gets no detail on which steps
        ' succeeded.
        Return VersionUpdated
    End Function

End Module

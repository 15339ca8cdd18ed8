' Migrates legacy data in place through MySQL. MigrarSesiones turns each row of fondocajan into an
' operator-station session via CrearSesionOperadorEstacion. MigrarPassswordSettings reads every
' user's stored password, decrypts it with Correo and rewrites it as a SHA2-256 hash. Both return
' True only when at least one row was migrated, and False on any exception. The password migration
' relies on the module-level command, adapter and table below and on the connection CoN opened by
' ConectaLe.
Imports MySql.Data.MySqlClient

Partial Module Module1
    ''' <summary>
    ''' Shared by MigrarPassswordSettings, which rebinds MyCommand to CoN and replaces MyData with a
    ''' new table on every call.
    ''' </summary>
    Friend MyCommand As MySqlCommand
    Friend MyData As DataTable
    Friend MyAdapter As MySqlDataAdapter

    'FUNCION PARA MIGRAR SESIONES
    Function MigrarSesiones() As Boolean
        Dim Contador As Integer = 0
        ' Replacing NULL dates with a placeholder lets the reader loop below call GetString on
        ' ninicio and nfin without a null check.
        CrearVarios("update fondocajan set ninicio='1999-01-01' where ninicio is NULL", 1)
        CrearVarios("update fondocajan set nfin='1999-01-01' where nfin is NULL", 1)

        Threading.Thread.Sleep(500)
        Dim CsStr As New MySqlConnectionStringBuilder With {
            .Server = Ser_localHost,
            .Database = DBGlobal,
            .UserID = UserD3xDRoot,
            .Password = PassD3xDRoot,
            .ConnectionTimeout = TimeOutMainSql
        }

        Try 'Intentando Abriendo Conexión Con Servidor
            Using Conexion As New MySqlConnection(CsStr.ToString)
                Conexion.Open()
                Dim consultaTxt As String = "select * from fondocajan"
                Dim cmd As New MySqlCommand(consultaTxt, Conexion)
                Using dr As MySqlDataReader = cmd.ExecuteReader
                    Do While dr.Read()
                        ' NULL and empty user and station names both become "Caja Unica", so every
                        ' row is given a session owner and station.
                        Dim nusuario As String = If(dr.IsDBNull(dr.GetOrdinal("nusuario")), "", dr.GetString("nusuario"))
                        Dim nequipo As String = If(dr.IsDBNull(dr.GetOrdinal("nequipo")), "", dr.GetString("nequipo"))
                        If nusuario = "" Then nusuario = "Caja Unica"
                        If nequipo = "" Then nequipo = "Caja Unica"
                        Dim NFondo1 As Double = dr.GetDouble("nfondo1")
                        Dim NFondo2 As Double = dr.GetDouble("nfondo2")
                        Dim NFondo3 As Double = dr.GetDouble("nfondo3")
                        Dim Controles As Integer = dr.GetInt32("ncontroles1")
                        Dim NInicio As String = dr.GetString("ninicio")
                        Dim NFin As String = dr.GetString("nfin")
                        If CrearSesionOperadorEstacion(nusuario, nequipo, NFondo1, NFondo2, NFondo3, Controles, NInicio, NFin, 0) Then
                            Threading.Thread.Sleep(50)
                            ' Only successful creations are counted: with 5 rows of which 2 fail,
                            ' Contador ends at 3 and the function returns True.
                            Contador = Contador + 1
                        End If
                    Loop
                    Conexion.Close()
                End Using
            End Using
            If Contador > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' An error partway through still returns False, even if some sessions were already
            ' created.
            Return False
        End Try
    End Function

    Function MigrarPassswordSettings() As Boolean
        Dim extraccion As Boolean = False
        If ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) = False Then 'COMANDO CREACION DIRECTA
            Return False
        Else
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.CommandText = "select user, password from usuarios"
            Try
                MyAdapter.SelectCommand = MyCommand
                MyAdapter.Fill(MyData)
                Dim Num As Integer = MyData.Rows.Count
                If Num > 0 Then
                    ' VB array bounds are inclusive, so Num=3 gives rows 0 to 3 and columns 0 to
                    ' 2. Only columns 0 (user) and 1 (decrypted password) of rows 0 to Num-1 are
                    ' filled.
                    Dim UserArray(Num, 2) As String
                    Dim i As Integer
                    Dim Library As Correo
                    Dim pass As String
                    For i = 0 To Num - 1 'EXTRAEMOS EL USUARIOS Y PASS DE LA TABLA
                        UserArray(i, 0) = MyData.Rows(i).Item("user").ToString
                        pass = MyData.Rows(i).Item("password").ToString
                        Library = New Correo
                        ' A leading percent sign is stripped before decryption, so "%abc" is
                        ' decrypted as "abc".
                        If Strings.Left(pass, 1) = "%" Then pass = pass.Substring(1)
                        pass = Library.DesEncriptarCadena(pass)
                        UserArray(i, 1) = pass
                    Next
                    CN_Close(CoN)
                    Dim exito As Integer = 0
                    Dim Returno As Boolean
                    For i = 0 To Num - 1 'ACTUALIZA PASSWORD
                        ' The decrypted password is passed as @p0 and the user as @p1. Any result
                        ' of zero or more counts as a success.
                        Returno = EjecutaSQL("UPDATE usuarios SET password=SHA2(@p0, 256) WHERE user=@p1", UserArray(i, 1), UserArray(i, 0)) >= 0
                        If Returno Then exito += 1
                    Next
                    If exito > 0 Then extraccion = True
                Else
                    CN_Close(CoN)
                End If
                Return extraccion
            Catch ex As Exception
                CN_Close(CoN)
                Return False
            End Try
        End If
    End Function
End Module

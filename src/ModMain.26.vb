' Reads from and writes to the local MySQL database named by DBGlobal, using shared server,
' credential and timeout settings. CheckNroControlNoRepeat and ListarEstacionesAll each build
' their own connection string and open a connection that lasts for one call. GetLasInsertID
' instead uses the module's shared CoN, MyCommand, MyAdapter and MyData, opening them through
' ConectaLe and closing them with CN_Close.
Imports System.Security.Permissions
Imports System.Drawing.Imaging
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Security.Cryptography
Imports System.Web
Imports Microsoft.VisualBasic

Partial Module ModMain



    ''' <summary>
    ''' Returns True when at least one sales row has fnfact2 equal to iSec. Any connection or query
    ''' error is passed on to the caller.
    ''' </summary>
    Friend Function CheckNroControlNoRepeat(iSec As String) As Boolean

        ' ListarEstacionesAll builds the same connection string from the shared server, database,
        ' credentials and timeout.
        Dim DesCopia As New MySqlConnectionStringBuilder
        With DesCopia
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With

        Try
            Dim existe As Boolean = False
            Using cx As New MySqlConnection(DesCopia.ToString)
                cx.Open()
                Dim qCmd As String = "Select fnfact2 FROM ventas where fnfact2=@iSec"
                Dim cmd As New MySqlCommand(qCmd, cx)
                ' The value is bound as a parameter, not spliced into the SQL text.
                cmd.Parameters.AddWithValue("@iSec", iSec)
                Using myReader As MySqlDataReader = cmd.ExecuteReader()
                    ' Any one matching row sets existe, and zero rows leave it False.
                    While myReader.Read
                        existe = True
                    End While
                    cx.Close()
                End Using


            End Using

            Return existe

        Catch ex As Exception
            ' Throw rethrows the original exception, keeping its stack trace.
            Throw
        End Try

    End Function

    Friend Function GetLasInsertID(NombreTabal As String) As Integer

        ' A failed connection returns 0, the same value as a query error or an empty table.
        If Not ConectaLe(Ser_localHost, UserD3xDRoot, PassD3xDRoot, DBGlobal) Then Return 0
        MyData = New DataTable()
        MyCommand.Connection = CoN
        ' MySQL returns one identical row per table row here, so an empty table yields no rows and
        ' var stays 0.
        MyCommand.CommandText = "SELECT LAST_INSERT_ID() from " & NombreTabal
        Try
            MyAdapter.SelectCommand = MyCommand
            MyAdapter.Fill(MyData)
            Dim var As Integer = 0
            If MyData.Rows.Count > 0 Then
                ' Val reads only leading numeric text, so text that is not a number becomes 0.
                var = CInt(Val(MyData.Rows(0).Item("LAST_INSERT_ID()").ToString))
            End If
            CN_Close(CoN)
            Return var

        Catch ex As Exception
            CN_Close(CoN)
            Return 0
        End Try


    End Function
    Friend Sub ListarEstacionesAll(onjjk As Object)

        Dim cbosucur As ComboBox = CType(onjjk, ComboBox)

        Dim DesCopia As New MySqlConnectionStringBuilder
        With DesCopia
            .Server = Ser_localHost
            .Database = DBGlobal
            .UserID = UserD3xDRoot
            .Password = PassD3xDRoot
            .ConnectionTimeout = TimeOutMainSql
        End With

        ' The list is cleared before querying, so a failure leaves it empty or holding only the
        ' rows read so far, because the empty Catch hides the error.
        onjjk.Items.Clear()
        Try

            Using cx As New MySqlConnection(DesCopia.ToString)
                cx.Open()

                Dim qCmd As String = "select nequipo from stations order by nequipo asc"
                Dim cmd As New MySqlCommand(qCmd, cx)
                Using myReader As MySqlDataReader = cmd.ExecuteReader()

                    While myReader.Read
                        onjjk.Items.Add(myReader.GetString("nequipo"))
                    End While
                    cx.Close()

                End Using

            End Using



        Catch ex As Exception

        End Try

    End Sub

End Module

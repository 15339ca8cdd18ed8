' Runs a client check-in station: it prompts for an ID number, fingerprint or client code
' depending on MetodoValidacion, looks the client up in the clientes table, shows their data and
' photo, and judges their plan. Pressing Enter in TextBox2 calls FindCliente, which fills the
' labels and calls FindPlanCheck for plan days and grace days. It then calls VerificandoStaf,
' which reads those labels back, colours the panel, calls OpenDorsTorn for allowed entries and
' records the visit. The labels are the state shared by these steps, and TrMain, enabled after
' each lookup, clears them on its next tick and prompts again.
Imports System.Data.Common

Public Class StationCheck

    ''' <summary>
    ''' Set at the end of Load and checked in Shown, so the first prompt from ClearDatos runs once
    ''' the form is displayed rather than during Load.
    ''' </summary>
    Dim Opendiwndol As Boolean = False
#Region "INI AND_OR FOCUS"
    Private Sub StationCheck_Load(sender As Object, e As EventArgs) Handles Me.Load

        LocalFondoImagen()
        Panelmain.BackColor = MyColorDordaBex
        LimpiarLocalData()
        Opendiwndol = True
    End Sub
    ''' <summary>
    ''' True expands the panel to show a found client's details; False shrinks it to the prompt-only
    ''' view.
    ''' </summary>
    Sub AjustarFocol(Nmain As Boolean)
        If Nmain Then
            Panelmain.Height = 360

        Else
            Panelmain.Height = 100
        End If

    End Sub
#End Region
#Region "FONDO DE PANTALLA ETC"
    ''' <summary>
    ''' Falls back to the main form's background when main_full.jpg is missing or fails to load.
    ''' </summary>
    Public Sub LocalFondoImagen()
        If My.Computer.FileSystem.FileExists(RutaMain.ToString & EmpFolder & "Servicios\main_full.jpg") Then
            Try
                Me.BackgroundImage = Image.FromFile(RutaMain.ToString & EmpFolder & "Servicios\main_full.jpg")
            Catch ex As Exception
                Me.BackgroundImage = Main.BackgroundImage
            End Try
        Else
            Me.BackgroundImage = Main.BackgroundImage
        End If
        AjustarFocol(False)
    End Sub
#End Region

    Public Sub LLamarCaptaHuella()

        ' Returns early if the reader form is already open, so a second modal reader is not
        ' stacked on the first.
        If FormIsOpenYet("HuellaReader") Then
            Exit Sub
        End If
        HrespA = False
        HuellaReader.Tag = "1"
        HuellaReader.LblAccion.Text = 1
        HuellaReader.LblAccion.Tag = "Clientes"
        HuellaReader.ShowDialog()


    End Sub
    Sub ClearDatos()
        LimpiarLocalData()
        ' Stops the reset timer so the new prompt is not cleared while the client is still
        ' entering input.
        TrMain.Enabled = False
        If MetodoValidacion = 1 Then
            LblAnsw.Text = "Introduzca su número de cédula"
            TextBox2.Enabled = True
            TextBox2.Focus()
        ElseIf MetodoValidacion = 2 Then
            TextBox2.Enabled = False
            LblAnsw.Text = "Introduzca su huella digital"
            LLamarCaptaHuella()
        Else
            TextBox2.Enabled = True
            LblAnsw.Text = "Introduzca su Código de Cliente"
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The "0" texts let the later Val checks read zero when no client or plan is loaded. This also
    ''' disables TextBox2, and only ClearDatos re-enables it for the typed methods.
    ''' </summary>
    Sub LimpiarLocalData()
        LblIdcliente.Text = "0"
        LblAfiliated.Text = "0"
        LblRifCi.Text = ""
        LblCliente.Text = ""
        LblTipoPlan.Text = ""
        LblPlanDays.Text = ""
        LblDiga.Text = ""
        pict1.Image = My.Resources._error
        TextBox2.Text = ""
        LblFechaCorte.Text = ""
        Pb1.Image = Nothing
        LblGracedays.Text = 0
        TextBox2.Enabled = False
        LblHora1.Text = ""
        LblHora2.Text = ""

    End Sub

    ''' <summary>
    ''' If the client's own photo is missing, the generic mainguest.jpg is shown when it exists;
    ''' otherwise the box stays empty. A load error on the client photo also leaves it empty.
    ''' </summary>
    Sub CargarImagenUsria(Nid As Integer)

        Pb1.Image = Nothing
        Dim RutaFotoRead As String

        RutaFotoRead = RutaMain.ToString + EmpFolder + "Clientes\" & Nid & ".jpg"

        If My.Computer.FileSystem.FileExists(RutaFotoRead) Then
            Try
                Pb1.Image = ReturnImage(Nid, RutaMain.ToString + EmpFolder + "Clientes\", ".jpg")
            Catch ex As Exception

            End Try
        Else
            RutaFotoRead = RutaMain.ToString + EmpFolder + "Servicios\mainguest.jpg"
            If My.Computer.FileSystem.FileExists(RutaFotoRead) Then
                Pb1.Image = ReturnImage("mainguest", RutaMain.ToString + EmpFolder + "Servicios\", ".jpg")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns True only when a row is found. An empty search text or a failed connection leaves
    ''' the default False.
    ''' </summary>
    Friend Function FindCliente(Bfind As String, BuscaBy As Integer) As Boolean
        If Bfind = "" Then
            Exit Function
        End If
        If ConectaLe(Ser_localHost, UserDordaBexRoot, PassDordaBexRoot, DBGlobal) Then
            MyData = New DataTable
            MyCommand.Connection = CoN
            MyCommand.Parameters.Clear()
            Dim Criterios As String = ""
            ' BuscaBy 1 matches crif with its stored dashes removed, so a stored "V-123" matches a
            ' typed "V123". Other values search cid by Val of the text, so non-numeric input
            ' becomes cid=0.
            If BuscaBy = 1 Then
                Criterios = " Where replace(crif,'-','') = @crif"
                MyCommand.Parameters.AddWithValue("@crif", Bfind)
            Else
                Criterios = " where cid=" & Val(Bfind)
            End If

            MyCommand.CommandText = "select * FROM clientes" & Criterios & ";"
            MyAdapter.SelectCommand = MyCommand

            Try
                MyAdapter.Fill(MyData)
                Dim nRes As Boolean = False
                ' Clearing after the query means a miss also wipes the previous client's labels.
                LimpiarLocalData()
                If MyData.Rows.Count > 0 Then

                    LblIdcliente.Text = Val(MyData.Rows(0).Item("cid").ToString)
                    LblRifCi.Text = MyData.Rows(0).Item("crif").ToString.ToUpper
                    LblCliente.Text = MyData.Rows(0).Item("cnombre").ToString.ToUpper
                    LblAfiliated.Text = Val(MyData.Rows(0).Item("cafiliado").ToString)
                    LblFechaCorte.Text = FechaFormatedCustomFromYMD(MyData.Rows(0).Item("cdatecorte").ToString)
                    LblHora1.Text = MyData.Rows(0).Item("ctime1").ToString
                    LblHora2.Text = MyData.Rows(0).Item("ctime2").ToString

                    CargarImagenUsria(Val(LblIdcliente.Text))
                    nRes = True
                End If
                CN_Close(CoN)
                TextBox2.Enabled = False
                If nRes Then
                    AjustarFocol(True)
                    If Val(LblAfiliated.Text) > 0 Then
                        FindPlanCheck(Val(LblAfiliated.Text))
                    End If
                Else
                    AjustarFocol(False)
                End If
                ' Runs even on a miss: LblFechaCorte is then empty, so the verdict is "Cliente NO
                ' INSCRITO". TrMain then schedules the return to the prompt.
                VerificandoStaf(LblFechaCorte.Text)
                TrMain.Enabled = True
                Return nRes
            Catch ex As Exception
                CN_Close(CoN)
                Return False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Needs at least six pipe-separated fields with a nonzero first field. Field 1 is the plan
    ''' name, and fields 3 and 4 are converted into plan days and grace days. Any other record
    ''' returns False and leaves the labels as they are, and FindCliente ignores the result.
    ''' </summary>
    Friend Function FindPlanCheck(bfind As Integer) As Boolean
        If bfind = 0 Then
            Exit Function
        End If
        Dim NdataB() As String = Split(ObtenerPlanID(bfind), "|")
        If UBound(NdataB) >= 5 Then
            If Val(NdataB(0)) <> 0 Then
                Try
                    LblTipoPlan.Text = NdataB(1)
                    Dim xF As New Funciones_Gym
                    LblPlanDays.Text = xF.ConvertirTarifasPlaninDays(Val(NdataB(3)))
                    LblGracedays.Text = xF.ConvertirGraceDaysInDays(Val(NdataB(4)))

                    Return True

                Catch ex As Exception
                    Return False
                End Try
            End If
        End If
    End Function
    ''' <summary>
    ''' Status codes: 1 current, 2 in grace, 3 outside allowed hours, 0 expired. Only 1 and 2 call
    ''' OpenDorsTorn, and every client with a cut date has the visit recorded with its status.
    ''' </summary>
    Sub VerificandoStaf(Ndate As String)
        If Ndate = "" Then
            LblDiga.Text = "Cliente NO INSCRITO"
            Panelmain.BackColor = Color.Orange
        Else
            Dim daR As Date = Ndate
            Dim Hoy As Date = Main.LblFecaja.Text
            Dim Status As Int16
            ' A one-day plan is current only on the cut date itself. Any other day is expired, and
            ' grace days are not applied.
            If Val(LblPlanDays.Text) = 1 Then
                Status = 1
                If daR <> Hoy Then
                    Status = 0
                End If
            Else

                ' Longer plans stay current through the cut date. With a cut date on the 10th and
                ' 3 grace days, a visit on the 12th gets status 2 and one on the 14th gets 0.
                If daR < Hoy Then
                    Status = 0
                    If Val(LblGracedays.Text) > 0 Then
                        Dim nDate2 As Date
                        nDate2 = DateAdd(DateInterval.Day, Val(LblGracedays.Text), daR).ToString
                        If nDate2 >= Hoy Then
                            Status = 2
                        End If
                    End If
                Else
                    Status = 1
                End If
            End If
            ' The hours check only downgrades an entry that would otherwise be allowed, so an
            ' expired plan stays 0 instead of becoming 3.
            If SiControlarHorarios And Status > 0 Then
                If Not PreparaHoras(daR, LblHora1.Text, LblHora2.Text) Then
                    Status = 3
                End If
            End If

            If Status = 1 Then
                Panelmain.BackColor = MyColorDordaBex
                LblDiga.Text = "Plan al día"
                pict1.Image = My.Resources.accept
                LblAnsw.Text = OpenDorsTorn()
            ElseIf Status = 2 Then
                Panelmain.BackColor = Color.Gold
                LblDiga.Text = "Plan en Gracia"
                pict1.Image = My.Resources._error
                LblAnsw.Text = OpenDorsTorn()
            ElseIf Status = 3 Then
                Panelmain.BackColor = Color.Violet
                LblDiga.Text = "Plan Fuera de horario"
                pict1.Image = My.Resources.cross
            Else
                Panelmain.BackColor = Color.Red
                LblDiga.Text = "Plan Vencido"
                pict1.Image = My.Resources.cross
            End If
            Call RegistrarVisitaCliente(Val(LblIdcliente.Text), Main.LblFecaja.Text, Main.LblHora.Text, Status)
        End If
    End Sub
    ''' <summary>
    ''' Places the clock time and both limits on today's date and tests start &lt;= now &lt;= end,
    ''' with both ends inclusive. For a window from 08:00 to 17:00, 17:00 passes and 17:01 fails.
    ''' Any conversion error returns False, which the caller turns into status 3.
    ''' </summary>
    Private Function PreparaHoras(nfecha1 As String, nhora1 As String, nhora2 As String) As Boolean
        Dim fechanow As Date = Main.LblFecaja.Text
        Try


            ' The clock text ("hh:mm tt") is read on the 24-hour clock.
            Dim Hnow As Date = PrepararFormatoTimeFree(Main.LblHora.Text)
            Dim hini As Date = nhora1 & ":00"
            Dim hfin As Date = nhora2 & ":00"

            Dim horaNow = New DateTime(fechanow.Year, fechanow.Month, fechanow.Day, Hnow.Hour, Hnow.Minute, 0)
            Dim Hinicial = New DateTime(fechanow.Year, fechanow.Month, fechanow.Day, hini.Hour, hini.Minute, 0)
            Dim Hfinal = New DateTime(fechanow.Year, fechanow.Month, fechanow.Day, hfin.Hour, hfin.Minute, 0)

            Dim frespu As Boolean
            If horaNow >= Hinicial And horaNow <= Hfinal Then
                frespu = True
            Else
                frespu = False
            End If
            Return frespu
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Disables itself so it fires once per lookup, then returns the form to the prompt.
    ''' </summary>
    Private Sub TrMain_Tick(sender As Object, e As EventArgs) Handles TrMain.Tick
        AjustarFocol(False)
        TrMain.Enabled = False
        Panelmain.BackColor = MyColorDordaBex
        ClearDatos()
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter submits the text with MetodoValidacion as the search mode. The box is emptied
        ' whether or not the client is found.
        If e.KeyChar = Chr(13) Then
            If Not FindCliente(TextBox2.Text, MetodoValidacion) Then
                LblAnsw.Text = "No se encuentra el cliente solicitado"

            End If
            TextBox2.Text = ""

        End If
    End Sub

    Private Sub StationCheck_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Opendiwndol Then
            ClearDatos()
        End If
    End Sub
End Class

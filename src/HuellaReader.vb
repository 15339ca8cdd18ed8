Imports System.IO
Imports MySql.Data.MySqlClient

''' <summary>
''' Identifies a fingerprint. LblAccion 0: a user (usuarios.lhuella), then Seguridad runs for the
''' code in Tag and the description in LblAccion.Tag. LblAccion 1: a member (clientes.chuella),
''' then StationCheck looks the member up.
''' </summary>
Public Class HuellaReader
    Implements DPFP.Capture.EventHandler

    ''' <summary>
    ''' A new capture object is made each time the form is shown, and this form is set as its event
    ''' handler; FormClosing stops it.
    ''' </summary>
    Private Captura As DPFP.Capture.Capture
    ' id | user data | template of every enrolled fingerprint of the table in use
    Private Plantillas As New List(Of Tuple(Of String, String, DPFP.Template))

    ''' <summary>
    ''' The templates load before capture starts, so Plantillas is already filled when the first
    ''' sample arrives.
    ''' </summary>
    Private Sub HuellaReader_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        PicHuella.Image = Nothing
        Label1.Text = "Coloque el dedo en el lector"
        CargarPlantillas()
        Try
            Captura = New DPFP.Capture.Capture()
            Captura.EventHandler = Me
            Captura.StartCapture()
        Catch ex As Exception
            ' The close is queued with BeginInvoke instead of running inside the VisibleChanged
            ' handler.
            BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            MessageBox.Show("No se pudo incializar la captura, no se ha detectado el dispositivo", "Error al inicializar lector de huellas")
        End Try
    End Sub

    ''' <summary>
    ''' Connection or query errors are swallowed, and rows whose bytes do not form a template are
    ''' skipped. Plantillas can end up short or empty, and then every sample reports "not
    ''' recognized".
    ''' </summary>
    Private Sub CargarPlantillas()
        Plantillas.Clear()
        Dim sql As String = "select user as id, concat(logsg,'|',permisos) as datos, lhuella as huella from usuarios where lhuella is not null"
        ' A LblAccion value of 1 switches to clientes with empty data; any other value reads
        ' usuarios.
        If Val(LblAccion.Text) = 1 Then sql = "select cid as id, '' as datos, chuella as huella from clientes where chuella is not null"
        Dim cs As New MySqlConnectionStringBuilder With {.Server = Ser_localHost, .Database = DBGlobal, .UserID = UserDordaBexRoot, .Password = PassDordaBexRoot, .ConnectionTimeout = TimeOutMainSql}
        Try
            Using cn As New MySqlConnection(cs.ToString)
                cn.Open()
                Using rd As MySqlDataReader = New MySqlCommand(sql, cn).ExecuteReader
                    While rd.Read
                        Try
                            Plantillas.Add(Tuple.Create(rd("id").ToString, rd("datos").ToString, New DPFP.Template(New MemoryStream(CType(rd("huella"), Byte())))))
                        Catch ex As Exception
                        End Try
                    End While
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' BeginInvoke runs Identificar on the thread that owns the form, because Identificar updates
    ''' controls.
    ''' </summary>
    Public Sub OnComplete(Capture As Object, ReaderSerialNumber As String, Sample As DPFP.Sample) Implements DPFP.Capture.EventHandler.OnComplete
        BeginInvoke(New Action(Of DPFP.Sample)(AddressOf Identificar), Sample)
    End Sub

    Private Sub Identificar(ByVal Sample As DPFP.Sample)
        ' Ignores a sample that was queued after the form became hidden.
        If Not Visible Then Exit Sub
        Dim bmp As Bitmap = Nothing
        Dim conv As New DPFP.Capture.SampleConversion()
        conv.ConvertToPicture(Sample, bmp)
        PicHuella.Image = bmp
        Dim fb As DPFP.Capture.CaptureFeedback = DPFP.Capture.CaptureFeedback.None
        Dim rasgos As New DPFP.FeatureSet
        Dim ext As New DPFP.Processing.FeatureExtraction()
        ext.CreateFeatureSet(Sample, DPFP.DataPurpose.Verification, fb, rasgos)
        ' Only Good feedback goes on to matching; any other feedback asks for the finger again.
        If fb <> DPFP.Capture.CaptureFeedback.Good Then Label1.Text = "Muestra deficiente, coloque el dedo de nuevo" : Exit Sub
        Dim ver As New DPFP.Verification.Verification()
        ' The first template that verifies wins, in the order the reader returned the rows.
        For Each p In Plantillas
            Dim res As New DPFP.Verification.Verification.Result()
            ver.Verify(rasgos, p.Item3, res)
            If Not res.Verified Then Continue For
            ' Capture stops and the form closes before the follow-up action runs.
            Captura.StopCapture()
            Me.Close()
            If Val(LblAccion.Text) = 1 Then
                HrespA = True
                StationCheck.FindCliente(p.Item1, 0)
            Else
                ' The same user data IngresoSafeKeyPass sets for a password login.
                Dim d() As String = p.Item2.Split("|"c)
                ' With data "ADM|XyZ", d(0) is "ADM" and Mid starts just past the "|", which gives
                ' "ADMxyz". Any further "|" inside the permisos part stays, unlike with d(1).
                Quien_es = d(0) & LCase(Mid(p.Item2, d(0).Length + 2))
                UsuarioEnMemoriaTemporal = p.Item1.ToLower
                ' Tag holds the code passed as a Short, and LblAccion.Tag holds the description.
                Seguridad(CShort(Val(Me.Tag)), CStr(LblAccion.Tag))
            End If
            Exit Sub
        Next
        ' Reached when no template verifies, including when Plantillas is empty.
        Label1.Text = "Huella no reconocida, intente de nuevo"
    End Sub

    Private Sub HuellaReader_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Captura IsNot Nothing Then Captura.StopCapture()
    End Sub

    ''' <summary>
    ''' These callbacks are left empty; the interface requires them.
    ''' </summary>
    Public Sub OnFingerGone(Capture As Object, ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnFingerGone
    End Sub

    Public Sub OnFingerTouch(Capture As Object, ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnFingerTouch
    End Sub

    Public Sub OnReaderConnect(Capture As Object, ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnReaderConnect
    End Sub

    Public Sub OnReaderDisconnect(Capture As Object, ReaderSerialNumber As String) Implements DPFP.Capture.EventHandler.OnReaderDisconnect
    End Sub

    Public Sub OnSampleQuality(Capture As Object, ReaderSerialNumber As String, CaptureFeedback As DPFP.Capture.CaptureFeedback) Implements DPFP.Capture.EventHandler.OnSampleQuality
    End Sub
End Class

' Runs a fingerprint enrollment form on the DPFP capture library. When the form is shown it
' creates a capture object that reports back to this form and an enrollment object that collects
' feature sets. Each completed sample is displayed, reduced to enrollment features and added until
' the enrollment reports Ready; then the template is kept, capture stops and the save button is
' enabled, while a Failed status clears and restarts capture. Saving writes the template bytes for
' the ID in LblID through a user or client routine chosen by LblAccion.
Imports System.Text
Imports System.Drawing
Imports System.Web
Imports System.IO
Imports DPFP
Imports DPFP.Capture
Imports DPFP.Processing


Public Class HuellaEnroll
    Implements DPFP.Capture.EventHandler

    Private Captura As DPFP.Capture.Capture
    Private Enroller As DPFP.Processing.Enrollment

    Private UTemplate As DPFP.Template
    ''' <summary>
    ''' Set once a template has been built; HuellaEnroll_Shown checks it so that showing the form
    ''' again does not restart capture over a finished enrollment.
    ''' </summary>
    Private Sisa As Boolean = False
    Public Sub New()

        InitializeComponent()

    End Sub
    Private Delegate Sub _DelegadoMuestra(ByVal Text As String)
    ''' <summary>
    ''' Capture events may run on a thread other than the one owning Label1, so the call re-posts
    ''' itself to the UI thread through Invoke before writing the text.
    ''' </summary>
    Private Sub MostrarVeces(ByVal Texto As String)
        If Label1.InvokeRequired Then
            Dim dlg As New _DelegadoMuestra(AddressOf MostrarVeces)
            Invoke(dlg, New Object() {Texto})
        Else
            Label1.Text = Texto
            Return
        End If
    End Sub

    Private Delegate Sub _DelegadoControles()
    Private Sub ModificarLosControles()
        If tlSalvar.InvokeRequired Then
            Dim dlg As New _DelegadoControles(AddressOf ModificarLosControles)
            Invoke(dlg, New Object() {})
        Else
            tlSalvar.Enabled = True
            Return
        End If
    End Sub


    Protected Overridable Sub Init()
        Try
            Captura = New DPFP.Capture.Capture()
            If Not Captura Is Nothing Then
                ' Registering the form as handler routes OnComplete and the other reader events
                ' into this class, and must happen before IniciarCaptura starts capture.
                Captura.EventHandler = Me
                Enroller = New DPFP.Processing.Enrollment()
                Dim strMens As New StringBuilder
                ' FeaturesNeeded is the number of good samples the new enrollment still requires,
                ' read here before any sample has been added.
                strMens.AppendFormat("Coloque el dedo en el lector {0} vez mas.", Enroller.FeaturesNeeded)
                Label1.Text = strMens.ToString
            Else
                MessageBox.Show("No se pudo instancear la captura")
            End If
        Catch ex As Exception
            ' If the reader cannot be set up, the form is closed first and the message is shown
            ' afterwards.
            Me.Close()
            Me.Dispose()
            MessageBox.Show("No se pudo incializar la captura, no se ha detectado el dispositivo", "Error al inicializar lector de huellas")
        End Try

    End Sub

    Protected Sub IniciarCaptura()
        If Not Captura Is Nothing Then
            Try
                Label1.Text = "Iniciando Captura"
                Captura.StartCapture()
            Catch ex As Exception
                Me.Close()
                Me.Dispose()
                MessageBox.Show("No se pudo incializar la captura y sus dependencias, no se ha detectado el dispositivo", "Error al inicializar lector de huellas")
            End Try


        End If
    End Sub

    Protected Sub DetenerCaptura()
        If Not Captura Is Nothing Then
            Try
                Captura.StopCapture()
            Catch ex As Exception
                MessageBox.Show("No se pudo detener la captura")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Called by the capture object for each finished sample; the image is shown whether or not the
    ''' sample proves good enough to use.
    ''' </summary>
    Public Sub OnComplete(Capture As Object, ReaderSerialNumber As String, Sample As DPFP.Sample) Implements DPFP.Capture.EventHandler.OnComplete
        MostrarImagen(ConvertirMuestraaImagen(Sample))
        Procesar(Sample)
    End Sub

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

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        DetenerCaptura()
        If Not Captura Is Nothing Then
            Captura.Dispose()
            Captura = Nothing
        End If
        Me.Dispose()
    End Sub

    Protected Function ConvertirMuestraaImagen(Sample As DPFP.Sample) As Drawing.Bitmap
        Dim Convertidor As New DPFP.Capture.SampleConversion()
        Dim bitmap As Bitmap = Nothing
        Convertidor.ConvertToPicture(Sample, bitmap)
        Return bitmap
    End Function

    Protected Function ExtraerCaracteristicas(Sample As DPFP.Sample, Purpose As DataPurpose) As DPFP.FeatureSet
        Dim Extractor As New DPFP.Processing.FeatureExtraction()
        Dim Feedback As DPFP.Capture.CaptureFeedback = DPFP.Capture.CaptureFeedback.None
        Dim Caracteristicas As New DPFP.FeatureSet

        Extractor.CreateFeatureSet(Sample, Purpose, Feedback, Caracteristicas)
        ' Only a sample rated Good yields features; any other feedback returns Nothing, so
        ' Procesar skips the sample and the count shown does not change.
        If Feedback = DPFP.Capture.CaptureFeedback.Good Then
            Return Caracteristicas
        Else
            Return Nothing
        End If


    End Function
    Protected Sub Procesar(Sample As DPFP.Sample)
        Dim Caracteristicas As DPFP.FeatureSet = ExtraerCaracteristicas(Sample, DataPurpose.Enrollment)

        If Not Caracteristicas Is Nothing Then
            Enroller.AddFeatures(Caracteristicas)
            Try

            Finally
                Dim strMens As New StringBuilder
                strMens.AppendFormat("Necesitas colocar el dedo {0} veces", Enroller.FeaturesNeeded)
                MostrarVeces(strMens.ToString)
                ' Each added feature set lowers FeaturesNeeded; once enough good samples are in,
                ' the status becomes Ready and Template holds the combined profile.
                Select Case Enroller.TemplateStatus
                    Case DPFP.Processing.Enrollment.Status.Ready
                        Try
                            UTemplate = Enroller.Template
                            Sisa = True
                            DetenerCaptura()
                            ModificarLosControles()
                        Catch ex As Exception
                            DetenerCaptura()
                            Me.Close()
                            Me.Dispose()
                            MessageBox.Show("¡Error al almacenar el perfil de huella!", "Surgieron errores con el dispositivo", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    Case DPFP.Processing.Enrollment.Status.Failed
                        ' On Failed the collected features are discarded and capture starts again,
                        ' so the user begins the count from the start.
                        DetenerCaptura()
                        Enroller.Clear()
                        IniciarCaptura()
                End Select
            End Try
        End If
    End Sub

    Private Delegate Sub _DelegadoImagen(ByVal Bmp As Object)
    Private Sub MostrarImagen(Bmp As Object)
        If PicHuella.InvokeRequired Then
            Dim dlg As New _DelegadoImagen(AddressOf MostrarImagen)
            Invoke(dlg, New Object() {Bmp})
        Else
            PicHuella.Image = CType(Bmp, Image)
        End If
    End Sub

    Private Sub Form1_Leave(sender As Object, e As System.EventArgs) Handles MyBase.Leave
        DetenerCaptura()
    End Sub

    Public Function ProcederSalvar() As Boolean
        Dim success As Boolean = False
        ' Val returns 0 for non-numeric text, so an empty LblAccion also takes this branch; values
        ' other than 0 and 1 leave success False.
        If Val(LblAccion.Text) = 0 Then
            ' Here LblID only has to be non-empty, while the branch for 1 requires a nonzero
            ' numeric value.
            If LblID.Text = "" Then
                MessageBox.Show("No hay un nombre de usuario válido para almacenar", "Error al almacenar perfil de huella", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            ' UTemplate is set only when enrollment reached Ready, and its bytes are passed on as
            ' an array.
            Using ms As New MemoryStream(UTemplate.Bytes)
                success = EditHuellaUsuario(LblID.Text, ms.ToArray)
            End Using

        ElseIf Val(LblAccion.Text) = 1 Then
            If Val(LblID.Text) = 0 Then
                MessageBox.Show("No hay un ID válido para almacenar", "Error al almacenar", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            Using ms As New MemoryStream(UTemplate.Bytes)
                success = EditHuellaCliente(LblID.Text, ms.ToArray)
            End Using
        End If

        Return success
    End Function

    Private Sub tlSalvar_Click(sender As System.Object, e As System.EventArgs) Handles tlSalvar.Click
        ' Capture is stopped before saving, and either outcome closes the form after its message.
        DetenerCaptura()
        If ProcederSalvar() Then
            Captura.Dispose()
            MessageBox.Show("¡Registro de huella almacenado satisfactoriamente!", "Proceso completado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Me.Dispose()

        Else
            MessageBox.Show("¡No es posible almacenar el perfil de huella!", "Surgieronn algunos errores", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub HuellaEnroll_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Skips setup when a template is already held, so a form shown again after enrollment
        ' keeps its result.
        If Sisa = True Then Exit Sub
        Init()
        IniciarCaptura()
    End Sub
End Class

' Stands in for the DigitalPersona fingerprint reader SDK (DPFP, DPFP.Capture, DPFP.Processing, DPFP.Verification).
' No reader here: samples are fed through Capture.Feed or, while capturing, read each second from the file named by GYM_FINGER_SAMPLE.
Imports System.IO
Imports System.Security.Cryptography

Namespace Global.DPFP
    Public Class Sample
        Public Property Bytes As Byte() = New Byte() {}
        Public Sub New()
        End Sub
        Public Sub New(data As Byte())
            Bytes = data
        End Sub
    End Class

    Public Class FeatureSet
        Public Property Bytes As Byte() = New Byte() {}
    End Class

    ' Serialized as the 32-byte feature sets it was enrolled from, one after another.
    Public Class Template
        Friend Features As New List(Of Byte())
        Public Sub New()
        End Sub
        Public Sub New(s As Stream)
            Dim ms As New MemoryStream
            s.CopyTo(ms)
            DeSerialize(ms.ToArray)
        End Sub
        Public Sub DeSerialize(data As Byte())
            If data Is Nothing OrElse data.Length = 0 OrElse data.Length Mod 32 <> 0 Then Throw New ArgumentException("Invalid template data")
            Features.Clear()
            For i = 0 To data.Length - 1 Step 32
                Features.Add(data.Skip(i).Take(32).ToArray)
            Next
        End Sub
        Public ReadOnly Property Bytes As Byte()
            Get
                Return Features.SelectMany(Function(f) f).ToArray
            End Get
        End Property
    End Class

    Public Enum DataPurpose
        Unknown
        Enrollment
        Verification
    End Enum
End Namespace

Namespace Global.DPFP.Capture
    Public Interface EventHandler
        Sub OnComplete(Capture As Object, ReaderSerialNumber As String, Sample As DPFP.Sample)
        Sub OnFingerGone(Capture As Object, ReaderSerialNumber As String)
        Sub OnFingerTouch(Capture As Object, ReaderSerialNumber As String)
        Sub OnReaderConnect(Capture As Object, ReaderSerialNumber As String)
        Sub OnReaderDisconnect(Capture As Object, ReaderSerialNumber As String)
        Sub OnSampleQuality(Capture As Object, ReaderSerialNumber As String, CaptureFeedback As DPFP.Capture.CaptureFeedback)
    End Interface

    Public Enum CaptureFeedback
        None
        Good
        NoFingerprint
    End Enum

    Public Class Capture
        Implements IDisposable
        Private Shared ReadOnly Activas As New List(Of Capture)
        Private Tick As Threading.Timer
        Public Property EventHandler As EventHandler

        Public Sub StartCapture()
            SyncLock Activas
                If Not Activas.Contains(Me) Then Activas.Add(Me)
            End SyncLock
            Dim f = Environment.GetEnvironmentVariable("GYM_FINGER_SAMPLE")
            If Tick Is Nothing AndAlso Not String.IsNullOrEmpty(f) Then
                ' Unlike a real reader, the file is read and delivered every second for as long as
                ' it exists. One sample file therefore completes a capture each second, each time
                ' with byte-identical data.
                Tick = New Threading.Timer(Sub() If File.Exists(f) Then Entregar(New Sample(File.ReadAllBytes(f))), Nothing, 1000, 1000)
            End If
        End Sub

        Public Sub StopCapture()
            SyncLock Activas
                Activas.Remove(Me)
            End SyncLock
            If Tick IsNot Nothing Then Tick.Dispose() : Tick = Nothing
        End Sub

        ' Hands a sample to every capture that is running, as the reader does when a finger is placed.
        Public Shared Sub Feed(sample As Sample)
            Dim lista As Capture()
            SyncLock Activas
                lista = Activas.ToArray
            End SyncLock
            For Each c In lista
                c.Entregar(sample)
            Next
        End Sub

        Private Sub Entregar(sample As Sample)
            Dim h = EventHandler
            SyncLock Activas
                If Not Activas.Contains(Me) Then Return
            End SyncLock
            ' Only OnComplete is ever raised here, always with the fixed serial "STANDIN". The
            ' finger-touch, finger-gone, reader-connect and sample-quality events of the real SDK
            ' never fire.
            If h IsNot Nothing Then h.OnComplete(Me, "STANDIN", sample)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            StopCapture()
        End Sub
    End Class

    Public Class SampleConversion
        ' An image file is shown as it is; other data as grey pixels, one per byte.
        Public Sub ConvertToPicture(sample As Sample, ByRef bmp As Bitmap)
            Dim b = sample.Bytes
            Try
                bmp = New Bitmap(New MemoryStream(b))
                If bmp.Width > 0 Then Return
            Catch
            End Try
            Dim w = Math.Max(1, CInt(Math.Ceiling(Math.Sqrt(b.Length))))
            bmp = New Bitmap(w, w)
            For i = 0 To b.Length - 1
                bmp.SetPixel(i Mod w, i \ w, Color.FromArgb(b(i), b(i), b(i)))
            Next
        End Sub
    End Class
End Namespace

Namespace Global.DPFP.Processing
    Public Class FeatureExtraction
        ' Features are the SHA-256 of the sample data; an empty sample gives no fingerprint.
        Public Sub CreateFeatureSet(sample As Sample, purpose As DataPurpose, ByRef feedback As DPFP.Capture.CaptureFeedback, ByRef features As FeatureSet)
            If sample Is Nothing OrElse sample.Bytes Is Nothing OrElse sample.Bytes.Length = 0 Then
                feedback = DPFP.Capture.CaptureFeedback.NoFingerprint
                Return
            End If
            If features Is Nothing Then features = New FeatureSet
            Using h = SHA256.Create()
                features.Bytes = h.ComputeHash(sample.Bytes)
            End Using
            feedback = DPFP.Capture.CaptureFeedback.Good
        End Sub
    End Class

    Public Class Enrollment
        Public Enum Status
            Unknown
            Insufficient
            Failed
            Ready
        End Enum
        Private ReadOnly Feats As New List(Of Byte())
        Public ReadOnly Property FeaturesNeeded As Integer
            Get
                Return Math.Max(0, 4 - Feats.Count)
            End Get
        End Property
        Public ReadOnly Property TemplateStatus As Status
            Get
                Return If(Feats.Count = 0, Status.Unknown, If(FeaturesNeeded = 0, Status.Ready, Status.Insufficient))
            End Get
        End Property
        Public ReadOnly Property Template As Template
            Get
                If TemplateStatus <> Status.Ready Then Return Nothing
                Dim t As New Template
                t.Features.AddRange(Feats)
                Return t
            End Get
        End Property
        Public Sub AddFeatures(fs As FeatureSet)
            If FeaturesNeeded > 0 AndAlso fs IsNot Nothing AndAlso fs.Bytes.Length = 32 Then Feats.Add(fs.Bytes)
        End Sub
        Public Sub Clear()
            Feats.Clear()
        End Sub
    End Class
End Namespace

Namespace Global.DPFP.Verification
    Public Class Verification
        Public Class Result
            Public Property Verified As Boolean
            Public Property FARAchieved As Integer
        End Class
        Public Property FARRequested As Integer = 214748
        ' Matches when the feature set equals one of those the template was enrolled from.
        Public Sub Verify(fs As FeatureSet, tpl As Template, ByRef res As Result)
            If res Is Nothing Then res = New Result
            res.Verified = fs IsNot Nothing AndAlso tpl IsNot Nothing AndAlso tpl.Features.Any(Function(f) f.SequenceEqual(fs.Bytes))
            ' FARRequested is never read, and FARAchieved is only 0 or Integer.MaxValue, whereas
            ' the real SDK grades the match against the requested rate. Here a different sample of
            ' the same finger never verifies, because only identical bytes hash alike.
            res.FARAchieved = If(res.Verified, 0, Integer.MaxValue)
        End Sub
    End Class
End Namespace

' Stands in for the turnstile's serial port (Main.VFreePort): when the configured port (TorniquetePuerto) is a file
' path outside /dev, what the program writes to the port is appended to that file; any other name is a real port.
Public Class PuertoTorniquete
    Inherits System.IO.Ports.SerialPort
    Private Archivo As IO.FileStream

    Public Sub New(ByVal Contenedor As System.ComponentModel.IContainer)
        MyBase.New(Contenedor)
    End Sub

    Private ReadOnly Property EsArchivo As Boolean
        Get
            Return PortName.Contains("/") AndAlso Not PortName.StartsWith("/dev/")
        End Get
    End Property

    Public Shadows ReadOnly Property IsOpen As Boolean
        Get
            Return Archivo IsNot Nothing OrElse MyBase.IsOpen
        End Get
    End Property

    Public Shadows Sub Open()
        If EsArchivo Then Archivo = New IO.FileStream(PortName, IO.FileMode.Append) Else MyBase.Open()
    End Sub

    Public Shadows Sub WriteLine(ByVal Texto As String)
        If Archivo Is Nothing Then MyBase.WriteLine(Texto) : Return
        Dim B() As Byte = Text.Encoding.GetEncoding(28591).GetBytes(Texto & NewLine)
        Archivo.Write(B, 0, B.Length)
    End Sub

    Public Shadows Sub Close()
        If Archivo Is Nothing Then MyBase.Close() : Return
        Archivo.Dispose()
        Archivo = Nothing
    End Sub
End Class

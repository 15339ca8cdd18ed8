''' <summary>
''' Loads an image file into a picture box and tints images with a translucent colour wash; both
''' methods swallow errors, clearing the picture box or returning Nothing.
''' </summary>
Public Class efectVisuales
    Friend Sub MostrarImagenRuta(pbpic As PictureBox, nrutatal As String, nfile1 As String)
        Try
            Dim file As New System.IO.FileStream(nrutatal & nfile1, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Try
                Using tmp As Image = Image.FromStream(file)
                    ' Copying into a new Bitmap detaches the picture from the stream, so the image
                    ' stays usable after the file is closed.
                    pbpic.Image = New Bitmap(tmp)
                End Using
                file.Close()
                file.Dispose()
            Catch ex As Exception
                file.Close()
                file.Dispose()
                pbpic.Image = Nothing
            End Try

        Catch ex As Exception
            pbpic.Image = Nothing
        End Try
    End Sub
    Friend Function Lighter(imgLight As Image, level As Integer, nRed As Integer, nGreen As Integer, nBlue As Integer) As Image
        Try
            Using graph As Graphics = Graphics.FromImage(imgLight)
                ' Level 60 gives alpha 50; levels outside 50 to 101 fall outside 0 to 255, so
                ' FromArgb throws and Nothing is returned.
                Dim transparency As Integer = 5 * (level - 50)
                Using p As New Pen(Color.FromArgb(transparency, nRed, nGreen, nBlue), imgLight.Width * 2)
                    ' A pen twice the image width drawn along the diagonal covers the whole image.
                    graph.DrawLine(p, -1, -1, imgLight.Width, imgLight.Height)
                End Using
                graph.Save()
            End Using
            Return imgLight
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class

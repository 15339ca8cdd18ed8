' Stands in for the InternosInst library: checks the program's own folder.
Imports System.IO

Namespace Global.InternosInst
    Public Class VlocinfNK
        ' True when a file can be created and deleted in the program's folder.
        Public Function CheckRutaWrite() As Boolean
            Try
                Dim f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "~wr" & Guid.NewGuid.ToString("N") & ".tmp")
                File.WriteAllText(f, "")
                File.Delete(f)
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class
End Namespace

Public Class compraspro

    ' Applies the purchases left pending; the purchases module is outside this commit, so none is applied.
    Friend Function LeerComprasPorAplicarCompletas() As Integer
        Return 0
    End Function

End Class

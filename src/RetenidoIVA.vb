''' <summary>
''' An empty class declaration, with nothing to run and nothing to store.
''' </summary>
Public Class RetenidoIVA

End Class

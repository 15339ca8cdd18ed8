''' <summary>
''' Declares EmpresasFilialesMain as a public class with an empty body.
''' </summary>
Public Class EmpresasFilialesMain

End Class

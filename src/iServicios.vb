''' <summary>
''' Declares iServicios as a public class with no members here.
''' </summary>
Public Class iServicios

End Class

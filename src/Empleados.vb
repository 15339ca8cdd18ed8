''' <summary>
''' Declares the public class Empleados, whose body holds no members.
''' </summary>
Public Class Empleados

End Class

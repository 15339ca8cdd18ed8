''' <summary>
''' Declares AvancedDB as a public class whose body is empty.
''' </summary>
Public Class AvancedDB

End Class

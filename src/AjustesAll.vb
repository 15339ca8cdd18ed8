''' <summary>
''' Declares the public class AjustesAll, whose body holds no members.
''' </summary>
Public Class AjustesAll

End Class

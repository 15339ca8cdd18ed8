''' <summary>
''' Declares the public class Etiquet; its body declares no members.
''' </summary>
Public Class Etiquet

End Class

''' <summary>
''' Declares Bancos as a public class; the body holds no members.
''' </summary>
Public Class Bancos

End Class

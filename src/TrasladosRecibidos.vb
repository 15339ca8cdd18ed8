''' <summary>
''' Declares TrasladosRecibidos as a public class with no members here.
''' </summary>
Public Class TrasladosRecibidos

End Class

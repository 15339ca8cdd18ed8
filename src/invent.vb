''' <summary>
''' Declares invent as a public class with no members here.
''' </summary>
Public Class invent

End Class

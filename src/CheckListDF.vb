''' <summary>
''' Declares the public class CheckListDF; its body declares no members.
''' </summary>
Public Class CheckListDF

End Class

''' <summary>
''' Declares the public class BalanceEmpresa, with no members in its body.
''' </summary>
Public Class BalanceEmpresa

End Class

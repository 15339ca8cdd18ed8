''' <summary>
''' Declares ComparaPriceList as a public class whose body is empty.
''' </summary>
Public Class ComparaPriceList

End Class

''' <summary>
''' Declares AuditoriaFiscal as a public class with an empty body.
''' </summary>
Public Class AuditoriaFiscal

End Class

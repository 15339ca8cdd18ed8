' Stands in for the fiscal-printer libraries TfhkaNet (The Factory HKA), DFiscalCOM and DTPDFiscalCOM; src/ only creates them.
Namespace Global.TfhkaNet.IF.VE
    Public Class Tfhka
    End Class
End Namespace

Namespace Global.DFiscalCOM
    Public Class DFiscalCOMClass
    End Class
End Namespace

Namespace Global.DTPDFiscalCOM
    Public Class DTPDFiscalCOMClass
    End Class
End Namespace

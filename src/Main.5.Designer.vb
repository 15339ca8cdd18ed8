Partial Class Main
    Inherits System.Windows.Forms.Form

    Public WithEvents lblconfiguration As System.Windows.Forms.Label
End Class

Partial Class RepHistoric
    Inherits System.Windows.Forms.Form

End Class

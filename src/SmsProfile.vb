Public Class SmsProfile

End Class

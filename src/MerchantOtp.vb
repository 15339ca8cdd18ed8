''' <summary>
''' Declares a class with no members in its body.
''' </summary>
Public Class MerchantOtp

End Class

''' <summary>
''' Declares the ParkMdlFrm class, with no members of its own here.
''' </summary>
Public Class ParkMdlFrm

End Class

' Declares two property-only classes shaped like server replies, with no behaviour of their own;
' RespuestaPartner keeps only success, codex and message.
Imports System.Numerics
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Script.Serialization

Public Class RespuestaServidor
    ''' <summary>
    ''' success is a String, not a Boolean.
    ''' </summary>
    Public Property success As String
    Public Property codex As Integer
    Public Property datevence As String
    Public Property message As String
    Public Property continua As String
    Public Property plan As String


End Class

Public Class RespuestaPartner
    Public Property success As String
    Public Property codex As Integer
    Public Property message As String

End Class

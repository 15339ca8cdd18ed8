' Stands in for the program maker's online activation server (licence activation and validation).
' No licence can be issued here: every request is refused.
Imports System.Web.Script.Serialization

Namespace Global.ServidorActivacion
    Friend NotInheritable Class ActivationServer
        ''' <summary>Takes the JSON request and answers in the server's JSON reply shape (RespuestaServidor).</summary>
        Friend Shared Function Enviar(solicitudJson As String) As String
            Dim js As New JavaScriptSerializer
            Dim sol = js.Deserialize(Of Dictionary(Of String, Object))(solicitudJson)
            Dim msg As String = If(sol IsNot Nothing AndAlso sol.ContainsKey("tipo") AndAlso CStr(sol("tipo")) = "1",
                                   "Licencia no validada: servidor de activación no disponible",
                                   "Activación rechazada: servidor de activación no disponible")
            Return js.Serialize(New Dictionary(Of String, Object) From {
                {"success", "false"}, {"codex", 403}, {"datevence", ""}, {"message", msg}, {"continua", "0"}, {"plan", "0"}})
        End Function
    End Class
End Namespace

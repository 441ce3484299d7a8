Namespace TelvoRo
Public Class Solicitud
    ''' <summary>
    ''' Endpoint, followed by the field names sent with each request.
    ''' </summary>
    Public Const UrlAPI As String = "https://www.telvoro.com/api/xml/dynamicip/"

    'A continuación los campos a enviar
    Public Const user As String = "user"
    Public Const password As String = "password"
    Public Const host As String = "host"
    Public Const ip As String = "ip"

End Class
End Namespace

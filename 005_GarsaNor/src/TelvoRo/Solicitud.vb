' Provides the API address, read from application settings on every access, and the field names
' sent with requests.
Namespace TelvoRo
Public Class Solicitud
    Public Shared ReadOnly Property UrlAPI As String
        Get
            Return My.Settings.TelvoRo_UrlAPI
        End Get
    End Property

    'A continuación los campos a enviar
    Public Const user As String = "user"
    Public Const password As String = "password"
    Public Const host As String = "host"
    Public Const ip As String = "ip"

End Class
End Namespace

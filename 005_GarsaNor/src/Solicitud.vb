''' <summary>
''' Clase especializada en parámetros para la solicitud POST de modificación
''' </summary>
''' <remarks>Referencia de la API: https://www.telvoro.com/ayuda/soporte/already_api_dynamicip</remarks>
Public Class Solicitud
    ''' <summary>
    ''' Url de la API que recibe la solicitud del cliente
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property UrlAPI As String
        Get
            Return My.Settings.TelvoRo_UrlAPI
        End Get
    End Property

    ''' <summary>
    ''' Clave del campo user en POST
    ''' </summary>
    ''' <remarks></remarks>
    Public Const user As String = "user"


    ''' <summary>
    ''' Clave del campo pass en POST
    ''' </summary>
    ''' <remarks></remarks>
    Public Const password As String = "password"


    ''' <summary>
    ''' Clave de campo host en POST
    ''' </summary>
    ''' <remarks></remarks>
    Public Const host As String = "host"


    ''' <summary>
    ''' Clave de campo ip en POST
    ''' </summary>
    ''' <remarks></remarks>
    Public Const ip As String = "ip"

End Class

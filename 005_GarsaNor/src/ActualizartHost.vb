Imports System.ComponentModel
Imports System.Collections.Specialized
Imports System.Net

''' <summary>
''' Envía la IP de un dominio a la API DynamicIP de TelvoRo con las credenciales dadas
''' </summary>
''' <remarks></remarks>
Public Class ActualizartHost

    Private dominio As Objetos.Dominio
    Private clave As Objetos.ApiKey

    ''' <summary>
    ''' Resultado de la actualización: ok False lleva el mensaje del fallo
    ''' </summary>
    Public Event Actualizado(ByVal host As String, ByVal ok As Boolean, ByVal mensaje As String)

    Public Sub New(ByVal dominio As Objetos.Dominio, ByVal clave As Objetos.ApiKey)
        Me.dominio = dominio
        Me.clave = clave
    End Sub

    ''' <summary>
    ''' Toma la IP pública actual y actualiza en segundo plano
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Actualizar()
        dominio.CambiarIP(Funciones.Acciones.ObtenerIP()(0))
        Dim bg As New BackgroundWorker
        AddHandler bg.DoWork, Sub(sender As Object, e As DoWorkEventArgs) e.Result = Enviar()
        AddHandler bg.RunWorkerCompleted, Sub(sender As Object, e As RunWorkerCompletedEventArgs) Avisar(CType(e.Result, Object()))
        bg.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Actualiza y lanza Actualizado antes de volver
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ActualizarSync()
        Avisar(Enviar())
    End Sub

    Private Sub Avisar(ByVal r As Object())
        RaiseEvent Actualizado(dominio.Host, CBool(r(0)), CStr(r(1)))
    End Sub

    ''' <summary>
    ''' Comprueba los datos, hace el POST y lee la respuesta XML: {ok, mensaje}
    ''' </summary>
    Private Function Enviar() As Object()
        If clave Is Nothing Then Return {False, TelvoRo.Fallos.Datos_Incompletos}
        Dim host As String = If(dominio.Host, "")
        If Not Funciones.Manipular.NombreDeHostValido(host) Then Return {False, TelvoRo.Fallos.Host_Invalido & host}
        Dim dir As IPAddress = Nothing
        If dominio.IP Is Nothing OrElse dominio.IP.Split("."c).Length <> 4 OrElse Not IPAddress.TryParse(dominio.IP, dir) Then
            Return {False, TelvoRo.Fallos.IP_Invalida}
        End If

        Dim campos As New NameValueCollection
        campos.Add(TelvoRo.Solicitud.user, clave.UserName)
        campos.Add(TelvoRo.Solicitud.password, clave.Clave)
        campos.Add(TelvoRo.Solicitud.host, host)
        campos.Add(TelvoRo.Solicitud.ip, dominio.IP)
        Dim respuesta As String
        Try
            Dim wc As New WebClient
            respuesta = Text.Encoding.UTF8.GetString(wc.UploadValues(TelvoRo.Solicitud.UrlAPI, "POST", campos))
        Catch ex As Exception
            Return {False, ex.Message}
        End Try

        Dim ok As Boolean = Funciones.Manipular.Entre(respuesta, "<ok>", "</ok>") = "true"
        Return {ok, WebUtility.HtmlDecode(Funciones.Manipular.Entre(respuesta, "<mensaje>", "</mensaje>"))}
    End Function

End Class

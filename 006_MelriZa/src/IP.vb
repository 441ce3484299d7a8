' Holds an address string and a country code, and can fill both from a web lookup. Either
' constructor leaves the fields Nothing until Obtener or the setters run.
Imports System.Net
<Serializable> Public Class IP
    Private ip_ As String
    Private country_ As String

    Property Direccion() As String
        Get
            Return ip_
        End Get
        Set(ByVal value As String)
            ip_ = value
        End Set
    End Property

    Property Country() As String
        Get
            Return country_
        End Get
        Set(ByVal value As String)
            country_ = value
        End Set
    End Property

    Sub Obtener()
        Dim uri As String = "http://www.telvoro.com/myip/"

        Dim wc As New WebClient()

        ' The whole response body is stored as the address without trimming, and a failed download
        ' propagates to the caller with both fields unchanged.
        ip_ = wc.DownloadString(uri)
        country_ = "ES"
    End Sub

    Private Sub Obtener2()
        Dim uri As String = "http://freegeoip.net/xml/"
        Dim consulta As String = ""

        Try
            consulta = Trim(Funciones.Acciones.EnviarSolicitud(uri))
        Catch
            ' On a failed request both fields are cleared to empty strings instead of throwing.
            ip_ = ""
            country_ = ""
            Return
        End Try
        ip_ = Funciones.Manipular.Entre(consulta, "<Ip>", "</Ip>", 0)
        country_ = Funciones.Manipular.Entre(consulta, "<CountryCode>", "</CountryCode>", 0)
    End Sub

    Sub New(ByVal llenar As Boolean)
        If llenar Then Me.Obtener()
    End Sub

    Sub New()

    End Sub
End Class

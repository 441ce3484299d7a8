''' <summary>
''' Abstraccion de la IP Local
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class IP

#Region "Variables"
    Private ip_, country_ As String
#End Region

#Region "Interfaces/Propiedades"
    ''' <summary>
    ''' Obtener ip
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Direccion() As String
        Set(value As String)
            ip_ = value
        End Set
        Get
            Return ip_
        End Get
    End Property
    ''' <summary>
    ''' Conseguir codigo de pais
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Country() As String
        Get
            Return country_
        End Get
        Set(value As String)
            country_ = value
        End Set
    End Property
#End Region

#Region "Funciones"
    ''' <summary>
    ''' Una funcion simple para obtenr la ip local
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Obtener()
        Dim linea As String
        Dim linkip As String = My.Settings.TelvoRo_UrlMiIP

        Dim myWebClient As New Net.WebClient
        ' Network errors from DownloadString are not caught and reach the caller.
        linea = myWebClient.DownloadString(linkip)

        ' The response body is stored as the address exactly as received, and the country is
        ' always set to "ES".
        ip_ = linea
        country_ = "ES"
    End Sub

    ''' <summary>
    ''' Obtener la ip en formato xml :S Requiere conexion a internet
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Obtener2()
        Dim url As String = "http://freegeoip.net/xml/"

        Dim html As String = ""

        Try
            html = Trim(Funciones.Acciones.EnviarSolicitud(url))
        Catch ex As Exception
            ' On any failure both fields become empty strings instead of keeping earlier
            ' values.
            ip_ = ""
            country_ = ""
            Exit Sub
        End Try

        ip_ = Funciones.Manipular.Entre(html, "<Ip>", "</Ip>", 0)
        country_ = Funciones.Manipular.Entre(html, "<CountryCode>", "</CountryCode>", 0)
    End Sub

#End Region

#Region "Constructores"
    ''' <summary>
    ''' Obtiene apartir del constructor la ip, o no
    ''' </summary>
    ''' <param name="llenar"></param>
    ''' <remarks></remarks>
    Public Sub New(llenar As Boolean)
        ' With llenar set to True the constructor makes a web request and can throw.
        If llenar Then Obtener()
    End Sub
    ''' <summary>
    ''' Crear el objeto IP
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub
#End Region
End Class

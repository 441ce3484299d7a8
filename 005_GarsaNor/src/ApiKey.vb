Option Strict On
Imports System.Xml.Serialization         'Para xmlIn, xmlOut
Imports System.IO                   'Para el DeserializarDesdeXml

''' <summary>
''' Credenciales de acceso a TelvoRo
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class ApiKey
    Public apikey_, usuario_, Id_ As String

    ''' <summary>
    ''' Obtiene la clave privada
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Clave() As String
        Get
            Return Manipular.Ncriptacion(apikey_, False)
        End Get
    End Property

    ''' <summary>
    ''' Obtiene el nombre de usuario de TelvoRo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property UserName() As String
        Get
            Return Manipular.Ncriptacion(usuario_, False)

        End Get
    End Property

    ''' <summary>
    ''' Establece la clave privada
    ''' </summary>
    ''' <param name="apikey">Clave privada de TelvoRo</param>
    ''' <remarks></remarks>
    Public Sub CambiarClave(ByVal apikey As String)
        apikey_ = Manipular.Ncriptacion(apikey, True)
    End Sub

    ''' <summary>
    ''' Establece el nombre de usuario de TelvoRo
    ''' </summary>
    ''' <param name="UserName">Nombre de usuario de TelvoRo</param>
    ''' <remarks></remarks>
    Public Sub CambiarUsuario(ByVal UserName As String)
        usuario_ = Manipular.Ncriptacion(UserName, True)
        Id_ = Manipular.GenerarID(usuario_, CStr(GetHashCode))
    End Sub

    ''' <summary>
    ''' Obtiene elidentidicador único de la clave API
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Id() As String
        Get
            Return Id_
        End Get
    End Property

    ''' <summary>
    ''' Crea un nuevo objeto de credenciales API
    ''' </summary>
    ''' <param name="apikey">Clave privada de TelvoRo</param>
    ''' <param name="user">Nombre de usuario de TelvoRo</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal apikey As String, ByVal user As String)
        CambiarClave(apikey)
        CambiarUsuario(user)
    End Sub

    ''' <summary>
    ''' Crea un nuevo objeto de credenciales API sin valores iniciales
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

End Class

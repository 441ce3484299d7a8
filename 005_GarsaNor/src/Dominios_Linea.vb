Option Strict On
Imports System.Xml.Serialization

''' <summary>
''' Interfaz de un objeto Dominio
''' </summary>
''' <remarks></remarks>
Public Interface IDominio

    ReadOnly Property Host() As String
    ReadOnly Property IP() As String
    ReadOnly Property Id() As String
    ReadOnly Property Habilitado() As Boolean
    Sub CambiarIP(ByVal ip As String)
    Sub CambiarHost(ByVal host As String)
    Sub Habilitar(ByVal hab As Boolean)

End Interface

''' <summary>
''' Objeto de dominio de DonDonominio
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class Dominio
    Implements IDominio

    ''' <summary>
    ''' Nombre del Host
    ''' </summary>
    ''' <remarks></remarks>
    Public host_, ip_, credid_ As String
    Public habilitado_ As Boolean

    ''' <summary>
    ''' Nombre del objeto DNS
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Host() As String Implements IDominio.Host
        Get
            Return host_
        End Get
    End Property

    ''' <summary>
    ''' Obtiene la ip del objeto
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IP() As String Implements IDominio.IP
        Get
            Return ip_
        End Get
    End Property

    ''' <summary>
    ''' Identificador único del dominio
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Id() As String Implements IDominio.Id
        Get
            'El identificador unico son: Nombre de dominio + hash de objeto
            Return Manipular.GenerarID(host_, CStr(GetHashCode))
        End Get
    End Property


    ''' <summary>
    ''' Obtiene el identificador de las credenciales para actualizar este dominio
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property CredencialesID() As String
        Get
            Return credid_
        End Get
    End Property

    ReadOnly Property Habilitado() As Boolean Implements IDominio.Habilitado
        Get
            Return habilitado_
        End Get
    End Property

    ''' <summary>
    ''' Cambia el nombre del objeto
    ''' </summary>
    ''' <param name="host">Nombre del objeto</param>
    ''' <remarks></remarks>
    Public Sub CambiarHost(ByVal host As String) Implements IDominio.CambiarHost
        host_ = host
    End Sub

    ''' <summary>
    ''' Cambia el IP del objeto
    ''' </summary>
    ''' <param name="ip">Ip a la que apunta</param>
    ''' <remarks></remarks>
    Public Sub CambiarIP(ByVal ip As String) Implements IDominio.CambiarIP
        ip_ = ip
    End Sub

    Public Sub Habilitar(ByVal hab As Boolean) Implements IDominio.Habilitar
        habilitado_ = hab
    End Sub

    ''' <summary>
    ''' Asigna credenciales para el dominio
    ''' </summary>
    ''' <param name="key">ApiKey del que se desea obtener el Id</param>
    ''' <remarks></remarks>
    Public Sub AsignarCredenciales(ByVal key As ApiKey)
        credid_ = key.Id
    End Sub

    ''' <summary>
    ''' Inicializar objeto dominio
    ''' </summary>
    ''' <param name="host">Nombre de dominio</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal host As String)
        Me.host_ = host
        Me.ip_ = ObtenerIP()
    End Sub

    ''' <summary>
    ''' Inicializar objeto vacío - Necesario para Xml
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Devuelve el nombre de dominio del objeto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String
        Return Me.Host
    End Function


    ''' <summary>
    ''' Comprasión de objteos
    ''' </summary>
    ''' <param name="v1">Objeto 1</param>
    ''' <param name="v2">Objeto 2</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Operator =(ByVal v1 As Dominio, ByVal v2 As Dominio) As Boolean
        If v1.Host = v2.Host Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator <>(ByVal v1 As Dominio, ByVal v2 As Dominio) As Boolean
        If v1.Host <> v2.Host Then
            Return True
        Else
            Return False
        End If
    End Operator

    Public Shared Operator =(ByVal v1 As Dominio, ByVal v2 As String) As Boolean
        If v1.Host = v2 Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator <>(ByVal v1 As Dominio, ByVal v2 As String) As Boolean
        If v1.Host <> v2 Then
            Return True
        Else
            Return False
        End If
    End Operator
End Class

' Represents a domain as a host name with an address, a credentials id and an enabled flag, read
' through IDominio and changed by its Cambiar and Habilitar methods or its public fields. The
' equality operators compare host names alone, while Id also mixes in the instance hash code, so
' two objects for the same host compare equal but need not share an Id.
Namespace Objetos
<Serializable> Public Class Dominio
    Implements IDominio

    Public host_ As String
    Public ip_ As String
    Public credid_ As String
    Public habilitado_ As Boolean

    Public ReadOnly Property Host As String Implements Objetos.IDominio.Host
        Get
            Return host_
        End Get
    End Property

    Public ReadOnly Property IP As String Implements Objetos.IDominio.IP
        Get
            Return Me.ip_
        End Get
    End Property

    Public ReadOnly Property Id As String Implements Objetos.IDominio.Id
        Get
            ' GetHashCode is not overridden, so the default per-instance hash is used; a copy with
            ' the same host, such as one made by deserialization, generally yields a different Id.
            Return Funciones.Manipular.GenerarID(host_, CStr(Me.GetHashCode))
        End Get
    End Property

    Public Sub CambiarHost(ByVal host As String) Implements Objetos.IDominio.CambiarHost
        Me.host_ = host
    End Sub

    Public Sub CambiarIP(ByVal ip As String) Implements Objetos.IDominio.CambiarIP
        Me.ip_ = ip
    End Sub

    Public Sub AsignarCredenciales(ByVal key As ApiKey)
        ' Stores only the key's Id, not the key itself.
        Me.credid_ = key.Id()
    End Sub

    Public ReadOnly Property CredencialesID As String
        Get
            Return Me.credid_
        End Get
    End Property

    Public ReadOnly Property Habilitado As Boolean Implements Objetos.IDominio.Habilitado
        Get
            Return habilitado_
        End Get
    End Property

    Public Sub Habilitar(ByVal hab As Boolean) Implements Objetos.IDominio.Habilitar
        habilitado_ = hab
    End Sub

    Sub New(ByVal host As String)
        Me.host_ = host
        ' The address defaults to the first entry returned by ObtenerIP; the parameterless
        ' constructor leaves every field at its default, with Habilitado False.
        Me.ip_ = Funciones.Acciones.ObtenerIP()(0)
    End Sub


    Sub New()

    End Sub

    Public Overrides Function ToString() As String
        Return Host
    End Function

    Public Shared Operator =(ByVal v1 As Dominio, ByVal v2 As Dominio) As Boolean
        ' Both operands must be non-Nothing, since Host is read from each.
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
End Namespace

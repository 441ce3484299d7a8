' Read-only view of a domain's host, address, id and enabled state, plus setters for host, address
' and flag.
Namespace Objetos
Public Interface IDominio
    ReadOnly Property Host() As String

    ReadOnly Property IP() As String

    ReadOnly Property Id() As String

    ReadOnly Property Habilitado() As Boolean

    Sub CambiarIP(ByVal ip As String)
    Sub CambiarHost(ByVal host As String)
    Sub Habilitar(ByVal hab As Boolean)

End Interface
End Namespace

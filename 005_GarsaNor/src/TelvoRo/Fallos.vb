Namespace TelvoRo
Public Class Fallos
    Public Const IP_Invalida As String = "Dirección IP incorreca"
    Public Const UserName_Invalido As String = "Nombre de usuario incorrecto"
    Public Const Clave_Invalida As String = "Clave incorrecta"
    Public Const Host_Invalido As String = "No se permite modificar el dominio: "
    Public Const Datos_Incompletos As String = "Datos incorrectos"
    Public Shared Function Todos() As String()
        ' An upper bound of 4 gives five slots, and each call returns a new array, so callers can
        ' change it freely.
        Dim MisErrores(4) As String
        MisErrores(0) = IP_Invalida
        MisErrores(1) = UserName_Invalido
        MisErrores(2) = Clave_Invalida
        MisErrores(3) = Host_Invalido
        MisErrores(4) = Datos_Incompletos
        Return MisErrores
    End Function
End Class
End Namespace

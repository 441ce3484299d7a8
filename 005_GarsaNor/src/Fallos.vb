''' <summary>
''' Holds the user-facing Spanish messages. Host_Invalido ends in ": " so the domain name is
''' appended after it.
''' </summary>
Public Class Fallos
    ''' <summary>
    ''' La IP de la red local tiene un formato incorrecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IP_Invalida As String = "Dirección IP incorreca"

    ''' <summary>
    ''' Nombre de usuario que hace referencia a una cuenta en TelvoRo
    ''' contiene un formato incorrecto.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const UserName_Invalido As String = "Nombre de usuario incorrecto"

    ''' <summary>
    ''' Clave(password) para acceder a la API DynamicIP de TelvoRo
    ''' contiene un formarto incorrecto
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Clave_Invalida As String = "Clave incorrecta"

    ''' <summary>
    ''' Dominio que se intenta modificar contiene un formato incorrecto.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Host_Invalido As String = "No se permite modificar el dominio: "

    ''' <summary>
    ''' Si falta añgún dato o no concuerda lo tecleado por el usuario.
    ''' </summary>
    ''' <remarks></remarks>
    Public Const Datos_Incompletos As String = "Datos incorrectos"

    ''' <summary>
    ''' Lists every message in declaration order. A new constant must be added here too, or callers
    ''' checking membership will miss it.
    ''' </summary>
    Public Shared Function Todos() As String()
        Return New String() {IP_Invalida, UserName_Invalido, Clave_Invalida, Host_Invalido, Datos_Incompletos}
    End Function
End Class

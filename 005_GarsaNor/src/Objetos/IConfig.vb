' Declares a settings contract: a read-only Version, an Integer update interval, three Boolean
' startup flags, a String last-update value, and a Copiar method taking another IConfig.
Namespace Objetos
    Public Interface IConfig
        ReadOnly Property Version() As String
        Property TiempoActualizacion() As Integer
        Property IniciarConWindows() As Boolean
        Property IniciarMinimizado() As Boolean
        Property ActualizarAlIniciar() As Boolean
        Property UltimaActualizacionDeHosts() As String
        Sub Copiar(ByVal c As IConfig)
    End Interface
End Namespace

Namespace TelvoRo
    ''' <summary>
    ''' Tipos de actualización
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Enum TiempoActualizacion
        ''' <summary>
        ''' IConfig.TiempoActualizacion is an Integer, so these numeric values are what gets stored,
        ''' not the names.
        ''' </summary>
        Minimo = 5
        Poco = 15
        Medio = 30
        Maximo = 60
    End Enum

End Namespace
Namespace Welronor
    ''' <summary>
    ''' Tipos de SYNC
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Enum EtipoSync
        Desactivado = 0
        GuardarCopias = 1
        EnLinea = 2
    End Enum
End Namespace

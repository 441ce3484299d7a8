Namespace Config

    ''' <summary>
    ''' Bloque de estrictura para weldavel
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface IConfig

        ''' <summary>
        ''' Copiar las configuraciones de IConfig a esta clase
        ''' deben ser las confs mas actualizadas,
        ''' No obstante esta, hace de puente para poder cargar versiones anteriores
        ''' de la configuracion
        ''' </summary>
        ''' <param name="c">Clase "antigua" que implementa IConfig y esta rellena</param>
        ''' <remarks></remarks>
        Sub Copiar(ByVal c As IConfig)

#Region "Propiedades"
        ''' <summary>
        ''' Devuelve la version de la configuracion
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ReadOnly Property Version() As String
        ''' <summary>
        ''' Indica cada cuanto tiempo se deben actualizar los hosts
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property TiempoActualizacion() As Integer
        ''' <summary>
        ''' Indica si se debe empezar con windows
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IniciarConWindows() As Boolean
        ''' <summary>
        ''' Indica si se debe iniciar minimizado
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property IniciarMinimizado() As Boolean
        ''' <summary>
        ''' Indica si se deben actualizar los hosts al iniciar el programa
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property ActualizarAlIniciar() As Boolean
        ''' <summary>
        ''' Ultima actualizacion de hosts
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property UltimaActualizacionDeHosts() As String
#End Region
    End Interface

End Namespace

Namespace Welronor

    ''' <summary>
    ''' Bloque de estrictura para weldavel
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Enum EBuscarActualizaciones
        ''' <summary>
        ''' Desactivado
        ''' </summary>
        ''' <remarks></remarks>
        Desactivado = 0
        ''' <summary>
        ''' Inicio Minimizado
        ''' </summary>
        ''' <remarks></remarks>
        Inicio = 1
        ''' <summary>
        ''' Finalizar
        ''' </summary>
        ''' <remarks></remarks>
        Finalizar = 2
        ''' <summary>
        ''' Buscar y mostrar ventana
        ''' </summary>
        ''' <remarks></remarks>
        Diario = 3
    End Enum
End Namespace

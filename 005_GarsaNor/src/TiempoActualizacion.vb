''' <summary>
''' Tiempos de actualizacion
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Enum TiempoActualizacion
    ''' <summary>
    ''' Desactivado
    ''' </summary>
    ''' <remarks></remarks>
    Desactivado = 0
    ''' <summary>
    ''' Mínimo
    ''' </summary>
    ''' <remarks></remarks>
    Minimo = 5
    ''' <summary>
    ''' Poco
    ''' </summary>
    ''' <remarks></remarks>
    Poco = 15
    ''' <summary>
    ''' Medio
    ''' </summary>
    ''' <remarks></remarks>
    Medio = 30
    ''' <summary>
    ''' Máximo
    ''' </summary>
    ''' <remarks></remarks>
    Maximo = 60
End Enum

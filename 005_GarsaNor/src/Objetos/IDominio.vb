Namespace Objetos
    ''' <summary>
    ''' Definicion de Interfaz de dominio de NortaRa
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface IDominio

        ''' <summary>
        ''' Establece el valor del host
        ''' </summary>
        ''' <param name="host">Host a introducir</param>
        ''' <remarks></remarks>
        Sub CambiarHost(ByVal host As String)
        ''' <summary>
        ''' Establece el valor de la IP
        ''' </summary>
        ''' <param name="ip">IP a introducir</param>
        ''' <remarks></remarks>
        Sub CambiarIP(ByVal ip As String)
        ''' <summary>
        ''' Establece si esta habilitado o no
        ''' </summary>
        ''' <param name="hab">True o False</param>
        ''' <remarks></remarks>
        Sub Habilitar(ByVal hab As Boolean)

        ''' <summary>
        ''' Devuelve el valor del identificador
        ''' </summary>
        ReadOnly Property Host() As String
        ''' <summary>
        ''' Devuelve el valor del identificador
        ''' </summary>
        ReadOnly Property IP() As String
        ''' <summary>
        ''' Devuelve el valor del identificador
        ''' </summary>
        ReadOnly Property Id() As String
        ''' <summary>
        ''' Devuelve el valor del identificador
        ''' </summary>
        ReadOnly Property Habilitado() As Boolean

    End Interface
End Namespace

Option Strict On
Imports System.Xml.Serialization
Imports System.IO

''' <summary>
''' Clase instruccional para las configuraciones de la aplicación
''' </summary>
''' <remarks></remarks>
Public Interface IConfig
    ReadOnly Property Version() As String
    Property TiempoActualizacion() As Integer
    Property IniciarConWindows() As Boolean
    Property IniciarMinimizado() As Boolean
    Property ActualizarAlIniciar() As Boolean
    Property UltimaActualizacionDeHosts() As String
    Sub Copiar(ByVal c As IConfig)
End Interface

''' <summary>
''' Clase de configuración de la aplicación
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class Configuracion
    Implements IConfig

    Private ai_, iw_, im_ As Boolean
    Private ta_ As Integer
    Private ua_ As String

    ''' <summary>
    ''' Carga configuración a partir de archivo
    ''' </summary>
    ''' <param name="ruta">Archivo origen</param>
    ''' <remarks></remarks>
    Public Sub Cargar(ByVal ruta As String)
        Dim cargada As New Configuracion
        If Not System.IO.File.Exists(ruta) Then
            cargada = Defecto()
        Else
            Dim flujo As New FileStream(ruta, FileMode.Open)
            Dim serializador As New XmlSerializer(cargada.GetType)
            Try
                cargada = CType(serializador.Deserialize(flujo), Configuracion)
            Catch ex As Exception
            End Try
            flujo.Close()
        End If
        Copiar(cargada)

    End Sub

    ''' <summary>
    ''' Guarda la configuración
    ''' </summary>
    ''' <param name="ruta">Ruta de guardado</param>
    ''' <remarks></remarks>
    Public Sub Guardar(ByVal ruta As String)

        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim flujo As New MemoryStream
        Dim serializador As New XmlSerializer(Me.GetType)
        Try
            serializador.Serialize(flujo, Me)
        Catch ex As Exception
            Throw
        End Try
        flujo.Close()
        File.WriteAllBytes(ruta, flujo.ToArray())

    End Sub

    ''' <summary>
    ''' Copiar otra configuración al objeto actual
    ''' </summary>
    ''' <param name="c">Objeto Configuración</param>
    ''' <remarks></remarks>
    Public Sub Copiar(ByVal c As IConfig) Implements IConfig.Copiar
        With c
            TiempoActualizacion = .TiempoActualizacion
            IniciarConWindows = .IniciarConWindows
            IniciarMinimizado = .IniciarMinimizado
            ActualizarAlIniciar = .ActualizarAlIniciar
            UltimaActualizacionDeHosts = .UltimaActualizacionDeHosts
        End With
    End Sub

    ''' <summary>
    ''' Configuración por defecto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Defecto() As Configuracion
        Dim conf As New Configuracion
        With conf
            .IniciarConWindows = False
            .IniciarMinimizado = False
            .TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
            .ActualizarAlIniciar = False
        End With
        Return conf
    End Function


    Public Sub New(ByVal tiempoactualizacion As TiempoActualizacion, ByVal IconWin As Boolean, ByVal Imin As Boolean, ByVal IAct As Boolean)
        Me.TiempoActualizacion = CInt(tiempoactualizacion)
        IniciarConWindows = IconWin
        IniciarMinimizado = Imin
        ActualizarAlIniciar = IAct
    End Sub

    ''' <summary>
    ''' Configuración desde ruta
    ''' </summary>
    ''' <param name="ruta">Ruta de configuración</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ruta As String)
        Cargar(ruta)
    End Sub

    ''' <summary>
    ''' Configuración en blanco - Necesario, Xml
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    Public ReadOnly Property Version() As String Implements IConfig.Version
        Get
            Return "1"
        End Get
    End Property

    Public Property ActualizarAlIniciar() As Boolean Implements IConfig.ActualizarAlIniciar
        Get
            Return ai_
        End Get
        Set(ByVal value As Boolean)
            ai_ = value
        End Set
    End Property

    Public Property IniciarConWindows() As Boolean Implements IConfig.IniciarConWindows
        Get
            Return iw_
        End Get
        Set(ByVal value As Boolean)
            iw_ = value
        End Set
    End Property

    Public Property IniciarMinimizado() As Boolean Implements IConfig.IniciarMinimizado
        Get
            Return im_
        End Get
        Set(ByVal value As Boolean)
            im_ = value
        End Set
    End Property

    Public Property TiempoActualizacion() As Integer Implements IConfig.TiempoActualizacion
        Get
            Return ta_
        End Get
        Set(ByVal value As Integer)
            ta_ = value
        End Set
    End Property

    Public Property UltimaActualizacionDeHosts() As String Implements IConfig.UltimaActualizacionDeHosts
        Get
            Return ua_
        End Get
        Set(ByVal value As String)
            ua_ = value
        End Set
    End Property

End Class

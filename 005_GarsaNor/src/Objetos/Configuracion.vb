' Holds five application settings and moves them to and from an XML file through XmlSerializer:
' the update-on-start flag, start with Windows, start minimized, an update interval and a
' last-hosts-update text. Cargar reads the file into a temporary instance and then Copiar pulls
' its values into the current object. Loading therefore changes this instance rather than
' returning a new one. Guardar writes the current values back. Version reports 1, and
' Configuracion2 falls back to this class to read files written in its format.
Imports System.IO
Imports System.Xml.Serialization
Imports GarsaNor.Welronor
Namespace Objetos
<Serializable()> _
Public Class Configuracion
    Implements Objetos.IConfig

    'Primer elemento de la configuración
    Private ai_ As Boolean
    'Segundo elemento de la configuración
    Private iw_ As Boolean
    'Tercer elemnto de la configuración
    Private im_ As Boolean
    'Cuarto elemente de la configuración
    Private ta_ As Integer
    'Último elemento de la configuración
    Private ua_ As String 'UltimaActualización

#Region "Ficheros"
    Public Sub Cargar(ByVal ruta As String)
        Dim CfgLocal As New Configuracion
        ' A missing file is not an error: the defaults are used, and the jump skips opening the
        ' stream.
        If Not IO.File.Exists(ruta) Then CfgLocal = Configuracion.Defecto : GoTo copiar2
        Dim FSConfig As New IO.FileStream(ruta, FileMode.Open)
        'INICIO DEL MODELADO OBJETO/XML
        Dim Serializador As New XmlSerializer(CfgLocal.GetType)
        ' Any exception from deserialization is swallowed, so CfgLocal stays a fresh instance with
        ' False, 0 and Nothing in its fields, and those values are copied over this object.
        ' XmlSerializer requires the root element to match this class name, so a file saved by
        ' another configuration class ends up the same way.
        Try : CfgLocal = Serializador.Deserialize(FSConfig)
        Catch : End Try
        'FIN DEL MODELADO OBJETO/XML
        FSConfig.Close()
copiar2:
        Copiar(CfgLocal)
    End Sub
    Public Sub Guardar(ByVal ruta As String)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim FSConfig As New IO.MemoryStream
        'INICIO DEL MODELADO OBJETO/XML
        Dim Serializador As New XmlSerializer(Me.GetType)
        Try : Serializador.Serialize(FSConfig, Me)
        Catch : Throw : End Try
        'FIN DEL MODELADO OBJETO/XML
        FSConfig.Close()
        ' MemoryStream.ToArray still returns the buffer after Close, and WriteAllBytes creates or
        ' overwrites the file in one call.
        IO.File.WriteAllBytes(ruta, FSConfig.ToArray())
    End Sub
#End Region

#Region "Carga y configuración por defecto"
    ''' <summary>
    ''' Copies the five IConfig values; Version is read-only and is not copied.
    ''' </summary>
    Public Sub Copiar(ByVal c As IConfig) Implements Objetos.IConfig.Copiar
        With c
            '|
            Me.TiempoActualizacion = .TiempoActualizacion
            '|
            Me.IniciarConWindows = .IniciarConWindows
            '|
            Me.IniciarMinimizado = .IniciarMinimizado
            '|
            Me.ActualizarAlIniciar = .ActualizarAlIniciar
            '|
            Me.UltimaActualizacionDeHosts = .UltimaActualizacionDeHosts
            '|
        End With
    End Sub
    ''' <summary>
    ''' UltimaActualizacionDeHosts is not set, so it stays Nothing here, whereas the later classes
    ''' use "Nunca".
    ''' </summary>
    Public Shared Function Defecto() As Configuracion
        Dim CfgLocal As New Configuracion
        With CfgLocal
            .IniciarConWindows = False
            .IniciarMinimizado = False
            .TiempoActualizacion = 0
            .ActualizarAlIniciar = False
        End With
        Return CfgLocal
    End Function
    'Método constructor por defecto
    Public Sub New(ByVal tiempo As TelvoRo.TiempoActualizacion, _
              ByVal IconWin As Boolean, _
              ByVal Imin As Boolean, _
              ByVal IAct As Boolean)

        ' tiempo is converted to the Integer that TiempoActualizacion holds.
        Me.TiempoActualizacion = tiempo
        Me.IniciarConWindows = IconWin
        Me.IniciarMinimizado = Imin
        Me.ActualizarAlIniciar = IAct
    End Sub
    Public Sub New(ByVal ruta As String)
        ' Loads in place: the new instance takes its values from the file, or from Defecto when
        ' the file is missing.
        Cargar(ruta)
    End Sub
    ''' <summary>
    ''' XmlSerializer needs this parameterless constructor; it builds the object with it and then
    ''' sets each public read/write property found in the XML.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region


    ''' <summary>
    ''' Being read-only, it is not written to the file; the Copiar methods of the other
    ''' configuration classes compare it with whole numbers to tell formats apart.
    ''' </summary>
    Public ReadOnly Property Version() As String Implements Objetos.IConfig.Version
        Get
            Return "1"
        End Get
    End Property
    Public Property ActualizarAlIniciar() As Boolean _
    Implements Objetos.IConfig.ActualizarAlIniciar
        Get
            Return ai_
        End Get
        Set(ByVal value As Boolean)
            ai_ = value
        End Set
    End Property

    Public Property IniciarConWindows() As Boolean _
    Implements Objetos.IConfig.IniciarConWindows
        Get
            Return iw_
        End Get
        Set(ByVal value As Boolean)
            iw_ = value
        End Set
    End Property

    Public Property IniciarMinimizado() As Boolean _
    Implements Objetos.IConfig.IniciarMinimizado
        Get
            Return im_
        End Get
        Set(ByVal value As Boolean)
            im_ = value
        End Set
    End Property

    Public Property TiempoActualizacion() As Integer _
    Implements Objetos.IConfig.TiempoActualizacion
        Get
            Return ta_
        End Get
        Set(ByVal value As Integer)
            ta_ = value
        End Set
    End Property

    Public Property UltimaActualizacionDeHosts() As String _
    Implements Objetos.IConfig.UltimaActualizacionDeHosts
        Get
            Return ua_
        End Get
        Set(ByVal value As String)
            ua_ = value
        End Set
    End Property
End Class
End Namespace

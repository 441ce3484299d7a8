' Second format of the application settings: the same five values as Configuracion plus a
' language, Idioma, with "es" as the fallback. Cargar deserializes the file into a temporary
' instance and copies it in. When the XML is in the older Configuracion format, it reads the file
' through that class instead and immediately saves it back in this format, so the file is migrated
' on first load. Copiar accepts any IConfig and uses Version to decide where Idioma comes from.
' Version is 2.
Imports System.IO
Imports System.Xml.Serialization
Imports GarsaNor.Welronor
Namespace Objetos
<Serializable()> _
Public Class Configuracion2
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
    ''' <summary>
    ''' Exposed through Idioma, which is not part of IConfig.
    ''' </summary>
    Private lang_ As String 'lenguaje

#Region "Ficheros"
    ''' <summary>
    ''' Carga de fichero o si este no existe, carga los valores por defecto
    ''' </summary>
    ''' <param name="ruta">ruta del fichero a cargar</param>
    Public Sub Cargar(ByVal ruta As String)
        ' Set only when the XML cannot be read as this type, which sends Cargar into the migration
        ' branch below.
        Dim Fallo As Boolean = False
        Dim CfgLocal As New Configuracion2
        If Not IO.File.Exists(ruta) Then CfgLocal = Defecto : GoTo copiar2
        Dim FSConfig As New IO.FileStream(ruta, FileMode.Open)
        'INICIO DEL MODELADO OBJETO/XML
        Dim Serializador As New XmlSerializer(CfgLocal.GetType)
        ' XmlSerializer reports a root element that does not match this class, such as a file
        ' saved by Configuracion, as InvalidOperationException; other exception types are not
        ' caught here and leave Cargar.
        Try : CfgLocal = Serializador.Deserialize(FSConfig)
        Catch ex As InvalidOperationException
            Fallo = True
        End Try
        'FIN DEL MODELADO OBJETO/XML
        FSConfig.Close()
copiar2:
        ' The stream is already closed at this point, which matters because the fallback opens the
        ' same path again through Configuracion and Guardar then overwrites it. Example: a file
        ' with root Configuracion fails above, and its five values are read by Configuracion.
        ' Idioma becomes "es", and the file is rewritten with root Configuracion2.
        If Fallo = False Then
            Copiar(CfgLocal)
        Else
            Dim Antigua As New Configuracion(ruta)
            Copiar(Antigua)
            Idioma = "es"
            Guardar(ruta)
        End If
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
        IO.File.WriteAllBytes(ruta, FSConfig.ToArray())
    End Sub
#End Region

#Region "Carga y configuración por defecto"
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
            If .Version > 1 Then
                ' Version is a String; the comparison converts it to a number, so "1" takes the
                ' default language and "2" reads Idioma through a cast to Configuracion2.
                Me.Idioma = CType(c, Configuracion2).Idioma
            Else
                Me.Idioma = "es"
            End If

        End With
    End Sub

    ''' <summary>
    ''' Unlike Configuracion.Defecto, this also fills the hosts text with "Nunca" and the language
    ''' with "es".
    ''' </summary>
    Public Shared Function Defecto() As Configuracion2
        Dim CfgLocal As New Configuracion2
        With CfgLocal
            .IniciarConWindows = False
            .IniciarMinimizado = False
            .TiempoActualizacion = 0
            .ActualizarAlIniciar = False
            .UltimaActualizacionDeHosts = "Nunca"
            .Idioma = "es"
        End With
        Return CfgLocal
    End Function
    'Método constructor por defecto
    Public Sub New(ByVal tiempo As TelvoRo.TiempoActualizacion, _
              ByVal IconWin As Boolean, _
              ByVal Imin As Boolean, _
              ByVal IAct As Boolean, _
              Optional ByVal lang As String = "es")

        Me.TiempoActualizacion = tiempo
        Me.IniciarConWindows = IconWin
        Me.IniciarMinimizado = Imin
        Me.ActualizarAlIniciar = IAct
        ' lang is "es" when the caller omits it.
        Me.Idioma = lang
    End Sub

    Public Sub New(ByVal ruta As String)
        ' Loads in place, from the file or from Defecto.
        Cargar(ruta)
    End Sub

    Public Sub New()
        ' Starts from the version 1 defaults, so Copiar sets Idioma to "es" and
        ' UltimaActualizacionDeHosts stays Nothing. XmlSerializer also uses this constructor and
        ' then overwrites these values with whatever the XML contains.
        Copiar(Configuracion.Defecto)
    End Sub
#End Region

    ''' <summary>
    ''' Read-only and therefore left out of the XML; it drives the branch in the Copiar methods.
    ''' </summary>
    Public ReadOnly Property Version() As String Implements Objetos.IConfig.Version
        Get
            Return "2"
        End Get
    End Property
    ''' <summary>
    ''' Public and read/write, so XmlSerializer stores it as an element beside the IConfig
    ''' properties.
    ''' </summary>
    Public Property Idioma As String
        Get
            Return lang_
        End Get
        Set(ByVal value As String)
            lang_ = value
        End Set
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

' Third settings format: everything in Configuracion2 plus a window position, kept as two integers
' and exposed as a Point. Loading follows a chain: Cargar tries this format first, and on an XML
' mismatch builds a Configuracion2 from the same path. That class may in turn fall back to
' Configuracion and rewrite the file as version 2. This class then copies the result and saves the
' file as version 3. Copiar switches on the source's Version to take only the fields that format
' has, and Sync.ObtenerCfg deserializes downloaded settings into this class.
Imports System.IO
Imports System.Xml.Serialization
Imports GarsaNor.Welronor
Namespace Objetos
<Serializable()> _
Public Class Configuracion3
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
    'Lenguaje
    Private lang_ As String
    'Siguiente
    Private posX_ As Integer
    ''' <summary>
    ''' Being private, these fields are not serialized directly; they reach the XML only through the
    ''' Posicion property.
    ''' </summary>
    Private posY_ As Integer

#Region "Ficheros"
    ''' <summary>
    ''' Carga de fichero o si este no existe, carga los valores por defecto
    ''' </summary>
    ''' <param name="ruta">ruta del fichero a cargar</param>
    Public Sub Cargar(ByVal ruta As String)
        ' Set only on an XML mismatch, which sends Cargar into the migration branch.
        Dim Fallo As Boolean = False
        Dim CfgLocal As New Configuracion3
        If Not IO.File.Exists(ruta) Then CfgLocal = Configuracion3.Defecto : GoTo copiar2
        Dim FSConfig As New IO.FileStream(ruta, FileMode.Open)
        'INICIO DEL MODELADO OBJETO/XML
        Dim Serializador As New XmlSerializer(CfgLocal.GetType)
        ' A file saved by Configuracion or Configuracion2 has another root element name and fails
        ' here with InvalidOperationException; other exception types are not caught.
        Try : CfgLocal = Serializador.Deserialize(FSConfig)
        Catch ex As InvalidOperationException
            Fallo = True
        End Try
        'FIN DEL MODELADO OBJETO/XML
        FSConfig.Close()
copiar2:
        ' Example of the chain: a version 1 file fails here and fails again in Configuracion2,
        ' which reads it as Configuracion and saves version 2. This object then copies that result
        ' with Idioma "es", leaves the position unchanged (0,0 on a new instance) and saves
        ' version 3. The stream must already be closed because both steps reopen and overwrite the
        ' path.
        If Fallo = False Then
            Copiar(CfgLocal)
        Else
            Dim Antigua As New Configuracion2(ruta)
            Copiar(Antigua)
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
            Select Case .Version
                ' Version is a String; Select Case converts it for comparison with the numeric
                ' cases. A version with no matching case copies only the five IConfig values.
                Case 1
                    Me.Idioma = "es"
                Case 2
                    ' The cast depends on Version: a source reporting 2 has to be a
                    ' Configuracion2.
                    Dim c2 = CType(c, Configuracion2)
                    Me.Idioma = c2.Idioma
                Case 3
                    Dim c3 = CType(c, Configuracion3)
                    Me.Idioma = c3.Idioma
                    ' Private fields of another instance of the same class are accessible here.
                    posX_ = c3.posX_
                    posY_ = c3.posY_
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Full defaults for every field, including "Nunca" for the hosts text and position 0,0.
    ''' </summary>
    Public Shared Function Defecto() As Configuracion3
        Dim CfgLocal As New Configuracion3
        With CfgLocal
            .IniciarConWindows = False
            .IniciarMinimizado = False
            .TiempoActualizacion = 0
            .ActualizarAlIniciar = False
            .UltimaActualizacionDeHosts = "Nunca"
            .Idioma = "es"
            .posX_ = 0
            .posY_ = 0
        End With
        Return CfgLocal
    End Function

    'Método constructor por defecto
    Public Sub New(ByVal tiempo As TelvoRo.TiempoActualizacion, _
              ByVal IconWin As Boolean, _
              ByVal Imin As Boolean, _
              ByVal IAct As Boolean, _
              Optional ByVal lang As String = "es", _
              Optional posx As Integer = 0, _
              Optional posy As Integer = 0)

        Me.TiempoActualizacion = tiempo
        Me.IniciarConWindows = IconWin
        Me.IniciarMinimizado = Imin
        Me.ActualizarAlIniciar = IAct
        ' lang, posx and posy are "es", 0 and 0 when the caller omits them.
        Me.Idioma = lang
        Me.posX_ = posx
        Me.posY_ = posy
    End Sub

    Public Sub New(ByVal ruta As String)
        Cargar(ruta)
    End Sub

    Public Sub New()
        ' Starts from the version 1 defaults: Case 1 gives Idioma "es", the position stays 0,0 and
        ' the hosts text stays Nothing. XmlSerializer overwrites these values after constructing
        ' the object.
        Copiar(Configuracion.Defecto)
    End Sub
#End Region

    ''' <summary>
    ''' Read-only, so it is not stored; Copiar uses it to pick a Case.
    ''' </summary>
    Public ReadOnly Property Version() As String Implements Objetos.IConfig.Version
        Get
            Return "3"
        End Get
    End Property

    ''' <summary>
    ''' Builds a new Point on each read, so changing the returned value does not move the stored
    ''' position; assign a whole Point instead. It is the only public access to the position, so
    ''' XmlSerializer writes it as X and Y under Posicion.
    ''' </summary>
    Public Property Posicion As Drawing.Point
        Get
            Dim p As New Drawing.Point(posX_, posY_)
            Return p
        End Get
        Set(value As Drawing.Point)
            posX_ = value.X
            posY_ = value.Y
        End Set
    End Property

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

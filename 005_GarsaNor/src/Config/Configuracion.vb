Imports System.Drawing

Namespace Config

    ''' <summary>
    ''' Bloque de estrictura para weldavel
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class Configuracion
        Implements IConfig

#Region "Funciones"
        ''' <summary>
        ''' Carga la configuracion en la direccion pasada como parametro
        ''' </summary>
        ''' <param name="ruta">Ruta de la cual cargar la configuraciõn</param>
        ''' <remarks></remarks>
        Public Sub Cargar(ByVal ruta As String)
            ' Cargo becomes True only when the file exists and XmlSerializer rejects it with
            ' InvalidOperationException. That sends the load to the Configuracion2 reader below.
            Dim Cargo As Boolean = False

            Dim cargada As New Configuracion

            ' A missing file is not an error. The defaults are copied in and nothing is written to
            ' disk.
            If System.IO.File.Exists(ruta) = False Then
                cargada = Defecto
            Else
                Dim fs As New System.IO.FileStream(ruta, IO.FileMode.Open)
                Dim serializador As New System.Xml.Serialization.XmlSerializer(cargada.GetType)
                Try
                    cargada = serializador.Deserialize(fs)
                Catch ex As InvalidOperationException
                    Cargo = True
                End Try
                ' The stream must be closed before the fallback below opens the same path again.
                fs.Close()
            End If

            If Not Cargo Then
                Copiar(cargada)
            Else
                  'Se trata de la version anterior
                Dim OldConf As New Configuracion2(ruta)
                ' Copiar keeps the language read from the version 2 file.
                Copiar(OldConf)
                ' The file is rewritten as version 3, so the next Cargar deserializes it directly.
                Guardar(ruta)
            End If

        End Sub
        ''' <summary>
        ''' Guarda la configuracion en la ruta especificada
        ''' </summary>
        ''' <param name="ruta"></param>
        ''' <remarks></remarks>
        Public Sub Guardar(ByVal ruta As String)
            ' Serialized to memory first: a failure is raised and leaves the file as it was.
            Dim fs As New System.IO.MemoryStream
            Dim serializador As New System.Xml.Serialization.XmlSerializer(Me.GetType)
            Try
                serializador.Serialize(fs, Me)
            Catch ex As Exception
                ''Error al serializar
                Throw
            End Try
            fs.Close()
            System.IO.File.WriteAllBytes(ruta, fs.ToArray())
        End Sub
#End Region

#Region "ex Classic"
        ''' <summary>
        ''' Copiar las configuraciones de IConfig a Configuracion
        ''' </summary>
        ''' <param name="c">Clase "antigua" que implementa IConfig y esta rellena</param>
        ''' <remarks></remarks>
        Public Sub Copiar(ByVal c As IConfig) Implements IConfig.Copiar
            With c
                TiempoActualizacion = .TiempoActualizacion
                IniciarConWindows = .IniciarConWindows
                IniciarMinimizado = .IniciarMinimizado
                ActualizarAlIniciar = .ActualizarAlIniciar
                UltimaActualizacionDeHosts = .UltimaActualizacionDeHosts
                ' Version is a String, and each Case compares it as a number. A version outside 1
                ' to 3 leaves Idioma and the position unchanged.
                Select Case .Version
                    Case 1
                        Idioma = "es"
                    Case 2
                        With CType(c, Configuracion2)
                            Idioma = .Idioma
                        End With
                    Case 3
                        ' posX_ and posY_ are private, but VB allows reading them from another
                        ' instance of the same class.
                        With CType(c, Configuracion)
                            Idioma = .Idioma
                            posX_ = .posX_
                            posY_ = .posY_
                        End With
                End Select
            End With
        End Sub
#End Region
#Region "Statica"
        ''' <summary>
        ''' Devuelve una configuracion con lois datos por defecto para empezar a usar welronor
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function Defecto() As Configuracion
            Dim cargada As New Configuracion
            With cargada
                .IniciarConWindows = False
                .IniciarMinimizado = False
                .TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
                .ActualizarAlIniciar = False
                .UltimaActualizacionDeHosts = "Nunca"
                .Idioma = "es"
                ' Same values as the parameterless constructor. Both places must be changed
                ' together.
                .posX_ = 0
                .posY_ = 0
            End With
            Return cargada
        End Function
#End Region

        ''' <summary>
        ''' Devuelve la version de la configuracion
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Version() As String Implements IConfig.Version
            Get
                ' The declared return type turns this into the String "3".
                Return 3
            End Get
        End Property
        ''' <summary>
        ''' Posicion del formulario principal en la posicion de la config
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Posicion() As Point
            Set(ByVal value As Point)
                posX_ = value.X
                posY_ = value.Y
            End Set
            Get
                Dim p As New Point(posX_, posY_)
                Return p
            End Get
        End Property
        ''' <summary>
        ''' Dim at class level is private. These fields reach the XML file only through Posicion.
        ''' </summary>
        Dim posX_, posY_ As Integer
        ''' <summary>
        ''' Idioma de nortara
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Idioma() As String
            Set(ByVal value As String)
                lang_ = value
            End Set
            Get
                Return lang_
            End Get
        End Property

        Private ai_ As Boolean
        ''' <summary>
        ''' Indica si se deben actualizar los hosts al iniciar el programa
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ActualizarAlIniciar() As Boolean Implements IConfig.ActualizarAlIniciar
            Set(ByVal value As Boolean)
                ai_ = value
            End Set
            Get
                Return ai_
            End Get
        End Property

        Private iw_ As Boolean
        ''' <summary>
        ''' Indica si se debe empezar con windows
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IniciarConWindows() As Boolean Implements IConfig.IniciarConWindows
            Set(ByVal value As Boolean)
                iw_ = value
            End Set
            Get
                Return iw_
            End Get
        End Property

        Private im_ As Boolean
        ''' <summary>
        ''' Indica si se debe iniciar minimizado
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IniciarMinimizado() As Boolean Implements IConfig.IniciarMinimizado
            Set(ByVal value As Boolean)
                im_ = value
            End Set
            Get
                Return im_
            End Get
        End Property

        Private ta_ As Integer
        ''' <summary>
        ''' Indica cada cuanto tiempo se deben actualizar los hosts
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TiempoActualizacion() As Integer Implements IConfig.TiempoActualizacion
            Set(ByVal value As Integer)
                ta_ = value
            End Set
            Get
                Return ta_
            End Get
        End Property

        Private ua_ As String
        ''' <summary>
        ''' Fecha en que se realizo la ultima actualización
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UltimaActualizacionDeHosts() As String Implements IConfig.UltimaActualizacionDeHosts
            Set(ByVal value As String)
                ua_ = value
            End Set
            Get
                Return ua_
            End Get
        End Property

        Private lang_ As String

        ''' <summary>
        ''' Crear la configuracion con los valores pasados
        ''' </summary>
        ''' <param name="tiempoactualizacion"></param>
        ''' <param name="IconWin"></param>
        ''' <param name="Imin"></param>
        ''' <param name="IAct"></param>
        ''' <param name="lang"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal tiempoactualizacion As TiempoActualizacion, _
                       ByVal IconWin As Boolean, _
                       ByVal Imin As Boolean, _
                       ByVal IAct As Boolean, _
                       Optional ByVal lang As String = "es",
                       Optional ByVal posx As Integer = 0,
                       Optional ByVal posy As Integer = 0)
            ' Me is needed because the parameter has the same name as the property, and VB names
            ' are not case sensitive.
            Me.TiempoActualizacion = tiempoactualizacion
            IniciarConWindows = IconWin
            IniciarMinimizado = Imin
            ActualizarAlIniciar = IAct
            Idioma = lang
            posX_ = posx
            posY_ = posy
        End Sub
        ''' <summary>
        ''' Crea la configuración, cargándola de la dirección pasada como parámetro
        ''' </summary>
        ''' <param name="ruta">Ruta de la cual cargar la configuración</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal ruta As String)
            Me.Cargar(ruta)
        End Sub
        ''' <summary>
        ''' Crear la configuración por defecto
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' XmlSerializer calls this constructor before filling properties, so these values
            ' remain for any element missing from the file.
            With Me
                .IniciarConWindows = False
                .IniciarMinimizado = False
                .TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
                .ActualizarAlIniciar = False
                .UltimaActualizacionDeHosts = "Nunca"
                .Idioma = "es"
                .posX_ = 0
                .posY_ = 0
            End With
        End Sub

    End Class

End Namespace

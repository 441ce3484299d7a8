Namespace Config

    ''' <summary>
    ''' Bloque de estrictura para weldavel
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class Configuracion2
        Implements IConfig

#Region "Funciones"
        ''' <summary>
        ''' Carga la configuracion en la direccion pasada como parametro
        ''' </summary>
        ''' <param name="ruta">Ruta de la cual cargar la configuraciõn</param>
        ''' <remarks></remarks>
        Public Sub Cargar(ByVal ruta As String)
            ' Cargo becomes True only when the file exists and XmlSerializer rejects it with
            ' InvalidOperationException. That sends the load to the Configuracion1 reader below.
            Dim Cargo As Boolean = False

            Dim cargada As New Configuracion2

            ' A missing file is not an error. The defaults are copied in and nothing is written to
            ' disk.
            If System.IO.File.Exists(ruta) = False Then
                cargada = Defecto
            Else
                Dim fs As New System.IO.FileStream(ruta, IO.FileMode.Open)
                Dim serializador As New System.Xml.Serialization.XmlSerializer(cargada.GetType)
                Try
                    ' XmlSerializer reports XML that does not match this class as
                    ' InvalidOperationException. That is the sign taken here that the file holds
                    ' the other configuration class.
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
                dim OldConf as new Configuracion1(ruta)
                Copiar(OldConf)
                ' A version 1 file carries no language, so Spanish is used.
                Idioma = "es"
                ' The file is rewritten in this class's format, so the next Cargar deserializes it
                ' directly.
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
        ''' Copiar las configuraciones de IConfig a Configuracion2
        ''' </summary>
        ''' <param name="c">Clase "antigua" que implementa IConfig y esta rellena</param>
        ''' <remarks></remarks>
        Public Sub Copiar(ByVal c As IConfig) Implements IConfig.Copiar
            ' The IConfig fields are copied for every version. Idioma exists only on the concrete
            ' classes and is handled below.
            With c
                TiempoActualizacion = .TiempoActualizacion
                IniciarConWindows = .IniciarConWindows
                IniciarMinimizado = .IniciarMinimizado
                ActualizarAlIniciar = .ActualizarAlIniciar
                UltimaActualizacionDeHosts = .UltimaActualizacionDeHosts
                ' Version is a String, and comparing it with 1 converts it to a number. Any value
                ' above 1 takes the cast below, which requires c to be a Configuracion2.
                If (.Version > 1) Then
                    With CType(c, Configuracion2)
                        Idioma = .Idioma
                    End With
                Else
                    ' A version 1 source carries no language, so Spanish is used.
                    Idioma = "es"
                End If
            End With
        End Sub
#End Region
#Region "Statica"
        ''' <summary>
        ''' Devuelve una configuracion con lois datos por defecto para empezar a usar welronor
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function Defecto() As Configuracion2
            ' Same values as the parameterless constructor. Both places must be changed together.
            Dim cargada As New Configuracion2
            With cargada
                .IniciarConWindows = False
                .IniciarMinimizado = False
                .TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
                .ActualizarAlIniciar = False
                ' "Nunca" is stored in place of a date to mark that no host update has run yet.
                .UltimaActualizacionDeHosts = "Nunca"
                .Idioma = "es"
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
                ' The declared return type turns this into the String "2".
                Return 2
            End Get
        End Property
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
        Public Sub New(ByVal tiempoactualizacion As TiempoActualizacion, ByVal IconWin As Boolean, ByVal Imin As Boolean, ByVal IAct As Boolean, Optional ByVal lang As String = "es")
            ' Me is needed because the parameter has the same name as the property, and VB names
            ' are not case sensitive.
            Me.TiempoActualizacion = tiempoactualizacion
            IniciarConWindows = IconWin
            IniciarMinimizado = Imin
            ActualizarAlIniciar = IAct
            ' UltimaActualizacionDeHosts is not set here, so it stays Nothing instead of "Nunca".
            Idioma = lang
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
            End With
        End Sub

    End Class

End Namespace

' Holds the program settings (update interval, start with Windows, start minimized, update on
' start and the last hosts update text) and stores them as XML through XmlSerializer. Cargar reads
' a file into a separate instance, or falls back to Defecto when the file is missing, and then
' Copiar moves each value into this instance through the IConfig interface. Guardar writes the
' current instance back to the file. XmlSerializer builds instances through the public
' parameterless constructor, while New(ruta) runs Cargar. Version is fixed at "1".
Imports System.IO
Imports System.Xml.Serialization
Namespace Config
<Serializable()> Public Class Configuracion1
    Implements IConfig

    Private ai_ As Boolean
    Private iw_ As Boolean
    Private im_ As Boolean
    Private ta_ As Integer
    Private ua_ As String

    Public Sub Cargar(ruta As String)
        ' The file is read as Configuracion1 and copied through IConfig into this instance.
        Dim cargada As New Configuracion1
        ' A missing file gives the Defecto values, so UltimaActualizacionDeHosts ends as Nothing.
        If Not File.Exists(ruta) Then
            cargada = Configuracion1.Defecto
        Else
            Dim fs As New FileStream(ruta, FileMode.Open)
            Dim xmlSerial As XmlSerializer = New XmlSerializer(cargada.GetType)
            ' If Deserialize throws, the error is swallowed and cargada keeps the empty instance
            ' built above, so Copiar sets False, 0 and Nothing rather than the Defecto values.
            Try
                cargada = DirectCast(xmlSerial.Deserialize(fs), Configuracion1)
            Catch ex As Exception

            End Try
            ' The stream is closed after the Try, so it is released whether or not deserialization
            ' failed.
            fs.Close()
        End If
        ' The values are copied into Me because a Sub cannot replace the instance its caller
        ' holds; New(ruta) depends on this.
        Me.Copiar(cargada)
    End Sub

    Public Sub Guardar(ruta As String)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim fs As New MemoryStream
        Dim xmlSerial As XmlSerializer = New XmlSerializer(Me.GetType)
        Try
            xmlSerial.Serialize(fs, Me)
        Catch ex As Exception
            Throw
        End Try
        fs.Close()
        ' MemoryStream.ToArray still works after Close, and WriteAllBytes creates the file or
        ' overwrites all of it.
        File.WriteAllBytes(ruta, fs.ToArray())
    End Sub


    ''' <summary>
    ''' Reads only through the interface, so the source can be any IConfig implementation; every one
    ''' of the five writable settings is overwritten.
    ''' </summary>
    Public Sub Copiar(c As IConfig) Implements IConfig.Copiar
        With c
            Me.TiempoActualizacion = .TiempoActualizacion
            Me.IniciarConWindows = .IniciarConWindows
            Me.IniciarMinimizado = .IniciarMinimizado
            Me.ActualizarAlIniciar = .ActualizarAlIniciar
            Me.UltimaActualizacionDeHosts = .UltimaActualizacionDeHosts
        End With
    End Sub

    ''' <summary>
    ''' Returns a Configuracion1. UltimaActualizacionDeHosts is not assigned here.
    ''' </summary>
    Public Shared Function Defecto() As Configuracion1
        Dim c As New Configuracion1
        With c
            .IniciarConWindows = False
            .IniciarMinimizado = False
            ' The property is an Integer, so the enum member is stored as its numeric value.
            .TiempoActualizacion = GarsaNor.TiempoActualizacion.Desactivado
            .ActualizarAlIniciar = False
        End With
        Return c
    End Function

    ''' <summary>
    ''' Read-only, so XmlSerializer does not write it to the file.
    ''' </summary>
    Public ReadOnly Property Version As String Implements IConfig.Version
        Get
            Return "1"
        End Get
    End Property

    Public Property ActualizarAlIniciar As Boolean Implements IConfig.ActualizarAlIniciar
        Get
            Return ai_
        End Get
        Set(value As Boolean)
            ai_ = value
        End Set
    End Property

    Public Property IniciarConWindows As Boolean Implements IConfig.IniciarConWindows
        Get
            Return iw_
        End Get
        Set(value As Boolean)
            iw_ = value
        End Set
    End Property

    Public Property IniciarMinimizado As Boolean Implements IConfig.IniciarMinimizado
        Get
            Return im_
        End Get
        Set(value As Boolean)
            im_ = value
        End Set
    End Property

    Public Property TiempoActualizacion As Integer Implements IConfig.TiempoActualizacion
        Get
            Return ta_
        End Get
        Set(value As Integer)
            ta_ = value
        End Set
    End Property

    Public Property UltimaActualizacionDeHosts As String Implements IConfig.UltimaActualizacionDeHosts
        Get
            Return ua_
        End Get
        Set(value As String)
            ua_ = value
        End Set
    End Property

    ''' <summary>
    ''' The enum is stored with CInt, and UltimaActualizacionDeHosts stays Nothing.
    ''' </summary>
    Public Sub New(tiempoactualizacion As TiempoActualizacion, IconWin As Boolean, Imin As Boolean, IAct As Boolean)
        Me.TiempoActualizacion = CInt(tiempoactualizacion)
        Me.IniciarConWindows = IconWin
        Me.IniciarMinimizado = Imin
        Me.ActualizarAlIniciar = IAct
    End Sub

    Public Sub New(ruta As String)
        Cargar(ruta)
    End Sub

    Public Sub New()

    End Sub
End Class
End Namespace

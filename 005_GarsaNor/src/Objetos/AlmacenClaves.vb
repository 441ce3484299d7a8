''' <summary>
''' Almacen de claves de ApiKey
''' </summary>
''' <remarks></remarks>
Namespace Objetos

<Serializable()> _
Public Class AlmacenClaves
    Inherits List(Of ApiKey)

#Region "Funciones"
    ''' <summary>
    ''' Cargar desde fichero
    ''' </summary>
    ''' <param name="ruta">Ruta</param>
    ''' <remarks></remarks>
    Public Sub Cargar(ByVal ruta As String)
        If System.IO.File.Exists(ruta) Then
            Dim flujo As New System.IO.FileStream(ruta, IO.FileMode.Open)
            ' Cargar(Stream) closes the stream it is given.
            Cargar(flujo)
        End If
    End Sub
    ''' <summary>
    ''' Guardar a un fichero
    ''' </summary>
    ''' <param name="ruta">Ruta del fichero</param>
    ''' <remarks></remarks>
    Public Sub Guardar(ByVal ruta As String)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim flujo As New System.IO.MemoryStream
        ' Guardar(Stream) closes the stream it is given.
        Guardar(flujo)
        System.IO.File.WriteAllBytes(ruta, flujo.ToArray())
    End Sub
    ''' <summary>
    ''' Cargar desde un stream
    ''' </summary>
    ''' <param name="st"></param>
    ''' <remarks></remarks>
    Public Sub Cargar(ByVal st As IO.Stream)
        ' The file is read into a separate list and then appended. Existing entries are kept, so
        ' loading twice duplicates them, and any error adds nothing.
        Dim Datos As New AlmacenClaves
        Dim serializador As New System.Xml.Serialization.XmlSerializer(Datos.GetType)
        Try
            Datos = serializador.Deserialize(st)
            AddRange(Datos)
        Catch ex As Exception
            ''No hemos podido deserializar
        End Try
        ' The stream is closed even when the caller passed it in.
        st.Close()
    End Sub
    ''' <summary>
    ''' Guardar a un stream
    ''' </summary>
    ''' <param name="st"></param>
    ''' <remarks></remarks>
    Public Sub Guardar(ByVal st As IO.Stream)
        Dim serializador As New System.Xml.Serialization.XmlSerializer(Me.GetType)
        Try
            serializador.Serialize(st, Me)
        Catch ex As Exception
            'No hemos podido serializar
            st.Close()
            Throw
        End Try
        st.Close()
    End Sub
#End Region

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Crear el almacen apartir del nombre de fichero del archivo
    ''' </summary>
    ''' <param name="ruta"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ruta As String)
        ' With no file at the path the store stays empty.
        Cargar(ruta)
    End Sub

    ''' <summary>
    ''' Obtener el apikey pasandole un id
    ''' </summary>
    ''' <param name="id">ID a buscar, corresponde a la propiedad Id del apikey</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Obtener(ByVal id As String) As ApiKey
        Dim encontrada As ApiKey = Nothing
        Dim Elemento As ApiKey

        ' The first key with a matching Id is returned, or Nothing if there is none.
        For i = 0 To Count - 1
            Elemento = Item(i)
            If Elemento.Id = id Then
                encontrada = Elemento
                Exit For
            End If
        Next

        Return encontrada
    End Function

End Class

''' <summary>
''' Almacen que guarda datos de acceso a la api
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class ApiKey

    ''' <summary>
    ''' XmlSerializer writes these public fields and skips the read-only properties. The file
    ''' therefore holds the Ncriptacion output and the stored Id_.
    ''' </summary>
    Public apikey_, usuario_, Id_ As String

    ''' <summary>
    ''' Obtener clave
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Clave() As String
        Get
            Return Funciones.Manipular.Ncriptacion(apikey_, False)
        End Get
    End Property
    ''' <summary>
    ''' Obtener nombre de usuario
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UserName() As String
        Get
            Return Funciones.Manipular.Ncriptacion(usuario_, False)
        End Get
    End Property

    ''' <summary>
    ''' Cambiar clave
    ''' </summary>
    ''' <param name="apikey"></param>
    ''' <remarks></remarks>
    Public Sub CambiarClave(ByVal apikey As String)
        apikey_ = Funciones.Manipular.Ncriptacion(apikey, True)
    End Sub
    ''' <summary>
    ''' Cambiar usuario
    ''' </summary>
    ''' <param name="UserName"></param>
    ''' <remarks></remarks>
    Public Sub CambiarUsuario(ByVal UserName As String)
        usuario_ = Funciones.Manipular.Ncriptacion(UserName, True)
        ' Id_ is set only here. It depends on this instance's GetHashCode as well as the user, so
        ' two keys with the same user can get different Ids.
        Id_ = Funciones.Manipular.GenerarID(usuario_, GetHashCode)
    End Sub

    ''' <summary>
    ''' Identificador del apikey
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Id() As String
        Get
            Return Id_
        End Get
    End Property

    ''' <summary>
    ''' Crear la apikey
    ''' </summary>
    ''' <param name="apikey">Clave de acceso</param>
    ''' <param name="user">Usuario donde se accede</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal apikey As String, ByVal user As String)
        CambiarClave(apikey)
        CambiarUsuario(user)
    End Sub

    ''' <summary>
    ''' XmlSerializer needs this constructor and fills the public fields afterwards.
    ''' </summary>
    Public Sub New()

    End Sub
End Class

End Namespace

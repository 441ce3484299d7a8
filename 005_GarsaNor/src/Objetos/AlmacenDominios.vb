Namespace Objetos

''' <summary>
''' Almacen de dominios
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class AlmacenDominios
    Inherits List(Of Dominio)

#Region "funciones"
    ''' <summary>
    ''' Funcion para cargar un almacen de un fichero
    ''' </summary>
    ''' <param name="ruta">Ruta del fichero donde esta serializado</param>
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
    ''' <param name="ruta"></param>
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
        ' The file is read into a separate list and then appended. Existing domains are kept, so
        ' loading twice duplicates them, and any error adds nothing.
        Dim Datos As New AlmacenDominios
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

    ''' <summary>
    ''' Obtener dominio pero pasando un host
    ''' </summary>
    ''' <param name="host">Host del cual obtener la informacion</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Obtener(ByVal host As String) As Dominio
        Dim encontrado As Dominio = Nothing
        ' The first domain with an equal Host is returned, or Nothing if there is none.
        For Each elemento As Dominio In Me
            If elemento.Host = host Then
                encontrado = elemento
                Exit For
            End If
        Next
        Return encontrado
    End Function
#End Region

    ''' <summary>
    ''' Crear un almacen a apartir del stream que contiene los dominios
    ''' </summary>
    ''' <param name="st">Stream donde esta serializado</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal st As IO.Stream)
        ' Cargar closes st, so the caller cannot use the stream afterwards.
        Cargar(st)
    End Sub
    ''' <summary>
    ''' Crea el almacen de dominios a apartir de un fichero
    ''' </summary>
    ''' <param name="ruta"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ruta As String)
        Cargar(ruta)
    End Sub
    ''' <summary>
    ''' Crear el almacen y le añade el dominio en la variable pasada
    ''' </summary>
    ''' <param name="domi"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal domi As Dominio)
        Add(domi)
    End Sub
    ''' <summary>
    ''' Crea el almacen con los dominios pasados
    ''' </summary>
    Public Sub New(ByVal domis As Dominio())
        AddRange(domis)
    End Sub
    ''' <summary>
    ''' Crea el almacen vacio
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
End Class

''' <summary>
''' Objeto para dominios
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class Dominio
    Implements IDominio

    ''' <summary>
    ''' XmlSerializer stores these public fields. Id is not stored, because it is a read-only
    ''' property.
    ''' </summary>
    Public host_, ip_, credid_ As String
    Public habilitado_ As Boolean

    ''' <summary>
    ''' Devuelve el host del dominio
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Host() As String Implements IDominio.Host
        Get
            Return host_
        End Get
    End Property
    ''' <summary>
    ''' Devuelve la IP del dominio
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IP() As String Implements IDominio.IP
        Get
            Return ip_
        End Get
    End Property
    ''' <summary>
    ''' Identificador del ApiKey
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Id() As String Implements IDominio.Id
        Get
            ' Id is worked out again on every read from host_ and GetHashCode, which Dominio does
            ' not override. A reloaded Dominio can therefore return a different Id.
            Return Funciones.Manipular.GenerarID(host_, GetHashCode)
        End Get
    End Property
    ''' <summary>
    ''' Identificador de credenciales
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CredencialesID() As String
        Get
            Return credid_
        End Get
    End Property
    ''' <summary>
    ''' Obtiene si se esta habilitado o no
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Habilitado() As Boolean Implements IDominio.Habilitado
        Get
            Return habilitado_
        End Get
    End Property

    ''' <summary>
    ''' Cambiar el valor de host del host
    ''' </summary>
    ''' <param name="host">Host por el que se va a cambiar</param>
    ''' <remarks></remarks>
    Public Sub CambiarHost(ByVal host As String) Implements IDominio.CambiarHost
        host_ = host
    End Sub
    ''' <summary>
    ''' Cambiar la ip de el dominio
    ''' </summary>
    ''' <param name="ip">Ip por la que se cambiara</param>
    ''' <remarks></remarks>
    Public Sub CambiarIP(ByVal ip As String) Implements IDominio.CambiarIP
        ip_ = ip
    End Sub
    ''' <summary>
    ''' Cambiar si esta habilitado
    ''' </summary>
    ''' <param name="hab">True = habilitado ; False = No habilitado</param>
    ''' <remarks></remarks>
    Public Sub Habilitar(ByVal hab As Boolean) Implements IDominio.Habilitar
        habilitado_ = hab
    End Sub
    ''' <summary>
    ''' Asigna al dominio la apikey que tenga el id de credenciales del dominio
    ''' </summary>
    ''' <param name="key"></param>
    ''' <remarks></remarks>
    Public Sub AsignarCredenciales(ByVal key As ApiKey)
        ' credid_ keeps the key's stored Id_, so the link survives a save and load. Look the key
        ' up again with AlmacenClaves.Obtener.
        credid_ = key.Id
    End Sub

    ''' <summary>
    ''' Crear el objeto dominio con la ip y el host pasados
    ''' </summary>
    ''' <param name="host">Host del dominio</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal host As String)
        host_ = host
        ' Only element 0 of ObtenerIP's result is used, so that call must return at least one
        ' element.
        ip_ = Funciones.Acciones.ObtenerIP()(0)
    End Sub

    ''' <summary>
    ''' Crear el dominio vacio
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Obtener el host para ser mostrado en un combo
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String
        Return Host
    End Function

#Region "Operadores"
    ''' <summary>
    ''' Equality compares Host only, and both operands must be non-Nothing. Equals is not
    ''' overridden, so List methods such as Contains still compare references.
    ''' </summary>
    Public Shared Operator =(ByVal v1 As Dominio, ByVal v2 As Dominio) As Boolean
        If v1.Host = v2.Host Then
            Return True
        Else
            Return False
        End If
    End Operator

    Public Shared Operator <>(ByVal v1 As Dominio, ByVal v2 As Dominio) As Boolean
        If v1.Host <> v2.Host Then
            Return True
        Else
            Return False
        End If
    End Operator

    ''' <summary>
    ''' Compares the domain's Host with a plain string, in the same case-sensitive way as String
    ''' equality.
    ''' </summary>
    Public Shared Operator =(ByVal v1 As Dominio, ByVal v2 As String) As Boolean
        If v1.Host = v2 Then
            Return True
        Else
            Return False
        End If
    End Operator

    Public Shared Operator <>(ByVal v1 As Dominio, ByVal v2 As String) As Boolean
        If v1.Host <> v2 Then
            Return True
        Else
            Return False
        End If
    End Operator
#End Region
    
End Class

End Namespace

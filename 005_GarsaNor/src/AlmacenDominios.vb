Option Strict On

Imports System.Xml.Serialization         'Para xmlIn, xmlOut
Imports System.IO                   'Para el DeserializarDesdeXml
Imports System.Runtime.InteropServices

''' <summary>
''' Almacenamiento y carga de dominios
''' </summary>
''' <remarks></remarks>
<Serializable(), ClassInterface(ClassInterfaceType.None)> _
Public Class AlmacenDominios
    Inherits List(Of Dominio)

    ''' <summary>
    ''' Cargar claves del disco
    ''' </summary>
    ''' <param name="ruta">Ruta del archivo XML</param>
    ''' <remarks></remarks>
    Public Sub Cargar(ByVal ruta As String)
        If File.Exists(ruta) Then _
        Cargar(New FileStream(ruta, FileMode.Open))
    End Sub

    ''' <summary>
    ''' Guarda las claves a disco
    ''' </summary>
    ''' <param name="ruta">Archivo de guardado</param>
    ''' <remarks></remarks>
    Public Sub Guardar(ByVal ruta As String)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim ms As New MemoryStream
        Guardar(ms)
        File.WriteAllBytes(ruta, ms.ToArray())
    End Sub


    ''' <summary>
    ''' Cargar claves a partir de stream
    ''' </summary>
    ''' <param name="st">Stream origen</param>
    ''' <remarks></remarks>
    Public Sub Cargar(ByVal st As Stream)
        Dim datos As New AlmacenDominios
        Dim formateador As New XmlSerializer(datos.GetType)
        Try
            datos = DirectCast(formateador.Deserialize(st), AlmacenDominios)
            Me.AddRange(datos)
        Catch ex As Exception
        End Try
        st.Close()
    End Sub



    ''' <summary>
    ''' Guardar a stream
    ''' </summary>
    ''' <param name="st">Stream destino</param>
    ''' <remarks></remarks>
    Public Sub Guardar(ByVal st As Stream)
        Dim formateador As New XmlSerializer(Me.GetType)
        Try
            formateador.Serialize(st, Me)
        Catch ex As Exception
            st.Close()
            Throw
        End Try
        st.Close()
    End Sub


    ''' <summary>
    ''' Obtiene un objeto Dominio por su nombre
    ''' </summary>
    ''' <param name="host">Dominio a buscar</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Obtener(ByVal host As String) As Dominio
        Dim encontrado As Dominio = Nothing
        For Each elemento As Dominio In Me
            If elemento.Host = host Then
                encontrado = elemento : Exit For
            End If
        Next
        Return encontrado
    End Function

    ''' <summary>
    ''' Crea un nuevo almacén de dominios desde stream
    ''' </summary>
    ''' <param name="st">Stream a deserializar</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal st As Stream)
        Cargar(st)
    End Sub
    ''' <summary>
    ''' Crea un nuevo almacén de dominios a partir de ubicación de archivo
    ''' </summary>
    ''' <param name="ruta">Ruta del almancén</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ruta As String)
        Cargar(ruta)
    End Sub

    ''' <summary>
    ''' Crea un nuevo almacén de dominios con un objeto de Dominio
    ''' </summary>
    ''' <param name="domi">Dominio a registrar</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal domi As Dominio)
        Me.Add(domi)
    End Sub

    ''' <summary>
    ''' Crea nuaevo almacén de dominios con vairos objetos de Dominio
    ''' </summary>
    ''' <param name="domis">Lista de Dominios a registrar</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal domis() As Dominio)
        Me.AddRange(domis)
    End Sub


    ''' <summary>
    ''' Crea un nuevo almacén de dominios vacío
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

End Class

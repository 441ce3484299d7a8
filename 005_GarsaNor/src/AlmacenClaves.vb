Option Strict On
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization

''' <summary>
''' Claves de acceso de TelvoRo administrados
''' </summary>
''' <remarks></remarks>
<Serializable(), ClassInterface(ClassInterfaceType.None)> _
Public Class AlmacenClaves
    Inherits List(Of ApiKey)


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
        Dim datos As New AlmacenClaves
        Dim formateador As New XmlSerializer(datos.GetType)
        Try
            datos = DirectCast(formateador.Deserialize(st), AlmacenClaves)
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
    ''' Crea un nuenvo objeto de alamacenamiento de claves
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Crea un nuevo objeto de almacenamiento de claves a partir de archivo
    ''' </summary>
    ''' <param name="ruta">Archivo de almacenamiento</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ruta As String)
        Cargar(ruta)
    End Sub


    ''' <summary>
    ''' Busca un objeto ApiKey en la colección de claves
    ''' </summary>
    ''' <param name="id">Indicador unico de ApiKey</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Obtener(ByVal id As String) As ApiKey
        Dim encontrada As ApiKey = Nothing
        For a As Integer = 0 To Me.Count - 1
            Dim elemento As ApiKey = Me.Item(a)
            If elemento.Id = id Then
                encontrada = elemento
                Exit For
            End If
        Next
        Return encontrada
    End Function

End Class

''' <summary>
''' Dominio con sus propias credenciales que se actualiza a sí mismo en TelvoRo
''' </summary>
<Serializable()> Public Class Hosti
    Inherits GarsaNor.Objetos.Dominio

    ''' <summary>
    ''' Credenciales de TelvoRo de este dominio
    ''' </summary>
    Public creed As GarsaNor.Objetos.ApiKey

    Public Event Actualizado(ByVal host As String, ByVal ok As Boolean, ByVal info As String)

    ''' <summary>
    ''' Envía la IP pública actual del dominio a TelvoRo
    ''' </summary>
    Public Sub Actualizar()
        Dim act As New GarsaNor.ActualizartHost(Me, creed)
        AddHandler act.Actualizado, Sub(h As String, ok As Boolean, info As String) RaiseEvent Actualizado(h, ok, info)
        act.Actualizar()
    End Sub

End Class

''' <summary>
''' Lista de dominios que se guarda en un archivo XML
''' </summary>
<Serializable()> Public Class hosts
    Inherits List(Of Hosti)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Carga la lista del archivo; sin archivo queda vacía
    ''' </summary>
    Public Sub New(ByVal ruta As String)
        If Not IO.File.Exists(ruta) Then Exit Sub
        Dim fs As New IO.FileStream(ruta, IO.FileMode.Open)
        Try
            AddRange(CType(New Xml.Serialization.XmlSerializer(GetType(hosts)).Deserialize(fs), hosts))
        Catch ex As Exception
        End Try
        fs.Close()
    End Sub

    Public Sub Guardar(ByVal ruta As String)
        ' Serialized to memory first: a failure is raised and leaves the file as it was.
        Dim fs As New IO.MemoryStream
        Call New Xml.Serialization.XmlSerializer(GetType(hosts)).Serialize(fs, Me)
        IO.File.WriteAllBytes(ruta, fs.ToArray())
    End Sub

End Class

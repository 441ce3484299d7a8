' Static wrapper around the syncsvc.Sync service for sending and fetching a user's settings. Subir
' packs three XML files from a folder into a SyncPack as Base64 text and uploads them. Bajar
' returns the pack the service holds, and ObtenerCfg turns the pack's cfg part back into a
' Configuracion3. Registrado and Registrar pass account calls straight through, and all calls
' share the one servicio instance.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Text
Imports GarsaNor.syncsvc
Imports GarsaNor.Objetos

Namespace Welronor
''' <summary>
''' Permite subir y descargar archivos de configuración y claves entre otros.
''' </summary>
Public Class Sync
    ''' <summary>
    ''' A single proxy shared by every call from this class.
    ''' </summary>
    Public Shared servicio As New syncsvc.Sync

    Public Shared Function Subir(usr As String, pass As String, dir As String) As String
        Dim sp As New SyncPack
        Dim resultado As String = ""
        Dim ruta As String = dir & "\claves.xml"
        Dim lector As StreamReader
        Dim texto As String = ""
        lector = Nothing
       
        If IO.File.Exists(ruta) Then
            lector = New StreamReader(ruta)
            texto = lector.ReadToEnd
            lector.Close()
            ' The text is read with StreamReader's detected encoding and re-encoded as UTF-8
            ' before Base64.
            sp.keys = Convert.ToBase64String(Encoding.UTF8.GetBytes(texto))
        Else
            ' A missing file only records a message; checking continues, and a later missing file
            ' replaces that message. Example: with claves.xml and dominios.xml absent, the
            ' dominios message is returned and nothing is uploaded.
            resultado = "ERROR : Archivo de claves no encontrado."
        End If
        ruta = dir & "\config.xml"
        lector = Nothing
        If IO.File.Exists(ruta) Then
            lector = New StreamReader(ruta)
            texto = lector.ReadToEnd
            lector.Close()
            sp.cfg = Convert.ToBase64String(Encoding.UTF8.GetBytes(texto))
        Else
            resultado = "ERROR : Archivo de configuración no encontrado."
        End If
        ruta = dir & "\dominios.xml"
        lector = Nothing
        If IO.File.Exists(ruta) Then
            lector = New StreamReader(ruta)
            texto = lector.ReadToEnd
            lector.Close()
            sp.hosts = Convert.ToBase64String(Encoding.UTF8.GetBytes(texto))
        Else
            resultado = "ERROR : Archivo de dominios no encontrado."
        End If
        If resultado = "" Then
            ' Reached only when all three files were found.
            resultado = servicio.Subir(usr, pass, sp)
        End If
        Return resultado
    End Function


    Public Shared Function Bajar(usr As String, pass As String) As SyncPack
        Dim sp As SyncPack = servicio.Bajar(usr, pass)
        If Not sp Is Nothing Then
            Return sp
        Else
            Return Nothing
        End If

    End Function

    Public Shared Function Registrado(usr As String) As Boolean
        Return servicio.Registrado(usr)
    End Function
    Public Shared Function Registrar(usr As String, email As String, pass As String) As String
        Dim resultado As String = servicio.Registrar(usr, email, pass)
        If resultado.Contains("ERROR") Then
            ' Keeps the text between the first and second colon; for example, "ERROR: usuario
            ' existente" gives " usuario existente", leading space included.
            resultado = resultado.Split(":")(1)
        Else
        End If
        Return resultado

    End Function

    Public Shared Function ObtenerCfg(sp As SyncPack) As Objetos.Configuracion3
        'recuperar los datos mediante un memstream
        Dim stream As New MemoryStream
        ' Decoding happens outside the Try, so invalid Base64 or a missing cfg raises to the
        ' caller.
        Dim bytes() As Byte = Convert.FromBase64String(sp.cfg)
        stream.Write(bytes, 0, bytes.Length)
        ' Rewinds so the deserializer reads from the start of the bytes just written.
        stream.Position = 0
        Dim cfg As New Objetos.Configuracion3
        Dim resultado As String = ""
        ' Data saved in an older format has a different root element and fails here, so the method
        ' returns Nothing.
        Dim serializador As New XmlSerializer(cfg.GetType)
        Try
            'obtener el objeto del xml deserializado
            cfg = serializador.Deserialize(stream)
        Catch ex As Exception
            'error al deserializar :D
            resultado = "ERROR: " & ex.Message
        End Try
        stream.Close()
        If resultado = "" Then
            Return cfg
        Else
            Diagnostics.Debug.Write(resultado)
            Return Nothing
        End If
    End Function

End Class
End Namespace

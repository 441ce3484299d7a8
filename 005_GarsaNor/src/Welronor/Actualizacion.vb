Imports System.IO
Imports GarsaNor.Welronor
Namespace Welronor
Public Module Actualizacion

    ''' <summary>
    ''' Built once when the module loads, and passed as the first three "#"-separated fields to the
    ''' updater.
    ''' </summary>
    Private args() As String = _
        {"DonDNSNET", My.Application.Info.Version.ToString, My.Application.Info.DirectoryPath}

    ''' <summary>
    ''' Inicia el actualizador de NortaRa.NET
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Actualizar()
        Dim RutaDeActualizador = ExtraerActualizador()
        Process.Start(RutaDeActualizador, String.Format("{0}#{1}#{2}#", args))
    End Sub

    ''' <summary>
    ''' Extre el arcivo actualizador como archivo ejecutable
    ''' y lo deposita en la ruta definifa. Si el archivo existe
    ''' lo destruye.
    ''' </summary>
    ''' <returns>La ruta absoluta del archivo Actualizador.exe</returns>
    ''' <remarks></remarks>
    Public Function ExtraerActualizador() As String
        Dim datos As Byte() = My.Resources.Actualizador
        Dim RutaDeActualizador As String = My.Application.Info.DirectoryPath + "\Actualizador.exe"
        ' Deleting fails if a previous updater copy is still running.
        If File.Exists(RutaDeActualizador) Then
            File.Delete(RutaDeActualizador)
        End If
        Dim archivo As New FileStream(RutaDeActualizador, FileMode.Create)
        Try
            archivo.Write(datos, 0, datos.Length)
        Catch ex As Exception

        End Try
        archivo.Close()
        Return RutaDeActualizador
    End Function

    ''' <summary>
    ''' Inicia el actualizador apuntando a un archivo dado.
    ''' Se utiliza para actualizaciones manuales.
    ''' </summary>
    ''' <param name="ruta">La ruta absoluta completa del archivo a actualizar.</param>
    ''' <remarks>Ha de ser un archivo válido y que además sea ejecutable.
    ''' No se hace comprobaciones desde DontDNSLib por lo que todo ha de 
    ''' hacerse desde la aplicación que utilice la libreria.</remarks>
    Public Sub ActualizarDesdeArchivo(ruta As String)
        Dim RutaDeActualizador = ExtraerActualizador()
        ' Adds a fourth field "file:" plus ruta. A ruta containing "#" would shift the field
        ' boundaries.
        Process.Start(RutaDeActualizador, String.Format("{0}#{1}#{2}#file:{3}#", args(0), args(1), args(2), ruta))
    End Sub

End Module

End Namespace

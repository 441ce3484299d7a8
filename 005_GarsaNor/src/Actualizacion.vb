Option Strict On
Imports System.IO

''' <summary>
''' Funciones para actualizar la aplicación
''' </summary>
''' <remarks></remarks>
Public Module Actualizacion

    Dim argumentos() As String = {"DonDNSNET", My.Application.Info.Version.ToString, My.Application.Info.DirectoryPath}

    ''' <summary>
    ''' Actualizar a última versión
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Actualizar()
        Dim rutaActualizador As String = ExtraerActualizador()
        Process.Start(rutaActualizador, String.Format("{0}#{1}#{2}#", argumentos(0), argumentos(1), argumentos(2)))
    End Sub

    ''' <summary>
    ''' Extrae el programa de actualización al directorio
    ''' </summary>
    ''' <returns>Ruta del programa de actualización</returns>
    ''' <remarks></remarks>
    Public Function ExtraerActualizador() As String
        Dim datos() As Byte = My.Resources.Actualizador
        Dim rutaActualizador As String = My.Application.Info.DirectoryPath & "\Actualizador.exe"


        If File.Exists(rutaActualizador) Then File.Delete(rutaActualizador)
        Dim archivo As New FileStream(rutaActualizador, FileMode.Create)
        Try
            archivo.Write(datos, 0, datos.Length)
        Catch ex As Exception

        End Try
        archivo.Close()

        Return rutaActualizador
    End Function
    ''' <summary>
    ''' Actualizar desde un archivo de disco
    ''' </summary>
    ''' <param name="ruta">Ruta del archivo de actualización</param>
    ''' <remarks></remarks>
    Public Sub ActualizarDesdeArchivo(ByVal ruta As String)
        Dim rutaActualizador As String = ExtraerActualizador()
        Process.Start(rutaActualizador, String.Format("{0}#{1}#{2}#file:{3}#", argumentos(0), argumentos(1), argumentos(2), ruta))
    End Sub
End Module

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
        Dim acts As String = ExtraerActualizador()
        Process.Start(acts, String.Format("{0}#{1}#{2}#", argumentos(0), argumentos(1), argumentos(2)))
    End Sub

    ''' <summary>
    ''' Extrae el programa de actualización al directorio
    ''' </summary>
    ''' <returns>Ruta del programa de actualización</returns>
    ''' <remarks></remarks>
    Public Function ExtraerActualizador() As String
        Dim dts() As Byte = My.Resources.Actualizador
        Dim rutaactu As String = My.Application.Info.DirectoryPath & "\Actualizador.exe"


        If File.Exists(rutaactu) Then File.Delete(rutaactu)
        Dim crea As New FileStream(rutaactu, FileMode.Create)
        Try
            crea.Write(dts, 0, dts.Length)
        Catch ex As Exception

        End Try
        crea.Close()

        Return rutaactu
    End Function
    ''' <summary>
    ''' Actualizar desde un archivo de disco
    ''' </summary>
    ''' <param name="ruta">Ruta del archivo de actualización</param>
    ''' <remarks></remarks>
    Public Sub ActualizarDesdeArchivo(ByVal ruta As String)
        Dim acts As String = ExtraerActualizador()
        Process.Start(acts, String.Format("{0}#{1}#{2}#file:{3}#", argumentos(0), argumentos(1), argumentos(2), ruta))
    End Sub
End Module
